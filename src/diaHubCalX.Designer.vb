<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaHubCalX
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
        Me.pnlHubTickPick = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblOK = New System.Windows.Forms.Label()
        Me.picOffsetPreview = New System.Windows.Forms.PictureBox()
        Me.txtInstructionsText = New System.Windows.Forms.Label()
        Me.lblTickA1 = New System.Windows.Forms.Label()
        Me.lblTickA2 = New System.Windows.Forms.Label()
        Me.lblTickA3 = New System.Windows.Forms.Label()
        Me.lblTick0 = New System.Windows.Forms.Label()
        Me.lblTickB1 = New System.Windows.Forms.Label()
        Me.lblTickB2 = New System.Windows.Forms.Label()
        Me.lblTickB3 = New System.Windows.Forms.Label()
        Me.pnlHubTickPick.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOffsetPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlHubTickPick
        '
        Me.pnlHubTickPick.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.pnlHubTickPick.BackgroundImage = Global.Matrix_Mill_3._0.My.Resources.Resources.pnlHubCalibrationPicker
        Me.pnlHubTickPick.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlHubTickPick.Controls.Add(Me.PictureBox1)
        Me.pnlHubTickPick.Controls.Add(Me.lblOK)
        Me.pnlHubTickPick.Controls.Add(Me.picOffsetPreview)
        Me.pnlHubTickPick.Controls.Add(Me.txtInstructionsText)
        Me.pnlHubTickPick.Controls.Add(Me.lblTickA1)
        Me.pnlHubTickPick.Controls.Add(Me.lblTickA2)
        Me.pnlHubTickPick.Controls.Add(Me.lblTickA3)
        Me.pnlHubTickPick.Controls.Add(Me.lblTick0)
        Me.pnlHubTickPick.Controls.Add(Me.lblTickB1)
        Me.pnlHubTickPick.Controls.Add(Me.lblTickB2)
        Me.pnlHubTickPick.Controls.Add(Me.lblTickB3)
        Me.pnlHubTickPick.Location = New System.Drawing.Point(19, 19)
        Me.pnlHubTickPick.Name = "pnlHubTickPick"
        Me.pnlHubTickPick.Size = New System.Drawing.Size(302, 336)
        Me.pnlHubTickPick.TabIndex = 6
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(266, 85)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 192)
        Me.PictureBox1.TabIndex = 72
        Me.PictureBox1.TabStop = False
        '
        'lblOK
        '
        Me.lblOK.BackColor = System.Drawing.Color.Black
        Me.lblOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblOK.Image = Global.Matrix_Mill_3._0.My.Resources.Resources.Ok_1
        Me.lblOK.Location = New System.Drawing.Point(12, 289)
        Me.lblOK.Name = "lblOK"
        Me.lblOK.Size = New System.Drawing.Size(122, 26)
        Me.lblOK.TabIndex = 70
        '
        'picOffsetPreview
        '
        Me.picOffsetPreview.BackColor = System.Drawing.Color.Transparent
        Me.picOffsetPreview.Location = New System.Drawing.Point(166, 46)
        Me.picOffsetPreview.Name = "picOffsetPreview"
        Me.picOffsetPreview.Size = New System.Drawing.Size(54, 270)
        Me.picOffsetPreview.TabIndex = 69
        Me.picOffsetPreview.TabStop = False
        '
        'txtInstructionsText
        '
        Me.txtInstructionsText.BackColor = System.Drawing.Color.Black
        Me.txtInstructionsText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInstructionsText.ForeColor = System.Drawing.Color.White
        Me.txtInstructionsText.Location = New System.Drawing.Point(10, 45)
        Me.txtInstructionsText.Name = "txtInstructionsText"
        Me.txtInstructionsText.Padding = New System.Windows.Forms.Padding(3)
        Me.txtInstructionsText.Size = New System.Drawing.Size(126, 242)
        Me.txtInstructionsText.TabIndex = 67
        Me.txtInstructionsText.Text = "Select the button that shows where the cut lines are the most symmetrical over th" & _
            "e notches."
        '
        'lblTickA1
        '
        Me.lblTickA1.BackColor = System.Drawing.Color.Black
        Me.lblTickA1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblTickA1.Image = Global.Matrix_Mill_3._0.My.Resources.Resources.A1_1
        Me.lblTickA1.Location = New System.Drawing.Point(239, 141)
        Me.lblTickA1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTickA1.Name = "lblTickA1"
        Me.lblTickA1.Size = New System.Drawing.Size(24, 25)
        Me.lblTickA1.TabIndex = 6
        Me.lblTickA1.Tag = "1"
        '
        'lblTickA2
        '
        Me.lblTickA2.BackColor = System.Drawing.Color.Black
        Me.lblTickA2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblTickA2.Image = Global.Matrix_Mill_3._0.My.Resources.Resources.A2_1
        Me.lblTickA2.Location = New System.Drawing.Point(239, 113)
        Me.lblTickA2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTickA2.Name = "lblTickA2"
        Me.lblTickA2.Size = New System.Drawing.Size(24, 25)
        Me.lblTickA2.TabIndex = 5
        Me.lblTickA2.Tag = "2"
        '
        'lblTickA3
        '
        Me.lblTickA3.BackColor = System.Drawing.Color.Black
        Me.lblTickA3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblTickA3.Image = Global.Matrix_Mill_3._0.My.Resources.Resources.A3_1
        Me.lblTickA3.Location = New System.Drawing.Point(239, 85)
        Me.lblTickA3.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTickA3.Name = "lblTickA3"
        Me.lblTickA3.Size = New System.Drawing.Size(24, 25)
        Me.lblTickA3.TabIndex = 4
        Me.lblTickA3.Tag = "3"
        '
        'lblTick0
        '
        Me.lblTick0.BackColor = System.Drawing.Color.Black
        Me.lblTick0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblTick0.Image = Global.Matrix_Mill_3._0.My.Resources.Resources.Zero_3
        Me.lblTick0.Location = New System.Drawing.Point(239, 169)
        Me.lblTick0.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTick0.Name = "lblTick0"
        Me.lblTick0.Size = New System.Drawing.Size(24, 25)
        Me.lblTick0.TabIndex = 3
        Me.lblTick0.Tag = "0"
        '
        'lblTickB1
        '
        Me.lblTickB1.BackColor = System.Drawing.Color.Black
        Me.lblTickB1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblTickB1.Image = Global.Matrix_Mill_3._0.My.Resources.Resources.B1_1
        Me.lblTickB1.Location = New System.Drawing.Point(239, 197)
        Me.lblTickB1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTickB1.Name = "lblTickB1"
        Me.lblTickB1.Size = New System.Drawing.Size(24, 25)
        Me.lblTickB1.TabIndex = 2
        Me.lblTickB1.Tag = "-1"
        '
        'lblTickB2
        '
        Me.lblTickB2.BackColor = System.Drawing.Color.Black
        Me.lblTickB2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblTickB2.Image = Global.Matrix_Mill_3._0.My.Resources.Resources.B2_1
        Me.lblTickB2.Location = New System.Drawing.Point(239, 225)
        Me.lblTickB2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTickB2.Name = "lblTickB2"
        Me.lblTickB2.Size = New System.Drawing.Size(24, 25)
        Me.lblTickB2.TabIndex = 1
        Me.lblTickB2.Tag = "-2"
        '
        'lblTickB3
        '
        Me.lblTickB3.BackColor = System.Drawing.Color.Black
        Me.lblTickB3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblTickB3.Image = Global.Matrix_Mill_3._0.My.Resources.Resources.B3_1
        Me.lblTickB3.Location = New System.Drawing.Point(239, 253)
        Me.lblTickB3.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTickB3.Name = "lblTickB3"
        Me.lblTickB3.Size = New System.Drawing.Size(24, 25)
        Me.lblTickB3.TabIndex = 0
        Me.lblTickB3.Tag = "-3"
        '
        'diaHubCalX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = Global.Matrix_Mill_3._0.My.Resources.Resources.pnlHubCalibration
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(340, 374)
        Me.Controls.Add(Me.pnlHubTickPick)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaHubCalX"
        Me.Text = "Hub Calibration (X)"
        Me.pnlHubTickPick.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOffsetPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHubTickPick As System.Windows.Forms.Panel
    Friend WithEvents lblTickA1 As System.Windows.Forms.Label
    Friend WithEvents lblTickA2 As System.Windows.Forms.Label
    Friend WithEvents lblTickA3 As System.Windows.Forms.Label
    Friend WithEvents lblTick0 As System.Windows.Forms.Label
    Friend WithEvents lblTickB1 As System.Windows.Forms.Label
    Friend WithEvents lblTickB2 As System.Windows.Forms.Label
    Friend WithEvents lblTickB3 As System.Windows.Forms.Label
    Friend WithEvents txtInstructionsText As System.Windows.Forms.Label
    Friend WithEvents picOffsetPreview As System.Windows.Forms.PictureBox
    Friend WithEvents lblOK As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
