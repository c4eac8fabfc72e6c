''' <summary>
''' Edits the Fixture 3 (Center Hub) serial held in strSerialCenterHub, which Load copies into the
''' text box. Validating keeps focus in the box while IsInputValid rejects its text. OK accepts only
''' numeric text above 1000, so "1001" passes and "1000" or "12a" fail. It then asks for
''' confirmation, stores the serial, calls SaveCalibrations(False) and returns OK. Choosing Cancel
''' on that warning changes nothing and leaves the dialog open.
''' </summary>
Public Class diaSerialCenterHub

    Private Sub diaSerialCenterHub_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSerial.Text = strSerialCenterHub
    End Sub

    Private Sub txtSerial_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSerial.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        If CheckSerial(txtSerial.Text) = True Then
            If MessageBox.Show("You are about to change the serial number of Fixture 3 (Center Hub).  These fixtures are not interchangeable between mills.  If you have not yet done so, you will need to run Center Hub Calibration using this fixture before you can mill jobs with it.  Click OK to continue or Cancel to skip.", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
                strSerialCenterHub = txtSerial.Text
                SaveCalibrations(False)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Hide()
            End If
        Else
            MsgBox("Invalid serial number!  Please recheck the number.", MsgBoxStyle.Exclamation, "Invalid")
        End If
    End Sub

    Private Function CheckSerial(ByVal newSerial As String) As Boolean
        If IsNumeric(newSerial) = True And Val(newSerial) > 1000 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
