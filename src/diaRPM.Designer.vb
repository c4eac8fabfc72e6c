<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaRPM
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
        Me.tbRPM = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'tbRPM
        '
        Me.tbRPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbRPM.Location = New System.Drawing.Point(0, 0)
        Me.tbRPM.Multiline = True
        Me.tbRPM.Name = "tbRPM"
        Me.tbRPM.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbRPM.Size = New System.Drawing.Size(304, 477)
        Me.tbRPM.TabIndex = 0
        '
        'diaRPM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(304, 477)
        Me.Controls.Add(Me.tbRPM)
        Me.Name = "diaRPM"
        Me.Text = "RPM"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbRPM As System.Windows.Forms.TextBox
End Class
