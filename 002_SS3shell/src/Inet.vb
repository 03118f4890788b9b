Public Class Inet
    ''' <summary>
    ''' Returns the text of the page at sURL; a failed request returns "#" and the reason.
    ''' </summary>
    Public Shared Function HTTPGET(ByVal sURL As String) As String
        Try
            Using oClient As New System.Net.WebClient
                Return oClient.DownloadString(sURL)
            End Using
        Catch ex As Exception
            Return "#" & ex.Message
        End Try
    End Function
End Class
