<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaFileBrowser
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
        Me.scFileBrowser = New System.Windows.Forms.SplitContainer
        Me.fvFileBrowserTree = New SkySoftware.FolderViewControl.FolderView
        Me.scFileBrowserFiles = New System.Windows.Forms.SplitContainer
        Me.pnlFileBrowserPreviewSelected = New System.Windows.Forms.Panel
        Me.pbFileBrowserPreviewSelected = New System.Windows.Forms.PictureBox
        Me.butLoadRevoFile2 = New System.Windows.Forms.Button
        Me.butLoadRevoFile1 = New System.Windows.Forms.Button
        Me.pbFileBrowserPreview = New System.Windows.Forms.PictureBox
        Me.scFileBrowserFilesControls = New System.Windows.Forms.SplitContainer
        Me.scFileBrowserFilesControlsDetails = New System.Windows.Forms.SplitContainer
        Me.gbRevoFile1 = New System.Windows.Forms.GroupBox
        Me.cblRevoFile1 = New System.Windows.Forms.CheckedListBox
        Me.gbRevoFile2 = New System.Windows.Forms.GroupBox
        Me.cblRevoFile2 = New System.Windows.Forms.CheckedListBox
        Me.gbSort = New System.Windows.Forms.GroupBox
        Me.rbDate = New System.Windows.Forms.RadioButton
        Me.rbName = New System.Windows.Forms.RadioButton
        Me.butCancel = New System.Windows.Forms.Button
        Me.butOpen = New System.Windows.Forms.Button
        Me.scFileBrowser.Panel1.SuspendLayout()
        Me.scFileBrowser.Panel2.SuspendLayout()
        Me.scFileBrowser.SuspendLayout()
        Me.scFileBrowserFiles.Panel1.SuspendLayout()
        Me.scFileBrowserFiles.Panel2.SuspendLayout()
        Me.scFileBrowserFiles.SuspendLayout()
        Me.pnlFileBrowserPreviewSelected.SuspendLayout()
        CType(Me.pbFileBrowserPreviewSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFileBrowserPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scFileBrowserFilesControls.Panel1.SuspendLayout()
        Me.scFileBrowserFilesControls.Panel2.SuspendLayout()
        Me.scFileBrowserFilesControls.SuspendLayout()
        Me.scFileBrowserFilesControlsDetails.Panel1.SuspendLayout()
        Me.scFileBrowserFilesControlsDetails.Panel2.SuspendLayout()
        Me.scFileBrowserFilesControlsDetails.SuspendLayout()
        Me.gbRevoFile1.SuspendLayout()
        Me.gbRevoFile2.SuspendLayout()
        Me.gbSort.SuspendLayout()
        Me.SuspendLayout()
        '
        'scFileBrowser
        '
        Me.scFileBrowser.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.scFileBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scFileBrowser.Location = New System.Drawing.Point(0, 0)
        Me.scFileBrowser.Margin = New System.Windows.Forms.Padding(0)
        Me.scFileBrowser.Name = "scFileBrowser"
        '
        'scFileBrowser.Panel1
        '
        Me.scFileBrowser.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.scFileBrowser.Panel1.Controls.Add(Me.fvFileBrowserTree)
        '
        'scFileBrowser.Panel2
        '
        Me.scFileBrowser.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.scFileBrowser.Panel2.Controls.Add(Me.scFileBrowserFiles)
        Me.scFileBrowser.Size = New System.Drawing.Size(892, 586)
        Me.scFileBrowser.SplitterDistance = 150
        Me.scFileBrowser.TabIndex = 0
        '
        'fvFileBrowserTree
        '
        Me.fvFileBrowserTree.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.fvFileBrowserTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fvFileBrowserTree.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fvFileBrowserTree.Location = New System.Drawing.Point(0, 0)
        Me.fvFileBrowserTree.Name = "fvFileBrowserTree"
        Me.fvFileBrowserTree.Size = New System.Drawing.Size(150, 586)
        Me.fvFileBrowserTree.TabIndex = 0
        Me.fvFileBrowserTree.Text = "Revo File Browser Tree"
        '
        'scFileBrowserFiles
        '
        Me.scFileBrowserFiles.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.scFileBrowserFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scFileBrowserFiles.IsSplitterFixed = True
        Me.scFileBrowserFiles.Location = New System.Drawing.Point(0, 0)
        Me.scFileBrowserFiles.Margin = New System.Windows.Forms.Padding(0)
        Me.scFileBrowserFiles.Name = "scFileBrowserFiles"
        Me.scFileBrowserFiles.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scFileBrowserFiles.Panel1
        '
        Me.scFileBrowserFiles.Panel1.AutoScroll = True
        Me.scFileBrowserFiles.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.scFileBrowserFiles.Panel1.Controls.Add(Me.pnlFileBrowserPreviewSelected)
        Me.scFileBrowserFiles.Panel1.Controls.Add(Me.pbFileBrowserPreview)
        Me.scFileBrowserFiles.Panel1.Padding = New System.Windows.Forms.Padding(10)
        '
        'scFileBrowserFiles.Panel2
        '
        Me.scFileBrowserFiles.Panel2.Controls.Add(Me.scFileBrowserFilesControls)
        Me.scFileBrowserFiles.Size = New System.Drawing.Size(738, 586)
        Me.scFileBrowserFiles.SplitterDistance = 316
        Me.scFileBrowserFiles.TabIndex = 0
        '
        'pnlFileBrowserPreviewSelected
        '
        Me.pnlFileBrowserPreviewSelected.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnlFileBrowserPreviewSelected.Controls.Add(Me.pbFileBrowserPreviewSelected)
        Me.pnlFileBrowserPreviewSelected.Controls.Add(Me.butLoadRevoFile2)
        Me.pnlFileBrowserPreviewSelected.Controls.Add(Me.butLoadRevoFile1)
        Me.pnlFileBrowserPreviewSelected.Location = New System.Drawing.Point(10, 10)
        Me.pnlFileBrowserPreviewSelected.MaximumSize = New System.Drawing.Size(104, 163)
        Me.pnlFileBrowserPreviewSelected.MinimumSize = New System.Drawing.Size(104, 141)
        Me.pnlFileBrowserPreviewSelected.Name = "pnlFileBrowserPreviewSelected"
        Me.pnlFileBrowserPreviewSelected.Size = New System.Drawing.Size(104, 141)
        Me.pnlFileBrowserPreviewSelected.TabIndex = 1
        Me.pnlFileBrowserPreviewSelected.Visible = False
        '
        'pbFileBrowserPreviewSelected
        '
        Me.pbFileBrowserPreviewSelected.BackColor = System.Drawing.Color.Transparent
        Me.pbFileBrowserPreviewSelected.Location = New System.Drawing.Point(2, 2)
        Me.pbFileBrowserPreviewSelected.Name = "pbFileBrowserPreviewSelected"
        Me.pbFileBrowserPreviewSelected.Size = New System.Drawing.Size(100, 115)
        Me.pbFileBrowserPreviewSelected.TabIndex = 2
        Me.pbFileBrowserPreviewSelected.TabStop = False
        '
        'butLoadRevoFile2
        '
        Me.butLoadRevoFile2.BackColor = System.Drawing.SystemColors.Control
        Me.butLoadRevoFile2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butLoadRevoFile2.Location = New System.Drawing.Point(2, 141)
        Me.butLoadRevoFile2.Name = "butLoadRevoFile2"
        Me.butLoadRevoFile2.Size = New System.Drawing.Size(100, 20)
        Me.butLoadRevoFile2.TabIndex = 1
        Me.butLoadRevoFile2.Text = "Load Revo File 2"
        Me.butLoadRevoFile2.UseVisualStyleBackColor = False
        '
        'butLoadRevoFile1
        '
        Me.butLoadRevoFile1.BackColor = System.Drawing.SystemColors.Control
        Me.butLoadRevoFile1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butLoadRevoFile1.Location = New System.Drawing.Point(2, 119)
        Me.butLoadRevoFile1.Name = "butLoadRevoFile1"
        Me.butLoadRevoFile1.Size = New System.Drawing.Size(100, 20)
        Me.butLoadRevoFile1.TabIndex = 0
        Me.butLoadRevoFile1.Text = "Load Revo File"
        Me.butLoadRevoFile1.UseVisualStyleBackColor = False
        '
        'pbFileBrowserPreview
        '
        Me.pbFileBrowserPreview.BackColor = System.Drawing.SystemColors.Control
        Me.pbFileBrowserPreview.Location = New System.Drawing.Point(10, 10)
        Me.pbFileBrowserPreview.Name = "pbFileBrowserPreview"
        Me.pbFileBrowserPreview.Size = New System.Drawing.Size(718, 298)
        Me.pbFileBrowserPreview.TabIndex = 0
        Me.pbFileBrowserPreview.TabStop = False
        '
        'scFileBrowserFilesControls
        '
        Me.scFileBrowserFilesControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scFileBrowserFilesControls.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.scFileBrowserFilesControls.Location = New System.Drawing.Point(0, 0)
        Me.scFileBrowserFilesControls.Margin = New System.Windows.Forms.Padding(0)
        Me.scFileBrowserFilesControls.Name = "scFileBrowserFilesControls"
        '
        'scFileBrowserFilesControls.Panel1
        '
        Me.scFileBrowserFilesControls.Panel1.Controls.Add(Me.scFileBrowserFilesControlsDetails)
        '
        'scFileBrowserFilesControls.Panel2
        '
        Me.scFileBrowserFilesControls.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.scFileBrowserFilesControls.Panel2.Controls.Add(Me.gbSort)
        Me.scFileBrowserFilesControls.Panel2.Controls.Add(Me.butCancel)
        Me.scFileBrowserFilesControls.Panel2.Controls.Add(Me.butOpen)
        Me.scFileBrowserFilesControls.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.scFileBrowserFilesControls.Size = New System.Drawing.Size(738, 266)
        Me.scFileBrowserFilesControls.SplitterDistance = 603
        Me.scFileBrowserFilesControls.TabIndex = 0
        '
        'scFileBrowserFilesControlsDetails
        '
        Me.scFileBrowserFilesControlsDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scFileBrowserFilesControlsDetails.IsSplitterFixed = True
        Me.scFileBrowserFilesControlsDetails.Location = New System.Drawing.Point(0, 0)
        Me.scFileBrowserFilesControlsDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.scFileBrowserFilesControlsDetails.Name = "scFileBrowserFilesControlsDetails"
        '
        'scFileBrowserFilesControlsDetails.Panel1
        '
        Me.scFileBrowserFilesControlsDetails.Panel1.AutoScroll = True
        Me.scFileBrowserFilesControlsDetails.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.scFileBrowserFilesControlsDetails.Panel1.Controls.Add(Me.gbRevoFile1)
        Me.scFileBrowserFilesControlsDetails.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'scFileBrowserFilesControlsDetails.Panel2
        '
        Me.scFileBrowserFilesControlsDetails.Panel2.AutoScroll = True
        Me.scFileBrowserFilesControlsDetails.Panel2.Controls.Add(Me.gbRevoFile2)
        Me.scFileBrowserFilesControlsDetails.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.scFileBrowserFilesControlsDetails.Panel2Collapsed = True
        Me.scFileBrowserFilesControlsDetails.Size = New System.Drawing.Size(603, 266)
        Me.scFileBrowserFilesControlsDetails.SplitterDistance = 309
        Me.scFileBrowserFilesControlsDetails.TabIndex = 0
        '
        'gbRevoFile1
        '
        Me.gbRevoFile1.Controls.Add(Me.cblRevoFile1)
        Me.gbRevoFile1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbRevoFile1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbRevoFile1.ForeColor = System.Drawing.Color.White
        Me.gbRevoFile1.Location = New System.Drawing.Point(5, 5)
        Me.gbRevoFile1.Margin = New System.Windows.Forms.Padding(5)
        Me.gbRevoFile1.Name = "gbRevoFile1"
        Me.gbRevoFile1.Padding = New System.Windows.Forms.Padding(5)
        Me.gbRevoFile1.Size = New System.Drawing.Size(593, 256)
        Me.gbRevoFile1.TabIndex = 0
        Me.gbRevoFile1.TabStop = False
        Me.gbRevoFile1.Text = "Revo File"
        '
        'cblRevoFile1
        '
        Me.cblRevoFile1.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.cblRevoFile1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cblRevoFile1.CheckOnClick = True
        Me.cblRevoFile1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cblRevoFile1.ForeColor = System.Drawing.Color.White
        Me.cblRevoFile1.FormattingEnabled = True
        Me.cblRevoFile1.Location = New System.Drawing.Point(5, 21)
        Me.cblRevoFile1.Margin = New System.Windows.Forms.Padding(5)
        Me.cblRevoFile1.Name = "cblRevoFile1"
        Me.cblRevoFile1.Size = New System.Drawing.Size(583, 216)
        Me.cblRevoFile1.TabIndex = 0
        '
        'gbRevoFile2
        '
        Me.gbRevoFile2.Controls.Add(Me.cblRevoFile2)
        Me.gbRevoFile2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbRevoFile2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbRevoFile2.ForeColor = System.Drawing.Color.White
        Me.gbRevoFile2.Location = New System.Drawing.Point(5, 5)
        Me.gbRevoFile2.Margin = New System.Windows.Forms.Padding(5)
        Me.gbRevoFile2.Name = "gbRevoFile2"
        Me.gbRevoFile2.Size = New System.Drawing.Size(86, 90)
        Me.gbRevoFile2.TabIndex = 1
        Me.gbRevoFile2.TabStop = False
        Me.gbRevoFile2.Text = "Revo File 2"
        '
        'cblRevoFile2
        '
        Me.cblRevoFile2.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.cblRevoFile2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cblRevoFile2.CheckOnClick = True
        Me.cblRevoFile2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cblRevoFile2.ForeColor = System.Drawing.Color.White
        Me.cblRevoFile2.FormattingEnabled = True
        Me.cblRevoFile2.Location = New System.Drawing.Point(3, 19)
        Me.cblRevoFile2.Margin = New System.Windows.Forms.Padding(5)
        Me.cblRevoFile2.Name = "cblRevoFile2"
        Me.cblRevoFile2.Size = New System.Drawing.Size(80, 54)
        Me.cblRevoFile2.TabIndex = 1
        '
        'gbSort
        '
        Me.gbSort.AutoSize = True
        Me.gbSort.Controls.Add(Me.rbDate)
        Me.gbSort.Controls.Add(Me.rbName)
        Me.gbSort.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbSort.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.gbSort.ForeColor = System.Drawing.Color.White
        Me.gbSort.Location = New System.Drawing.Point(5, 5)
        Me.gbSort.Margin = New System.Windows.Forms.Padding(5)
        Me.gbSort.Name = "gbSort"
        Me.gbSort.Padding = New System.Windows.Forms.Padding(5)
        Me.gbSort.Size = New System.Drawing.Size(121, 66)
        Me.gbSort.TabIndex = 121
        Me.gbSort.TabStop = False
        Me.gbSort.Text = "Sort by"
        '
        'rbDate
        '
        Me.rbDate.AutoSize = True
        Me.rbDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbDate.Location = New System.Drawing.Point(5, 41)
        Me.rbDate.Margin = New System.Windows.Forms.Padding(5)
        Me.rbDate.Name = "rbDate"
        Me.rbDate.Size = New System.Drawing.Size(111, 20)
        Me.rbDate.TabIndex = 1
        Me.rbDate.Text = "Date Modified"
        Me.rbDate.UseVisualStyleBackColor = True
        '
        'rbName
        '
        Me.rbName.AutoSize = True
        Me.rbName.Checked = True
        Me.rbName.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbName.Location = New System.Drawing.Point(5, 21)
        Me.rbName.Margin = New System.Windows.Forms.Padding(5)
        Me.rbName.Name = "rbName"
        Me.rbName.Size = New System.Drawing.Size(111, 20)
        Me.rbName.TabIndex = 0
        Me.rbName.TabStop = True
        Me.rbName.Text = "Name"
        Me.rbName.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.SystemColors.Control
        Me.butCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCancel.Location = New System.Drawing.Point(10, 137)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butCancel.Size = New System.Drawing.Size(110, 25)
        Me.butCancel.TabIndex = 120
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butOpen
        '
        Me.butOpen.BackColor = System.Drawing.SystemColors.Control
        Me.butOpen.Cursor = System.Windows.Forms.Cursors.Default
        Me.butOpen.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.butOpen.Enabled = False
        Me.butOpen.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butOpen.Location = New System.Drawing.Point(10, 102)
        Me.butOpen.Name = "butOpen"
        Me.butOpen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butOpen.Size = New System.Drawing.Size(110, 25)
        Me.butOpen.TabIndex = 119
        Me.butOpen.Text = "Open"
        Me.butOpen.UseVisualStyleBackColor = False
        '
        'diaFileBrowser
        '
        Me.AcceptButton = Me.butOpen
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(892, 586)
        Me.Controls.Add(Me.scFileBrowser)
        Me.Name = "diaFileBrowser"
        Me.Text = "Revo File Browser"
        Me.scFileBrowser.Panel1.ResumeLayout(False)
        Me.scFileBrowser.Panel2.ResumeLayout(False)
        Me.scFileBrowser.ResumeLayout(False)
        Me.scFileBrowserFiles.Panel1.ResumeLayout(False)
        Me.scFileBrowserFiles.Panel2.ResumeLayout(False)
        Me.scFileBrowserFiles.ResumeLayout(False)
        Me.pnlFileBrowserPreviewSelected.ResumeLayout(False)
        CType(Me.pbFileBrowserPreviewSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFileBrowserPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scFileBrowserFilesControls.Panel1.ResumeLayout(False)
        Me.scFileBrowserFilesControls.Panel2.ResumeLayout(False)
        Me.scFileBrowserFilesControls.Panel2.PerformLayout()
        Me.scFileBrowserFilesControls.ResumeLayout(False)
        Me.scFileBrowserFilesControlsDetails.Panel1.ResumeLayout(False)
        Me.scFileBrowserFilesControlsDetails.Panel2.ResumeLayout(False)
        Me.scFileBrowserFilesControlsDetails.ResumeLayout(False)
        Me.gbRevoFile1.ResumeLayout(False)
        Me.gbRevoFile2.ResumeLayout(False)
        Me.gbSort.ResumeLayout(False)
        Me.gbSort.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents scFileBrowser As System.Windows.Forms.SplitContainer
    Friend WithEvents scFileBrowserFilesControls As System.Windows.Forms.SplitContainer
    Friend WithEvents scFileBrowserFiles As System.Windows.Forms.SplitContainer
    Friend WithEvents scFileBrowserFilesControlsDetails As System.Windows.Forms.SplitContainer
    Public WithEvents butCancel As System.Windows.Forms.Button
    Public WithEvents butOpen As System.Windows.Forms.Button
    Friend WithEvents fvFileBrowserTree As SkySoftware.FolderViewControl.FolderView
    Friend WithEvents pbFileBrowserPreview As System.Windows.Forms.PictureBox
    Friend WithEvents gbRevoFile1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbRevoFile2 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlFileBrowserPreviewSelected As System.Windows.Forms.Panel
    Friend WithEvents butLoadRevoFile2 As System.Windows.Forms.Button
    Friend WithEvents butLoadRevoFile1 As System.Windows.Forms.Button
    Friend WithEvents pbFileBrowserPreviewSelected As System.Windows.Forms.PictureBox
    Friend WithEvents cblRevoFile1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents cblRevoFile2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents gbSort As System.Windows.Forms.GroupBox
    Friend WithEvents rbDate As System.Windows.Forms.RadioButton
    Friend WithEvents rbName As System.Windows.Forms.RadioButton
End Class
