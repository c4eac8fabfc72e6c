<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaNudge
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
        Me.lblXpos = New System.Windows.Forms.Label
        Me.lblXmin = New System.Windows.Forms.Label
        Me.picJogX = New System.Windows.Forms.PictureBox
        Me.lblSpeedPlus = New System.Windows.Forms.Label
        Me.lblSpeedText = New System.Windows.Forms.Label
        Me.lblSpeedMinus = New System.Windows.Forms.Label
        Me.lblOK = New System.Windows.Forms.Label
        Me.lblCancel = New System.Windows.Forms.Label
        Me.pnlJogControlsContinuous.SuspendLayout()
        CType(Me.picJogX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlJogControlsContinuous
        '
        Me.pnlJogControlsContinuous.BackColor = System.Drawing.Color.Black
        Me.pnlJogControlsContinuous.BackgroundImage = My.Resources.Resources.pnlControls
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblXpos)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblXmin)
        Me.pnlJogControlsContinuous.Location = New System.Drawing.Point(19, 50)
        Me.pnlJogControlsContinuous.Name = "pnlJogControlsContinuous"
        Me.pnlJogControlsContinuous.Size = New System.Drawing.Size(302, 86)
        Me.pnlJogControlsContinuous.TabIndex = 94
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
        'picJogX
        '
        Me.picJogX.Image = My.Resources.Resources.AxisControls_X
        Me.picJogX.Location = New System.Drawing.Point(126, 50)
        Me.picJogX.Name = "picJogX"
        Me.picJogX.Size = New System.Drawing.Size(88, 86)
        Me.picJogX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJogX.TabIndex = 96
        Me.picJogX.TabStop = False
        '
        'lblSpeedPlus
        '
        Me.lblSpeedPlus.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeedPlus.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblSpeedPlus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSpeedPlus.Image = My.Resources.Resources.SpeedFaster1
        Me.lblSpeedPlus.Location = New System.Drawing.Point(202, 10)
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
        Me.lblSpeedText.Location = New System.Drawing.Point(140, 10)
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
        Me.lblSpeedMinus.Location = New System.Drawing.Point(50, 10)
        Me.lblSpeedMinus.Name = "lblSpeedMinus"
        Me.lblSpeedMinus.Size = New System.Drawing.Size(88, 26)
        Me.lblSpeedMinus.TabIndex = 102
        Me.lblSpeedMinus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOK
        '
        Me.lblOK.BackColor = System.Drawing.Color.Black
        Me.lblOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblOK.Image = My.Resources.Resources.Ok_1
        Me.lblOK.Location = New System.Drawing.Point(50, 148)
        Me.lblOK.Name = "lblOK"
        Me.lblOK.Size = New System.Drawing.Size(122, 26)
        Me.lblOK.TabIndex = 105
        '
        'lblCancel
        '
        Me.lblCancel.BackColor = System.Drawing.Color.Black
        Me.lblCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCancel.Image = My.Resources.Resources.Cancel_1
        Me.lblCancel.Location = New System.Drawing.Point(174, 148)
        Me.lblCancel.Name = "lblCancel"
        Me.lblCancel.Size = New System.Drawing.Size(122, 26)
        Me.lblCancel.TabIndex = 106
        '
        'diaNudge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = My.Resources.Resources.pnlNudge
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(340, 190)
        Me.Controls.Add(Me.lblCancel)
        Me.Controls.Add(Me.lblOK)
        Me.Controls.Add(Me.lblSpeedPlus)
        Me.Controls.Add(Me.lblSpeedText)
        Me.Controls.Add(Me.lblSpeedMinus)
        Me.Controls.Add(Me.picJogX)
        Me.Controls.Add(Me.pnlJogControlsContinuous)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaNudge"
        Me.Text = "Nudge"
        Me.pnlJogControlsContinuous.ResumeLayout(False)
        CType(Me.picJogX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlJogControlsContinuous As System.Windows.Forms.Panel
    Friend WithEvents lblXpos As System.Windows.Forms.Label
    Friend WithEvents lblXmin As System.Windows.Forms.Label
    Friend WithEvents picJogX As System.Windows.Forms.PictureBox
    Friend WithEvents lblSpeedPlus As System.Windows.Forms.Label
    Friend WithEvents lblSpeedText As System.Windows.Forms.Label
    Friend WithEvents lblSpeedMinus As System.Windows.Forms.Label
    Friend WithEvents lblOK As System.Windows.Forms.Label
    Friend WithEvents lblCancel As System.Windows.Forms.Label
End Class
