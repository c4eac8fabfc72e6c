<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaLogViewerHoming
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
        Me.butSaveAs = New System.Windows.Forms.Button()
        Me.dgvRecords = New System.Windows.Forms.DataGridView()
        CType(Me.dgvRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butSaveAs
        '
        Me.butSaveAs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSaveAs.BackColor = System.Drawing.SystemColors.Control
        Me.butSaveAs.Cursor = System.Windows.Forms.Cursors.Default
        Me.butSaveAs.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.butSaveAs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butSaveAs.Location = New System.Drawing.Point(300, 360)
        Me.butSaveAs.Margin = New System.Windows.Forms.Padding(0)
        Me.butSaveAs.MinimumSize = New System.Drawing.Size(100, 25)
        Me.butSaveAs.Name = "butSaveAs"
        Me.butSaveAs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butSaveAs.Size = New System.Drawing.Size(100, 25)
        Me.butSaveAs.TabIndex = 117
        Me.butSaveAs.Text = "Save As..."
        Me.butSaveAs.UseVisualStyleBackColor = False
        '
        'dgvRecords
        '
        Me.dgvRecords.AllowUserToAddRows = False
        Me.dgvRecords.AllowUserToDeleteRows = False
        Me.dgvRecords.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvRecords.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvRecords.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dgvRecords.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvRecords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRecords.GridColor = System.Drawing.Color.Black
        Me.dgvRecords.Location = New System.Drawing.Point(0, 0)
        Me.dgvRecords.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvRecords.Name = "dgvRecords"
        Me.dgvRecords.ReadOnly = True
        Me.dgvRecords.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvRecords.RowHeadersVisible = False
        Me.dgvRecords.Size = New System.Drawing.Size(700, 350)
        Me.dgvRecords.TabIndex = 3
        '
        'diaLogViewerHoming
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(700, 395)
        Me.Controls.Add(Me.dgvRecords)
        Me.Controls.Add(Me.butSaveAs)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "diaLogViewerHoming"
        Me.Text = "Log Viewer (Homing)"
        CType(Me.dgvRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents butSaveAs As System.Windows.Forms.Button
    Friend WithEvents dgvRecords As System.Windows.Forms.DataGridView
End Class
