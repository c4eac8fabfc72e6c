<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaHubCalA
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
        Me.butSetACal = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblAOffsetVal = New System.Windows.Forms.Label
        Me.lblAOffset = New System.Windows.Forms.Label
        Me.txtInstructionsText = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butSetACal
        '
        Me.butSetACal.BackColor = System.Drawing.SystemColors.Control
        Me.butSetACal.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.butSetACal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSetACal.Location = New System.Drawing.Point(318, 187)
        Me.butSetACal.Name = "butSetACal"
        Me.butSetACal.Size = New System.Drawing.Size(100, 25)
        Me.butSetACal.TabIndex = 11
        Me.butSetACal.Text = "Apply Offset"
        Me.butSetACal.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(12, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 300)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'lblAOffsetVal
        '
        Me.lblAOffsetVal.AutoSize = True
        Me.lblAOffsetVal.BackColor = System.Drawing.Color.Transparent
        Me.lblAOffsetVal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAOffsetVal.ForeColor = System.Drawing.Color.White
        Me.lblAOffsetVal.Location = New System.Drawing.Point(372, 166)
        Me.lblAOffsetVal.Name = "lblAOffsetVal"
        Me.lblAOffsetVal.Size = New System.Drawing.Size(23, 13)
        Me.lblAOffsetVal.TabIndex = 111
        Me.lblAOffsetVal.Text = "0.0"
        Me.lblAOffsetVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAOffset
        '
        Me.lblAOffset.BackColor = System.Drawing.Color.Transparent
        Me.lblAOffset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAOffset.ForeColor = System.Drawing.Color.White
        Me.lblAOffset.Location = New System.Drawing.Point(315, 161)
        Me.lblAOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.lblAOffset.Name = "lblAOffset"
        Me.lblAOffset.Size = New System.Drawing.Size(54, 23)
        Me.lblAOffset.TabIndex = 110
        Me.lblAOffset.Text = "A Offset:"
        Me.lblAOffset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInstructionsText
        '
        Me.txtInstructionsText.BackColor = System.Drawing.Color.Transparent
        Me.txtInstructionsText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInstructionsText.ForeColor = System.Drawing.Color.White
        Me.txtInstructionsText.Location = New System.Drawing.Point(9, 9)
        Me.txtInstructionsText.Margin = New System.Windows.Forms.Padding(0)
        Me.txtInstructionsText.Name = "txtInstructionsText"
        Me.txtInstructionsText.Size = New System.Drawing.Size(425, 48)
        Me.txtInstructionsText.TabIndex = 113
        Me.txtInstructionsText.Text = "On the model, determine which side cut mark lines up the most accurately with an " & _
            "edge cut mark.  Click on the corresponding location on the graphic."
        '
        'diaHubCalA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(443, 372)
        Me.Controls.Add(Me.txtInstructionsText)
        Me.Controls.Add(Me.lblAOffsetVal)
        Me.Controls.Add(Me.lblAOffset)
        Me.Controls.Add(Me.butSetACal)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "diaHubCalA"
        Me.Text = "Hub Calibration (A)"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butSetACal As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblAOffsetVal As System.Windows.Forms.Label
    Friend WithEvents lblAOffset As System.Windows.Forms.Label
    Friend WithEvents txtInstructionsText As System.Windows.Forms.Label
End Class
