''' <summary>
''' Fetches a page and decodes it in the named encoding. A failure gives text that starts with
''' NOHTML and tells what went wrong.
''' </summary>
Public Class GetHtml
    Public Function GetHTML(ByVal Url As String, ByVal EncodingName As String) As String
        Try
            Using PageClient As New Net.WebClient
                Return System.Text.Encoding.GetEncoding(EncodingName).GetString(PageClient.DownloadData(Url))
            End Using
        Catch ex As Exception
            Return "NOHTML" & ex.Message
        End Try
    End Function
End Class
