<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaHomingReport
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer. 
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.butOK = New System.Windows.Forms.Button
        Me.lblInches = New System.Windows.Forms.Label
        Me.lblMM = New System.Windows.Forms.Label
        Me.lblSteps1 = New System.Windows.Forms.Label
        Me.lblWarning = New System.Windows.Forms.Label
        Me.lblWarningA = New System.Windows.Forms.Label
        Me.lblWarningZ = New System.Windows.Forms.Label
        Me.lblWarningY = New System.Windows.Forms.Label
        Me.lblWarningX = New System.Windows.Forms.Label
        Me.lblX = New System.Windows.Forms.Label
        Me.lblY = New System.Windows.Forms.Label
        Me.lblZ = New System.Windows.Forms.Label
        Me.lblA = New System.Windows.Forms.Label
        Me.lblDegreesA2 = New System.Windows.Forms.Label
        Me.lblDegreesA1 = New System.Windows.Forms.Label
        Me.lblSteps2 = New System.Windows.Forms.Label
        Me.txtStepsX = New System.Windows.Forms.TextBox
        Me.txtMMX = New System.Windows.Forms.TextBox
        Me.txtInchesX = New System.Windows.Forms.TextBox
        Me.txtInchesY = New System.Windows.Forms.TextBox
        Me.txtMMY = New System.Windows.Forms.TextBox
        Me.txtStepsY = New System.Windows.Forms.TextBox
        Me.txtInchesZ = New System.Windows.Forms.TextBox
        Me.txtMMZ = New System.Windows.Forms.TextBox
        Me.txtStepsZ = New System.Windows.Forms.TextBox
        Me.txtDegA2 = New System.Windows.Forms.TextBox
        Me.txtDegA1 = New System.Windows.Forms.TextBox
        Me.txtStepsA = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'butOK
        '
        Me.butOK.BackColor = System.Drawing.SystemColors.Control
        Me.butOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.butOK.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butOK.Location = New System.Drawing.Point(92, 156)
        Me.butOK.Margin = New System.Windows.Forms.Padding(0)
        Me.butOK.Name = "butOK"
        Me.butOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butOK.Size = New System.Drawing.Size(100, 25)
        Me.butOK.TabIndex = 0
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = False
        '
        'lblInches
        '
        Me.lblInches.BackColor = System.Drawing.Color.Transparent
        Me.lblInches.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInches.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblInches.ForeColor = System.Drawing.Color.White
        Me.lblInches.Location = New System.Drawing.Point(204, 10)
        Me.lblInches.Margin = New System.Windows.Forms.Padding(0)
        Me.lblInches.Name = "lblInches"
        Me.lblInches.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInches.Size = New System.Drawing.Size(70, 21)
        Me.lblInches.TabIndex = 24
        Me.lblInches.Text = "Inches"
        Me.lblInches.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMM
        '
        Me.lblMM.BackColor = System.Drawing.Color.Transparent
        Me.lblMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblMM.ForeColor = System.Drawing.Color.White
        Me.lblMM.Location = New System.Drawing.Point(132, 10)
        Me.lblMM.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMM.Name = "lblMM"
        Me.lblMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMM.Size = New System.Drawing.Size(70, 21)
        Me.lblMM.TabIndex = 23
        Me.lblMM.Text = "mm"
        Me.lblMM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSteps1
        '
        Me.lblSteps1.BackColor = System.Drawing.Color.Transparent
        Me.lblSteps1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSteps1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSteps1.ForeColor = System.Drawing.Color.White
        Me.lblSteps1.Location = New System.Drawing.Point(60, 10)
        Me.lblSteps1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSteps1.Name = "lblSteps1"
        Me.lblSteps1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSteps1.Size = New System.Drawing.Size(70, 21)
        Me.lblSteps1.TabIndex = 22
        Me.lblSteps1.Text = "Steps"
        Me.lblSteps1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWarning
        '
        Me.lblWarning.BackColor = System.Drawing.Color.Transparent
        Me.lblWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWarning.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.ForeColor = System.Drawing.Color.White
        Me.lblWarning.Location = New System.Drawing.Point(10, 156)
        Me.lblWarning.Margin = New System.Windows.Forms.Padding(0)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWarning.Size = New System.Drawing.Size(353, 26)
        Me.lblWarning.TabIndex = 21
        Me.lblWarning.Text = "Errors in the stepping slightly higher than normal have occurred.  They may be un" & _
            "detectable. Slowing the feed rate may reduce error."
        '
        'lblWarningA
        '
        Me.lblWarningA.BackColor = System.Drawing.Color.Transparent
        Me.lblWarningA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWarningA.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningA.ForeColor = System.Drawing.Color.White
        Me.lblWarningA.Location = New System.Drawing.Point(276, 125)
        Me.lblWarningA.Margin = New System.Windows.Forms.Padding(0)
        Me.lblWarningA.Name = "lblWarningA"
        Me.lblWarningA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWarningA.Size = New System.Drawing.Size(90, 21)
        Me.lblWarningA.TabIndex = 12
        Me.lblWarningA.Text = "Warning"
        Me.lblWarningA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWarningZ
        '
        Me.lblWarningZ.BackColor = System.Drawing.Color.Transparent
        Me.lblWarningZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWarningZ.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningZ.ForeColor = System.Drawing.Color.White
        Me.lblWarningZ.Location = New System.Drawing.Point(276, 79)
        Me.lblWarningZ.Margin = New System.Windows.Forms.Padding(0)
        Me.lblWarningZ.Name = "lblWarningZ"
        Me.lblWarningZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWarningZ.Size = New System.Drawing.Size(90, 21)
        Me.lblWarningZ.TabIndex = 11
        Me.lblWarningZ.Text = "Warning"
        Me.lblWarningZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWarningY
        '
        Me.lblWarningY.BackColor = System.Drawing.Color.Transparent
        Me.lblWarningY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWarningY.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningY.ForeColor = System.Drawing.Color.White
        Me.lblWarningY.Location = New System.Drawing.Point(276, 56)
        Me.lblWarningY.Margin = New System.Windows.Forms.Padding(0)
        Me.lblWarningY.Name = "lblWarningY"
        Me.lblWarningY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWarningY.Size = New System.Drawing.Size(90, 21)
        Me.lblWarningY.TabIndex = 10
        Me.lblWarningY.Text = "Warning"
        Me.lblWarningY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWarningX
        '
        Me.lblWarningX.BackColor = System.Drawing.Color.Transparent
        Me.lblWarningX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWarningX.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningX.ForeColor = System.Drawing.Color.White
        Me.lblWarningX.Location = New System.Drawing.Point(276, 33)
        Me.lblWarningX.Margin = New System.Windows.Forms.Padding(0)
        Me.lblWarningX.Name = "lblWarningX"
        Me.lblWarningX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWarningX.Size = New System.Drawing.Size(90, 21)
        Me.lblWarningX.TabIndex = 9
        Me.lblWarningX.Text = "Warning"
        Me.lblWarningX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblX
        '
        Me.lblX.BackColor = System.Drawing.Color.Transparent
        Me.lblX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblX.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblX.ForeColor = System.Drawing.Color.White
        Me.lblX.Location = New System.Drawing.Point(10, 33)
        Me.lblX.Margin = New System.Windows.Forms.Padding(0)
        Me.lblX.Name = "lblX"
        Me.lblX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblX.Size = New System.Drawing.Size(48, 21)
        Me.lblX.TabIndex = 4
        Me.lblX.Text = "X Axis"
        Me.lblX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblY
        '
        Me.lblY.BackColor = System.Drawing.Color.Transparent
        Me.lblY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblY.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblY.ForeColor = System.Drawing.Color.White
        Me.lblY.Location = New System.Drawing.Point(10, 56)
        Me.lblY.Margin = New System.Windows.Forms.Padding(0)
        Me.lblY.Name = "lblY"
        Me.lblY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblY.Size = New System.Drawing.Size(48, 21)
        Me.lblY.TabIndex = 3
        Me.lblY.Text = "Y Axis"
        Me.lblY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZ
        '
        Me.lblZ.BackColor = System.Drawing.Color.Transparent
        Me.lblZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblZ.ForeColor = System.Drawing.Color.White
        Me.lblZ.Location = New System.Drawing.Point(10, 79)
        Me.lblZ.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZ.Size = New System.Drawing.Size(48, 21)
        Me.lblZ.TabIndex = 2
        Me.lblZ.Text = "Z Axis"
        Me.lblZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA
        '
        Me.lblA.BackColor = System.Drawing.Color.Transparent
        Me.lblA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblA.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblA.ForeColor = System.Drawing.Color.White
        Me.lblA.Location = New System.Drawing.Point(10, 125)
        Me.lblA.Margin = New System.Windows.Forms.Padding(0)
        Me.lblA.Name = "lblA"
        Me.lblA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblA.Size = New System.Drawing.Size(49, 21)
        Me.lblA.TabIndex = 1
        Me.lblA.Text = "A Axis"
        Me.lblA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDegreesA2
        '
        Me.lblDegreesA2.BackColor = System.Drawing.Color.Transparent
        Me.lblDegreesA2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDegreesA2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDegreesA2.ForeColor = System.Drawing.Color.White
        Me.lblDegreesA2.Location = New System.Drawing.Point(204, 102)
        Me.lblDegreesA2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDegreesA2.Name = "lblDegreesA2"
        Me.lblDegreesA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDegreesA2.Size = New System.Drawing.Size(70, 21)
        Me.lblDegreesA2.TabIndex = 27
        Me.lblDegreesA2.Text = "°"
        Me.lblDegreesA2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDegreesA1
        '
        Me.lblDegreesA1.BackColor = System.Drawing.Color.Transparent
        Me.lblDegreesA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDegreesA1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDegreesA1.ForeColor = System.Drawing.Color.White
        Me.lblDegreesA1.Location = New System.Drawing.Point(132, 102)
        Me.lblDegreesA1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDegreesA1.Name = "lblDegreesA1"
        Me.lblDegreesA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDegreesA1.Size = New System.Drawing.Size(70, 21)
        Me.lblDegreesA1.TabIndex = 26
        Me.lblDegreesA1.Text = "°"
        Me.lblDegreesA1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSteps2
        '
        Me.lblSteps2.BackColor = System.Drawing.Color.Transparent
        Me.lblSteps2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSteps2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSteps2.ForeColor = System.Drawing.Color.White
        Me.lblSteps2.Location = New System.Drawing.Point(60, 102)
        Me.lblSteps2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSteps2.Name = "lblSteps2"
        Me.lblSteps2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSteps2.Size = New System.Drawing.Size(70, 21)
        Me.lblSteps2.TabIndex = 25
        Me.lblSteps2.Text = "Steps"
        Me.lblSteps2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtStepsX
        '
        Me.txtStepsX.BackColor = System.Drawing.Color.Gainsboro
        Me.txtStepsX.Enabled = False
        Me.txtStepsX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtStepsX.Location = New System.Drawing.Point(60, 33)
        Me.txtStepsX.Name = "txtStepsX"
        Me.txtStepsX.Size = New System.Drawing.Size(70, 21)
        Me.txtStepsX.TabIndex = 28
        Me.txtStepsX.Text = "OX"
        Me.txtStepsX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMMX
        '
        Me.txtMMX.BackColor = System.Drawing.Color.Gainsboro
        Me.txtMMX.Enabled = False
        Me.txtMMX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMMX.Location = New System.Drawing.Point(132, 33)
        Me.txtMMX.Name = "txtMMX"
        Me.txtMMX.Size = New System.Drawing.Size(70, 21)
        Me.txtMMX.TabIndex = 29
        Me.txtMMX.Text = "OX"
        Me.txtMMX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInchesX
        '
        Me.txtInchesX.BackColor = System.Drawing.Color.Gainsboro
        Me.txtInchesX.Enabled = False
        Me.txtInchesX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInchesX.Location = New System.Drawing.Point(204, 33)
        Me.txtInchesX.Name = "txtInchesX"
        Me.txtInchesX.Size = New System.Drawing.Size(70, 21)
        Me.txtInchesX.TabIndex = 30
        Me.txtInchesX.Text = "OX"
        Me.txtInchesX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInchesY
        '
        Me.txtInchesY.BackColor = System.Drawing.Color.Gainsboro
        Me.txtInchesY.Enabled = False
        Me.txtInchesY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInchesY.Location = New System.Drawing.Point(204, 56)
        Me.txtInchesY.Name = "txtInchesY"
        Me.txtInchesY.Size = New System.Drawing.Size(70, 21)
        Me.txtInchesY.TabIndex = 33
        Me.txtInchesY.Text = "OY"
        Me.txtInchesY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMMY
        '
        Me.txtMMY.BackColor = System.Drawing.Color.Gainsboro
        Me.txtMMY.Enabled = False
        Me.txtMMY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMMY.Location = New System.Drawing.Point(132, 56)
        Me.txtMMY.Name = "txtMMY"
        Me.txtMMY.Size = New System.Drawing.Size(70, 21)
        Me.txtMMY.TabIndex = 32
        Me.txtMMY.Text = "OY"
        Me.txtMMY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtStepsY
        '
        Me.txtStepsY.BackColor = System.Drawing.Color.Gainsboro
        Me.txtStepsY.Enabled = False
        Me.txtStepsY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtStepsY.Location = New System.Drawing.Point(60, 56)
        Me.txtStepsY.Name = "txtStepsY"
        Me.txtStepsY.Size = New System.Drawing.Size(70, 21)
        Me.txtStepsY.TabIndex = 31
        Me.txtStepsY.Text = "OY"
        Me.txtStepsY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInchesZ
        '
        Me.txtInchesZ.BackColor = System.Drawing.Color.Gainsboro
        Me.txtInchesZ.Enabled = False
        Me.txtInchesZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInchesZ.Location = New System.Drawing.Point(204, 79)
        Me.txtInchesZ.Name = "txtInchesZ"
        Me.txtInchesZ.Size = New System.Drawing.Size(70, 21)
        Me.txtInchesZ.TabIndex = 36
        Me.txtInchesZ.Text = "OZ"
        Me.txtInchesZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMMZ
        '
        Me.txtMMZ.BackColor = System.Drawing.Color.Gainsboro
        Me.txtMMZ.Enabled = False
        Me.txtMMZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMMZ.Location = New System.Drawing.Point(132, 79)
        Me.txtMMZ.Name = "txtMMZ"
        Me.txtMMZ.Size = New System.Drawing.Size(70, 21)
        Me.txtMMZ.TabIndex = 35
        Me.txtMMZ.Text = "OZ"
        Me.txtMMZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtStepsZ
        '
        Me.txtStepsZ.BackColor = System.Drawing.Color.Gainsboro
        Me.txtStepsZ.Enabled = False
        Me.txtStepsZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtStepsZ.Location = New System.Drawing.Point(60, 79)
        Me.txtStepsZ.Name = "txtStepsZ"
        Me.txtStepsZ.Size = New System.Drawing.Size(70, 21)
        Me.txtStepsZ.TabIndex = 34
        Me.txtStepsZ.Text = "OZ"
        Me.txtStepsZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDegA2
        '
        Me.txtDegA2.BackColor = System.Drawing.Color.Gainsboro
        Me.txtDegA2.Enabled = False
        Me.txtDegA2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDegA2.Location = New System.Drawing.Point(204, 125)
        Me.txtDegA2.Name = "txtDegA2"
        Me.txtDegA2.Size = New System.Drawing.Size(70, 21)
        Me.txtDegA2.TabIndex = 39
        Me.txtDegA2.Text = "OA"
        Me.txtDegA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDegA1
        '
        Me.txtDegA1.BackColor = System.Drawing.Color.Gainsboro
        Me.txtDegA1.Enabled = False
        Me.txtDegA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDegA1.Location = New System.Drawing.Point(132, 125)
        Me.txtDegA1.Name = "txtDegA1"
        Me.txtDegA1.Size = New System.Drawing.Size(70, 21)
        Me.txtDegA1.TabIndex = 38
        Me.txtDegA1.Text = "OA"
        Me.txtDegA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtStepsA
        '
        Me.txtStepsA.BackColor = System.Drawing.Color.Gainsboro
        Me.txtStepsA.Enabled = False
        Me.txtStepsA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtStepsA.Location = New System.Drawing.Point(60, 125)
        Me.txtStepsA.Name = "txtStepsA"
        Me.txtStepsA.Size = New System.Drawing.Size(70, 21)
        Me.txtStepsA.TabIndex = 37
        Me.txtStepsA.Text = "OA"
        Me.txtStepsA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'diaHomingReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(284, 191)
        Me.Controls.Add(Me.txtDegA2)
        Me.Controls.Add(Me.txtDegA1)
        Me.Controls.Add(Me.txtStepsA)
        Me.Controls.Add(Me.txtInchesZ)
        Me.Controls.Add(Me.txtMMZ)
        Me.Controls.Add(Me.txtStepsZ)
        Me.Controls.Add(Me.txtInchesY)
        Me.Controls.Add(Me.txtMMY)
        Me.Controls.Add(Me.txtStepsY)
        Me.Controls.Add(Me.txtInchesX)
        Me.Controls.Add(Me.txtMMX)
        Me.Controls.Add(Me.txtStepsX)
        Me.Controls.Add(Me.lblDegreesA2)
        Me.Controls.Add(Me.lblDegreesA1)
        Me.Controls.Add(Me.lblSteps2)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.lblInches)
        Me.Controls.Add(Me.lblMM)
        Me.Controls.Add(Me.lblSteps1)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.lblWarningA)
        Me.Controls.Add(Me.lblWarningZ)
        Me.Controls.Add(Me.lblWarningY)
        Me.Controls.Add(Me.lblWarningX)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblZ)
        Me.Controls.Add(Me.lblA)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaHomingReport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Homing Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents butOK As System.Windows.Forms.Button
    Public WithEvents lblInches As System.Windows.Forms.Label
    Public WithEvents lblMM As System.Windows.Forms.Label
    Public WithEvents lblSteps1 As System.Windows.Forms.Label
    Public WithEvents lblWarning As System.Windows.Forms.Label
    Public WithEvents lblWarningA As System.Windows.Forms.Label
    Public WithEvents lblWarningZ As System.Windows.Forms.Label
    Public WithEvents lblWarningY As System.Windows.Forms.Label
    Public WithEvents lblWarningX As System.Windows.Forms.Label
    Public WithEvents lblX As System.Windows.Forms.Label
    Public WithEvents lblY As System.Windows.Forms.Label
    Public WithEvents lblZ As System.Windows.Forms.Label
    Public WithEvents lblA As System.Windows.Forms.Label
    Public WithEvents lblDegreesA2 As System.Windows.Forms.Label
    Public WithEvents lblDegreesA1 As System.Windows.Forms.Label
    Public WithEvents lblSteps2 As System.Windows.Forms.Label
    Friend WithEvents txtStepsX As System.Windows.Forms.TextBox
    Friend WithEvents txtMMX As System.Windows.Forms.TextBox
    Friend WithEvents txtInchesX As System.Windows.Forms.TextBox
    Friend WithEvents txtInchesY As System.Windows.Forms.TextBox
    Friend WithEvents txtMMY As System.Windows.Forms.TextBox
    Friend WithEvents txtStepsY As System.Windows.Forms.TextBox
    Friend WithEvents txtInchesZ As System.Windows.Forms.TextBox
    Friend WithEvents txtMMZ As System.Windows.Forms.TextBox
    Friend WithEvents txtStepsZ As System.Windows.Forms.TextBox
    Friend WithEvents txtDegA2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDegA1 As System.Windows.Forms.TextBox
    Friend WithEvents txtStepsA As System.Windows.Forms.TextBox
#End Region
End Class
