<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaSerialMill
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
	Public WithEvents lblSerial As System.Windows.Forms.Label
    Public WithEvents butOK As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtSerial = New System.Windows.Forms.TextBox()
        Me.lblSerial = New System.Windows.Forms.Label()
        Me.butOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtSerial
        '
        Me.txtSerial.BackColor = System.Drawing.Color.Silver
        Me.txtSerial.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerial.ForeColor = System.Drawing.Color.Black
        Me.txtSerial.Location = New System.Drawing.Point(10, 33)
        Me.txtSerial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(256, 23)
        Me.txtSerial.TabIndex = 113
        '
        'lblSerial
        '
        Me.lblSerial.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lblSerial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSerial.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerial.ForeColor = System.Drawing.Color.White
        Me.lblSerial.Location = New System.Drawing.Point(10, 10)
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSerial.Size = New System.Drawing.Size(256, 23)
        Me.lblSerial.TabIndex = 115
        Me.lblSerial.Text = "Please enter the serial number of your mill."
        Me.lblSerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butOK
        '
        Me.butOK.BackColor = System.Drawing.SystemColors.Control
        Me.butOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.butOK.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butOK.Location = New System.Drawing.Point(88, 66)
        Me.butOK.Margin = New System.Windows.Forms.Padding(0)
        Me.butOK.Name = "butOK"
        Me.butOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butOK.Size = New System.Drawing.Size(100, 25)
        Me.butOK.TabIndex = 116
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = False
        '
        'diaSerialMill
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(276, 101)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.lblSerial)
        Me.Controls.Add(Me.txtSerial)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "diaSerialMill"
        Me.Text = "Set Mill Serial"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
