''' <summary>
''' Fills tbRPM with each RPM entry's screen value, one per line, skipping the first entry.
''' </summary>
Public Class diaRPM

    Public Sub Populate()
        tbRPM.Text = String.Empty
        For Each line In RPM.Skip(1)
            tbRPM.Text &= line.screen.ToString & vbNewLine
        Next
    End Sub

End Class
