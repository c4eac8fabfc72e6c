Imports Microsoft.VisualBasic.Compatibility

''' <summary>
''' Tag carries the operator's choice: True after OK, False after Go Offline. The form is hidden,
''' not closed, so the caller can still read it.
''' </summary>
Public Class diaStartUpWarning
    Private Sub cmdOffline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOffline.Click
        Me.Tag = False
        tmrflash.Enabled = False
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Tag = True
        tmrflash.Enabled = False
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub diaStartUpWarning_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Stretches the panel over the whole borderless form.
        pic1.Top = 0
        pic1.Left = 0
        pic1.Width = Me.Width
        pic1.Height = Me.Height

        lblVersion.Text = "Version " & VersionDate & " - " & VersionRevision

        ' Centres the form on the primary screen. A 1920 px screen and a 572 px form give a left
        ' edge near 674 px.
        Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) \ 2)
        Me.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) \ 2)

        'this text can be customized
        lbl1.Text = "The controller is now online. ALL MOVES WILL BE EXECUTED BY THE MACHINE TOOL." & vbNewLine
        lbl1.Text = lbl1.Text & vbNewLine
        lbl1.Text = lbl1.Text & "A computer controlled machine tool is potentially dangerous. You are responsible for the safety of yourself and others during the operation of your mill. For safe use of this software and your mill, you must follow these safety guidelines:"
        'end of customizable text
        lbl2.Text = "If you do not understand and agree with all of the above safety guidelines please choose Go Offline below." & vbNewLine
        lbl3.Text = "Clicking on OK will home your mill."
    End Sub
    Private Sub tmrflash_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrflash.Tick
        ' With the 500 ms interval, the label blinks once per second.
        lbl3.Visible = Not (lbl3.Visible)
    End Sub
End Class
