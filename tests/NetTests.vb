Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports Microsoft.Win32

''' <summary>
''' The stand-in receiver of stubs/receiver/start.sh (vsftpd and the telnet stand-in) on 127.0.0.1 at
''' free ports, serving a temporary folder; one for all the tests of NetTests.
''' </summary>
Public Class RicevitoreFixture
    Implements IDisposable

    ''' <summary>
    ''' Radice climbs four folders up from the test binaries to the repository root, where both
    ''' stubs/receiver/start.sh and tests/data are looked up.
    ''' </summary>
    Public ReadOnly Radice As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    ''' <summary>
    ''' A GUID in the name gives each fixture its own served folder. The script keeps its run state
    ''' beside it, in Cartella followed by ".run", which ComandiTelnet and Dispose rely on.
    ''' </summary>
    Public ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "dogsettings-net-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' PortaChiusa is reserved but not passed to the script, so nothing listens on it.
    ''' TestConnessione uses it to get the failure message.
    ''' </summary>
    Public ReadOnly PortaFTP, PortaTelnet, PortaChiusa As Integer

    Public Sub New()
        ' Three listeners are bound to port 0 at the same time, so the system hands out three
        ' different free ports.
        Dim ascolto = Enumerable.Range(0, 3).Select(Function(i) New TcpListener(IPAddress.Loopback, 0)).ToList()
        ascolto.ForEach(Sub(l) l.Start())
        Dim porte = ascolto.Select(Function(l) CType(l.LocalEndpoint, IPEndPoint).Port).ToList()
        ' The listeners are stopped before the script runs, so the script's servers can bind the
        ' same ports.
        ascolto.ForEach(Sub(l) l.Stop())
        PortaFTP = porte(0) : PortaTelnet = porte(1) : PortaChiusa = porte(2)
        ' An exit code other than 0 makes the constructor fail, and with it every test of the
        ' class.
        Assert.Equal(0, Script(Cartella, PortaFTP, PortaTelnet))
    End Sub

    ''' <summary>
    ''' Each argument is wrapped in double quotes after the quoted script path and run through bash,
    ''' and the call blocks until the script exits. For example, Script("stop", Cartella) runs bash
    ''' with "stop" and the folder as its two arguments.
    ''' </summary>
    Public Function Script(ParamArray argomenti() As Object) As Integer
        Dim p = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Radice, "stubs", "receiver", "start.sh") & """ " &
                                                   String.Join(" ", argomenti.Select(Function(a) """" & a.ToString() & """"))) With {.UseShellExecute = False})
        p.WaitForExit()
        Return p.ExitCode
    End Function

    Public ReadOnly Property ComandiTelnet As String
        Get
            ' Cartella has no trailing separator, so the log lives in the sibling folder
            ' Cartella.run. Before any telnet command is logged, the result is an empty string.
            Dim registro = Cartella & ".run/telnet.log"
            Return If(File.Exists(registro), File.ReadAllText(registro), "")
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The servers are stopped before their folders are deleted.
        Script("stop", Cartella)
        Directory.Delete(Cartella, True)
        Directory.Delete(Cartella & ".run", True)
    End Sub
End Class

''' <summary>
''' xUnit builds one RicevitoreFixture for the class but a new NetTests for each test. The
''' constructor therefore resets the served files and the profile before each test, and Dispose
''' restores the registry after it.
''' </summary>
Public Class NetTests
    Implements IClassFixture(Of RicevitoreFixture), IDisposable

    Private ReadOnly rx As RicevitoreFixture
    ''' <summary>
    ''' Holds the Default profile name found before the test, so Dispose can put it back.
    ''' </summary>
    Private ReadOnly vecchioDefault As Object

    ''' <summary>Fills the stand-in with the Enigma2 files of tests/data/e2 and makes the default
    ''' profile "NetTest" point at it (Enigma2 folders, root/dreambox).</summary>
    Public Sub New(ricevitore As RicevitoreFixture)
        rx = ricevitore
        For Each cartella In {"etc/tuxbox", "etc/enigma2"}
            Dim percorso = Path.Combine(rx.Cartella, cartella)
            ' Deleting and recreating both folders undoes earlier tests, such as the uploads of
            ' CaricaSulDecoderSostituisceIFileERiavvia or TestConnessione deleting etc/enigma2.
            If Directory.Exists(percorso) Then Directory.Delete(percorso, True)
            Directory.CreateDirectory(percorso)
        Next
        For Each dato In Directory.GetFiles(Path.Combine(rx.Radice, "tests", "data", "e2"))
            Dim nome = Path.GetFileName(dato)
            ' satellites.xml goes to etc/tuxbox and every other sample goes to etc/enigma2,
            ' matching Dir1 and Dir2 of the profile written below.
            File.Copy(dato, Path.Combine(rx.Cartella, If(nome = "satellites.xml", "etc/tuxbox", "etc/enigma2"), nome))
        Next

        StartTests.MainWindow()
        ' CreateSubKey opens NetTest if it already exists and creates it otherwise.
        Using radice = Registry.CurrentUser.OpenSubKey("DogSettings", True), profilo = radice.CreateSubKey("NetTest")
            vecchioDefault = radice.GetValue("Default")
            radice.SetValue("Default", "NetTest")
            Dim valori As New Dictionary(Of String, String) From {
                {"User", "root"}, {"Password", "dreambox"}, {"Indirizzo", "127.0.0.1"}, {"PortaFTP", rx.PortaFTP.ToString()},
                {"PortaTelnet", rx.PortaTelnet.ToString()}, {"FTPPassivo", "false"}, {"Dir1", "/etc/tuxbox/"},
                {"Dir2", "/etc/enigma2/"}, {"Settings", "Enigma2 v.4"}, {"CodSettings", "0"}}
            For Each valore In valori
                profilo.SetValue(valore.Key, valore.Value)
            Next
        End Using
        ' Matches the profile's CodSettings of "0".
        s_Setting_Corrente = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using radice = Registry.CurrentUser.OpenSubKey("DogSettings", True)
            radice.DeleteSubKeyTree("NetTest")
            radice.SetValue("Default", vecchioDefault)
        End Using
    End Sub

    ''' <summary>
    ''' Reads a file as the receiver now holds it, given its path relative to the served folder, for
    ''' example "etc/enigma2/lamedb".
    ''' </summary>
    Private Function Ricevitore(percorso As String) As String
        Return File.ReadAllText(Path.Combine(rx.Cartella, percorso))
    End Function

    <Fact>
    Public Sub ScaricaDalDecoderMostraCanaliEBouquet()
        Dim f As New frmCaricaFTP()
        f.Show()
        f.btSalva.PerformClick()

        ' Tag "ON" is taken as the sign that the transfer finished.
        Assert.Equal("ON", f.Tag)
        Assert.Equal({"Canale Uno", "Radio Due", "Canale Tre"}, w_tabella2.Select(Function(s) s.NomeCanale).ToArray())
        Assert.Equal({"19.2E Astra", "13.0E Hotbird"}, w_tabella1.Select(Function(s) s.SatName).Distinct().ToArray())
        ' Only rows with an SID above 0 are kept, and the bouquet names are compared in the order
        ' they were read.
        Assert.Equal({"Film", "News", "Musica"}, w_tabella3.Where(Function(p) p.SID > 0).Select(Function(p) p.BouquetName).Distinct().ToArray())
    End Sub

    ''' <summary>Upload after an edit: the old files on the receiver are deleted (the listing ends on
    ''' "no more files"), the new ones uploaded, and the receiver reloaded over telnet.</summary>
    <Fact>
    Public Sub CaricaSulDecoderSostituisceIFileERiavvia()
        ' The local folder is the receiver's own etc/enigma2, so the upload overwrites the very
        ' files read here. satellites.xml is copied in only to be read, then removed.
        Dim locale = Path.Combine(rx.Cartella, "etc", "enigma2") & "/"
        File.Copy(Path.Combine(rx.Cartella, "etc", "tuxbox", "satellites.xml"), locale & "satellites.xml")
        ReadSatelite(locale)
        ReadLameDB(locale)
        ReadBouquets(locale)
        File.Delete(locale & "satellites.xml")
        ' Renaming a channel gives the upload a change to look for in the receiver's lamedb.
        w_tabella2.First(Function(s) s.NomeCanale = "Canale Tre").NomeCanale = "Canale Tre HD"
        ' This extra bouquet is not in the new list, so the upload must delete it.
        File.WriteAllText(locale & "userbouquet.vecchio.tv", "#NAME Vecchio" & vbLf)

        Dim f As New frmSalvaFTP()
        f.Show()
        f.btSalva.PerformClick()

        Assert.Equal("ON", f.Tag)
        Assert.Contains("Canale Tre HD", Ricevitore("etc/enigma2/lamedb"))
        Assert.Contains("13.0E Hotbird", Ricevitore("etc/tuxbox/satellites.xml"))
        ' The radio bouquet's file name is not fixed, so it is found by pattern and must be the
        ' only match.
        Assert.Contains("#NAME Musica", File.ReadAllText(Directory.GetFiles(locale, "userbouquet.*.radio").Single()))
        Assert.False(File.Exists(locale & "userbouquet.vecchio.tv"))
        ' The telnet log must hold exactly one command, ended by a line feed.
        Assert.Equal("killall -9 enigma2" & vbLf, rx.ComandiTelnet)
    End Sub

    ''' <summary>frmSettaggi's test button on the profile: success for the stand-in; the wrong-system
    ''' message when its folder is missing, the failure message when nothing listens at the port.</summary>
    <Fact>
    Public Sub TestConnessione()
        Using f As New frmSettaggi()
            f.Show()
            ' The profile list may show the key name in another case, so NetTest is matched
            ' ignoring case.
            f.lstProfili.SelectedIndex = (From i As ListViewItem In f.lstProfili.Items
                                          Where i.Text.Equals("NetTest", StringComparison.OrdinalIgnoreCase) Select i.Index).Single()
            Assert.Equal(msg047, ProvaConnessione(f))
            ' Once etc/enigma2 is gone, the check of the profile's folder fails, which gives
            ' msg049.
            Directory.Delete(Path.Combine(rx.Cartella, "etc", "enigma2"), True)
            Assert.Equal(msg049, ProvaConnessione(f))
            ' With nothing listening on PortaChiusa, and then with an empty port, the test must
            ' show msg051.
            f.txtPortaFTP.Text = rx.PortaChiusa.ToString()
            Assert.Equal(msg051, ProvaConnessione(f))
            f.txtPortaFTP.Text = ""
            Assert.Equal(msg051, ProvaConnessione(f))
        End Using
    End Sub

    ''' <summary>The listing of a folder that the receiver lacks is Nothing, not the listing of the
    ''' folder the session is in.</summary>
    <Fact>
    Public Sub ListingOfAMissingFolderIsNothing()
        Dim c As New ftp
        Assert.True(c.OpenFTP("127.0.0.1", "root", "dreambox", rx.PortaFTP))
        ' /etc/nessuna does not exist in the served folder.
        Assert.Null(c.GetDirectoryFtp("/etc/nessuna/", "*.*"))
        c.CloseFTP()
    End Sub

    ''' <summary>Clicks the test button and returns the message it shows, closing it.</summary>
    Private Function ProvaConnessione(f As frmSettaggi) As String
        Dim messaggio As String = Nothing
        ' The handler is registered before the click, so the dialog the click opens is read and
        ' closed. messaggio stays Nothing if no dialog appears.
        StartTests.Answer(Of frmMessaggio)(Sub(m)
                                               messaggio = m.Testo
                                               m.Close()
                                           End Sub)
        f.btTestConnessione.PerformClick()
        Return messaggio
    End Function

End Class
