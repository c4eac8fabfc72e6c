<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaToolSensorOffset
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
        Me.pnlJogControlsContinuous = New System.Windows.Forms.Panel
        Me.lblZpos = New System.Windows.Forms.Label
        Me.lblYpos = New System.Windows.Forms.Label
        Me.lblZmin = New System.Windows.Forms.Label
        Me.lblYmin = New System.Windows.Forms.Label
        Me.lblXpos = New System.Windows.Forms.Label
        Me.lblXmin = New System.Windows.Forms.Label
        Me.pnlCalibrationOptions = New System.Windows.Forms.Panel
        Me.lblSetVToolSensorPosition = New System.Windows.Forms.Label
        Me.lblShowVToolSensorPosition = New System.Windows.Forms.Label
        Me.lblSetHToolSensorPosition = New System.Windows.Forms.Label
        Me.lblShowHToolSensorPosition = New System.Windows.Forms.Label
        Me.picCalibrationAxis = New System.Windows.Forms.PictureBox
        Me.picJogX = New System.Windows.Forms.PictureBox
        Me.picJogZ = New System.Windows.Forms.PictureBox
        Me.picJogY = New System.Windows.Forms.PictureBox
        Me.lblSpeedPlus = New System.Windows.Forms.Label
        Me.lblSpeedText = New System.Windows.Forms.Label
        Me.lblSpeedMinus = New System.Windows.Forms.Label
        Me.pnlJogControlsContinuous.SuspendLayout()
        Me.pnlCalibrationOptions.SuspendLayout()
        CType(Me.picCalibrationAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJogX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJogZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJogY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlJogControlsContinuous
        '
        Me.pnlJogControlsContinuous.BackgroundImage = My.Resources.Resources.pnlControls
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblZpos)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblYpos)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblZmin)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblYmin)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblXpos)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblXmin)
        Me.pnlJogControlsContinuous.Location = New System.Drawing.Point(19, 193)
        Me.pnlJogControlsContinuous.Name = "pnlJogControlsContinuous"
        Me.pnlJogControlsContinuous.Size = New System.Drawing.Size(302, 284)
        Me.pnlJogControlsContinuous.TabIndex = 94
        '
        'lblZpos
        '
        Me.lblZpos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZpos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblZpos.Image = My.Resources.Resources.ControlsDOWN_JOG_1
        Me.lblZpos.Location = New System.Drawing.Point(205, 213)
        Me.lblZpos.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZpos.Name = "lblZpos"
        Me.lblZpos.Size = New System.Drawing.Size(86, 56)
        Me.lblZpos.TabIndex = 9
        Me.lblZpos.Tag = "5"
        Me.lblZpos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYpos
        '
        Me.lblYpos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYpos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblYpos.Image = My.Resources.Resources.ControlsTOWARD_JOG_1
        Me.lblYpos.Location = New System.Drawing.Point(205, 114)
        Me.lblYpos.Margin = New System.Windows.Forms.Padding(0)
        Me.lblYpos.Name = "lblYpos"
        Me.lblYpos.Size = New System.Drawing.Size(86, 56)
        Me.lblYpos.TabIndex = 8
        Me.lblYpos.Tag = "3"
        Me.lblYpos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZmin
        '
        Me.lblZmin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZmin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblZmin.Image = My.Resources.Resources.ControlsUP_JOG_1
        Me.lblZmin.Location = New System.Drawing.Point(11, 213)
        Me.lblZmin.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZmin.Name = "lblZmin"
        Me.lblZmin.Size = New System.Drawing.Size(86, 56)
        Me.lblZmin.TabIndex = 5
        Me.lblZmin.Tag = "4"
        Me.lblZmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYmin
        '
        Me.lblYmin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYmin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblYmin.Image = My.Resources.Resources.ControlsAWAY_JOG_1
        Me.lblYmin.Location = New System.Drawing.Point(11, 114)
        Me.lblYmin.Margin = New System.Windows.Forms.Padding(0)
        Me.lblYmin.Name = "lblYmin"
        Me.lblYmin.Size = New System.Drawing.Size(86, 56)
        Me.lblYmin.TabIndex = 3
        Me.lblYmin.Tag = "2"
        Me.lblYmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXpos
        '
        Me.lblXpos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXpos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblXpos.Image = My.Resources.Resources.ControlsRIGHT_JOG_1
        Me.lblXpos.Location = New System.Drawing.Point(205, 15)
        Me.lblXpos.Margin = New System.Windows.Forms.Padding(0)
        Me.lblXpos.Name = "lblXpos"
        Me.lblXpos.Size = New System.Drawing.Size(86, 56)
        Me.lblXpos.TabIndex = 2
        Me.lblXpos.Tag = "1"
        Me.lblXpos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXmin
        '
        Me.lblXmin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXmin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblXmin.Image = My.Resources.Resources.ControlsLEFT_JOG_1
        Me.lblXmin.Location = New System.Drawing.Point(11, 15)
        Me.lblXmin.Margin = New System.Windows.Forms.Padding(0)
        Me.lblXmin.Name = "lblXmin"
        Me.lblXmin.Size = New System.Drawing.Size(86, 56)
        Me.lblXmin.TabIndex = 1
        Me.lblXmin.Tag = "0"
        Me.lblXmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCalibrationOptions
        '
        Me.pnlCalibrationOptions.BackColor = System.Drawing.Color.Transparent
        Me.pnlCalibrationOptions.BackgroundImage = My.Resources.Resources.pnlCalibrationOptions
        Me.pnlCalibrationOptions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlCalibrationOptions.Controls.Add(Me.lblSetVToolSensorPosition)
        Me.pnlCalibrationOptions.Controls.Add(Me.lblShowVToolSensorPosition)
        Me.pnlCalibrationOptions.Controls.Add(Me.lblSetHToolSensorPosition)
        Me.pnlCalibrationOptions.Controls.Add(Me.lblShowHToolSensorPosition)
        Me.pnlCalibrationOptions.Controls.Add(Me.picCalibrationAxis)
        Me.pnlCalibrationOptions.Location = New System.Drawing.Point(19, 19)
        Me.pnlCalibrationOptions.Name = "pnlCalibrationOptions"
        Me.pnlCalibrationOptions.Size = New System.Drawing.Size(302, 120)
        Me.pnlCalibrationOptions.TabIndex = 0
        '
        'lblSetVToolSensorPosition
        '
        Me.lblSetVToolSensorPosition.BackColor = System.Drawing.Color.Transparent
        Me.lblSetVToolSensorPosition.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSetVToolSensorPosition.Image = My.Resources.Resources.VSet1
        Me.lblSetVToolSensorPosition.Location = New System.Drawing.Point(9, 76)
        Me.lblSetVToolSensorPosition.Name = "lblSetVToolSensorPosition"
        Me.lblSetVToolSensorPosition.Size = New System.Drawing.Size(88, 32)
        Me.lblSetVToolSensorPosition.TabIndex = 105
        '
        'lblShowVToolSensorPosition
        '
        Me.lblShowVToolSensorPosition.BackColor = System.Drawing.Color.Transparent
        Me.lblShowVToolSensorPosition.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblShowVToolSensorPosition.Image = My.Resources.Resources.VShow1
        Me.lblShowVToolSensorPosition.Location = New System.Drawing.Point(9, 37)
        Me.lblShowVToolSensorPosition.Name = "lblShowVToolSensorPosition"
        Me.lblShowVToolSensorPosition.Size = New System.Drawing.Size(88, 32)
        Me.lblShowVToolSensorPosition.TabIndex = 104
        '
        'lblSetHToolSensorPosition
        '
        Me.lblSetHToolSensorPosition.BackColor = System.Drawing.Color.Transparent
        Me.lblSetHToolSensorPosition.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSetHToolSensorPosition.Image = My.Resources.Resources.HSet1
        Me.lblSetHToolSensorPosition.Location = New System.Drawing.Point(204, 76)
        Me.lblSetHToolSensorPosition.Name = "lblSetHToolSensorPosition"
        Me.lblSetHToolSensorPosition.Size = New System.Drawing.Size(88, 32)
        Me.lblSetHToolSensorPosition.TabIndex = 103
        '
        'lblShowHToolSensorPosition
        '
        Me.lblShowHToolSensorPosition.BackColor = System.Drawing.Color.Transparent
        Me.lblShowHToolSensorPosition.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblShowHToolSensorPosition.Image = My.Resources.Resources.HShow1
        Me.lblShowHToolSensorPosition.Location = New System.Drawing.Point(204, 37)
        Me.lblShowHToolSensorPosition.Name = "lblShowHToolSensorPosition"
        Me.lblShowHToolSensorPosition.Size = New System.Drawing.Size(88, 32)
        Me.lblShowHToolSensorPosition.TabIndex = 102
        '
        'picCalibrationAxis
        '
        Me.picCalibrationAxis.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.picCalibrationAxis.Image = My.Resources.Resources.PositionGrayed
        Me.picCalibrationAxis.Location = New System.Drawing.Point(103, 34)
        Me.picCalibrationAxis.Name = "picCalibrationAxis"
        Me.picCalibrationAxis.Size = New System.Drawing.Size(96, 78)
        Me.picCalibrationAxis.TabIndex = 101
        Me.picCalibrationAxis.TabStop = False
        '
        'picJogX
        '
        Me.picJogX.Image = My.Resources.Resources.AxisControls_X
        Me.picJogX.Location = New System.Drawing.Point(126, 193)
        Me.picJogX.Name = "picJogX"
        Me.picJogX.Size = New System.Drawing.Size(88, 86)
        Me.picJogX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJogX.TabIndex = 95
        Me.picJogX.TabStop = False
        '
        'picJogZ
        '
        Me.picJogZ.Image = My.Resources.Resources.AxisControls_Z
        Me.picJogZ.Location = New System.Drawing.Point(126, 391)
        Me.picJogZ.Name = "picJogZ"
        Me.picJogZ.Size = New System.Drawing.Size(88, 86)
        Me.picJogZ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJogZ.TabIndex = 97
        Me.picJogZ.TabStop = False
        '
        'picJogY
        '
        Me.picJogY.Image = My.Resources.Resources.AxisControls_Y
        Me.picJogY.Location = New System.Drawing.Point(126, 292)
        Me.picJogY.Name = "picJogY"
        Me.picJogY.Size = New System.Drawing.Size(88, 86)
        Me.picJogY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJogY.TabIndex = 96
        Me.picJogY.TabStop = False
        '
        'lblSpeedPlus
        '
        Me.lblSpeedPlus.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeedPlus.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblSpeedPlus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSpeedPlus.Image = My.Resources.Resources.SpeedFaster1
        Me.lblSpeedPlus.Location = New System.Drawing.Point(202, 153)
        Me.lblSpeedPlus.Name = "lblSpeedPlus"
        Me.lblSpeedPlus.Size = New System.Drawing.Size(88, 26)
        Me.lblSpeedPlus.TabIndex = 104
        Me.lblSpeedPlus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSpeedText
        '
        Me.lblSpeedText.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeedText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeedText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSpeedText.Image = My.Resources.Resources.SpeedMedFAST
        Me.lblSpeedText.Location = New System.Drawing.Point(140, 153)
        Me.lblSpeedText.Name = "lblSpeedText"
        Me.lblSpeedText.Size = New System.Drawing.Size(60, 26)
        Me.lblSpeedText.TabIndex = 103
        Me.lblSpeedText.Tag = "1"
        Me.lblSpeedText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSpeedMinus
        '
        Me.lblSpeedMinus.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeedMinus.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblSpeedMinus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSpeedMinus.Image = My.Resources.Resources.SpeedSlower1
        Me.lblSpeedMinus.Location = New System.Drawing.Point(50, 153)
        Me.lblSpeedMinus.Name = "lblSpeedMinus"
        Me.lblSpeedMinus.Size = New System.Drawing.Size(88, 26)
        Me.lblSpeedMinus.TabIndex = 102
        Me.lblSpeedMinus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'diaToolSensorOffset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = My.Resources.Resources.pnlToolSensorOffset
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(340, 496)
        Me.Controls.Add(Me.lblSpeedPlus)
        Me.Controls.Add(Me.lblSpeedText)
        Me.Controls.Add(Me.lblSpeedMinus)
        Me.Controls.Add(Me.picJogY)
        Me.Controls.Add(Me.picJogX)
        Me.Controls.Add(Me.picJogZ)
        Me.Controls.Add(Me.pnlJogControlsContinuous)
        Me.Controls.Add(Me.pnlCalibrationOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaToolSensorOffset"
        Me.Text = "Tool Sensor Offset"
        Me.pnlJogControlsContinuous.ResumeLayout(False)
        Me.pnlCalibrationOptions.ResumeLayout(False)
        CType(Me.picCalibrationAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJogX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJogZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJogY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCalibrationOptions As System.Windows.Forms.Panel
    Friend WithEvents pnlJogControlsContinuous As System.Windows.Forms.Panel
    Friend WithEvents lblZpos As System.Windows.Forms.Label
    Friend WithEvents lblYpos As System.Windows.Forms.Label
    Friend WithEvents lblZmin As System.Windows.Forms.Label
    Friend WithEvents lblYmin As System.Windows.Forms.Label
    Friend WithEvents lblXpos As System.Windows.Forms.Label
    Friend WithEvents lblXmin As System.Windows.Forms.Label
    Friend WithEvents picCalibrationAxis As System.Windows.Forms.PictureBox
    Friend WithEvents picJogX As System.Windows.Forms.PictureBox
    Friend WithEvents picJogZ As System.Windows.Forms.PictureBox
    Friend WithEvents picJogY As System.Windows.Forms.PictureBox
    Friend WithEvents lblSetVToolSensorPosition As System.Windows.Forms.Label
    Friend WithEvents lblShowVToolSensorPosition As System.Windows.Forms.Label
    Friend WithEvents lblSetHToolSensorPosition As System.Windows.Forms.Label
    Friend WithEvents lblShowHToolSensorPosition As System.Windows.Forms.Label
    Friend WithEvents lblSpeedPlus As System.Windows.Forms.Label
    Friend WithEvents lblSpeedText As System.Windows.Forms.Label
    Friend WithEvents lblSpeedMinus As System.Windows.Forms.Label
End Class
