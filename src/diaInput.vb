''' <summary>
''' Shows eight input lines as red or green labels and polls them while the form is open. Load sets
''' frmMaster.bolDisplayInputs and starts tmrUpdate; each tick stops the timer and asks
''' frmMaster.Flash for the input lines. SetInputs reads intInputLines, recolors the labels and
''' restarts the timer. Closing the form or pressing OK stops the timer and clears the flag.
''' </summary>
Public Class diaInput

    Private Sub diaInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMaster.bolDisplayInputs = True
        tmrUpdate.Enabled = True
    End Sub

    Private Sub diaInput_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        tmrUpdate.Enabled = False
        frmMaster.bolDisplayInputs = False
        Me.Hide()
    End Sub

    Private Sub tmrUpdate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrUpdate.Tick
        ' The timer stays off while a reading is requested, so requests never overlap. SetInputs
        ' turns it back on, so polling pauses until SetInputs runs.
        tmrUpdate.Enabled = False
        frmMaster.Flash.GetInputLines()
    End Sub

    Private Sub butOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOK.Click
        tmrUpdate.Enabled = False
        frmMaster.bolDisplayInputs = False
        Me.Close()
    End Sub

    Public Sub SetInputs()
        Dim i As Integer
        Dim c As Color

        ' Reads indexes 0 through 7, so intInputLines must hold at least eight entries.
        For i = 0 To 7
            ' Nonzero shows red and zero shows green.
            If intInputLines(i) <> 0 Then
                c = Color.Red
            Else
                c = Color.Green
            End If

            Select Case i
                Case 0 : lblXMinStatus.BackColor = c
                Case 1 : lblXPosStatus.BackColor = c
                Case 2 : lblYMinStatus.BackColor = c
                Case 3 : lblYPosStatus.BackColor = c
                ' Input 4 drives two labels, so the Z minimum and doors indicators always show the
                ' same color.
                Case 4 : lblZMinStatus.BackColor = c : lblDoorsStatus.BackColor = c
                Case 5 : lblZPosStatus.BackColor = c
                Case 6 : lblAStatus.BackColor = c
                Case 7 : lblToolSensorStatus.BackColor = c
            End Select
        Next

        ' Restarts polling only after the labels are updated.
        tmrUpdate.Enabled = True
    End Sub

End Class
