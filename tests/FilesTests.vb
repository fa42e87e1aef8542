Imports System.Windows.Forms
Imports Microsoft.Win32

''' <summary>
''' Opening and saving settings folders the way the user does: btApri with frmCaricaFile, btSalva
''' with frmSalvaFile. The samples in data/files hold 2 satellites, 3 services (one radio) and 2
''' bouquets; AzBox (azbox.zip, the four .dat files) and GI Fly were written by the program itself.
''' </summary>
Public Class FilesTests

    Private Shared ReadOnly Campioni As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "data", "files")
    Private Const Canali As String = "Astra 19.2E,Hot Bird 13.0E | Bayern 3/2,Das Erste/1,Rai 1/1 | "

    ''' <summary>The main window's Load fills the code tables (InizializzaHash) that the readers use.</summary>
    Shared Sub New()
        StartTests.MainWindow()
    End Sub

    ''' <summary>A sample folder; azbox.zip is unpacked into a folder of its own.</summary>
    Friend Shared Function Campione(nome As String) As String
        If nome <> "azbox" Then Return Path.GetFullPath(Path.Combine(Campioni, nome)) & Path.DirectorySeparatorChar
        Dim d = CartellaVuota()
        Using z = Ionic.Zip.ZipFile.Read(Path.Combine(Campioni, "azbox.zip"))
            z.ExtractAll(d)
        End Using
        Return d
    End Function

    ''' <summary>A new empty folder in the temporary folder, with a separator at its end.</summary>
    Friend Shared Function CartellaVuota() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "dogfiles-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        Return d & Path.DirectorySeparatorChar
    End Function

    ''' <summary>Satellites, channels with their type, and each favourite with its bouquet, as the
    ''' main window holds them.</summary>
    Private Shared Function Liste() As String
        Dim sat = tabella2.Select(Function(t) t.NomeSatellite).Distinct.OrderBy(Function(s) s)
        Dim can = tabella2.Select(Function(t) t.NomeCanale & "/" & t.type).OrderBy(Function(s) s)
        Dim pref = tabella3.Where(Function(p) p.id <> -1).Select(Function(p) p.BouquetName & ":" & p.NomeCanale)
        Return String.Join(",", sat) & " | " & String.Join(",", can) & " | " & String.Join(",", pref)
    End Function

    ''' <summary>Picks format and folder in the dialog and presses its main button.</summary>
    Private Shared Sub Scegli(settings As ComboBox, tree As TreeView, bottone As ToolStripButton, fmt As Integer, dir As String)
        settings.SelectedIndex = fmt
        tree.Nodes.Clear()
        tree.SelectedNode = tree.Nodes.Add(dir.TrimEnd("/"c))
        bottone.PerformClick()
    End Sub

    Friend Shared Sub Apri(fmt As Integer, dir As String)
        StartTests.Answer(Of frmCaricaFile)(Sub(d) Scegli(d.cbSettings, d.TreeView1, d.btSalva, fmt, dir))
        StartTests.MainWindow().btApri.PerformClick()
    End Sub

    Friend Shared Sub Salva(fmt As Integer, dir As String)
        StartTests.Answer(Of frmSalvaFile)(Sub(d) Scegli(d.cbSettings, d.TreeView1, d.btSalva, fmt, dir))
        StartTests.MainWindow().btSalva.PerformClick()
    End Sub

    ''' <summary>Open a sample, check lists and totals, save it in its own format to an empty folder
    ''' and open that: same satellites, channels and favourites. Aztrino and Spark2 share these
    ''' readers and writers. Spark saves pad the groups to 32 TV and 32 radio (FAVn, empty).</summary>
    <Theory>
    <InlineData(0, "enigma2", "Favourites (TV):Rai 1,Favourites (TV):Das Erste,Favourites (Radio):Bayern 3")>
    <InlineData(1, "neutrino", "TV:Rai 1,TV:Das Erste,Radio:Bayern 3")>
    <InlineData(3, "azbox", "Favourites (TV):Rai 1,Favourites (TV):Das Erste,Favourites (Radio):Bayern 3")>
    <InlineData(4, "spark", "TV:Rai 1,TV:Das Erste,Radio:Bayern 3")>
    <InlineData(6, "gifly", "Favourites (TV):Rai 1,Favourites (TV):Das Erste,Favourites (Radio):Bayern 3")>
    Public Sub OpenSaveOpen(fmt As Integer, nome As String, preferiti As String)
        Dim f = StartTests.MainWindow()
        Apri(fmt, Campione(nome))
        Assert.Equal(Canali & preferiti, Liste())
        Assert.Equal({"3", "2", "1"}, {f.lblTotCanaliSat.Text, f.lblTotCanaliTV.Text, f.lblTotCanaliAudio.Text})
        Dim dest = CartellaVuota()
        Salva(fmt, dest)
        tabella2 = New List(Of Trasponder_Service)
        Apri(fmt, dest)
        Assert.Equal(Canali & preferiti, Liste())
    End Sub

    ''' <summary>sat.xml gives FEC, modulation and polarisation as text ("5/6", "8PSK", "V").</summary>
    <Fact>
    Public Sub SparkSatXmlGivesTheTuningCodes()
        ReadSatXML(Campione("spark"))
        Dim t = w_tabella1.Select(Function(s) s.fec_inner & "/" & s.modulation & "/" & s.polarization)
        Assert.Equal({"3/1/0", "4/2/1"}, t)
    End Sub

    ''' <summary>Saving a Neutrino or Spark list as Enigma2 (no conversion step runs for it) keeps
    ''' every favourite: bouquet lines need the namespace and the radio service type.</summary>
    <Theory>
    <InlineData(1, "neutrino")>
    <InlineData(4, "spark")>
    Public Sub SavedAsEnigma2TheFavouritesOpenAgain(fmt As Integer, nome As String)
        Apri(fmt, Campione(nome))
        Dim dest = CartellaVuota()
        Salva(0, dest)
        Apri(0, dest)
        Assert.Equal({"Rai 1", "Das Erste", "Bayern 3"}, tabella3.Where(Function(p) p.id <> -1).Select(Function(p) p.NomeCanale))
    End Sub

    ''' <summary>Spark saved as Aztrino keeps the FEC of sat.xml (3 and 4): the channels take the
    ''' system and modulation of their transponder with the rest of its tuning.</summary>
    <Fact>
    Public Sub SparkSavedAsAztrinoKeepsTheFec()
        Apri(4, Campione("spark"))
        Dim dest = CartellaVuota()
        StartTests.Answer(Of frmAggiornaPID)(Sub(d) d.btChiudi.PerformClick())
        Salva(2, dest)
        Dim servizi = File.ReadAllText(dest & "services.xml")
        Assert.Equal({True, True}, {servizi.Contains("fec=""3"""), servizi.Contains("fec=""4""")})
    End Sub

    ''' <summary>A list of few groups converts to GI Fly with no warning of too many groups.</summary>
    <Fact>
    Public Sub ConversionToGiFlyWarnsOnlyOfTooManyGroups()
        Apri(0, Campione("enigma2"))
        Dim avvisato = False
        Dim avviso = StartTests.Answer(Of frmEccezioni)(Sub(d)
                                                            avvisato = True
                                                            d.btSalva.PerformClick()
                                                        End Sub)
        StartTests.Answer(Of frmAggiornaPID)(Sub(d) d.btChiudi.PerformClick())
        StartTests.Answer(Of frmMessaggio)(Sub(d) d.btChiudi.PerformClick())
        Salva(6, CartellaVuota())
        avviso.Dispose()
        Assert.False(avvisato)
    End Sub

    ''' <summary>Enigma2: lamedb flags are hex (f:a is hidden), and a list with no radio bouquet
    ''' is saved with no radio bouquet file.</summary>
    <Fact>
    Public Sub Enigma2ReadsHexFlagsAndWritesOnlyItsBouquets()
        Dim e2 = Path.Combine(Campioni, "..", "e2") & Path.DirectorySeparatorChar
        Dim dir = CartellaVuota()
        For Each nome In {"satellites.xml", "bouquets.tv", "userbouquet.film.tv", "userbouquet.news.tv"}
            File.Copy(e2 & nome, dir & nome)
        Next
        File.WriteAllText(dir & "lamedb", File.ReadAllText(e2 & "lamedb").Replace("p:Provider A" & vbLf & "0002", "p:Provider A,f:a" & vbLf & "0002"))
        Apri(0, dir)
        Assert.True(tabella2.Single(Function(c) c.NomeCanale = "Canale Uno").bskip)
        Dim dest = CartellaVuota()
        Salva(0, dest)
        Assert.Empty(Directory.GetFiles(dest, "userbouquet.dbe00.*"))
    End Sub

    ''' <summary>Neutrino and Spark leave out a favourite whose channel is not in the list. Neutrino
    ''' writes back the hex flags, the cable frequency and the hidden bouquet that it read.</summary>
    <Fact>
    Public Sub FavouritesOfUnknownChannelsAreLeftOutAndNeutrinoWritesBackWhatItRead()
        Dim dir = CartellaVuota()
        File.WriteAllText(dir & "services.xml", "<zapit><sat name=""Astra"" position=""192""><TS id=""0437"" on=""0001"" frq=""11836000"" inv=""2"" sr=""27500000"" fec=""3"" pol=""0""><S i=""6d66"" n=""Das Erste"" t=""1"" s=""10""/></TS></sat>" &
                          "<cable name=""Cavo""><TS id=""0001"" on=""0001"" frq=""346000"" inv=""2"" sr=""6900000"" fec=""0"" pol=""0""><S i=""0001"" n=""Cavo 1"" t=""1"" s=""0""/></TS></cable></zapit>")
        File.WriteAllText(dir & "ubouquets.xml", "<zapit><Bouquet name=""TV"" hidden=""1"" locked=""0""><S i=""0999"" n=""?"" t=""0437"" on=""0001"" s=""192""/><S i=""6d66"" n=""Das Erste"" t=""0437"" on=""0001"" s=""192""/></Bouquet></zapit>")
        ReadServices(dir)
        ReadUBouquets(dir)
        Assert.Equal({"", "Das Erste"}, w_tabella3.Select(Function(p) p.NomeCanale))
        WriteServicesXML(dir, -1)
        WriteUBouquetsXML(dir)
        Dim scritto = File.ReadAllText(dir & "services.xml") & File.ReadAllText(dir & "ubouquets.xml")
        Assert.Equal({True, True, True}, {scritto.Contains("s=""10"""), scritto.Contains("frq=""346000"""), scritto.Contains("hidden=""1""")})
        For Each nome In Directory.GetFiles(Campione("spark"))
            File.Copy(nome, dir & Path.GetFileName(nome))
        Next
        File.WriteAllText(dir & "tv_fav.xml", File.ReadAllText(dir & "tv_fav.xml").Replace("<prog service_key=""2"" />", "<prog service_key=""2"" /><prog service_key=""99"" />"))
        ReadSatXML(dir) : ReadTVProgXML(dir) : ReadRadioProgXML(dir) : ReadTvFavXML(dir)
        Assert.Equal({"Rai 1", "Das Erste"}, w_tabella3.Where(Function(p) p.id <> -1).Select(Function(p) p.NomeCanale))
    End Sub

    ''' <summary>Converted to AzBox (NO PID in frmAggiornaPID), with the program started from another
    ''' folder: the DVB-T network comes from the DVBTa.dat shipped beside the program.</summary>
    <Fact>
    Public Sub ConversionToAzBoxOpensAgain()
        Apri(0, Campione("enigma2"))
        Dim dest = CartellaVuota()
        Dim cartella = Directory.GetCurrentDirectory()
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Try
            StartTests.Answer(Of frmAggiornaPID)(Sub(d) d.btChiudi.PerformClick())
            Salva(3, dest)
        Finally
            Directory.SetCurrentDirectory(cartella)
        End Try
        Assert.Equal(242, w_tb_network_st.Last.net_index)
        Apri(3, dest)
        Assert.Equal(Canali & "Favourites (TV):Rai 1,Favourites (TV):Das Erste,Favourites (Radio):Bayern 3", Liste())
    End Sub

    ''' <summary>Converted to AzBox, a satellite whose transponder has the frequency of the previous
    ''' satellite's last one still gets a transponder of its own.</summary>
    <Fact>
    Public Sub ConversionToAzBoxGivesEachSatelliteItsTransponder()
        Dim dir = CartellaVuota()
        For Each nome In Directory.GetFiles(Campione("enigma2"))
            File.WriteAllText(dir & Path.GetFileName(nome), File.ReadAllText(nome).Replace("11836000", "11766000"))
        Next
        Apri(0, dir)
        StartTests.Answer(Of frmAggiornaPID)(Sub(d) d.btChiudi.PerformClick())
        Salva(3, CartellaVuota())
        Assert.Equal({1, 1}, w_tb_network_ch_st.Select(Function(n) CInt(n.tp_num)))
    End Sub

    ''' <summary>AzBox: a user channel of all_channel.dat is written back as it was read. Its table
    ''' starts at byte 1,235,746, after the header, the provider, genre, country and group tables and
    ''' the original, TV, radio and favourite channels; its count follows its 15,000 slots.</summary>
    <Fact>
    Public Sub AzBoxUserChannelIsWrittenBackAsRead()
        Const Utente As Integer = 1235746
        Dim dir = Campione("azbox")
        Dim dati = File.ReadAllBytes(dir & "all_channel.dat")
        Dim canale As Byte() = {1, 0, 5, 0, 0, 0, 3, 7, 240, 137, 179, 0, 0, 0, 9, 245, 1, 62, 1, 112, 48, 1, 2, 3}
        Array.Copy(canale, 0, dati, Utente, 24)
        dati(Utente + 24 * 15000) = 1
        File.WriteAllBytes(dir & "all_channel.dat", dati)
        Apri(3, dir)
        Dim dest = CartellaVuota()
        Salva(3, dest)
        Assert.Equal(canale, File.ReadAllBytes(dest & "all_channel.dat").Skip(Utente).Take(24))
    End Sub

    ''' <summary>A folder remembered as a Linux path is found in both trees and selected, also when it
    ''' is named as its parent, and Apri is enabled because it holds lamedb.</summary>
    <Fact>
    Public Sub OpenAndSaveDialogsReachTheRememberedFolder()
        c_settings = 0
        Dim cartella = Path.Combine(CartellaVuota(), "enigma2", "enigma2")
        Directory.CreateDirectory(cartella)
        File.Copy(Campione("enigma2") & "lamedb", Path.Combine(cartella, "lamedb"))
        Registry.CurrentUser.OpenSubKey("DogSettings", True).SetValue("Filepath", cartella)
        Using d As New frmCaricaFile
            d.Show()
            Assert.Equal("enigma2", d.TreeView1.SelectedNode.Parent.Text)
            Assert.True(d.btSalva.Enabled)
        End Using
        Using d As New frmSalvaFile
            d.Show()
            Assert.Equal("enigma2", d.TreeView1.SelectedNode.Parent.Text)
        End Using
        ' With no folder remembered, Salva is enabled once a folder is selected.
        Registry.CurrentUser.OpenSubKey("DogSettings", True).DeleteValue("Filepath")
        Using d As New frmSalvaFile
            d.Show()
            d.TreeView1.SelectedNode = d.TreeView1.Nodes(0)
            Assert.True(d.btSalva.Enabled)
        End Using
    End Sub

    ''' <summary>A click on a folder in the tree selects it, with Apri enabled.</summary>
    <Fact>
    Public Sub ClickSelectsAFolder()
        c_settings = 0
        Dim padre = CartellaVuota()
        Directory.CreateDirectory(padre & "e2")
        File.Copy(Campione("enigma2") & "lamedb", padre & "e2" & Path.DirectorySeparatorChar & "lamedb")
        Registry.CurrentUser.OpenSubKey("DogSettings", True).SetValue("Filepath", padre.TrimEnd("/"c))
        Using d As New frmCaricaFile
            d.Show()
            d.TreeView1.SelectedNode.Expand()
            Dim punto = d.TreeView1.SelectedNode.Nodes(0).Bounds.Location + New Drawing.Size(3, 3)
            For Each evento In {"OnMouseDown", "OnMouseUp"}
                GetType(Control).GetMethod(evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d.TreeView1, {New MouseEventArgs(MouseButtons.Left, 1, punto.X, punto.Y, 0)})
            Next
            Assert.Equal("e2", d.TreeView1.SelectedNode?.Text)
            Assert.True(d.btSalva.Enabled)
        End Using
    End Sub

    ''' <summary>A new folder made in a folder whose subfolders are not read yet stays in the tree and
    ''' is selected.</summary>
    <Fact>
    Public Sub SaveDialogMakesANewFolder()
        Dim padre = CartellaVuota()
        Directory.CreateDirectory(padre & "vecchia")
        Registry.CurrentUser.OpenSubKey("DogSettings", True).SetValue("Filepath", padre.TrimEnd("/"c))
        Using d As New frmSalvaFile
            d.Show()
            Assert.Equal("*", d.TreeView1.SelectedNode.Nodes(0).Text)
            StartTests.Answer(Of frmInput)(Sub(i)
                                               i.txtInput.Text = "nuova"
                                               i.btSalva.PerformClick()
                                           End Sub)
            d.btAddDir.PerformClick()
            Assert.True(Directory.Exists(padre & "nuova"))
            Assert.Equal("nuova", d.TreeView1.SelectedNode.Text)
        End Using
    End Sub

    ''' <summary>A reader that fails shows msg021 and leaves the lists as they were; the main window
    ''' is usable again after the dialog.</summary>
    <Fact>
    Public Sub FailedOpenKeepsTheLists()
        Dim f = StartTests.MainWindow()
        Dim dir = CartellaVuota()
        File.Copy(Campione("neutrino") & "services.xml", dir & "services.xml")
        File.WriteAllText(dir & "ubouquets.xml", "<zapit><Bouquet name=""X"" hidden=""no"" locked=""0""/></zapit>")
        tabella2 = New List(Of Trasponder_Service)
        Dim prima = tabella2
        StartTests.Answer(Of frmMessaggio)(Sub(m) m.btChiudi.PerformClick())
        Apri(1, dir)
        Assert.Same(prima, tabella2)
        Assert.True(f.Enabled)
        ' The same for a GI Fly archive whose SATEINFO.ini line lacks its fields.
        Dim gi = CartellaVuota()
        Using z As New Ionic.Zip.ZipFile()
            z.AddEntry("hdtv/TransUsing/SATEINFO.ini", "1=Astra")
            z.Save(gi & "rotto.sd")
        End Using
        StartTests.Answer(Of frmMessaggio)(Sub(m) m.btChiudi.PerformClick())
        Apri(6, gi)
        Assert.Same(prima, tabella2)
        Assert.True(f.Enabled)
    End Sub

End Class
