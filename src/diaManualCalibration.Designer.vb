<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaManualCalibration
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
        Me.txtVSpindleXDif = New System.Windows.Forms.TextBox
        Me.txtVSpindleXMan = New System.Windows.Forms.TextBox
        Me.txtVSpindleXCal = New System.Windows.Forms.TextBox
        Me.lblVSpindleDif = New System.Windows.Forms.Label
        Me.lblVSpindleMan = New System.Windows.Forms.Label
        Me.lblVSpindleCal = New System.Windows.Forms.Label
        Me.lblVSpindleX = New System.Windows.Forms.Label
        Me.lblVSpindleY = New System.Windows.Forms.Label
        Me.lblVSpindleZ = New System.Windows.Forms.Label
        Me.txtVSpindleAHubDif = New System.Windows.Forms.TextBox
        Me.txtVSpindleAHubMan = New System.Windows.Forms.TextBox
        Me.txtVSpindleAHubCal = New System.Windows.Forms.TextBox
        Me.txtVSpindleXHubDif = New System.Windows.Forms.TextBox
        Me.txtVSpindleXHubMan = New System.Windows.Forms.TextBox
        Me.txtVSpindleXHubCal = New System.Windows.Forms.TextBox
        Me.txtVSpindleADif = New System.Windows.Forms.TextBox
        Me.txtVSpindleAMan = New System.Windows.Forms.TextBox
        Me.txtVSpindleACal = New System.Windows.Forms.TextBox
        Me.lblVSpindleA = New System.Windows.Forms.Label
        Me.lblVSpindleXHub = New System.Windows.Forms.Label
        Me.lblVSpindleAHub = New System.Windows.Forms.Label
        Me.lblVSpindle = New System.Windows.Forms.Label
        Me.lblHSpindle = New System.Windows.Forms.Label
        Me.txtHSpindleZDif = New System.Windows.Forms.TextBox
        Me.txtHSpindleZMan = New System.Windows.Forms.TextBox
        Me.txtHSpindleZCal = New System.Windows.Forms.TextBox
        Me.txtHSpindleYDif = New System.Windows.Forms.TextBox
        Me.txtHSpindleYMan = New System.Windows.Forms.TextBox
        Me.txtHSpindleYCal = New System.Windows.Forms.TextBox
        Me.lblHSpindleDif = New System.Windows.Forms.Label
        Me.lblHSpindleMan = New System.Windows.Forms.Label
        Me.lblHSpindleCal = New System.Windows.Forms.Label
        Me.lblHSpindleY = New System.Windows.Forms.Label
        Me.lblHSpindleZ = New System.Windows.Forms.Label
        Me.butSet = New System.Windows.Forms.Button
        Me.butReset = New System.Windows.Forms.Button
        Me.txtSpindleSpacingXDif = New System.Windows.Forms.TextBox
        Me.lblSpindleSpacingDif = New System.Windows.Forms.Label
        Me.txtSpindleSpacingXMan = New System.Windows.Forms.TextBox
        Me.lblSpindleSpacingMan = New System.Windows.Forms.Label
        Me.txtSpindleSpacingXCal = New System.Windows.Forms.TextBox
        Me.lblSpindleSpacingCal = New System.Windows.Forms.Label
        Me.lblSpindleSpacingX = New System.Windows.Forms.Label
        Me.lblSpindleSpacing = New System.Windows.Forms.Label
        Me.butVSpindleAShow = New System.Windows.Forms.Button
        Me.butVSpindleAHubShow = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtVSpindleZDif
        '
        Me.txtVSpindleZDif.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleZDif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleZDif.Location = New System.Drawing.Point(241, 90)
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
        Me.txtVSpindleZMan.Location = New System.Drawing.Point(164, 90)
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
        Me.txtVSpindleZCal.Location = New System.Drawing.Point(87, 90)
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
        Me.txtVSpindleYDif.Location = New System.Drawing.Point(241, 67)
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
        Me.txtVSpindleYMan.Location = New System.Drawing.Point(164, 67)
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
        Me.txtVSpindleYCal.Location = New System.Drawing.Point(87, 67)
        Me.txtVSpindleYCal.Name = "txtVSpindleYCal"
        Me.txtVSpindleYCal.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleYCal.TabIndex = 46
        Me.txtVSpindleYCal.Text = "OY"
        Me.txtVSpindleYCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleXDif
        '
        Me.txtVSpindleXDif.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleXDif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleXDif.Location = New System.Drawing.Point(241, 44)
        Me.txtVSpindleXDif.Name = "txtVSpindleXDif"
        Me.txtVSpindleXDif.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleXDif.TabIndex = 45
        Me.txtVSpindleXDif.Text = "OX"
        Me.txtVSpindleXDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleXMan
        '
        Me.txtVSpindleXMan.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleXMan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleXMan.Location = New System.Drawing.Point(164, 44)
        Me.txtVSpindleXMan.Name = "txtVSpindleXMan"
        Me.txtVSpindleXMan.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleXMan.TabIndex = 44
        Me.txtVSpindleXMan.Text = "OX"
        Me.txtVSpindleXMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleXCal
        '
        Me.txtVSpindleXCal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtVSpindleXCal.Enabled = False
        Me.txtVSpindleXCal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleXCal.Location = New System.Drawing.Point(87, 44)
        Me.txtVSpindleXCal.Name = "txtVSpindleXCal"
        Me.txtVSpindleXCal.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleXCal.TabIndex = 43
        Me.txtVSpindleXCal.Text = "OX"
        Me.txtVSpindleXCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'lblVSpindleX
        '
        Me.lblVSpindleX.BackColor = System.Drawing.Color.Transparent
        Me.lblVSpindleX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVSpindleX.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblVSpindleX.ForeColor = System.Drawing.Color.White
        Me.lblVSpindleX.Location = New System.Drawing.Point(10, 44)
        Me.lblVSpindleX.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVSpindleX.Name = "lblVSpindleX"
        Me.lblVSpindleX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVSpindleX.Size = New System.Drawing.Size(75, 21)
        Me.lblVSpindleX.TabIndex = 39
        Me.lblVSpindleX.Text = "X"
        Me.lblVSpindleX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVSpindleY
        '
        Me.lblVSpindleY.BackColor = System.Drawing.Color.Transparent
        Me.lblVSpindleY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVSpindleY.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblVSpindleY.ForeColor = System.Drawing.Color.White
        Me.lblVSpindleY.Location = New System.Drawing.Point(10, 67)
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
        Me.lblVSpindleZ.Location = New System.Drawing.Point(10, 90)
        Me.lblVSpindleZ.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVSpindleZ.Name = "lblVSpindleZ"
        Me.lblVSpindleZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVSpindleZ.Size = New System.Drawing.Size(75, 21)
        Me.lblVSpindleZ.TabIndex = 37
        Me.lblVSpindleZ.Text = "Z"
        Me.lblVSpindleZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVSpindleAHubDif
        '
        Me.txtVSpindleAHubDif.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleAHubDif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleAHubDif.Location = New System.Drawing.Point(241, 159)
        Me.txtVSpindleAHubDif.Name = "txtVSpindleAHubDif"
        Me.txtVSpindleAHubDif.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleAHubDif.TabIndex = 63
        Me.txtVSpindleAHubDif.Text = "OA"
        Me.txtVSpindleAHubDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleAHubMan
        '
        Me.txtVSpindleAHubMan.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleAHubMan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleAHubMan.Location = New System.Drawing.Point(164, 159)
        Me.txtVSpindleAHubMan.Name = "txtVSpindleAHubMan"
        Me.txtVSpindleAHubMan.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleAHubMan.TabIndex = 62
        Me.txtVSpindleAHubMan.Text = "OA"
        Me.txtVSpindleAHubMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleAHubCal
        '
        Me.txtVSpindleAHubCal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtVSpindleAHubCal.Enabled = False
        Me.txtVSpindleAHubCal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleAHubCal.Location = New System.Drawing.Point(87, 159)
        Me.txtVSpindleAHubCal.Name = "txtVSpindleAHubCal"
        Me.txtVSpindleAHubCal.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleAHubCal.TabIndex = 61
        Me.txtVSpindleAHubCal.Text = "OA"
        Me.txtVSpindleAHubCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleXHubDif
        '
        Me.txtVSpindleXHubDif.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleXHubDif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleXHubDif.Location = New System.Drawing.Point(241, 136)
        Me.txtVSpindleXHubDif.Name = "txtVSpindleXHubDif"
        Me.txtVSpindleXHubDif.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleXHubDif.TabIndex = 60
        Me.txtVSpindleXHubDif.Text = "OX"
        Me.txtVSpindleXHubDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleXHubMan
        '
        Me.txtVSpindleXHubMan.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleXHubMan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleXHubMan.Location = New System.Drawing.Point(164, 136)
        Me.txtVSpindleXHubMan.Name = "txtVSpindleXHubMan"
        Me.txtVSpindleXHubMan.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleXHubMan.TabIndex = 59
        Me.txtVSpindleXHubMan.Text = "OX"
        Me.txtVSpindleXHubMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleXHubCal
        '
        Me.txtVSpindleXHubCal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtVSpindleXHubCal.Enabled = False
        Me.txtVSpindleXHubCal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleXHubCal.Location = New System.Drawing.Point(87, 136)
        Me.txtVSpindleXHubCal.Name = "txtVSpindleXHubCal"
        Me.txtVSpindleXHubCal.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleXHubCal.TabIndex = 58
        Me.txtVSpindleXHubCal.Text = "OX"
        Me.txtVSpindleXHubCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleADif
        '
        Me.txtVSpindleADif.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleADif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleADif.Location = New System.Drawing.Point(241, 113)
        Me.txtVSpindleADif.Name = "txtVSpindleADif"
        Me.txtVSpindleADif.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleADif.TabIndex = 57
        Me.txtVSpindleADif.Text = "OA"
        Me.txtVSpindleADif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleAMan
        '
        Me.txtVSpindleAMan.BackColor = System.Drawing.Color.Silver
        Me.txtVSpindleAMan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleAMan.Location = New System.Drawing.Point(164, 113)
        Me.txtVSpindleAMan.Name = "txtVSpindleAMan"
        Me.txtVSpindleAMan.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleAMan.TabIndex = 56
        Me.txtVSpindleAMan.Text = "OA"
        Me.txtVSpindleAMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVSpindleACal
        '
        Me.txtVSpindleACal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtVSpindleACal.Enabled = False
        Me.txtVSpindleACal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVSpindleACal.Location = New System.Drawing.Point(87, 113)
        Me.txtVSpindleACal.Name = "txtVSpindleACal"
        Me.txtVSpindleACal.Size = New System.Drawing.Size(75, 21)
        Me.txtVSpindleACal.TabIndex = 55
        Me.txtVSpindleACal.Text = "OA"
        Me.txtVSpindleACal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVSpindleA
        '
        Me.lblVSpindleA.BackColor = System.Drawing.Color.Transparent
        Me.lblVSpindleA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVSpindleA.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblVSpindleA.ForeColor = System.Drawing.Color.White
        Me.lblVSpindleA.Location = New System.Drawing.Point(10, 113)
        Me.lblVSpindleA.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVSpindleA.Name = "lblVSpindleA"
        Me.lblVSpindleA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVSpindleA.Size = New System.Drawing.Size(75, 21)
        Me.lblVSpindleA.TabIndex = 54
        Me.lblVSpindleA.Text = "A"
        Me.lblVSpindleA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVSpindleXHub
        '
        Me.lblVSpindleXHub.BackColor = System.Drawing.Color.Transparent
        Me.lblVSpindleXHub.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVSpindleXHub.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblVSpindleXHub.ForeColor = System.Drawing.Color.White
        Me.lblVSpindleXHub.Location = New System.Drawing.Point(10, 136)
        Me.lblVSpindleXHub.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVSpindleXHub.Name = "lblVSpindleXHub"
        Me.lblVSpindleXHub.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVSpindleXHub.Size = New System.Drawing.Size(75, 21)
        Me.lblVSpindleXHub.TabIndex = 53
        Me.lblVSpindleXHub.Text = "X-Hub"
        Me.lblVSpindleXHub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVSpindleAHub
        '
        Me.lblVSpindleAHub.BackColor = System.Drawing.Color.Transparent
        Me.lblVSpindleAHub.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVSpindleAHub.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblVSpindleAHub.ForeColor = System.Drawing.Color.White
        Me.lblVSpindleAHub.Location = New System.Drawing.Point(10, 159)
        Me.lblVSpindleAHub.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVSpindleAHub.Name = "lblVSpindleAHub"
        Me.lblVSpindleAHub.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVSpindleAHub.Size = New System.Drawing.Size(75, 21)
        Me.lblVSpindleAHub.TabIndex = 52
        Me.lblVSpindleAHub.Text = "A-Hub"
        Me.lblVSpindleAHub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblHSpindle
        '
        Me.lblHSpindle.BackColor = System.Drawing.Color.Transparent
        Me.lblHSpindle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHSpindle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblHSpindle.ForeColor = System.Drawing.Color.White
        Me.lblHSpindle.Location = New System.Drawing.Point(10, 190)
        Me.lblHSpindle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblHSpindle.Name = "lblHSpindle"
        Me.lblHSpindle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHSpindle.Size = New System.Drawing.Size(75, 32)
        Me.lblHSpindle.TabIndex = 76
        Me.lblHSpindle.Text = "Horizontal Spindle"
        Me.lblHSpindle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHSpindleZDif
        '
        Me.txtHSpindleZDif.BackColor = System.Drawing.Color.Silver
        Me.txtHSpindleZDif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHSpindleZDif.Location = New System.Drawing.Point(241, 247)
        Me.txtHSpindleZDif.Name = "txtHSpindleZDif"
        Me.txtHSpindleZDif.Size = New System.Drawing.Size(75, 21)
        Me.txtHSpindleZDif.TabIndex = 75
        Me.txtHSpindleZDif.Text = "OZ"
        Me.txtHSpindleZDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHSpindleZMan
        '
        Me.txtHSpindleZMan.BackColor = System.Drawing.Color.Silver
        Me.txtHSpindleZMan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHSpindleZMan.Location = New System.Drawing.Point(164, 247)
        Me.txtHSpindleZMan.Name = "txtHSpindleZMan"
        Me.txtHSpindleZMan.Size = New System.Drawing.Size(75, 21)
        Me.txtHSpindleZMan.TabIndex = 74
        Me.txtHSpindleZMan.Text = "OZ"
        Me.txtHSpindleZMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHSpindleZCal
        '
        Me.txtHSpindleZCal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtHSpindleZCal.Enabled = False
        Me.txtHSpindleZCal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHSpindleZCal.Location = New System.Drawing.Point(87, 247)
        Me.txtHSpindleZCal.Name = "txtHSpindleZCal"
        Me.txtHSpindleZCal.Size = New System.Drawing.Size(75, 21)
        Me.txtHSpindleZCal.TabIndex = 73
        Me.txtHSpindleZCal.Text = "OZ"
        Me.txtHSpindleZCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHSpindleYDif
        '
        Me.txtHSpindleYDif.BackColor = System.Drawing.Color.Silver
        Me.txtHSpindleYDif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHSpindleYDif.Location = New System.Drawing.Point(241, 224)
        Me.txtHSpindleYDif.Name = "txtHSpindleYDif"
        Me.txtHSpindleYDif.Size = New System.Drawing.Size(75, 21)
        Me.txtHSpindleYDif.TabIndex = 72
        Me.txtHSpindleYDif.Text = "OY"
        Me.txtHSpindleYDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHSpindleYMan
        '
        Me.txtHSpindleYMan.BackColor = System.Drawing.Color.Silver
        Me.txtHSpindleYMan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHSpindleYMan.Location = New System.Drawing.Point(164, 224)
        Me.txtHSpindleYMan.Name = "txtHSpindleYMan"
        Me.txtHSpindleYMan.Size = New System.Drawing.Size(75, 21)
        Me.txtHSpindleYMan.TabIndex = 71
        Me.txtHSpindleYMan.Text = "OY"
        Me.txtHSpindleYMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHSpindleYCal
        '
        Me.txtHSpindleYCal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtHSpindleYCal.Enabled = False
        Me.txtHSpindleYCal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHSpindleYCal.Location = New System.Drawing.Point(87, 224)
        Me.txtHSpindleYCal.Name = "txtHSpindleYCal"
        Me.txtHSpindleYCal.Size = New System.Drawing.Size(75, 21)
        Me.txtHSpindleYCal.TabIndex = 70
        Me.txtHSpindleYCal.Text = "OY"
        Me.txtHSpindleYCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHSpindleDif
        '
        Me.lblHSpindleDif.BackColor = System.Drawing.Color.Transparent
        Me.lblHSpindleDif.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHSpindleDif.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblHSpindleDif.ForeColor = System.Drawing.Color.White
        Me.lblHSpindleDif.Location = New System.Drawing.Point(241, 190)
        Me.lblHSpindleDif.Margin = New System.Windows.Forms.Padding(0)
        Me.lblHSpindleDif.Name = "lblHSpindleDif"
        Me.lblHSpindleDif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHSpindleDif.Size = New System.Drawing.Size(75, 32)
        Me.lblHSpindleDif.TabIndex = 69
        Me.lblHSpindleDif.Text = "Difference"
        Me.lblHSpindleDif.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHSpindleMan
        '
        Me.lblHSpindleMan.BackColor = System.Drawing.Color.Transparent
        Me.lblHSpindleMan.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHSpindleMan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblHSpindleMan.ForeColor = System.Drawing.Color.White
        Me.lblHSpindleMan.Location = New System.Drawing.Point(164, 190)
        Me.lblHSpindleMan.Margin = New System.Windows.Forms.Padding(0)
        Me.lblHSpindleMan.Name = "lblHSpindleMan"
        Me.lblHSpindleMan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHSpindleMan.Size = New System.Drawing.Size(75, 32)
        Me.lblHSpindleMan.TabIndex = 68
        Me.lblHSpindleMan.Text = "Manual Values"
        Me.lblHSpindleMan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHSpindleCal
        '
        Me.lblHSpindleCal.BackColor = System.Drawing.Color.Transparent
        Me.lblHSpindleCal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHSpindleCal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblHSpindleCal.ForeColor = System.Drawing.Color.White
        Me.lblHSpindleCal.Location = New System.Drawing.Point(87, 190)
        Me.lblHSpindleCal.Margin = New System.Windows.Forms.Padding(0)
        Me.lblHSpindleCal.Name = "lblHSpindleCal"
        Me.lblHSpindleCal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHSpindleCal.Size = New System.Drawing.Size(75, 32)
        Me.lblHSpindleCal.TabIndex = 67
        Me.lblHSpindleCal.Text = "Calibrated Values"
        Me.lblHSpindleCal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHSpindleY
        '
        Me.lblHSpindleY.BackColor = System.Drawing.Color.Transparent
        Me.lblHSpindleY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHSpindleY.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblHSpindleY.ForeColor = System.Drawing.Color.White
        Me.lblHSpindleY.Location = New System.Drawing.Point(10, 224)
        Me.lblHSpindleY.Margin = New System.Windows.Forms.Padding(0)
        Me.lblHSpindleY.Name = "lblHSpindleY"
        Me.lblHSpindleY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHSpindleY.Size = New System.Drawing.Size(75, 21)
        Me.lblHSpindleY.TabIndex = 66
        Me.lblHSpindleY.Text = "Y"
        Me.lblHSpindleY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHSpindleZ
        '
        Me.lblHSpindleZ.BackColor = System.Drawing.Color.Transparent
        Me.lblHSpindleZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHSpindleZ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblHSpindleZ.ForeColor = System.Drawing.Color.White
        Me.lblHSpindleZ.Location = New System.Drawing.Point(10, 247)
        Me.lblHSpindleZ.Margin = New System.Windows.Forms.Padding(0)
        Me.lblHSpindleZ.Name = "lblHSpindleZ"
        Me.lblHSpindleZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHSpindleZ.Size = New System.Drawing.Size(75, 21)
        Me.lblHSpindleZ.TabIndex = 65
        Me.lblHSpindleZ.Text = "Z"
        Me.lblHSpindleZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butSet
        '
        Me.butSet.BackColor = System.Drawing.SystemColors.Control
        Me.butSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.butSet.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.butSet.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butSet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butSet.Location = New System.Drawing.Point(206, 278)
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
        Me.butReset.Location = New System.Drawing.Point(96, 278)
        Me.butReset.Margin = New System.Windows.Forms.Padding(0)
        Me.butReset.Name = "butReset"
        Me.butReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butReset.Size = New System.Drawing.Size(100, 25)
        Me.butReset.TabIndex = 87
        Me.butReset.Text = "Reset"
        Me.butReset.UseVisualStyleBackColor = False
        '
        'txtSpindleSpacingXDif
        '
        Me.txtSpindleSpacingXDif.BackColor = System.Drawing.Color.Silver
        Me.txtSpindleSpacingXDif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpindleSpacingXDif.Location = New System.Drawing.Point(241, 312)
        Me.txtSpindleSpacingXDif.Name = "txtSpindleSpacingXDif"
        Me.txtSpindleSpacingXDif.Size = New System.Drawing.Size(75, 21)
        Me.txtSpindleSpacingXDif.TabIndex = 83
        Me.txtSpindleSpacingXDif.Text = "OX"
        Me.txtSpindleSpacingXDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSpindleSpacingXDif.Visible = False
        '
        'lblSpindleSpacingDif
        '
        Me.lblSpindleSpacingDif.BackColor = System.Drawing.Color.Transparent
        Me.lblSpindleSpacingDif.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpindleSpacingDif.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSpindleSpacingDif.ForeColor = System.Drawing.Color.White
        Me.lblSpindleSpacingDif.Location = New System.Drawing.Point(241, 278)
        Me.lblSpindleSpacingDif.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSpindleSpacingDif.Name = "lblSpindleSpacingDif"
        Me.lblSpindleSpacingDif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpindleSpacingDif.Size = New System.Drawing.Size(75, 32)
        Me.lblSpindleSpacingDif.TabIndex = 80
        Me.lblSpindleSpacingDif.Text = "Difference"
        Me.lblSpindleSpacingDif.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSpindleSpacingDif.Visible = False
        '
        'txtSpindleSpacingXMan
        '
        Me.txtSpindleSpacingXMan.BackColor = System.Drawing.Color.Silver
        Me.txtSpindleSpacingXMan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpindleSpacingXMan.Location = New System.Drawing.Point(164, 312)
        Me.txtSpindleSpacingXMan.Name = "txtSpindleSpacingXMan"
        Me.txtSpindleSpacingXMan.Size = New System.Drawing.Size(75, 21)
        Me.txtSpindleSpacingXMan.TabIndex = 82
        Me.txtSpindleSpacingXMan.Text = "OX"
        Me.txtSpindleSpacingXMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSpindleSpacingXMan.Visible = False
        '
        'lblSpindleSpacingMan
        '
        Me.lblSpindleSpacingMan.BackColor = System.Drawing.Color.Transparent
        Me.lblSpindleSpacingMan.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpindleSpacingMan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSpindleSpacingMan.ForeColor = System.Drawing.Color.White
        Me.lblSpindleSpacingMan.Location = New System.Drawing.Point(164, 278)
        Me.lblSpindleSpacingMan.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSpindleSpacingMan.Name = "lblSpindleSpacingMan"
        Me.lblSpindleSpacingMan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpindleSpacingMan.Size = New System.Drawing.Size(75, 32)
        Me.lblSpindleSpacingMan.TabIndex = 79
        Me.lblSpindleSpacingMan.Text = "Manual Values"
        Me.lblSpindleSpacingMan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSpindleSpacingMan.Visible = False
        '
        'txtSpindleSpacingXCal
        '
        Me.txtSpindleSpacingXCal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSpindleSpacingXCal.Enabled = False
        Me.txtSpindleSpacingXCal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpindleSpacingXCal.Location = New System.Drawing.Point(87, 312)
        Me.txtSpindleSpacingXCal.Name = "txtSpindleSpacingXCal"
        Me.txtSpindleSpacingXCal.Size = New System.Drawing.Size(75, 21)
        Me.txtSpindleSpacingXCal.TabIndex = 81
        Me.txtSpindleSpacingXCal.Text = "OX"
        Me.txtSpindleSpacingXCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSpindleSpacingXCal.Visible = False
        '
        'lblSpindleSpacingCal
        '
        Me.lblSpindleSpacingCal.BackColor = System.Drawing.Color.Transparent
        Me.lblSpindleSpacingCal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpindleSpacingCal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSpindleSpacingCal.ForeColor = System.Drawing.Color.White
        Me.lblSpindleSpacingCal.Location = New System.Drawing.Point(87, 278)
        Me.lblSpindleSpacingCal.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSpindleSpacingCal.Name = "lblSpindleSpacingCal"
        Me.lblSpindleSpacingCal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpindleSpacingCal.Size = New System.Drawing.Size(75, 32)
        Me.lblSpindleSpacingCal.TabIndex = 78
        Me.lblSpindleSpacingCal.Text = "Calibrated Values"
        Me.lblSpindleSpacingCal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSpindleSpacingCal.Visible = False
        '
        'lblSpindleSpacingX
        '
        Me.lblSpindleSpacingX.BackColor = System.Drawing.Color.Transparent
        Me.lblSpindleSpacingX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpindleSpacingX.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSpindleSpacingX.ForeColor = System.Drawing.Color.White
        Me.lblSpindleSpacingX.Location = New System.Drawing.Point(10, 312)
        Me.lblSpindleSpacingX.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSpindleSpacingX.Name = "lblSpindleSpacingX"
        Me.lblSpindleSpacingX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpindleSpacingX.Size = New System.Drawing.Size(75, 21)
        Me.lblSpindleSpacingX.TabIndex = 77
        Me.lblSpindleSpacingX.Text = "X"
        Me.lblSpindleSpacingX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSpindleSpacingX.Visible = False
        '
        'lblSpindleSpacing
        '
        Me.lblSpindleSpacing.BackColor = System.Drawing.Color.Transparent
        Me.lblSpindleSpacing.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpindleSpacing.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSpindleSpacing.ForeColor = System.Drawing.Color.White
        Me.lblSpindleSpacing.Location = New System.Drawing.Point(10, 278)
        Me.lblSpindleSpacing.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSpindleSpacing.Name = "lblSpindleSpacing"
        Me.lblSpindleSpacing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpindleSpacing.Size = New System.Drawing.Size(75, 32)
        Me.lblSpindleSpacing.TabIndex = 84
        Me.lblSpindleSpacing.Text = "Spindle Spacing"
        Me.lblSpindleSpacing.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSpindleSpacing.Visible = False
        '
        'butVSpindleAShow
        '
        Me.butVSpindleAShow.BackColor = System.Drawing.SystemColors.Control
        Me.butVSpindleAShow.Cursor = System.Windows.Forms.Cursors.Default
        Me.butVSpindleAShow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVSpindleAShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butVSpindleAShow.Location = New System.Drawing.Point(319, 113)
        Me.butVSpindleAShow.Margin = New System.Windows.Forms.Padding(0)
        Me.butVSpindleAShow.Name = "butVSpindleAShow"
        Me.butVSpindleAShow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butVSpindleAShow.Size = New System.Drawing.Size(75, 21)
        Me.butVSpindleAShow.TabIndex = 89
        Me.butVSpindleAShow.Text = "Show"
        Me.butVSpindleAShow.UseVisualStyleBackColor = False
        '
        'butVSpindleAHubShow
        '
        Me.butVSpindleAHubShow.BackColor = System.Drawing.SystemColors.Control
        Me.butVSpindleAHubShow.Cursor = System.Windows.Forms.Cursors.Default
        Me.butVSpindleAHubShow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVSpindleAHubShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butVSpindleAHubShow.Location = New System.Drawing.Point(318, 159)
        Me.butVSpindleAHubShow.Margin = New System.Windows.Forms.Padding(0)
        Me.butVSpindleAHubShow.Name = "butVSpindleAHubShow"
        Me.butVSpindleAHubShow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butVSpindleAHubShow.Size = New System.Drawing.Size(75, 21)
        Me.butVSpindleAHubShow.TabIndex = 90
        Me.butVSpindleAHubShow.Text = "Show"
        Me.butVSpindleAHubShow.UseVisualStyleBackColor = False
        '
        'diaManualCalibration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(403, 313)
        Me.Controls.Add(Me.butVSpindleAHubShow)
        Me.Controls.Add(Me.butVSpindleAShow)
        Me.Controls.Add(Me.butReset)
        Me.Controls.Add(Me.butSet)
        Me.Controls.Add(Me.lblSpindleSpacing)
        Me.Controls.Add(Me.txtSpindleSpacingXDif)
        Me.Controls.Add(Me.txtSpindleSpacingXMan)
        Me.Controls.Add(Me.txtSpindleSpacingXCal)
        Me.Controls.Add(Me.lblSpindleSpacingDif)
        Me.Controls.Add(Me.lblSpindleSpacingMan)
        Me.Controls.Add(Me.lblSpindleSpacingCal)
        Me.Controls.Add(Me.lblSpindleSpacingX)
        Me.Controls.Add(Me.lblHSpindle)
        Me.Controls.Add(Me.txtHSpindleZDif)
        Me.Controls.Add(Me.txtHSpindleZMan)
        Me.Controls.Add(Me.txtHSpindleZCal)
        Me.Controls.Add(Me.txtHSpindleYDif)
        Me.Controls.Add(Me.txtHSpindleYMan)
        Me.Controls.Add(Me.txtHSpindleYCal)
        Me.Controls.Add(Me.lblHSpindleDif)
        Me.Controls.Add(Me.lblHSpindleMan)
        Me.Controls.Add(Me.lblHSpindleCal)
        Me.Controls.Add(Me.lblHSpindleY)
        Me.Controls.Add(Me.lblHSpindleZ)
        Me.Controls.Add(Me.lblVSpindle)
        Me.Controls.Add(Me.txtVSpindleAHubDif)
        Me.Controls.Add(Me.txtVSpindleAHubMan)
        Me.Controls.Add(Me.txtVSpindleAHubCal)
        Me.Controls.Add(Me.txtVSpindleXHubDif)
        Me.Controls.Add(Me.txtVSpindleXHubMan)
        Me.Controls.Add(Me.txtVSpindleXHubCal)
        Me.Controls.Add(Me.txtVSpindleADif)
        Me.Controls.Add(Me.txtVSpindleAMan)
        Me.Controls.Add(Me.txtVSpindleACal)
        Me.Controls.Add(Me.lblVSpindleA)
        Me.Controls.Add(Me.lblVSpindleXHub)
        Me.Controls.Add(Me.lblVSpindleAHub)
        Me.Controls.Add(Me.txtVSpindleZDif)
        Me.Controls.Add(Me.txtVSpindleZMan)
        Me.Controls.Add(Me.txtVSpindleZCal)
        Me.Controls.Add(Me.txtVSpindleYDif)
        Me.Controls.Add(Me.txtVSpindleYMan)
        Me.Controls.Add(Me.txtVSpindleYCal)
        Me.Controls.Add(Me.txtVSpindleXDif)
        Me.Controls.Add(Me.txtVSpindleXMan)
        Me.Controls.Add(Me.txtVSpindleXCal)
        Me.Controls.Add(Me.lblVSpindleDif)
        Me.Controls.Add(Me.lblVSpindleMan)
        Me.Controls.Add(Me.lblVSpindleCal)
        Me.Controls.Add(Me.lblVSpindleX)
        Me.Controls.Add(Me.lblVSpindleY)
        Me.Controls.Add(Me.lblVSpindleZ)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "diaManualCalibration"
        Me.Text = "Manual Calibration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtVSpindleZDif As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleZMan As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleZCal As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleYDif As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleYMan As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleYCal As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleXDif As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleXMan As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleXCal As System.Windows.Forms.TextBox
    Public WithEvents lblVSpindleDif As System.Windows.Forms.Label
    Public WithEvents lblVSpindleMan As System.Windows.Forms.Label
    Public WithEvents lblVSpindleCal As System.Windows.Forms.Label
    Public WithEvents lblVSpindleX As System.Windows.Forms.Label
    Public WithEvents lblVSpindleY As System.Windows.Forms.Label
    Public WithEvents lblVSpindleZ As System.Windows.Forms.Label
    Friend WithEvents txtVSpindleAHubDif As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleAHubMan As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleAHubCal As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleXHubDif As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleXHubMan As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleXHubCal As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleADif As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleAMan As System.Windows.Forms.TextBox
    Friend WithEvents txtVSpindleACal As System.Windows.Forms.TextBox
    Public WithEvents lblVSpindleA As System.Windows.Forms.Label
    Public WithEvents lblVSpindleXHub As System.Windows.Forms.Label
    Public WithEvents lblVSpindleAHub As System.Windows.Forms.Label
    Public WithEvents lblVSpindle As System.Windows.Forms.Label
    Public WithEvents lblHSpindle As System.Windows.Forms.Label
    Friend WithEvents txtHSpindleZDif As System.Windows.Forms.TextBox
    Friend WithEvents txtHSpindleZMan As System.Windows.Forms.TextBox
    Friend WithEvents txtHSpindleZCal As System.Windows.Forms.TextBox
    Friend WithEvents txtHSpindleYDif As System.Windows.Forms.TextBox
    Friend WithEvents txtHSpindleYMan As System.Windows.Forms.TextBox
    Friend WithEvents txtHSpindleYCal As System.Windows.Forms.TextBox
    Public WithEvents lblHSpindleDif As System.Windows.Forms.Label
    Public WithEvents lblHSpindleMan As System.Windows.Forms.Label
    Public WithEvents lblHSpindleCal As System.Windows.Forms.Label
    Public WithEvents lblHSpindleY As System.Windows.Forms.Label
    Public WithEvents lblHSpindleZ As System.Windows.Forms.Label
    Public WithEvents butSet As System.Windows.Forms.Button
    Public WithEvents butReset As System.Windows.Forms.Button
    Friend WithEvents txtSpindleSpacingXDif As System.Windows.Forms.TextBox
    Public WithEvents lblSpindleSpacingDif As System.Windows.Forms.Label
    Friend WithEvents txtSpindleSpacingXMan As System.Windows.Forms.TextBox
    Public WithEvents lblSpindleSpacingMan As System.Windows.Forms.Label
    Friend WithEvents txtSpindleSpacingXCal As System.Windows.Forms.TextBox
    Public WithEvents lblSpindleSpacingCal As System.Windows.Forms.Label
    Public WithEvents lblSpindleSpacingX As System.Windows.Forms.Label
    Public WithEvents lblSpindleSpacing As System.Windows.Forms.Label
    Public WithEvents butVSpindleAShow As System.Windows.Forms.Button
    Public WithEvents butVSpindleAHubShow As System.Windows.Forms.Button
End Class
