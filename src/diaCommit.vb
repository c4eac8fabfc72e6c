''' <summary>
''' Dialog that records who committed calibrations and when, and then saves them. On load it shows
''' the mill serial from the shared strSerialMill and the current time. Commit needs a non-empty
''' name and an OK confirmation. It then writes the shown time and the name to a per-serial INI file
''' and calls SaveCalibrationsMain.
''' </summary>
Public Class diaCommit

    Private Sub diaCommit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblMillSerialNoValue.Text = strSerialMill
        ' This label text is what gets logged, so the recorded time is when the dialog loaded, not
        ' when Commit was clicked.
        lblTimeStampValue.Text = FormatDateTime(Now, DateFormat.GeneralDate)
        txtNameValue.Text = String.Empty

    End Sub

    Private Sub butCommit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCommit.Click

        ' Validation for name entry.
        If String.IsNullOrEmpty(txtNameValue.Text) Then
            MsgBox("Invalid name!  You must enter your name to commit these calibrations.", MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "Invalid")
            Exit Sub
        End If

        Select Case MsgBox("Are you sure you want to commit these calibrations?  This feature can only be used one time.", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Commit")
            Case MsgBoxResult.Ok
                '###################################################################################
                ' Perform the following to commit the factory cal in the system.
                ' 1:  Save the time stamp and name.
                ' 2:  Save the calibrations.
                '###################################################################################

                Dim FileName As String = My.Application.Info.DirectoryPath & "\RevoCal" & strSerialMill & ".ini"

                ' Step 1:
                INIWrite(FileName, "Log", "TimeStamp", lblTimeStampValue.Text)
                INIWrite(FileName, "Log", "Name", txtNameValue.Text)

                ' Step 2:
                SaveCalibrationsMain()

                ' Everything went well so exit.
                Me.DialogResult = DialogResult.OK
                Me.Hide()

                '###################################################################################
                'End factory calibration feature.
            Case Else
                ' Cancelling the confirmation keeps the dialog open for another try.
                Exit Sub
        End Select

    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        ' Tells the caller that nothing was written.
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()

    End Sub


End Class
