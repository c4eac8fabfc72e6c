<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaCommit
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
        Me.lblMillSerialNo = New System.Windows.Forms.Label
        Me.lblTimeStamp = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.butCommit = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.txtNameValue = New System.Windows.Forms.TextBox
        Me.lblTimeStampValue = New System.Windows.Forms.Label
        Me.lblMillSerialNoValue = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblMillSerialNo
        '
        Me.lblMillSerialNo.BackColor = System.Drawing.Color.Transparent
        Me.lblMillSerialNo.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblMillSerialNo.ForeColor = System.Drawing.Color.White
        Me.lblMillSerialNo.Location = New System.Drawing.Point(10, 10)
        Me.lblMillSerialNo.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMillSerialNo.Name = "lblMillSerialNo"
        Me.lblMillSerialNo.Size = New System.Drawing.Size(87, 23)
        Me.lblMillSerialNo.TabIndex = 0
        Me.lblMillSerialNo.Text = "Mill Serial No."
        Me.lblMillSerialNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTimeStamp
        '
        Me.lblTimeStamp.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeStamp.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblTimeStamp.ForeColor = System.Drawing.Color.White
        Me.lblTimeStamp.Location = New System.Drawing.Point(12, 38)
        Me.lblTimeStamp.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTimeStamp.Name = "lblTimeStamp"
        Me.lblTimeStamp.Size = New System.Drawing.Size(87, 23)
        Me.lblTimeStamp.TabIndex = 1
        Me.lblTimeStamp.Text = "Time Stamp"
        Me.lblTimeStamp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(12, 66)
        Me.lblName.Margin = New System.Windows.Forms.Padding(0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(87, 23)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butCommit
        '
        Me.butCommit.BackColor = System.Drawing.SystemColors.Control
        Me.butCommit.Cursor = System.Windows.Forms.Cursors.Default
        Me.butCommit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCommit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCommit.Location = New System.Drawing.Point(51, 99)
        Me.butCommit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butCommit.Name = "butCommit"
        Me.butCommit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butCommit.Size = New System.Drawing.Size(100, 25)
        Me.butCommit.TabIndex = 117
        Me.butCommit.Text = "Commit"
        Me.butCommit.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.SystemColors.Control
        Me.butCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCancel.Location = New System.Drawing.Point(161, 99)
        Me.butCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butCancel.Size = New System.Drawing.Size(100, 25)
        Me.butCancel.TabIndex = 118
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'txtNameValue
        '
        Me.txtNameValue.BackColor = System.Drawing.Color.Silver
        Me.txtNameValue.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.txtNameValue.ForeColor = System.Drawing.Color.Black
        Me.txtNameValue.Location = New System.Drawing.Point(102, 66)
        Me.txtNameValue.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNameValue.Name = "txtNameValue"
        Me.txtNameValue.Size = New System.Drawing.Size(200, 23)
        Me.txtNameValue.TabIndex = 121
        '
        'lblTimeStampValue
        '
        Me.lblTimeStampValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblTimeStampValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTimeStampValue.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblTimeStampValue.Location = New System.Drawing.Point(102, 38)
        Me.lblTimeStampValue.Name = "lblTimeStampValue"
        Me.lblTimeStampValue.Size = New System.Drawing.Size(200, 23)
        Me.lblTimeStampValue.TabIndex = 122
        Me.lblTimeStampValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMillSerialNoValue
        '
        Me.lblMillSerialNoValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblMillSerialNoValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMillSerialNoValue.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblMillSerialNoValue.Location = New System.Drawing.Point(102, 10)
        Me.lblMillSerialNoValue.Name = "lblMillSerialNoValue"
        Me.lblMillSerialNoValue.Size = New System.Drawing.Size(200, 23)
        Me.lblMillSerialNoValue.TabIndex = 123
        Me.lblMillSerialNoValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'diaCommit
        '
        Me.AcceptButton = Me.butCommit
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(312, 134)
        Me.Controls.Add(Me.lblMillSerialNoValue)
        Me.Controls.Add(Me.lblTimeStampValue)
        Me.Controls.Add(Me.txtNameValue)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butCommit)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblTimeStamp)
        Me.Controls.Add(Me.lblMillSerialNo)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "diaCommit"
        Me.Text = "Commit Factory Initial Calibration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMillSerialNo As System.Windows.Forms.Label
    Friend WithEvents lblTimeStamp As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Public WithEvents butCommit As System.Windows.Forms.Button
    Public WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents txtNameValue As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeStampValue As System.Windows.Forms.Label
    Friend WithEvents lblMillSerialNoValue As System.Windows.Forms.Label
End Class
