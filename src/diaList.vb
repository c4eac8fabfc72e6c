''' <summary>
''' Form class whose load handler is empty, so loading does no setup.
''' </summary>
Public Class diaList

    Private Sub diaList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

End Class
