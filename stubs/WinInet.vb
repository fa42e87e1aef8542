' Stand-in for the FTP functions of wininet.dll, the Windows DLL that FTP.vb declared and that does
' not exist here. Only the functions FTP.vb calls are written, with the same names and arguments,
' doing real FTP through the framework's FtpWebRequest. Handles are numbers kept in a table, as in
' WinINet. A failing call returns 0 or False and leaves a Win32 error code where
' Marshal.GetLastWin32Error (and so Err.LastDllError) reads it: 18 (no more files) ends a listing.
Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices

Public Module WinInet

    Private Const ERROR_NO_MORE_FILES As Integer = 18
    Private Const ERROR_FILE_EXISTS As Integer = 80
    Private Const ERROR_INVALID_HANDLE As Integer = 6
    Private Const ERROR_INTERNET_EXTENDED_ERROR As Integer = 12003
    Private Const ERROR_INTERNET_CANNOT_CONNECT As Integer = 12029
    Private Const INTERNET_FLAG_PASSIVE As Integer = &H8000000
    Private Const INTERNET_CONNECTION_LAN As Integer = 2

    ''' <summary>An FTP connection: the server, the login and the current folder.</summary>
    Private Class FtpConnection
        Public Host As String
        Public Port As Integer
        Public Credentials As NetworkCredential
        Public Passive As Boolean
        Public CurrentDirectory As String = "/"
    End Class

    Private ReadOnly OpenHandles As New Dictionary(Of Integer, Object)
    Private NextHandle As Integer = 1

    <DllImport("libc", EntryPoint:="__errno_location")>
    Private Function ErrnoLocation() As IntPtr
    End Function

    ''' <summary>getpid never changes errno, so this call hands the errno just written to the runtime
    ''' as the last Win32 error.</summary>
    <DllImport("libc", EntryPoint:="getpid", SetLastError:=True)>
    Private Function KeepErrno() As Integer
    End Function

    Private Sub SetLastError(code As Integer)
        Marshal.WriteInt32(ErrnoLocation(), code)
        KeepErrno()
    End Sub

    Private Function NewHandle(value As Object) As Integer
        SyncLock OpenHandles
            Dim h = NextHandle
            NextHandle += 1
            OpenHandles(h) = value
            Return h
        End SyncLock
    End Function

    Private Function Connection(h As Integer) As FtpConnection
        Dim value As Object = Nothing
        SyncLock OpenHandles
            OpenHandles.TryGetValue(h, value)
        End SyncLock
        Return TryCast(value, FtpConnection)
    End Function

    ''' <summary>The remote path as an absolute one: a relative path starts at the current folder.</summary>
    Private Function RemotePath(conn As FtpConnection, path As String) As String
        path = path.Replace("\"c, "/"c)
        If Not path.StartsWith("/") Then path = conn.CurrentDirectory.TrimEnd("/"c) & "/" & path
        While path.Contains("//")
            path = path.Replace("//", "/")
        End While
        Return path
    End Function

    Private Function Request(conn As FtpConnection, path As String, method As String) As FtpWebRequest
        Dim uri As New UriBuilder("ftp", conn.Host, conn.Port, "%2F" & path.TrimStart("/"c))
        Dim req = CType(WebRequest.Create(uri.Uri), FtpWebRequest)
        req.Method = method
        req.Credentials = conn.Credentials
        req.UsePassive = conn.Passive
        req.UseBinary = True
        req.KeepAlive = False
        req.Timeout = 20000
        Return req
    End Function

    ''' <summary>Runs one FTP command and returns its data as text; Nothing when the server refuses.</summary>
    Private Function Run(conn As FtpConnection, path As String, method As String, Optional upload As String = Nothing) As String
        Try
            Dim req = Request(conn, path, method)
            If upload IsNot Nothing Then
                Using source = File.OpenRead(upload), target = req.GetRequestStream()
                    source.CopyTo(target)
                End Using
            End If
            Using resp = req.GetResponse(), reader As New StreamReader(resp.GetResponseStream())
                Return reader.ReadToEnd()
            End Using
        Catch ex As Exception When TypeOf ex Is WebException OrElse TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
            SetLastError(ERROR_INTERNET_EXTENDED_ERROR)
            Return Nothing
        End Try
    End Function

    Public Function InternetGetConnectedState(ByRef dwflags As Integer, ByVal dwreserved As Integer) As Integer
        If Not NetworkInterface.GetIsNetworkAvailable() Then Return 0
        dwflags = INTERNET_CONNECTION_LAN
        Return 1
    End Function

    Public Function InternetOpen(ByVal sAgent As String, ByVal lAccessType As Integer, ByVal sProxyName As String,
                                 ByVal sProxyBypass As String, ByVal lFlags As Integer) As Integer
        Return NewHandle(sAgent)
    End Function

    ''' <summary>Logs in to the FTP server; 0 when it cannot be reached or refuses the login.</summary>
    Public Function InternetConnect(ByVal hInternetSession As Integer, ByVal sServerName As String, ByVal nServerPort As Integer,
                                    ByVal sUserName As String, ByVal sPassword As String, ByVal lService As Integer,
                                    ByVal lFlags As Integer, ByVal lContext As Integer) As Integer
        Dim conn As New FtpConnection With {
            .Host = sServerName, .Port = If(nServerPort = 0, 21, nServerPort),
            .Credentials = New NetworkCredential(sUserName, sPassword),
            .Passive = (lFlags And INTERNET_FLAG_PASSIVE) <> 0}
        If Run(conn, "/", WebRequestMethods.Ftp.PrintWorkingDirectory) Is Nothing Then
            SetLastError(ERROR_INTERNET_CANNOT_CONNECT)
            Return 0
        End If
        Return NewHandle(conn)
    End Function

    Public Function InternetCloseHandle(ByRef hInet As Integer) As Integer
        SyncLock OpenHandles
            Return If(OpenHandles.Remove(hInet), 1, 0)
        End SyncLock
    End Function

    Public Function FtpSetCurrentDirectory(ByVal hFtpSession As Integer, ByVal lpszDirectory As String) As Boolean
        Dim conn = Connection(hFtpSession)
        If conn Is Nothing Then SetLastError(ERROR_INVALID_HANDLE) : Return False
        Dim folder = RemotePath(conn, lpszDirectory).TrimEnd("/"c) & "/"
        If Run(conn, folder, WebRequestMethods.Ftp.ListDirectory) Is Nothing Then Return False
        conn.CurrentDirectory = folder
        Return True
    End Function

    ''' <summary>Downloads a file; with fFailIfExists nonzero an existing local file is left alone.</summary>
    Public Function FtpGetFile(ByVal hConnect As Integer, ByVal lpszRemoteFile As String, ByVal lpszNewFile As String,
                               ByVal fFailIfExists As Integer, ByVal dwFlagsAndAttributes As Integer,
                               ByVal dwFlags As Integer, ByRef dwContext As Integer) As Boolean
        Dim conn = Connection(hConnect)
        If conn Is Nothing Then SetLastError(ERROR_INVALID_HANDLE) : Return False
        If fFailIfExists <> 0 AndAlso File.Exists(lpszNewFile) Then SetLastError(ERROR_FILE_EXISTS) : Return False
        Try
            Dim req = Request(conn, RemotePath(conn, lpszRemoteFile), WebRequestMethods.Ftp.DownloadFile)
            Using resp = req.GetResponse(), source = resp.GetResponseStream(), target = File.Create(lpszNewFile)
                source.CopyTo(target)
            End Using
            Return True
        Catch ex As Exception When TypeOf ex Is WebException OrElse TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
            If File.Exists(lpszNewFile) Then File.Delete(lpszNewFile)
            SetLastError(ERROR_INTERNET_EXTENDED_ERROR)
            Return False
        End Try
    End Function

    Public Function FtpPutFile(ByVal hConnect As Integer, ByVal lpszLocalFile As String, ByVal lpszNewRemoteFile As String,
                               ByVal dwFlags As Integer, ByVal dwContext As Integer) As Boolean
        Dim conn = Connection(hConnect)
        If conn Is Nothing Then SetLastError(ERROR_INVALID_HANDLE) : Return False
        Return Run(conn, RemotePath(conn, lpszNewRemoteFile), WebRequestMethods.Ftp.UploadFile, lpszLocalFile) IsNot Nothing
    End Function

    Public Function FtpDeleteFile(ByVal hFtpSession As Integer, ByVal lpszFileName As String) As Boolean
        Dim conn = Connection(hFtpSession)
        If conn Is Nothing Then SetLastError(ERROR_INVALID_HANDLE) : Return False
        Return Run(conn, RemotePath(conn, lpszFileName), WebRequestMethods.Ftp.DeleteFile) IsNot Nothing
    End Function

    ''' <summary>Lists the current folder and gives the first name that fits the pattern (* and ?)
    ''' in the cFileName field of lpFindFileData; the others come from InternetFindNextFile.</summary>
    Public Function FtpFindFirstFile(Of T)(ByVal hFtpSession As IntPtr, ByVal lpszSearchFile As String, ByRef lpFindFileData As T,
                                           ByVal dwFlags As Integer, ByVal dwContent As IntPtr) As IntPtr
        Dim conn = Connection(hFtpSession.ToInt32())
        If conn Is Nothing Then SetLastError(ERROR_INVALID_HANDLE) : Return IntPtr.Zero
        Dim listing = Run(conn, conn.CurrentDirectory, WebRequestMethods.Ftp.ListDirectory)
        If listing Is Nothing Then Return IntPtr.Zero
        Dim pattern = If(String.IsNullOrEmpty(lpszSearchFile) OrElse lpszSearchFile = "*.*", "*", lpszSearchFile)
        Dim names As New Queue(Of String)(
            From line In listing.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Let name = line.Substring(line.LastIndexOf("/"c) + 1)
            Where name Like pattern
            Select name)
        If names.Count = 0 Then SetLastError(ERROR_NO_MORE_FILES) : Return IntPtr.Zero
        Dim h = NewHandle(names)
        InternetFindNextFile(New IntPtr(h), lpFindFileData)
        Return New IntPtr(h)
    End Function

    Public Function InternetFindNextFile(Of T)(ByVal hFind As IntPtr, ByRef findFileData As T) As Boolean
        Dim names As Queue(Of String) = Nothing
        SyncLock OpenHandles
            Dim value As Object = Nothing
            If OpenHandles.TryGetValue(hFind.ToInt32(), value) Then names = TryCast(value, Queue(Of String))
        End SyncLock
        If names Is Nothing Then SetLastError(ERROR_INVALID_HANDLE) : Return False
        If names.Count = 0 Then SetLastError(ERROR_NO_MORE_FILES) : Return False
        ' Typed ValueType, not Object: Visual Basic copies a boxed structure held in an Object
        ' whenever it is passed on, and SetValue would then fill the copy.
        Dim boxed As ValueType = DirectCast(CObj(findFileData), ValueType)
        boxed.GetType().GetField("cFileName").SetValue(boxed, names.Dequeue())
        findFileData = CType(CObj(boxed), T)
        Return True
    End Function

End Module
