<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaGCodeLine
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.butOK = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.lblGCodeLine = New System.Windows.Forms.Label
        Me.txtGCodeLine = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'butOK
        '
        Me.butOK.BackColor = System.Drawing.SystemColors.Control
        Me.butOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.butOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.butOK.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butOK.Location = New System.Drawing.Point(10, 66)
        Me.butOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butOK.Name = "butOK"
        Me.butOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butOK.Size = New System.Drawing.Size(100, 25)
        Me.butOK.TabIndex = 119
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.SystemColors.Control
        Me.butCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.butCancel.CausesValidation = False
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCancel.Location = New System.Drawing.Point(120, 66)
        Me.butCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butCancel.Size = New System.Drawing.Size(100, 25)
        Me.butCancel.TabIndex = 120
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'lblGCodeLine
        '
        Me.lblGCodeLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lblGCodeLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGCodeLine.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGCodeLine.ForeColor = System.Drawing.Color.White
        Me.lblGCodeLine.Location = New System.Drawing.Point(10, 10)
        Me.lblGCodeLine.Name = "lblGCodeLine"
        Me.lblGCodeLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGCodeLine.Size = New System.Drawing.Size(210, 23)
        Me.lblGCodeLine.TabIndex = 122
        Me.lblGCodeLine.Text = "Enter G-Code Line Number."
        Me.lblGCodeLine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtGCodeLine
        '
        Me.txtGCodeLine.BackColor = System.Drawing.Color.Silver
        Me.txtGCodeLine.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCodeLine.ForeColor = System.Drawing.Color.Black
        Me.txtGCodeLine.Location = New System.Drawing.Point(10, 33)
        Me.txtGCodeLine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtGCodeLine.Name = "txtGCodeLine"
        Me.txtGCodeLine.Size = New System.Drawing.Size(210, 23)
        Me.txtGCodeLine.TabIndex = 121
        '
        'diaGCodeLine
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(230, 101)
        Me.Controls.Add(Me.lblGCodeLine)
        Me.Controls.Add(Me.txtGCodeLine)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "diaGCodeLine"
        Me.Text = "G-Code Line"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents butOK As System.Windows.Forms.Button
    Public WithEvents butCancel As System.Windows.Forms.Button
    Public WithEvents lblGCodeLine As System.Windows.Forms.Label
    Friend WithEvents txtGCodeLine As System.Windows.Forms.TextBox
End Class
