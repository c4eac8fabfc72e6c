' Fills a grid with homing log records when the form loads, sorts them descending by the first
' column, and sizes the grid, button and form to fit. Save As copies homingLog.csv from the
' application folder to the chosen path.
Imports System.IO

Public Class diaLogViewerHoming

    Private Sub diaLogViewerHoming_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dgvRecords.DataSource = HomingLogRead()
        dgvRecords.DataMember = "Record"

        dgvRecords.Sort(dgvRecords.Columns(0), System.ComponentModel.ListSortDirection.Descending)
        dgvRecords.AutoResizeColumns()

        ' For example, 5 rows give 6*20=120, which is under 300, so the height becomes 6*23=138
        ' pixels. Larger counts are capped at 300.
        If (dgvRecords.RowCount + 1) * 20 < 300 Then
            dgvRecords.Height = (dgvRecords.RowCount + 1) * 23
        Else
            dgvRecords.Height = 300
        End If

        butSaveAs.Top = dgvRecords.Height + 10
        Me.Height = dgvRecords.Height + 71

    End Sub

    Private Sub butSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSaveAs.Click

        Dim SaveFileDialog1 As SaveFileDialog
        SaveFileDialog1 = New SaveFileDialog()
        With SaveFileDialog1
            .DefaultExt = "csv"
            ' Slashes in the short date are replaced with dashes because slashes are not allowed
            ' in file names.
            .FileName = "homingLog" & FormatDateTime(Now, DateFormat.ShortDate).Replace("/", "-") & ".csv"
            .Filter = "CSV (Comma delimited) (*.csv)|*.csv"
            .FilterIndex = 1
            .OverwritePrompt = True
            .Title = "Save As"
        End With
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim logFileName As String = My.Application.Info.DirectoryPath & "\homingLog.csv"
            ' If no log file exists, nothing is written and no message is shown.
            If File.Exists(logFileName) Then
                File.Copy(logFileName, SaveFileDialog1.FileName, True)
            End If
        End If

        SaveFileDialog1.Dispose()
        SaveFileDialog1 = Nothing

    End Sub

End Class
