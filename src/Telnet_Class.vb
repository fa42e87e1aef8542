' Placeholder: the telnet client is written in its own change.
Public Class Telnet_Class
    Public Sub Connect(ByVal host As String, ByVal port As Integer, ByVal user As String, ByVal password As String, ByRef risposta As String)
    End Sub
    Public Function TelnetWrite(ByVal comando As String) As String
        Return ""
    End Function
    Public Sub Close()
    End Sub
End Class
