' Wraps an FTP session behind methods that return Boolean or a list. OpenFTP stores the server
' address and login, then opens a session handle and a connection handle. The transfer, delete and
' directory methods all work on the connection handle held in INetConn. On failure they put the
' error text in Errore and return False (or Nothing for GetDirectoryFtp) instead of throwing.
' GetDirectoryFtp closes and reopens both handles from the stored details, so OpenFTP must have
' run first; CloseFTP releases both handles at the end.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices


Public Class ftp
    ''' <summary>
    ''' Transfer-type flags for FtpGetFile and FtpPutFile; the methods here pass only the UNKNOWN
    ''' value.
    ''' </summary>
    Private Const FTP_TRANSFER_TYPE_UNKNOWN As Integer = &H0
    Private Const FTP_TRANSFER_TYPE_ASCII As Integer = &H1
    Private Const FTP_TRANSFER_TYPE_BINARY As Integer = &H2
    ' The WinINet calls this class makes (InternetOpen, InternetConnect, FtpGetFile ...) come from
    ' the WinInet module of the stubs project, which does them over FtpWebRequest. FtpFindFirstFile
    ' returns an IntPtr while the other handles here are Integer, so GetDirectoryFtp converts
    ' between the two with CInt and CType.
    Private Declare Function FtpGetCurrentDirectory Lib "wininet.dll" Alias "FtpGetCurrentDirectoryA" ( _
        ByVal hFtpSession As Integer, _
        ByVal lpszCurrentDirectory As String, _
        ByVal lpdwCurrentDirectory As Integer) As Integer
    Private Declare Function FtpCreateDirectory Lib "wininet.dll" Alias "FtpCreateDirectoryA" ( _
    ByVal hFtpSession As Integer, _
    ByVal lpszDirectory As String) As Boolean

    Private Declare Function FtpRemoveDirectory Lib "wininet.dll" Alias "FtpRemoveDirectoryA" ( _
       ByVal hFtpSession As Integer, _
       ByVal lpszDirectory As String) As Boolean


    Private Declare Function FtpRenameFile Lib "wininet.dll" Alias "FtpRenameFileA" (ByVal hFtpSession As Integer, ByVal lpszExisting As String, ByVal lpszNew As String) As Boolean

    ' FtpGetFile's fFailIfExists is nonzero in ReadFTP, so the download fails when the local file
    ' already exists.

    Private Declare Function InternetGetLastResponseInfo Lib "wininet.dll" Alias "InternetGetLastResponseInfoA" ( _
        ByVal lpdwError As Integer, _
        ByVal lpszBuffer As String, _
        ByVal lpdwBufferLength As Integer) As Boolean

    ''' <summary>
    ''' Holds a Windows file time as two 32-bit halves, laid out to fill the three time fields of
    ''' WIN32_FIND_DATA.
    ''' </summary>
    Public Structure FILETIME
        Dim dwLowDateTime As Integer
        Dim dwHighDateTime As Integer
    End Structure
    ''' <summary>
    ''' Receives each directory entry from FtpFindFirstFile and InternetFindNextFile.
    ''' GetDirectoryFtp reads only cFileName, which is marshalled as an inline buffer of 260
    ''' characters, the same size as MAX_PATH.
    ''' </summary>
    Public Structure WIN32_FIND_DATA
        Dim dwFileAttributes As Integer
        Dim ftCreationTime As FILETIME
        Dim ftLastAccessTime As FILETIME
        Dim ftLastWriteTime As FILETIME
        Dim nFileSizeHigh As Integer
        Dim nFileSizeLow As Integer
        Dim dwReserved0 As Integer
        Dim dwReserved1 As Integer
        <System.Runtime.InteropServices.MarshalAs( _
            System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260), VBFixedString(260)> Dim cFileName As String
        <System.Runtime.InteropServices.MarshalAs( _
            System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=14), VBFixedString(14)> Dim cAlternate As String
    End Structure

    Const INTERNET_DEFAULT_FTP_PORT As Integer = 21
    Const INTERNET_SERVICE_FTP As Integer = 1
    Const INTERNET_FLAG_PASSIVE As Integer = 134217728 ' &h8000000

    'Values used by the dwAccessType parameter
    Const INTERNET_OPEN_TYPE_PRECONFIG As Integer = 0 ' use registry configuration
    Const INTERNET_OPEN_TYPE_DIRECT As Integer = 1 ' direct to net
    Const INTERNET_OPEN_TYPE_PROXY As Integer = 3 ' via named proxy
    Const INTERNET_OPEN_TYPE_PRECONFIG_WITH_NO_AUTOPROXY As Integer = 4 ' prevent using java/script/INS
    ''' <summary>
    ''' Session handle from InternetOpen and connection handle from InternetConnect; zero means no
    ''' handle. The FTP operations in this class all take INetConn.
    ''' </summary>
    Public INet As Integer
    Public INetConn As Integer
    Const MAX_PATH As Integer = 260
    Const PassiveConnection As Boolean = True
    ''' <summary>
    ''' Holds the last failure message. It is set only on failure paths and never cleared, so it is
    ''' meaningful only after a method has returned False or Nothing.
    ''' </summary>
    Private _errore As String
    Property Errore() As String
        Get
            Return _errore
        End Get
        Set(ByVal value As String)
            _errore = value
        End Set
    End Property
    ''' <summary>
    ''' OpenFTP keeps the server, port and login here so that GetDirectoryFtp can reconnect with the
    ''' same details.
    ''' </summary>
    Private _IP As String = String.Empty
    Private Property IP() As String
        Get
            Return _IP
        End Get
        Set(ByVal value As String)
            _IP = value
        End Set
    End Property

    Private _port As Integer = 0
    Private Property port() As Integer
        Get
            Return _port
        End Get
        Set(ByVal value As Integer)
            _port = value
        End Set
    End Property
    Private _user As String = String.Empty
    Private Property user() As String
        Get
            Return _user
        End Get
        Set(ByVal value As String)
            _user = value
        End Set
    End Property
    Private _password As String = String.Empty
    Private Property password() As String
        Get
            Return _password
        End Get
        Set(ByVal value As String)
            _password = value
        End Set
    End Property
    ''' <summary>
    ''' The details are stored before connecting, so they are kept even when the connection then
    ''' fails.
    ''' </summary>
    Function OpenFTP(ByVal w_IP As String, _
                        ByVal w_user As String, _
                        ByVal w_password As String, _
                        ByVal w_port As Integer) As Boolean
        Try
            IP = w_IP
            port = w_port
            user = w_user
            password = w_password

            INet = InternetOpen("MyFTP Control", INTERNET_OPEN_TYPE_PRECONFIG, _
                vbNullString, vbNullString, Nothing)
            INetConn = InternetConnect(INet, IP, port, user, password, _
                INTERNET_SERVICE_FTP, 0, 0)
            ' For an Integer handle, comparing with Nothing is a comparison with zero, which
            ' InternetConnect returns when it fails.
            If INetConn = Nothing Then
                Errore = "no connection"
                Return False
            End If
        Catch ex As Exception
            ' Inside this Catch, Err.Description carries the caught exception's message.
            Errore = Err.Description
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Closes the connection handle before the session handle it was opened from, and returns True
    ''' in every case.
    ''' </summary>
    Function CloseFTP() As Boolean
        Call InternetCloseHandle(INetConn)
        Call InternetCloseHandle(INet)
        Return True
    End Function

    Public Function ConnessioneInternet() As Boolean
        Dim ll_flags As Long
        Dim resultat As Integer

        resultat = InternetGetConnectedState(ll_flags, 0)
        ' Any nonzero result from InternetGetConnectedState counts as connected.
        If (resultat <> 0) Then
            Return True
        Else
            Return False
        End If
    End Function

    ' legge un file dal server
    Function ReadFTP(ByVal fileServer As String, ByVal fileClient As String) As Boolean
        ' Downloads fileServer to the local path fileClient over INetConn. On failure, the Win32
        ' error text goes into Errore.
        Dim success As Boolean, errMsg As String
        Try
            success = FtpGetFile(INetConn, fileServer, fileClient, _
                &HFFFFFFFF, _
                32, FTP_TRANSFER_TYPE_UNKNOWN, 0)
            If success = False Then
                ' The last Win32 error is read straight after the failed call, before another call
                ' can replace it.
                errMsg = New Win32Exception(Marshal.GetLastWin32Error()).Message
                Errore = errMsg
                Return False
            End If
            Return True
        Catch ex As Exception
            Errore = Err.Description
            Return False
        End Try

    End Function

    ' Scrive un file sul server
    Function WriteFTP(ByVal fileClient As String, ByVal fileServer As String) As Boolean
        ' Uploads the local fileClient to fileServer, with the same error handling as ReadFTP.
        Dim success As Boolean, errMsg As String
        Try
            success = FtpPutFile(INetConn, fileClient, fileServer, _
                FTP_TRANSFER_TYPE_UNKNOWN, 0)
            If success = False Then
                errMsg = New Win32Exception(Marshal.GetLastWin32Error()).Message
                Errore = errMsg
                Return False
            End If

            Return True
        Catch ex As Exception
            Errore = Err.Description
            Return False
        End Try
    End Function

    'Cancella un file sul server
    Function DeleteFTP(ByVal fileClient As String) As Boolean
        Try
            ' The path is passed to the server as it stands, so it names a remote file even though
            ' the parameter is called fileClient.
            Dim success As Boolean = FtpDeleteFile(INetConn, fileClient)
            If success = False Then
                Dim errMsg As String = _
                    New Win32Exception(Marshal.GetLastWin32Error()).Message
                Errore = errMsg
                Return False
            End If
            Return True

        Catch ex As Exception
            Errore = Err.Description
            Return False
        End Try
    End Function

    ' cambia directory sul server
    Function ChangeDiretoryFTP(ByVal sDirname As String) As Boolean

        Try
            ' An empty or Nothing name skips the call and returns True without changing the server
            ' directory. So isSystemOK and GetDirectoryFtp both treat an empty dir as success.
            If sDirname <> "" Then
                Dim success As Boolean = FtpSetCurrentDirectory(INetConn, sDirname)
                If success = False Then
                    Dim errMsg As String = _
                        New Win32Exception(Marshal.GetLastWin32Error()).Message
                    Errore = errMsg
                    Return False
                End If
                Return True
            End If
        Catch ex As Exception
            Errore = Err.Description
            Return False
        End Try
        Return True
    End Function

    ' ritorna la lista dei file presenti nella directory 
    Public Function GetDirectoryFtp(ByVal dir As String, ByVal filtro As String) As List(Of String)
        ' Lists the names that match filtro in dir on the server. It returns Nothing with Errore
        ' set if the directory change, the first search or a later search step fails.
        Dim dwinetHANDLE As Integer
        Dim wfd As New WIN32_FIND_DATA

        Dim fileNames As New List(Of String)
        Dim Message As String
        Dim success As Boolean
        ' Both handles are rebuilt from the stored details. A relative dir is therefore resolved
        ' from where a fresh login starts, not from an earlier ChangeDiretoryFTP.
        Call InternetCloseHandle(INetConn)
        Call InternetCloseHandle(INet)
        INet = InternetOpen("MyFTP Control", INTERNET_OPEN_TYPE_PRECONFIG, _
               vbNullString, vbNullString, Nothing)
        INetConn = InternetConnect(INet, IP, port, user, password, _
         INTERNET_SERVICE_FTP, 0, 0)
        If Not ChangeDiretoryFTP(dir) Then Return Nothing
        ' ora che sono nella cartella

        wfd.cFileName = New String(vbNullChar, MAX_PATH)
        ' The first match is written into wfd, and the search handle is converted to Integer. Zero
        ' means no match or an error, so no handle needs closing on that path.
        dwinetHANDLE = CInt(FtpFindFirstFile(CType(INetConn, IntPtr), filtro, wfd, _
            0, Nothing))
        If dwinetHANDLE = 0 Then
            Message = _
                New Win32Exception( _
                Marshal.GetLastWin32Error()).Message
            Errore = Message
            Return Nothing
        End If

        ' The first name is added before the loop, so any list that is returned holds at least one
        ' entry.
        fileNames.Add(wfd.cFileName)
        While (1)
            ' The name buffer is refilled with null characters before each call, so every entry is
            ' read into a fresh buffer of fixed length.
            wfd.cFileName = New String(vbNullChar, MAX_PATH)
            success = InternetFindNextFile(CType(dwinetHANDLE, IntPtr), wfd)

            If success = False Then
                ' Error 18 from InternetFindNextFile ends the listing normally. Any other error
                ' closes the search handle and throws away the names gathered so far.
                If Err.LastDllError = 18 Then
                    Exit While
                Else
                    Message = _
                        New Win32Exception( _
                        Marshal.GetLastWin32Error()).Message
                    Errore = Message
                    Call InternetCloseHandle(dwinetHANDLE)
                    Return Nothing
                End If
            End If
            fileNames.Add(wfd.cFileName)
        End While
        ' Only the search handle is closed; the connection stays open in dir for later calls.
        Call InternetCloseHandle(dwinetHANDLE)
        Return fileNames
    End Function

    ''' <summary>
    ''' Downloads the remote file to a fixed local path and returns its whole text. Any existing
    ''' copy is deleted first because ReadFTP fails if the local file exists. A failed download and
    ''' an empty version file both give "". The ftpTemp folder must already exist.
    ''' </summary>
    Public Function version(ByVal file As String) As String
        If System.IO.File.Exists(ftpTemp & "/versione") Then
            System.IO.File.Delete(ftpTemp & "/versione")
        End If

        If ReadFTP(file, ftpTemp & "/versione") Then
            Dim sr As System.IO.StreamReader = New StreamReader(ftpTemp & "/versione")
            Dim ri As String = sr.ReadToEnd
            sr.Close()
            ' The local copy is removed again after reading, so none is left in ftpTemp between
            ' calls.
            System.IO.File.Delete(ftpTemp & "/versione")
            Return ri
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Checks only that dir can be entered on the server. On success the connection stays in that
    ''' directory, and an empty dir returns True without any check.
    ''' </summary>
    Public Function isSystemOK(ByVal dir As String) As Boolean

        If ChangeDiretoryFTP(dir) = False Then
            Return False
        Else
            Return True
        End If

    End Function

End Class
