''' <summary>
''' Dialog that accepts a G-code line number from 1 to lngTotalLines, hands it to
''' frmMaster.Flash.Scan under the GCodeLineSetting task, then hides with an OK or Cancel result.
''' </summary>
Public Class diaGCodeLine

    Private Sub diaGCodeLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load fires only on the first Show of an instance, so a hidden and reshown dialog keeps
        ' its previous text.
        txtGCodeLine.Text = String.Empty

    End Sub

    Private Sub txtGCodeLine_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtGCodeLine.Validating

        ' Cancelling keeps focus in the box until IsInputValid accepts the text.
        e.Cancel = Not IsInputValid(sender.Text)

    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click

        ' CDbl allows fractions, so "2.5" passes the range check and CInt rounds it to 2 before
        ' scanning.
        If IsNumeric(txtGCodeLine.Text) AndAlso (CDbl(txtGCodeLine.Text) > 0 And CDbl(txtGCodeLine.Text) <= lngTotalLines) Then

            TaskNow = ETasks.GCodeLineSetting
            frmMaster.Flash.Scan(CInt(txtGCodeLine.Text))

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' Hiding instead of closing keeps this instance for the caller to reuse.
            Me.Hide()

        Else

            MsgBox("Line number is beyond the end of the G-Code!  Please specify another number.", MsgBoxStyle.Exclamation, "Invalid")

        End If

    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        ' Cancel skips Scan and leaves TaskNow unchanged.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()

    End Sub

End Class
