Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Text

''' <summary>
''' Checks whether a host answers an ICMP echo.
''' </summary>
Public Class PingTest

    ''' <summary>
    ''' When Send throws, ErrorMsg is "" and Ex holds the exception. When the reply is not Success,
    ''' ErrorMsg is the IPStatus name and Ex stays Nothing.
    ''' </summary>
    Structure TestResult

        Dim IsAvailable As Boolean

        Dim ErrorMsg As String
        Dim Ex As Exception
    End Structure

    'Excute a ping test against a remote host
    Public Function HostAvailable(ByVal IPAddress As String) As TestResult

        Dim Status As TestResult

        'Verify the ip address is valid
        If IsValidIP(IPAddress) = False Then
            Status.IsAvailable = False
            Status.ErrorMsg = "Invalid IP Address"
            Return Status
        End If

        Dim pingClient As New System.Net.NetworkInformation.Ping

        Dim options As New System.Net.NetworkInformation.PingOptions
        options.DontFragment = True
        Dim sData As String = "aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa"
        Dim bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(sData)
        ' A 32-byte payload with a 150 ms limit, so hosts that answer more slowly are reported as
        ' unavailable.
        Dim timeoutMs As Integer = 150

        Try

            'Send the ping
            Dim result As PingReply = pingClient.Send(IPAddress, _
                                                      timeoutMs, _
                                                      bytes, _
                                                      options)
            'Verify the result
            If result.Status = IPStatus.Success Then
                Status.IsAvailable = True
            Else
                Status.IsAvailable = False
                Status.ErrorMsg = result.Status.ToString
            End If

            Return Status
        Catch ex As Exception
            Status.IsAvailable = False
            Status.ErrorMsg = ""
            Status.Ex = ex
            Return Status
        Finally
            pingClient.Dispose()
        End Try

    End Function

    'Verify that an ip address is valid
    Function IsValidIP(ByVal IP As String) As Boolean
        If IP.Length = 0 Then
            Return False
        End If
        Dim address As IPAddress = Nothing

        If System.Net.IPAddress.TryParse(IP, address) Then
            'we have to do this because the TryParse will
            'take things like "676.1.1.1" and make it into
            'an IP by dropping the first character.
            If (address.ToString).CompareTo(IP) = 0 Then
                Return True
            Else
                ' Falling through to End Function returns False.
                address = Nothing
            End If
        Else
            Return False
        End If

    End Function
End Class
