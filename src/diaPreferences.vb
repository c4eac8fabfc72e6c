' Shows and edits two settings kept in the Preferences section of RevoCal.ini in the application
' folder: the DoCompletionMove flag and the CompletionMovePath folder. Load reads both into the
' fields and shows them in the controls. The checkbox and the folder browser change only the
' fields. OK checks the folder and writes both values back before hiding the form with an OK
' result, while Cancel writes nothing.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Environment

Public Class diaPreferences

    Private doCompleteMove As Boolean
    Private completeMovePath As String

    Private Sub diaPreferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim buffer As String
        buffer = modINIRead.INIRead(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Preferences", "DoCompletionMove")
        ' A missing key or any text other than "True" or "False" (case ignored) makes TryParse
        ' fail, which leaves doCompleteMove False.
        Boolean.TryParse(buffer, doCompleteMove)
        completeMovePath = modINIRead.INIRead(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Preferences", "CompletionMovePath")

        chkDoCompleteMove.Checked = doCompleteMove
        lblCompleteMovePath.Text = completeMovePath
    End Sub

    Private Sub chkDoCompleteMove_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDoCompleteMove.CheckedChanged
        doCompleteMove = chkDoCompleteMove.Checked
    End Sub

    Private Sub butCompleteMovePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCompleteMovePath.Click
        Dim newFolderBrowser As New FolderBrowserDialog
        With newFolderBrowser
            .RootFolder = Environment.SpecialFolder.Desktop
            ' With no stored path, the browser starts at C:\Windows instead.
            If Not String.IsNullOrEmpty(completeMovePath) Then
                .SelectedPath = completeMovePath
            Else
                .SelectedPath = "C:\Windows"
            End If
            .Description = "Select a folder"
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' The new path is kept only in the field until OK writes it to the INI file.
                completeMovePath = .SelectedPath
                lblCompleteMovePath.Text = completeMovePath
            End If
        End With
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        ' The folder is checked only when the move is on. With the move off, an empty or missing
        ' path is still saved.
        If doCompleteMove = True And System.IO.Directory.Exists(completeMovePath) = False Then
            MsgBox("Invalid folder!  You must select a valid destination folder.", MsgBoxStyle.Exclamation, "Invalid")
        Else
            modINIRead.INIWrite(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Preferences", "DoCompletionMove", doCompleteMove.ToString)
            modINIRead.INIWrite(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Preferences", "CompletionMovePath", completeMovePath)
            ' Setting DialogResult passes OK back to a ShowDialog caller, and Hide keeps this
            ' instance and its fields.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        End If
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()

    End Sub
End Class
