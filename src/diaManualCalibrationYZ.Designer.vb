<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaManualCalibrationYZ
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
        Me.txtVSpindleZDif = New System.Windows.Forms.TextBox
        Me.txtVSpindleZMan = New System.Windows.Forms.TextBox
        Me.txtVSpindleZCal = New System.Windows.Forms.TextBox
        Me.txtVSpindleYDif = New System.Windows.Forms.TextBox
        Me.txtVSpindleYMan = New System.Windows.Forms.TextBox
        Me.txtVSpindleYCal = New System.Windows.Forms.TextBox
        Me.lblVSpindleDif = New System.Windows.Forms.Label
        Me.lblVSpindleMan = New System.Windows.Forms.Label
        Me.lblVSpindleCal = New System.Windows.Forms.Label
        Me.lblVSpindleY = New System.Windows.Forms.Label
        Me.lblVSpindleZ = New System.Windows.Forms.Label
        Me.lblVSpindle = New System.Windows.Forms.Label
        Me.butSet = New System.Windows.Forms.Button
        Me.butReset = New System.Windows.Forms.Button
        Me.lnkHelp = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'txtVSpindleZDif
        '
        Me.txtVSpindleZDif.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleZDif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleZDif.Location = New System.Drawing.Point(241, 67)
        Me.txtVSpindleZDif.Name = "txtVSpindleZDif"
        Me.txtVSpindleZDif.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleZDif.TabIndex = 51
        Me.txtVSpindleZDif.Text = "OZ"
        Me.txtVSpindleZDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleZMan
        '
        Me.txtVSpindleZMan.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleZMan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleZMan.Location = New System.Drawing.Point(164, 67)
        Me.txtVSpindleZMan.Name = "txtVSpindleZMan"
        Me.txtVSpindleZMan.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleZMan.TabIndex = 50
        Me.txtVSpindleZMan.Text = "OZ"
        Me.txtVSpindleZMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleZCal
        '
        Me.txtVSpindleZCal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtVSpindleZCal.Enabled = False
        Me.txtVSpindleZCal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleZCal.Location = New System.Drawing.Point(87, 67)
        Me.txtVSpindleZCal.Name = "txtVSpindleZCal"
        Me.txtVSpindleZCal.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleZCal.TabIndex = 49
        Me.txtVSpindleZCal.Text = "OZ"
        Me.txtVSpindleZCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleYDif
        '
        Me.txtVSpindleYDif.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleYDif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleYDif.Location = New System.Drawing.Point(241, 44)
        Me.txtVSpindleYDif.Name = "txtVSpindleYDif"
        Me.txtVSpindleYDif.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleYDif.TabIndex = 48
        Me.txtVSpindleYDif.Text = "OY"
        Me.txtVSpindleYDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleYMan
        '
        Me.txtVSpindleYMan.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleYMan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleYMan.Location = New System.Drawing.Point(164, 44)
        Me.txtVSpindleYMan.Name = "txtVSpindleYMan"
        Me.txtVSpindleYMan.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleYMan.TabIndex = 47
        Me.txtVSpindleYMan.Text = "OY"
        Me.txtVSpindleYMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleYCal
        '
        Me.txtVSpindleYCal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtVSpindleYCal.Enabled = False
        Me.txtVSpindleYCal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleYCal.Location = New System.Drawing.Point(87, 44)
        Me.txtVSpindleYCal.Name = "txtVSpindleYCal"
        Me.txtVSpindleYCal.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleYCal.TabIndex = 46
        Me.txtVSpindleYCal.Text = "OY"
        Me.txtVSpindleYCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVSpindleDif
        '
        Me.lblVSpindleDif.BackColor = System.Drawing.Color.Transparent
        Me.lblVSpindleDif.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVSpindleDif.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblVSpindleDif.ForeColor = System.Drawing.Color.White
        Me.lblVSpindleDif.Location = New System.Drawing.Point(241, 10)
        Me.lblVSpindleDif.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVSpindleDif.Name = "lblVSpindleDif"
        Me.lblVSpindleDif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVSpindleDif.Size = New System.Drawing.Size(75, 32)
        Me.lblVSpindleDif.TabIndex = 42
        Me.lblVSpindleDif.Text = "Difference"
        Me.lblVSpindleDif.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVSpindleMan
        '
        Me.lblVSpindleMan.BackColor = System.Drawing.Color.Transparent
        Me.lblVSpindleMan.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVSpindleMan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblVSpindleMan.ForeColor = System.Drawing.Color.White
        Me.lblVSpindleMan.Location = New System.Drawing.Point(164, 10)
        Me.lblVSpindleMan.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVSpindleMan.Name = "lblVSpindleMan"
        Me.lblVSpindleMan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVSpindleMan.Size = New System.Drawing.Size(75, 32)
        Me.lblVSpindleMan.TabIndex = 41
        Me.lblVSpindleMan.Text = "Manual Values"
        Me.lblVSpindleMan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVSpindleCal
        '
        Me.lblVSpindleCal.BackColor = System.Drawing.Color.Transparent
        Me.lblVSpindleCal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVSpindleCal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblVSpindleCal.ForeColor = System.Drawing.Color.White
        Me.lblVSpindleCal.Location = New System.Drawing.Point(87, 10)
        Me.lblVSpindleCal.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVSpindleCal.Name = "lblVSpindleCal"
        Me.lblVSpindleCal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVSpindleCal.Size = New System.Drawing.Size(75, 32)
        Me.lblVSpindleCal.TabIndex = 40
        Me.lblVSpindleCal.Text = "Calibrated Values"
        Me.lblVSpindleCal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVSpindleY
        '
        Me.lblVSpindleY.BackColor = System.Drawing.Color.Transparent
        Me.lblVSpindleY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVSpindleY.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblVSpindleY.ForeColor = System.Drawing.Color.White
        Me.lblVSpindleY.Location = New System.Drawing.Point(10, 44)
        Me.lblVSpindleY.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVSpindleY.Name = "lblVSpindleY"
        Me.lblVSpindleY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVSpindleY.Size = New System.Drawing.Size(75, 21)
        Me.lblVSpindleY.TabIndex = 38
        Me.lblVSpindleY.Text = "Y"
        Me.lblVSpindleY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVSpindleZ
        '
        Me.lblVSpindleZ.BackColor = System.Drawing.Color.Transparent
        Me.lblVSpindleZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVSpindleZ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblVSpindleZ.ForeColor = System.Drawing.Color.White
        Me.lblVSpindleZ.Location = New System.Drawing.Point(10, 67)
        Me.lblVSpindleZ.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVSpindleZ.Name = "lblVSpindleZ"
        Me.lblVSpindleZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVSpindleZ.Size = New System.Drawing.Size(75, 21)
        Me.lblVSpindleZ.TabIndex = 37
        Me.lblVSpindleZ.Text = "Z"
        Me.lblVSpindleZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVSpindle
        '
        Me.lblVSpindle.BackColor = System.Drawing.Color.Transparent
        Me.lblVSpindle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVSpindle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblVSpindle.ForeColor = System.Drawing.Color.White
        Me.lblVSpindle.Location = New System.Drawing.Point(10, 10)
        Me.lblVSpindle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVSpindle.Name = "lblVSpindle"
        Me.lblVSpindle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVSpindle.Size = New System.Drawing.Size(75, 32)
        Me.lblVSpindle.TabIndex = 64
        Me.lblVSpindle.Text = "Vertical Spindle"
        Me.lblVSpindle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butSet
        '
        Me.butSet.BackColor = System.Drawing.SystemColors.Control
        Me.butSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.butSet.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.butSet.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butSet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butSet.Location = New System.Drawing.Point(166, 98)
        Me.butSet.Margin = New System.Windows.Forms.Padding(0)
        Me.butSet.Name = "butSet"
        Me.butSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butSet.Size = New System.Drawing.Size(100, 25)
        Me.butSet.TabIndex = 86
        Me.butSet.Text = "Set"
        Me.butSet.UseVisualStyleBackColor = False
        '
        'butReset
        '
        Me.butReset.BackColor = System.Drawing.SystemColors.Control
        Me.butReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.butReset.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butReset.Location = New System.Drawing.Point(56, 98)
        Me.butReset.Margin = New System.Windows.Forms.Padding(0)
        Me.butReset.Name = "butReset"
        Me.butReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butReset.Size = New System.Drawing.Size(100, 25)
        Me.butReset.TabIndex = 87
        Me.butReset.Text = "Reset"
        Me.butReset.UseVisualStyleBackColor = False
        '
        'lnkHelp
        '
        Me.lnkHelp.AutoSize = True
        Me.lnkHelp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lnkHelp.LinkColor = System.Drawing.Color.White
        Me.lnkHelp.Location = New System.Drawing.Point(279, 104)
        Me.lnkHelp.Name = "lnkHelp"
        Me.lnkHelp.Size = New System.Drawing.Size(32, 13)
        Me.lnkHelp.TabIndex = 88
        Me.lnkHelp.TabStop = True
        Me.lnkHelp.Text = "Help"
        '
        'diaManualCalibrationYZ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(323, 133)
        Me.Controls.Add(Me.lnkHelp)
        Me.Controls.Add(Me.butReset)
        Me.Controls.Add(Me.butSet)
        Me.Controls.Add(Me.lblVSpindle)
        Me.Controls.Add(Me.txtVSpindleZDif)
        Me.Controls.Add(Me.txtVSpindleZMan)
        Me.Controls.Add(Me.txtVSpindleZCal)
        Me.Controls.Add(Me.txtVSpindleYDif)
        Me.Controls.Add(Me.txtVSpindleYMan)
        Me.Controls.Add(Me.txtVSpindleYCal)
        Me.Controls.Add(Me.lblVSpindleDif)
        Me.Controls.Add(Me.lblVSpindleMan)
        Me.Controls.Add(Me.lblVSpindleCal)
        Me.Controls.Add(Me.lblVSpindleY)
        Me.Controls.Add(Me.lblVSpindleZ)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "diaManualCalibrationYZ"
        Me.Text = "Manual Calibration (Y & Z)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtVSpindleZDif As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleZMan As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleZCal As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleYDif As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleYMan As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleYCal As System.Windows.Forms.TextBox
    Public WithEvents lblVSpindleDif As System.Windows.Forms.Label
    Public WithEvents lblVSpindleMan As System.Windows.Forms.Label
    Public WithEvents lblVSpindleCal As System.Windows.Forms.Label
    Public WithEvents lblVSpindleY As System.Windows.Forms.Label
    Public WithEvents lblVSpindleZ As System.Windows.Forms.Label
    Public WithEvents lblVSpindle As System.Windows.Forms.Label
    Public WithEvents butSet As System.Windows.Forms.Button
    Public WithEvents butReset As System.Windows.Forms.Button
    Friend WithEvents lnkHelp As System.Windows.Forms.LinkLabel
End Class
