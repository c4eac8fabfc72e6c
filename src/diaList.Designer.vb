<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaList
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
        Me.ListCuttersV = New System.Windows.Forms.ListBox()
        Me.ListCuttersH = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'ListCuttersV
        '
        Me.ListCuttersV.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ListCuttersV.FormattingEnabled = True
        Me.ListCuttersV.Location = New System.Drawing.Point(12, 12)
        Me.ListCuttersV.Name = "ListCuttersV"
        Me.ListCuttersV.Size = New System.Drawing.Size(125, 160)
        Me.ListCuttersV.TabIndex = 1
        '
        'ListCuttersH
        '
        Me.ListCuttersH.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ListCuttersH.FormattingEnabled = True
        Me.ListCuttersH.Location = New System.Drawing.Point(143, 12)
        Me.ListCuttersH.Name = "ListCuttersH"
        Me.ListCuttersH.Size = New System.Drawing.Size(125, 160)
        Me.ListCuttersH.TabIndex = 2
        '
        'diaList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(283, 185)
        Me.Controls.Add(Me.ListCuttersH)
        Me.Controls.Add(Me.ListCuttersV)
        Me.Name = "diaList"
        Me.Text = "Cutters"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListCuttersV As System.Windows.Forms.ListBox
    Friend WithEvents ListCuttersH As System.Windows.Forms.ListBox
End Class
