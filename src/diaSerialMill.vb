''' <summary>
''' Edits the shared mill serial held in strSerialMill. Load copies it into the text box. OK writes
''' the edited text back, sets DialogResult to OK and hides the form, but only when the text is
''' numeric and above 3000.
''' </summary>
Public Class diaSerialMill

    Private Sub diaSerialMill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSerial.Text = strSerialMill
    End Sub

    Private Sub txtSerial_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSerial.Validating
        ' Focus cannot leave the box while IsInputValid rejects its text.
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        If CheckSerial(txtSerial.Text) Then
            strSerialMill = txtSerial.Text
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        Else
            MsgBox("Invalid serial number!  Please recheck the number.", MsgBoxStyle.Exclamation, "Invalid")
            Exit Sub
        End If

    End Sub
    Private Function CheckSerial(ByVal newSerial As String) As Boolean
        ' For example, "3001" passes, while "3000" or "abc" fails.
        If IsNumeric(newSerial) And Val(newSerial) > 3000 Then
            CheckSerial = True
        Else
            CheckSerial = False
        End If
    End Function
End Class
