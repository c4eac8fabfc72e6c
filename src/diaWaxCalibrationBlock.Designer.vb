<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaWaxCalibrationBlock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(diaWaxCalibrationBlock))
        Me.txtInstructionsText = New System.Windows.Forms.Label
        Me.butReset = New System.Windows.Forms.Button
        Me.butApplyOffset = New System.Windows.Forms.Button
        Me.butCalculateOffset = New System.Windows.Forms.Button
        Me.lblSOffset = New System.Windows.Forms.Label
        Me.lblY2Offset = New System.Windows.Forms.Label
        Me.lblZ2Offset = New System.Windows.Forms.Label
        Me.lblYOffset = New System.Windows.Forms.Label
        Me.lblZOffset = New System.Windows.Forms.Label
        Me.lblYOffsetVal = New System.Windows.Forms.Label
        Me.lblZOffsetVal = New System.Windows.Forms.Label
        Me.lblY2OffsetVal = New System.Windows.Forms.Label
        Me.lblZ2OffsetVal = New System.Windows.Forms.Label
        Me.lblSOffsetVal = New System.Windows.Forms.Label
        Me.lblVerticalSpindle = New System.Windows.Forms.Label
        Me.lblHorizontalSpindle = New System.Windows.Forms.Label
        Me.pnlMeasure = New System.Windows.Forms.Panel
        Me.txtYOffsetRight_Box10 = New System.Windows.Forms.TextBox
        Me.txtYOffsetLeft_Box9 = New System.Windows.Forms.TextBox
        Me.txtBoxZ_Box8 = New System.Windows.Forms.TextBox
        Me.txtBoxY_Box7 = New System.Windows.Forms.TextBox
        Me.txtXBase_Box6 = New System.Windows.Forms.TextBox
        Me.txtXTop_Box5 = New System.Windows.Forms.TextBox
        Me.txtWall3_Box2 = New System.Windows.Forms.TextBox
        Me.txtWall2_Box4 = New System.Windows.Forms.TextBox
        Me.txtWall1_Box3 = New System.Windows.Forms.TextBox
        Me.txtWall0_Box1 = New System.Windows.Forms.TextBox
        Me.pnlMeasure.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtInstructionsText
        '
        Me.txtInstructionsText.BackColor = System.Drawing.Color.Transparent
        Me.txtInstructionsText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInstructionsText.ForeColor = System.Drawing.Color.White
        Me.txtInstructionsText.Location = New System.Drawing.Point(10, 10)
        Me.txtInstructionsText.Margin = New System.Windows.Forms.Padding(0)
        Me.txtInstructionsText.Name = "txtInstructionsText"
        Me.txtInstructionsText.Size = New System.Drawing.Size(498, 48)
        Me.txtInstructionsText.TabIndex = 69
        Me.txtInstructionsText.Text = resources.GetString("txtInstructionsText.Text")
        '
        'butReset
        '
        Me.butReset.BackColor = System.Drawing.SystemColors.Control
        Me.butReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.butReset.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butReset.Location = New System.Drawing.Point(395, 543)
        Me.butReset.Margin = New System.Windows.Forms.Padding(0)
        Me.butReset.Name = "butReset"
        Me.butReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butReset.Size = New System.Drawing.Size(113, 25)
        Me.butReset.TabIndex = 105
        Me.butReset.Text = "Reset"
        Me.butReset.UseVisualStyleBackColor = False
        '
        'butApplyOffset
        '
        Me.butApplyOffset.BackColor = System.Drawing.SystemColors.Control
        Me.butApplyOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.butApplyOffset.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butApplyOffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butApplyOffset.Location = New System.Drawing.Point(395, 436)
        Me.butApplyOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.butApplyOffset.Name = "butApplyOffset"
        Me.butApplyOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butApplyOffset.Size = New System.Drawing.Size(113, 25)
        Me.butApplyOffset.TabIndex = 104
        Me.butApplyOffset.Text = "Apply Offset"
        Me.butApplyOffset.UseVisualStyleBackColor = False
        '
        'butCalculateOffset
        '
        Me.butCalculateOffset.BackColor = System.Drawing.SystemColors.Control
        Me.butCalculateOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.butCalculateOffset.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butCalculateOffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCalculateOffset.Location = New System.Drawing.Point(395, 117)
        Me.butCalculateOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.butCalculateOffset.Name = "butCalculateOffset"
        Me.butCalculateOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butCalculateOffset.Size = New System.Drawing.Size(113, 25)
        Me.butCalculateOffset.TabIndex = 103
        Me.butCalculateOffset.Text = "Calculate Offset"
        Me.butCalculateOffset.UseVisualStyleBackColor = False
        '
        'lblSOffset
        '
        Me.lblSOffset.BackColor = System.Drawing.Color.Transparent
        Me.lblSOffset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOffset.ForeColor = System.Drawing.Color.White
        Me.lblSOffset.Location = New System.Drawing.Point(395, 380)
        Me.lblSOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSOffset.Name = "lblSOffset"
        Me.lblSOffset.Size = New System.Drawing.Size(51, 36)
        Me.lblSOffset.TabIndex = 108
        Me.lblSOffset.Text = "Spindle Offset:"
        Me.lblSOffset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblY2Offset
        '
        Me.lblY2Offset.BackColor = System.Drawing.Color.Transparent
        Me.lblY2Offset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY2Offset.ForeColor = System.Drawing.Color.White
        Me.lblY2Offset.Location = New System.Drawing.Point(395, 289)
        Me.lblY2Offset.Margin = New System.Windows.Forms.Padding(0)
        Me.lblY2Offset.Name = "lblY2Offset"
        Me.lblY2Offset.Size = New System.Drawing.Size(51, 23)
        Me.lblY2Offset.TabIndex = 107
        Me.lblY2Offset.Text = "Y Offset:"
        Me.lblY2Offset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZ2Offset
        '
        Me.lblZ2Offset.BackColor = System.Drawing.Color.Transparent
        Me.lblZ2Offset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZ2Offset.ForeColor = System.Drawing.Color.White
        Me.lblZ2Offset.Location = New System.Drawing.Point(395, 317)
        Me.lblZ2Offset.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZ2Offset.Name = "lblZ2Offset"
        Me.lblZ2Offset.Size = New System.Drawing.Size(51, 23)
        Me.lblZ2Offset.TabIndex = 106
        Me.lblZ2Offset.Text = "Z Offset:"
        Me.lblZ2Offset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOffset
        '
        Me.lblYOffset.BackColor = System.Drawing.Color.Transparent
        Me.lblYOffset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYOffset.ForeColor = System.Drawing.Color.White
        Me.lblYOffset.Location = New System.Drawing.Point(395, 190)
        Me.lblYOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.lblYOffset.Name = "lblYOffset"
        Me.lblYOffset.Size = New System.Drawing.Size(51, 23)
        Me.lblYOffset.TabIndex = 105
        Me.lblYOffset.Text = "Y Offset:"
        Me.lblYOffset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZOffset
        '
        Me.lblZOffset.BackColor = System.Drawing.Color.Transparent
        Me.lblZOffset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZOffset.ForeColor = System.Drawing.Color.White
        Me.lblZOffset.Location = New System.Drawing.Point(395, 218)
        Me.lblZOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZOffset.Name = "lblZOffset"
        Me.lblZOffset.Size = New System.Drawing.Size(51, 23)
        Me.lblZOffset.TabIndex = 104
        Me.lblZOffset.Text = "Z Offset:"
        Me.lblZOffset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOffsetVal
        '
        Me.lblYOffsetVal.BackColor = System.Drawing.Color.Transparent
        Me.lblYOffsetVal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYOffsetVal.Location = New System.Drawing.Point(446, 190)
        Me.lblYOffsetVal.Name = "lblYOffsetVal"
        Me.lblYOffsetVal.Size = New System.Drawing.Size(62, 23)
        Me.lblYOffsetVal.TabIndex = 109
        Me.lblYOffsetVal.Text = "0.0"
        Me.lblYOffsetVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZOffsetVal
        '
        Me.lblZOffsetVal.BackColor = System.Drawing.Color.Transparent
        Me.lblZOffsetVal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZOffsetVal.Location = New System.Drawing.Point(446, 218)
        Me.lblZOffsetVal.Name = "lblZOffsetVal"
        Me.lblZOffsetVal.Size = New System.Drawing.Size(62, 23)
        Me.lblZOffsetVal.TabIndex = 110
        Me.lblZOffsetVal.Text = "0.0"
        Me.lblZOffsetVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblY2OffsetVal
        '
        Me.lblY2OffsetVal.BackColor = System.Drawing.Color.Transparent
        Me.lblY2OffsetVal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY2OffsetVal.Location = New System.Drawing.Point(446, 289)
        Me.lblY2OffsetVal.Name = "lblY2OffsetVal"
        Me.lblY2OffsetVal.Size = New System.Drawing.Size(62, 23)
        Me.lblY2OffsetVal.TabIndex = 111
        Me.lblY2OffsetVal.Text = "0.0"
        Me.lblY2OffsetVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZ2OffsetVal
        '
        Me.lblZ2OffsetVal.BackColor = System.Drawing.Color.Transparent
        Me.lblZ2OffsetVal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZ2OffsetVal.Location = New System.Drawing.Point(446, 317)
        Me.lblZ2OffsetVal.Name = "lblZ2OffsetVal"
        Me.lblZ2OffsetVal.Size = New System.Drawing.Size(62, 23)
        Me.lblZ2OffsetVal.TabIndex = 112
        Me.lblZ2OffsetVal.Text = "0.0"
        Me.lblZ2OffsetVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSOffsetVal
        '
        Me.lblSOffsetVal.BackColor = System.Drawing.Color.Transparent
        Me.lblSOffsetVal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOffsetVal.Location = New System.Drawing.Point(444, 380)
        Me.lblSOffsetVal.Name = "lblSOffsetVal"
        Me.lblSOffsetVal.Size = New System.Drawing.Size(62, 36)
        Me.lblSOffsetVal.TabIndex = 113
        Me.lblSOffsetVal.Text = "0.0"
        Me.lblSOffsetVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVerticalSpindle
        '
        Me.lblVerticalSpindle.BackColor = System.Drawing.Color.Transparent
        Me.lblVerticalSpindle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerticalSpindle.ForeColor = System.Drawing.Color.White
        Me.lblVerticalSpindle.Location = New System.Drawing.Point(395, 162)
        Me.lblVerticalSpindle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVerticalSpindle.Name = "lblVerticalSpindle"
        Me.lblVerticalSpindle.Size = New System.Drawing.Size(113, 23)
        Me.lblVerticalSpindle.TabIndex = 114
        Me.lblVerticalSpindle.Text = "Vertical Spindle"
        Me.lblVerticalSpindle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHorizontalSpindle
        '
        Me.lblHorizontalSpindle.BackColor = System.Drawing.Color.Transparent
        Me.lblHorizontalSpindle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorizontalSpindle.ForeColor = System.Drawing.Color.White
        Me.lblHorizontalSpindle.Location = New System.Drawing.Point(395, 261)
        Me.lblHorizontalSpindle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblHorizontalSpindle.Name = "lblHorizontalSpindle"
        Me.lblHorizontalSpindle.Size = New System.Drawing.Size(113, 23)
        Me.lblHorizontalSpindle.TabIndex = 115
        Me.lblHorizontalSpindle.Text = "Horizontal Spindle"
        Me.lblHorizontalSpindle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlMeasure
        '
        Me.pnlMeasure.BackgroundImage = My.Resources.WaxCalBlock
        Me.pnlMeasure.Controls.Add(Me.txtYOffsetRight_Box10)
        Me.pnlMeasure.Controls.Add(Me.txtYOffsetLeft_Box9)
        Me.pnlMeasure.Controls.Add(Me.txtBoxZ_Box8)
        Me.pnlMeasure.Controls.Add(Me.txtBoxY_Box7)
        Me.pnlMeasure.Controls.Add(Me.txtXBase_Box6)
        Me.pnlMeasure.Controls.Add(Me.txtXTop_Box5)
        Me.pnlMeasure.Controls.Add(Me.txtWall3_Box2)
        Me.pnlMeasure.Controls.Add(Me.txtWall2_Box4)
        Me.pnlMeasure.Controls.Add(Me.txtWall1_Box3)
        Me.pnlMeasure.Controls.Add(Me.txtWall0_Box1)
        Me.pnlMeasure.Location = New System.Drawing.Point(10, 68)
        Me.pnlMeasure.Name = "pnlMeasure"
        Me.pnlMeasure.Size = New System.Drawing.Size(375, 500)
        Me.pnlMeasure.TabIndex = 103
        '
        'txtYOffsetRight_Box10
        '
        Me.txtYOffsetRight_Box10.BackColor = System.Drawing.Color.Silver
        Me.txtYOffsetRight_Box10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtYOffsetRight_Box10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYOffsetRight_Box10.ForeColor = System.Drawing.Color.Black
        Me.txtYOffsetRight_Box10.Location = New System.Drawing.Point(303, 302)
        Me.txtYOffsetRight_Box10.Margin = New System.Windows.Forms.Padding(0)
        Me.txtYOffsetRight_Box10.Name = "txtYOffsetRight_Box10"
        Me.txtYOffsetRight_Box10.Size = New System.Drawing.Size(50, 16)
        Me.txtYOffsetRight_Box10.TabIndex = 102
        Me.txtYOffsetRight_Box10.Text = "0.0"
        Me.txtYOffsetRight_Box10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYOffsetLeft_Box9
        '
        Me.txtYOffsetLeft_Box9.BackColor = System.Drawing.Color.Silver
        Me.txtYOffsetLeft_Box9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtYOffsetLeft_Box9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYOffsetLeft_Box9.ForeColor = System.Drawing.Color.Black
        Me.txtYOffsetLeft_Box9.Location = New System.Drawing.Point(239, 267)
        Me.txtYOffsetLeft_Box9.Margin = New System.Windows.Forms.Padding(0)
        Me.txtYOffsetLeft_Box9.Name = "txtYOffsetLeft_Box9"
        Me.txtYOffsetLeft_Box9.Size = New System.Drawing.Size(50, 16)
        Me.txtYOffsetLeft_Box9.TabIndex = 101
        Me.txtYOffsetLeft_Box9.Text = "0.0"
        Me.txtYOffsetLeft_Box9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBoxZ_Box8
        '
        Me.txtBoxZ_Box8.BackColor = System.Drawing.Color.Silver
        Me.txtBoxZ_Box8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBoxZ_Box8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxZ_Box8.ForeColor = System.Drawing.Color.Black
        Me.txtBoxZ_Box8.Location = New System.Drawing.Point(28, 397)
        Me.txtBoxZ_Box8.Margin = New System.Windows.Forms.Padding(0)
        Me.txtBoxZ_Box8.Name = "txtBoxZ_Box8"
        Me.txtBoxZ_Box8.Size = New System.Drawing.Size(50, 16)
        Me.txtBoxZ_Box8.TabIndex = 100
        Me.txtBoxZ_Box8.Text = "0.0"
        Me.txtBoxZ_Box8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBoxY_Box7
        '
        Me.txtBoxY_Box7.BackColor = System.Drawing.Color.Silver
        Me.txtBoxY_Box7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBoxY_Box7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxY_Box7.ForeColor = System.Drawing.Color.Black
        Me.txtBoxY_Box7.Location = New System.Drawing.Point(148, 231)
        Me.txtBoxY_Box7.Margin = New System.Windows.Forms.Padding(0)
        Me.txtBoxY_Box7.Name = "txtBoxY_Box7"
        Me.txtBoxY_Box7.Size = New System.Drawing.Size(50, 16)
        Me.txtBoxY_Box7.TabIndex = 99
        Me.txtBoxY_Box7.Text = "0.0"
        Me.txtBoxY_Box7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXBase_Box6
        '
        Me.txtXBase_Box6.BackColor = System.Drawing.Color.Silver
        Me.txtXBase_Box6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtXBase_Box6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXBase_Box6.ForeColor = System.Drawing.Color.Black
        Me.txtXBase_Box6.Location = New System.Drawing.Point(279, 178)
        Me.txtXBase_Box6.Margin = New System.Windows.Forms.Padding(0)
        Me.txtXBase_Box6.Name = "txtXBase_Box6"
        Me.txtXBase_Box6.Size = New System.Drawing.Size(50, 16)
        Me.txtXBase_Box6.TabIndex = 98
        Me.txtXBase_Box6.Text = "0.0"
        Me.txtXBase_Box6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXTop_Box5
        '
        Me.txtXTop_Box5.BackColor = System.Drawing.Color.Silver
        Me.txtXTop_Box5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtXTop_Box5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXTop_Box5.ForeColor = System.Drawing.Color.Black
        Me.txtXTop_Box5.Location = New System.Drawing.Point(284, 84)
        Me.txtXTop_Box5.Margin = New System.Windows.Forms.Padding(0)
        Me.txtXTop_Box5.Name = "txtXTop_Box5"
        Me.txtXTop_Box5.Size = New System.Drawing.Size(50, 16)
        Me.txtXTop_Box5.TabIndex = 97
        Me.txtXTop_Box5.Text = "0.0"
        Me.txtXTop_Box5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWall3_Box2
        '
        Me.txtWall3_Box2.BackColor = System.Drawing.Color.Silver
        Me.txtWall3_Box2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWall3_Box2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWall3_Box2.ForeColor = System.Drawing.Color.Black
        Me.txtWall3_Box2.Location = New System.Drawing.Point(65, 168)
        Me.txtWall3_Box2.Margin = New System.Windows.Forms.Padding(0)
        Me.txtWall3_Box2.Name = "txtWall3_Box2"
        Me.txtWall3_Box2.Size = New System.Drawing.Size(50, 16)
        Me.txtWall3_Box2.TabIndex = 94
        Me.txtWall3_Box2.Text = "0.0"
        Me.txtWall3_Box2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWall2_Box4
        '
        Me.txtWall2_Box4.BackColor = System.Drawing.Color.Silver
        Me.txtWall2_Box4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWall2_Box4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWall2_Box4.ForeColor = System.Drawing.Color.Black
        Me.txtWall2_Box4.Location = New System.Drawing.Point(160, 142)
        Me.txtWall2_Box4.Margin = New System.Windows.Forms.Padding(0)
        Me.txtWall2_Box4.Name = "txtWall2_Box4"
        Me.txtWall2_Box4.Size = New System.Drawing.Size(50, 16)
        Me.txtWall2_Box4.TabIndex = 96
        Me.txtWall2_Box4.Text = "0.0"
        Me.txtWall2_Box4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWall1_Box3
        '
        Me.txtWall1_Box3.BackColor = System.Drawing.Color.Silver
        Me.txtWall1_Box3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWall1_Box3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWall1_Box3.ForeColor = System.Drawing.Color.Black
        Me.txtWall1_Box3.Location = New System.Drawing.Point(35, 118)
        Me.txtWall1_Box3.Margin = New System.Windows.Forms.Padding(0)
        Me.txtWall1_Box3.Name = "txtWall1_Box3"
        Me.txtWall1_Box3.Size = New System.Drawing.Size(50, 16)
        Me.txtWall1_Box3.TabIndex = 95
        Me.txtWall1_Box3.Text = "0.0"
        Me.txtWall1_Box3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWall0_Box1
        '
        Me.txtWall0_Box1.BackColor = System.Drawing.Color.Silver
        Me.txtWall0_Box1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWall0_Box1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWall0_Box1.ForeColor = System.Drawing.Color.Black
        Me.txtWall0_Box1.Location = New System.Drawing.Point(63, 65)
        Me.txtWall0_Box1.Margin = New System.Windows.Forms.Padding(0)
        Me.txtWall0_Box1.Name = "txtWall0_Box1"
        Me.txtWall0_Box1.Size = New System.Drawing.Size(50, 16)
        Me.txtWall0_Box1.TabIndex = 93
        Me.txtWall0_Box1.Text = "0.0"
        Me.txtWall0_Box1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'diaWaxCalibrationBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(518, 578)
        Me.Controls.Add(Me.lblHorizontalSpindle)
        Me.Controls.Add(Me.lblVerticalSpindle)
        Me.Controls.Add(Me.lblSOffsetVal)
        Me.Controls.Add(Me.lblZ2OffsetVal)
        Me.Controls.Add(Me.lblY2OffsetVal)
        Me.Controls.Add(Me.lblZOffsetVal)
        Me.Controls.Add(Me.lblYOffsetVal)
        Me.Controls.Add(Me.lblSOffset)
        Me.Controls.Add(Me.lblY2Offset)
        Me.Controls.Add(Me.lblZ2Offset)
        Me.Controls.Add(Me.lblYOffset)
        Me.Controls.Add(Me.lblZOffset)
        Me.Controls.Add(Me.pnlMeasure)
        Me.Controls.Add(Me.butReset)
        Me.Controls.Add(Me.butApplyOffset)
        Me.Controls.Add(Me.butCalculateOffset)
        Me.Controls.Add(Me.txtInstructionsText)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "diaWaxCalibrationBlock"
        Me.Text = "Wax Calibration Block"
        Me.pnlMeasure.ResumeLayout(False)
        Me.pnlMeasure.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtInstructionsText As System.Windows.Forms.Label
    Public WithEvents butReset As System.Windows.Forms.Button
    Public WithEvents butApplyOffset As System.Windows.Forms.Button
    Public WithEvents butCalculateOffset As System.Windows.Forms.Button
    Friend WithEvents txtWall0_Box1 As System.Windows.Forms.TextBox
    Friend WithEvents txtWall1_Box3 As System.Windows.Forms.TextBox
    Friend WithEvents txtWall2_Box4 As System.Windows.Forms.TextBox
    Friend WithEvents txtWall3_Box2 As System.Windows.Forms.TextBox
    Friend WithEvents txtXTop_Box5 As System.Windows.Forms.TextBox
    Friend WithEvents txtXBase_Box6 As System.Windows.Forms.TextBox
    Friend WithEvents txtBoxY_Box7 As System.Windows.Forms.TextBox
    Friend WithEvents txtBoxZ_Box8 As System.Windows.Forms.TextBox
    Friend WithEvents txtYOffsetLeft_Box9 As System.Windows.Forms.TextBox
    Friend WithEvents txtYOffsetRight_Box10 As System.Windows.Forms.TextBox
    Friend WithEvents pnlMeasure As System.Windows.Forms.Panel
    Friend WithEvents lblSOffset As System.Windows.Forms.Label
    Friend WithEvents lblY2Offset As System.Windows.Forms.Label
    Friend WithEvents lblZ2Offset As System.Windows.Forms.Label
    Friend WithEvents lblYOffset As System.Windows.Forms.Label
    Friend WithEvents lblZOffset As System.Windows.Forms.Label
    Friend WithEvents lblYOffsetVal As System.Windows.Forms.Label
    Friend WithEvents lblZOffsetVal As System.Windows.Forms.Label
    Friend WithEvents lblY2OffsetVal As System.Windows.Forms.Label
    Friend WithEvents lblZ2OffsetVal As System.Windows.Forms.Label
    Friend WithEvents lblSOffsetVal As System.Windows.Forms.Label
    Friend WithEvents lblVerticalSpindle As System.Windows.Forms.Label
    Friend WithEvents lblHorizontalSpindle As System.Windows.Forms.Label
End Class
