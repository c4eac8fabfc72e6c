<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaPreferences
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
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.lblCompleteMovePath = New System.Windows.Forms.Label()
        Me.chkDoCompleteMove = New System.Windows.Forms.CheckBox()
        Me.butCompleteMovePath = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'butOK
        '
        Me.butOK.BackColor = System.Drawing.SystemColors.Control
        Me.butOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.butOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butOK.Location = New System.Drawing.Point(51, 66)
        Me.butOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butOK.Name = "butOK"
        Me.butOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butOK.Size = New System.Drawing.Size(100, 25)
        Me.butOK.TabIndex = 117
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.SystemColors.Control
        Me.butCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCancel.Location = New System.Drawing.Point(161, 66)
        Me.butCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butCancel.Size = New System.Drawing.Size(100, 25)
        Me.butCancel.TabIndex = 118
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'lblCompleteMovePath
        '
        Me.lblCompleteMovePath.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblCompleteMovePath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompleteMovePath.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblCompleteMovePath.Location = New System.Drawing.Point(20, 33)
        Me.lblCompleteMovePath.Name = "lblCompleteMovePath"
        Me.lblCompleteMovePath.Size = New System.Drawing.Size(248, 23)
        Me.lblCompleteMovePath.TabIndex = 123
        Me.lblCompleteMovePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDoCompleteMove
        '
        Me.chkDoCompleteMove.BackColor = System.Drawing.Color.Transparent
        Me.chkDoCompleteMove.ForeColor = System.Drawing.Color.White
        Me.chkDoCompleteMove.Location = New System.Drawing.Point(10, 10)
        Me.chkDoCompleteMove.Name = "chkDoCompleteMove"
        Me.chkDoCompleteMove.Size = New System.Drawing.Size(293, 23)
        Me.chkDoCompleteMove.TabIndex = 124
        Me.chkDoCompleteMove.Text = "Move .rvocs for finished jobs to:"
        Me.chkDoCompleteMove.UseVisualStyleBackColor = False
        '
        'butCompleteMovePath
        '
        Me.butCompleteMovePath.BackColor = System.Drawing.SystemColors.Control
        Me.butCompleteMovePath.Cursor = System.Windows.Forms.Cursors.Default
        Me.butCompleteMovePath.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCompleteMovePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCompleteMovePath.Location = New System.Drawing.Point(273, 32)
        Me.butCompleteMovePath.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.butCompleteMovePath.Name = "butCompleteMovePath"
        Me.butCompleteMovePath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butCompleteMovePath.Size = New System.Drawing.Size(30, 25)
        Me.butCompleteMovePath.TabIndex = 125
        Me.butCompleteMovePath.Text = "..."
        Me.butCompleteMovePath.UseVisualStyleBackColor = False
        '
        'diaPreferences
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(312, 101)
        Me.Controls.Add(Me.butCompleteMovePath)
        Me.Controls.Add(Me.chkDoCompleteMove)
        Me.Controls.Add(Me.lblCompleteMovePath)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "diaPreferences"
        Me.Text = "Preferences"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents butOK As System.Windows.Forms.Button
    Public WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents lblCompleteMovePath As System.Windows.Forms.Label
    Friend WithEvents chkDoCompleteMove As System.Windows.Forms.CheckBox
    Public WithEvents butCompleteMovePath As System.Windows.Forms.Button
End Class
