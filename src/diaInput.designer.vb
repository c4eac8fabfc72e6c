<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaInput
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents tmrUpdate As System.Windows.Forms.Timer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tmrUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.butOK = New System.Windows.Forms.Button
        Me.lblZPosStatus = New System.Windows.Forms.Label
        Me.lblAStatus = New System.Windows.Forms.Label
        Me.lblToolSensorStatus = New System.Windows.Forms.Label
        Me.lblYPosStatus = New System.Windows.Forms.Label
        Me.lblYMinStatus = New System.Windows.Forms.Label
        Me.lblXPosStatus = New System.Windows.Forms.Label
        Me.lblXMinStatus = New System.Windows.Forms.Label
        Me.lblXMin = New System.Windows.Forms.Label
        Me.lblXPos = New System.Windows.Forms.Label
        Me.lblYMin = New System.Windows.Forms.Label
        Me.lblYPos = New System.Windows.Forms.Label
        Me.lblZMinStatus = New System.Windows.Forms.Label
        Me.lblZMin = New System.Windows.Forms.Label
        Me.lblZPos = New System.Windows.Forms.Label
        Me.lblA = New System.Windows.Forms.Label
        Me.lblToolSensor = New System.Windows.Forms.Label
        Me.lblDoorsStatus = New System.Windows.Forms.Label
        Me.lblDoors = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'butOK
        '
        Me.butOK.BackColor = System.Drawing.SystemColors.Control
        Me.butOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.butOK.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butOK.Location = New System.Drawing.Point(66, 243)
        Me.butOK.Margin = New System.Windows.Forms.Padding(0)
        Me.butOK.Name = "butOK"
        Me.butOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butOK.Size = New System.Drawing.Size(81, 25)
        Me.butOK.TabIndex = 1
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = False
        '
        'lblZPosStatus
        '
        Me.lblZPosStatus.BackColor = System.Drawing.Color.Red
        Me.lblZPosStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZPosStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZPosStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZPosStatus.ForeColor = System.Drawing.Color.Black
        Me.lblZPosStatus.Location = New System.Drawing.Point(132, 135)
        Me.lblZPosStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZPosStatus.Name = "lblZPosStatus"
        Me.lblZPosStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZPosStatus.Size = New System.Drawing.Size(70, 23)
        Me.lblZPosStatus.TabIndex = 34
        Me.lblZPosStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAStatus
        '
        Me.lblAStatus.BackColor = System.Drawing.Color.Red
        Me.lblAStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAStatus.ForeColor = System.Drawing.Color.Black
        Me.lblAStatus.Location = New System.Drawing.Point(132, 160)
        Me.lblAStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblAStatus.Name = "lblAStatus"
        Me.lblAStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAStatus.Size = New System.Drawing.Size(70, 23)
        Me.lblAStatus.TabIndex = 33
        Me.lblAStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblToolSensorStatus
        '
        Me.lblToolSensorStatus.BackColor = System.Drawing.Color.Red
        Me.lblToolSensorStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblToolSensorStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblToolSensorStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToolSensorStatus.ForeColor = System.Drawing.Color.Black
        Me.lblToolSensorStatus.Location = New System.Drawing.Point(132, 185)
        Me.lblToolSensorStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblToolSensorStatus.Name = "lblToolSensorStatus"
        Me.lblToolSensorStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblToolSensorStatus.Size = New System.Drawing.Size(70, 23)
        Me.lblToolSensorStatus.TabIndex = 32
        Me.lblToolSensorStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYPosStatus
        '
        Me.lblYPosStatus.BackColor = System.Drawing.Color.Red
        Me.lblYPosStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYPosStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYPosStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYPosStatus.ForeColor = System.Drawing.Color.Black
        Me.lblYPosStatus.Location = New System.Drawing.Point(132, 85)
        Me.lblYPosStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblYPosStatus.Name = "lblYPosStatus"
        Me.lblYPosStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYPosStatus.Size = New System.Drawing.Size(70, 23)
        Me.lblYPosStatus.TabIndex = 31
        Me.lblYPosStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYMinStatus
        '
        Me.lblYMinStatus.BackColor = System.Drawing.Color.Red
        Me.lblYMinStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYMinStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYMinStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYMinStatus.ForeColor = System.Drawing.Color.Black
        Me.lblYMinStatus.Location = New System.Drawing.Point(132, 60)
        Me.lblYMinStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblYMinStatus.Name = "lblYMinStatus"
        Me.lblYMinStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYMinStatus.Size = New System.Drawing.Size(70, 23)
        Me.lblYMinStatus.TabIndex = 30
        Me.lblYMinStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXPosStatus
        '
        Me.lblXPosStatus.BackColor = System.Drawing.Color.Red
        Me.lblXPosStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblXPosStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblXPosStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXPosStatus.ForeColor = System.Drawing.Color.Black
        Me.lblXPosStatus.Location = New System.Drawing.Point(132, 35)
        Me.lblXPosStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblXPosStatus.Name = "lblXPosStatus"
        Me.lblXPosStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblXPosStatus.Size = New System.Drawing.Size(70, 23)
        Me.lblXPosStatus.TabIndex = 29
        Me.lblXPosStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXMinStatus
        '
        Me.lblXMinStatus.BackColor = System.Drawing.Color.Red
        Me.lblXMinStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblXMinStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblXMinStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXMinStatus.ForeColor = System.Drawing.Color.Black
        Me.lblXMinStatus.Location = New System.Drawing.Point(132, 10)
        Me.lblXMinStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblXMinStatus.Name = "lblXMinStatus"
        Me.lblXMinStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblXMinStatus.Size = New System.Drawing.Size(70, 23)
        Me.lblXMinStatus.TabIndex = 28
        Me.lblXMinStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXMin
        '
        Me.lblXMin.BackColor = System.Drawing.Color.Transparent
        Me.lblXMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblXMin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblXMin.ForeColor = System.Drawing.Color.White
        Me.lblXMin.Location = New System.Drawing.Point(10, 10)
        Me.lblXMin.Margin = New System.Windows.Forms.Padding(0)
        Me.lblXMin.Name = "lblXMin"
        Me.lblXMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblXMin.Size = New System.Drawing.Size(120, 23)
        Me.lblXMin.TabIndex = 27
        Me.lblXMin.Text = "X- Home / Limit"
        Me.lblXMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXPos
        '
        Me.lblXPos.BackColor = System.Drawing.Color.Transparent
        Me.lblXPos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblXPos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblXPos.ForeColor = System.Drawing.Color.White
        Me.lblXPos.Location = New System.Drawing.Point(10, 35)
        Me.lblXPos.Margin = New System.Windows.Forms.Padding(0)
        Me.lblXPos.Name = "lblXPos"
        Me.lblXPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblXPos.Size = New System.Drawing.Size(120, 23)
        Me.lblXPos.TabIndex = 26
        Me.lblXPos.Text = "X+ Limit"
        Me.lblXPos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYMin
        '
        Me.lblYMin.BackColor = System.Drawing.Color.Transparent
        Me.lblYMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYMin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblYMin.ForeColor = System.Drawing.Color.White
        Me.lblYMin.Location = New System.Drawing.Point(10, 60)
        Me.lblYMin.Margin = New System.Windows.Forms.Padding(0)
        Me.lblYMin.Name = "lblYMin"
        Me.lblYMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYMin.Size = New System.Drawing.Size(120, 23)
        Me.lblYMin.TabIndex = 25
        Me.lblYMin.Text = "Y- Home / Limit"
        Me.lblYMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYPos
        '
        Me.lblYPos.BackColor = System.Drawing.Color.Transparent
        Me.lblYPos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYPos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblYPos.ForeColor = System.Drawing.Color.White
        Me.lblYPos.Location = New System.Drawing.Point(10, 85)
        Me.lblYPos.Margin = New System.Windows.Forms.Padding(0)
        Me.lblYPos.Name = "lblYPos"
        Me.lblYPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYPos.Size = New System.Drawing.Size(120, 23)
        Me.lblYPos.TabIndex = 24
        Me.lblYPos.Text = "Y+ Limit"
        Me.lblYPos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZMinStatus
        '
        Me.lblZMinStatus.BackColor = System.Drawing.Color.Red
        Me.lblZMinStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZMinStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZMinStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZMinStatus.ForeColor = System.Drawing.Color.Black
        Me.lblZMinStatus.Location = New System.Drawing.Point(132, 110)
        Me.lblZMinStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZMinStatus.Name = "lblZMinStatus"
        Me.lblZMinStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZMinStatus.Size = New System.Drawing.Size(70, 23)
        Me.lblZMinStatus.TabIndex = 35
        Me.lblZMinStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZMin
        '
        Me.lblZMin.BackColor = System.Drawing.Color.Transparent
        Me.lblZMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZMin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblZMin.ForeColor = System.Drawing.Color.White
        Me.lblZMin.Location = New System.Drawing.Point(10, 110)
        Me.lblZMin.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZMin.Name = "lblZMin"
        Me.lblZMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZMin.Size = New System.Drawing.Size(120, 23)
        Me.lblZMin.TabIndex = 39
        Me.lblZMin.Text = "Z- Limit"
        Me.lblZMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZPos
        '
        Me.lblZPos.BackColor = System.Drawing.Color.Transparent
        Me.lblZPos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZPos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblZPos.ForeColor = System.Drawing.Color.White
        Me.lblZPos.Location = New System.Drawing.Point(10, 135)
        Me.lblZPos.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZPos.Name = "lblZPos"
        Me.lblZPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZPos.Size = New System.Drawing.Size(120, 23)
        Me.lblZPos.TabIndex = 38
        Me.lblZPos.Text = "Z+ Home / Limit"
        Me.lblZPos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblA
        '
        Me.lblA.BackColor = System.Drawing.Color.Transparent
        Me.lblA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblA.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblA.ForeColor = System.Drawing.Color.White
        Me.lblA.Location = New System.Drawing.Point(10, 160)
        Me.lblA.Margin = New System.Windows.Forms.Padding(0)
        Me.lblA.Name = "lblA"
        Me.lblA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblA.Size = New System.Drawing.Size(120, 23)
        Me.lblA.TabIndex = 37
        Me.lblA.Text = "A Home"
        Me.lblA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblToolSensor
        '
        Me.lblToolSensor.BackColor = System.Drawing.Color.Transparent
        Me.lblToolSensor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblToolSensor.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblToolSensor.ForeColor = System.Drawing.Color.White
        Me.lblToolSensor.Location = New System.Drawing.Point(10, 185)
        Me.lblToolSensor.Margin = New System.Windows.Forms.Padding(0)
        Me.lblToolSensor.Name = "lblToolSensor"
        Me.lblToolSensor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblToolSensor.Size = New System.Drawing.Size(120, 23)
        Me.lblToolSensor.TabIndex = 36
        Me.lblToolSensor.Text = "Tool Sensor"
        Me.lblToolSensor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDoorsStatus
        '
        Me.lblDoorsStatus.BackColor = System.Drawing.Color.Red
        Me.lblDoorsStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDoorsStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDoorsStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoorsStatus.ForeColor = System.Drawing.Color.Black
        Me.lblDoorsStatus.Location = New System.Drawing.Point(132, 210)
        Me.lblDoorsStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDoorsStatus.Name = "lblDoorsStatus"
        Me.lblDoorsStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDoorsStatus.Size = New System.Drawing.Size(70, 23)
        Me.lblDoorsStatus.TabIndex = 40
        Me.lblDoorsStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDoors
        '
        Me.lblDoors.BackColor = System.Drawing.Color.Transparent
        Me.lblDoors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDoors.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDoors.ForeColor = System.Drawing.Color.White
        Me.lblDoors.Location = New System.Drawing.Point(10, 210)
        Me.lblDoors.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDoors.Name = "lblDoors"
        Me.lblDoors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDoors.Size = New System.Drawing.Size(120, 23)
        Me.lblDoors.TabIndex = 41
        Me.lblDoors.Text = "Doors"
        Me.lblDoors.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'diaInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(212, 278)
        Me.Controls.Add(Me.lblDoors)
        Me.Controls.Add(Me.lblDoorsStatus)
        Me.Controls.Add(Me.lblZMin)
        Me.Controls.Add(Me.lblZPos)
        Me.Controls.Add(Me.lblA)
        Me.Controls.Add(Me.lblToolSensor)
        Me.Controls.Add(Me.lblZMinStatus)
        Me.Controls.Add(Me.lblZPosStatus)
        Me.Controls.Add(Me.lblAStatus)
        Me.Controls.Add(Me.lblToolSensorStatus)
        Me.Controls.Add(Me.lblYPosStatus)
        Me.Controls.Add(Me.lblYMinStatus)
        Me.Controls.Add(Me.lblXPosStatus)
        Me.Controls.Add(Me.lblXMinStatus)
        Me.Controls.Add(Me.lblXMin)
        Me.Controls.Add(Me.lblXPos)
        Me.Controls.Add(Me.lblYMin)
        Me.Controls.Add(Me.lblYPos)
        Me.Controls.Add(Me.butOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaInput"
        Me.ShowInTaskbar = False
        Me.Text = "Input Status"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents butOK As System.Windows.Forms.Button
    Public WithEvents lblZPosStatus As System.Windows.Forms.Label
    Public WithEvents lblAStatus As System.Windows.Forms.Label
    Public WithEvents lblToolSensorStatus As System.Windows.Forms.Label
    Public WithEvents lblYPosStatus As System.Windows.Forms.Label
    Public WithEvents lblYMinStatus As System.Windows.Forms.Label
    Public WithEvents lblXPosStatus As System.Windows.Forms.Label
    Public WithEvents lblXMinStatus As System.Windows.Forms.Label
    Public WithEvents lblXMin As System.Windows.Forms.Label
    Public WithEvents lblXPos As System.Windows.Forms.Label
    Public WithEvents lblYMin As System.Windows.Forms.Label
    Public WithEvents lblYPos As System.Windows.Forms.Label
    Public WithEvents lblZMinStatus As System.Windows.Forms.Label
    Public WithEvents lblZMin As System.Windows.Forms.Label
    Public WithEvents lblZPos As System.Windows.Forms.Label
    Public WithEvents lblA As System.Windows.Forms.Label
    Public WithEvents lblToolSensor As System.Windows.Forms.Label
    Public WithEvents lblDoorsStatus As System.Windows.Forms.Label
    Public WithEvents lblDoors As System.Windows.Forms.Label
#End Region
End Class
