' Stand-in for the telnet service of the satellite receiver (a device, not rebuilt), for runs and
' tests of DogSettings on 127.0.0.1. Like the receiver's telnetd it opens with telnet option
' negotiation, asks for login and password, answers with a shell prompt, and then records every
' command line it gets (one a line, in the log file and on standard output) without running it.
' Usage: TelnetReceiver.exe PORT USER PASSWORD LOGFILE
Module TelnetReceiver

    Const IAC As Byte = 255
    Const DONT As Byte = 254
    Const DO_ As Byte = 253
    Const WONT As Byte = 252
    Const WILL As Byte = 251
    Const SB As Byte = 250
    Const SE As Byte = 240
    Const ECHO As Byte = 1
    Const SGA As Byte = 3
    Const PROMPT As String = "root@dm800:~# "

    Dim utente, password, registro As String
    ReadOnly scrittura As New Object

    Function Main(args As String()) As Integer
        If args.Length < 4 Then
            Console.Error.WriteLine("usage: TelnetReceiver.exe PORT USER PASSWORD LOGFILE")
            Return 2
        End If
        utente = args(1)
        password = args(2)
        registro = args(3)
        Dim ascolto As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        ascolto.Start()
        Console.WriteLine("telnet stand-in on 127.0.0.1:" & args(0))
        Do
            Dim client = ascolto.AcceptTcpClient()
            Dim t As New Threading.Thread(Sub() Sessione(client))
            t.IsBackground = True
            t.Start()
        Loop
    End Function

    Sub Sessione(client As TcpClient)
        Try
            Using client
                Dim flusso = client.GetStream()
                ' The opening a BusyBox telnetd sends: it will echo and suppress go-ahead.
                flusso.Write({IAC, WILL, ECHO, IAC, WILL, SGA, IAC, DO_, SGA}, 0, 9)
                Do
                    Scrivi(flusso, vbCrLf & "dm800 login: ")
                    Dim nome = LeggiRiga(flusso)
                    If nome Is Nothing Then Return
                    Scrivi(flusso, nome & vbCrLf)
                    Scrivi(flusso, "Password: ")
                    Dim parola = LeggiRiga(flusso)
                    If parola Is Nothing Then Return
                    If nome = utente AndAlso parola = password Then Exit Do
                    Threading.Thread.Sleep(200)
                    Scrivi(flusso, vbCrLf & "Login incorrect" & vbCrLf)
                Loop
                Scrivi(flusso, vbCrLf & "BusyBox v1.01 built-in shell (stand-in)" & vbCrLf & vbCrLf & PROMPT)
                Do
                    Dim comando = LeggiRiga(flusso)
                    If comando Is Nothing Then Return
                    If comando <> "" Then
                        SyncLock scrittura
                            File.AppendAllText(registro, comando & vbLf)
                            Console.WriteLine(comando)
                        End SyncLock
                    End If
                    If comando = "exit" Then Return
                    Scrivi(flusso, comando & vbCrLf & PROMPT)
                Loop
            End Using
        Catch ex As IOException
        End Try
    End Sub

    Sub Scrivi(flusso As NetworkStream, testo As String)
        Dim dati = Encoding.ASCII.GetBytes(testo)
        flusso.Write(dati, 0, dati.Length)
    End Sub

    ''' <summary>Reads one line up to CR or LF, skipping telnet commands; Nothing when the client has
    ''' gone.</summary>
    Function LeggiRiga(flusso As NetworkStream) As String
        Dim riga As New StringBuilder
        Do
            Dim b = flusso.ReadByte()
            If b < 0 Then Return Nothing
            If b = IAC Then
                Dim cmd = flusso.ReadByte()
                If cmd = SB Then
                    Do
                        b = flusso.ReadByte()
                    Loop Until b < 0 OrElse b = SE
                ElseIf cmd >= WILL AndAlso cmd <= DONT Then
                    flusso.ReadByte()
                End If
            ElseIf b = 13 OrElse b = 10 Then
                ' A line ends at CR; the LF or NUL after it comes as an empty line, skipped here.
                If riga.Length > 0 OrElse b = 13 Then Return riga.ToString()
            ElseIf b <> 0 Then
                riga.Append(ChrW(b))
            End If
        Loop
    End Function

End Module
