''' <summary>
''' Fetches a list file from the mod host by name and clears both list boxes. It then splits each
''' non-empty line at its first pipe and adds the name and the URL at matching indexes.
''' </summary>
Public Class ServerClient
    Public Sub GetList(ByVal names As ListBox, ByVal urls As ListBox, ByVal fileName As String)
        Dim list As String = New System.Net.WebClient().DownloadString("http://www.modfiles.example/files/Downloads/ModdingDownloads/" & fileName)
        names.Items.Clear()
        urls.Items.Clear()
        For Each line As String In list.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Dim parts() As String = line.Split(New Char() {"|"c}, 2)
            names.Items.Add(parts(0))
            urls.Items.Add(parts(1))
        Next
    End Sub
End Class
