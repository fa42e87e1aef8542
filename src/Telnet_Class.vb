Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Telnet session with the receiver over TcpClient. Connect logs in at the login and password
''' prompts and waits for the shell prompt; TelnetWrite sends one command and returns what the
''' receiver answers up to the next prompt. Option negotiation is answered minimally: the receiver
''' may echo and suppress go-ahead, every other option is refused. Failures do not throw: Connect
''' puts the error in risposta and TelnetWrite then returns "".
''' </summary>
Public Class Telnet_Class
    Private Const IAC As Byte = 255
    Private Const DONT As Byte = 254
    Private Const DO_ As Byte = 253
    Private Const WONT As Byte = 252
    Private Const WILL As Byte = 251
    Private Const SB As Byte = 250
    Private Const SE As Byte = 240
    Private Const ECHO As Byte = 1
    Private Const SGA As Byte = 3
    ' Milliseconds to wait for the connection and for each prompt.
    Private Const ATTESA As Integer = 10000

    Private client As TcpClient
    Private flusso As NetworkStream

    Public Sub New()
    End Sub

    Public Sub Connect(ByVal host As String, ByVal port As Integer, ByVal user As String, ByVal password As String, ByRef risposta As String)
        Try
            client = New TcpClient()
            Dim tentativo As IAsyncResult = client.BeginConnect(host, port, Nothing, Nothing)
            If Not tentativo.AsyncWaitHandle.WaitOne(ATTESA) Then
                Throw New SocketException(CInt(SocketError.TimedOut))
            End If
            client.EndConnect(tentativo)
            flusso = client.GetStream()

            Dim testo As New StringBuilder(Leggi("login:"))
            Scrivi(user)
            Dim dopoUtente As String = Leggi("assword:")
            testo.Append(dopoUtente)
            ' A receiver without a password goes straight to the shell prompt.
            If dopoUtente.TrimEnd().EndsWith("assword:", StringComparison.OrdinalIgnoreCase) Then
                Scrivi(password)
                testo.Append(Leggi())
            End If
            risposta = testo.ToString()
        Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is IOException
            risposta = ex.Message
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sends the command and returns the receiver's answer, its echo and the next prompt included.
    ''' </summary>
    Public Function TelnetWrite(ByVal comando As String) As String
        If flusso Is Nothing Then Return ""
        Try
            Scrivi(comando)
            Return Leggi()
        Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is IOException
            Return ex.Message
        End Try
    End Function

    Public Sub Close()
        If client IsNot Nothing Then client.Close()
        client = Nothing
        flusso = Nothing
    End Sub

    Private Sub Scrivi(ByVal testo As String)
        Dim dati() As Byte = Encoding.ASCII.GetBytes(testo & vbCrLf)
        flusso.Write(dati, 0, dati.Length)
    End Sub

    ''' <summary>
    ''' Reads until the text ends with fine, or with a shell prompt (#, $ or >) when fine is
    ''' Nothing; also stops when the receiver closes the connection or after ATTESA ms. Telnet
    ''' commands are answered and left out of the text.
    ''' </summary>
    Private Function Leggi(Optional ByVal fine As String = Nothing) As String
        Dim testo As New StringBuilder
        Dim limite As Date = Now.AddMilliseconds(ATTESA)
        Dim dati(1023) As Byte
        Dim i As Integer
        Do While Now < limite
            If Not client.Client.Poll(100000, SelectMode.SelectRead) Then Continue Do
            Dim letti As Integer = flusso.Read(dati, 0, dati.Length)
            If letti = 0 Then Exit Do
            i = 0
            Do While i < letti
                If dati(i) = IAC AndAlso i + 1 < letti Then
                    Dim comando As Byte = dati(i + 1)
                    If comando = SB Then
                        Do While i < letti AndAlso dati(i) <> SE
                            i += 1
                        Loop
                    ElseIf comando >= WILL AndAlso comando <= DONT AndAlso i + 2 < letti Then
                        Rispondi(comando, dati(i + 2))
                        i += 2
                    ElseIf comando = IAC Then
                        testo.Append(ChrW(IAC))
                        i += 1
                    Else
                        i += 1
                    End If
                ElseIf dati(i) <> 0 Then
                    testo.Append(ChrW(dati(i)))
                End If
                i += 1
            Loop
            Dim finora As String = testo.ToString().TrimEnd()
            If fine IsNot Nothing AndAlso finora.EndsWith(fine, StringComparison.OrdinalIgnoreCase) Then Exit Do
            If finora.EndsWith("#") OrElse finora.EndsWith("$") OrElse finora.EndsWith(">") Then Exit Do
        Loop
        Return testo.ToString()
    End Function

    ''' <summary>The receiver may echo and suppress go-ahead; any other option is refused.</summary>
    Private Sub Rispondi(ByVal comando As Byte, ByVal opzione As Byte)
        Dim risposta As Byte
        Select Case comando
            Case DO_ : risposta = WONT
            Case WILL : risposta = If(opzione = ECHO OrElse opzione = SGA, DO_, DONT)
            Case Else : Return
        End Select
        flusso.Write({IAC, risposta, opzione}, 0, 3)
    End Sub

End Class
