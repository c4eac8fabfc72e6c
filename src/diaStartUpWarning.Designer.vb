<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaStartUpWarning
	Inherits System.Windows.Forms.Form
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
	Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdOffline As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents tmrflash As System.Windows.Forms.Timer
    Public WithEvents lblVersion As System.Windows.Forms.Label
    Public WithEvents lbl3 As System.Windows.Forms.Label
    Public WithEvents lbl2 As System.Windows.Forms.Label
    Public WithEvents lbl1 As System.Windows.Forms.Label
    Public WithEvents lblSafetyNotice As System.Windows.Forms.Label
    Public WithEvents imgLogo As System.Windows.Forms.PictureBox
	Public WithEvents pic1 As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(diaStartUpWarning))
        Me.pic1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdOffline = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lblSafetyNotice = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.tmrflash = New System.Windows.Forms.Timer(Me.components)
        Me.pic1.SuspendLayout()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic1
        '
        Me.pic1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.pic1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic1.Controls.Add(Me.Label1)
        Me.pic1.Controls.Add(Me.cmdOffline)
        Me.pic1.Controls.Add(Me.cmdOK)
        Me.pic1.Controls.Add(Me.lblVersion)
        Me.pic1.Controls.Add(Me.lbl3)
        Me.pic1.Controls.Add(Me.lbl2)
        Me.pic1.Controls.Add(Me.lbl1)
        Me.pic1.Controls.Add(Me.lblSafetyNotice)
        Me.pic1.Controls.Add(Me.imgLogo)
        Me.pic1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pic1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic1.Location = New System.Drawing.Point(-1, -2)
        Me.pic1.Name = "pic1"
        Me.pic1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic1.Size = New System.Drawing.Size(577, 599)
        Me.pic1.TabIndex = 0
        Me.pic1.TabStop = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(60, 205)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(433, 266)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'cmdOffline
        '
        Me.cmdOffline.Location = New System.Drawing.Point(288, 533)
        Me.cmdOffline.Name = "cmdOffline"
        Me.cmdOffline.Size = New System.Drawing.Size(113, 29)
        Me.cmdOffline.TabIndex = 11
        Me.cmdOffline.Text = "Go Offline"
        Me.cmdOffline.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(155, 533)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(113, 29)
        Me.cmdOK.TabIndex = 10
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Black
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Location = New System.Drawing.Point(170, 73)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(78, 19)
        Me.lblVersion.TabIndex = 8
        Me.lblVersion.Text = "Version 1.1.0"
        '
        'lbl3
        '
        Me.lbl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.ForeColor = System.Drawing.Color.White
        Me.lbl3.Location = New System.Drawing.Point(25, 505)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl3.Size = New System.Drawing.Size(520, 19)
        Me.lbl3.TabIndex = 7
        Me.lbl3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl2
        '
        Me.lbl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.ForeColor = System.Drawing.Color.White
        Me.lbl2.Location = New System.Drawing.Point(25, 484)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl2.Size = New System.Drawing.Size(520, 21)
        Me.lbl2.TabIndex = 4
        '
        'lbl1
        '
        Me.lbl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.White
        Me.lbl1.Location = New System.Drawing.Point(25, 132)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl1.Size = New System.Drawing.Size(520, 73)
        Me.lbl1.TabIndex = 2
        '
        'lblSafetyNotice
        '
        Me.lblSafetyNotice.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lblSafetyNotice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSafetyNotice.Font = New System.Drawing.Font("Tahoma", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSafetyNotice.ForeColor = System.Drawing.Color.Red
        Me.lblSafetyNotice.Location = New System.Drawing.Point(128, 106)
        Me.lblSafetyNotice.Name = "lblSafetyNotice"
        Me.lblSafetyNotice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSafetyNotice.Size = New System.Drawing.Size(295, 26)
        Me.lblSafetyNotice.TabIndex = 1
        Me.lblSafetyNotice.Text = "Safety Notice"
        Me.lblSafetyNotice.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgLogo
        '
        Me.imgLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLogo.Image = CType(resources.GetObject("imgLogo.Image"), System.Drawing.Image)
        Me.imgLogo.Location = New System.Drawing.Point(125, 23)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(303, 79)
        Me.imgLogo.TabIndex = 9
        Me.imgLogo.TabStop = False
        '
        'tmrflash
        '
        Me.tmrflash.Enabled = True
        Me.tmrflash.Interval = 500
        '
        'diaStartUpWarning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(572, 574)
        Me.Controls.Add(Me.pic1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(181, 221)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStartUpWarning"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Dialog Caption"
        Me.pic1.ResumeLayout(False)
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
