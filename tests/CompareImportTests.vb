Imports System.Net
Imports System.Windows.Forms

''' <summary>Compare (frmCompare), Import (frmImport: favourites from a file, channels from KingOfSat
''' pages), bouquet export/import (*.dsc) and the CSV export of all channels, from the main window
''' with the Enigma2 list in data/e2 loaded; the second list is data/cmpimp/altra.</summary>
Public Class CompareImportTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from a freshly loaded
    ''' data/e2 in the TV view.
    ''' </summary>
    Private ReadOnly f As DogSettings = BrowseTests.LoadE2()

    Public Sub New()
        ' A dialog of another test that disposes without closing leaves it disabled under Mono.
        f.Enabled = True
    End Sub

    ''' <summary>
    ''' A full path, because it is joined to file names read by the local web server and handed to
    ''' frmCaricaFile.
    ''' </summary>
    Private Shared ReadOnly Dati As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "data", "cmpimp"))

    Private Shared Function Names(list As BrightIdeasSoftware.FastObjectListView) As String()
        Return (From i As ListViewItem In list.Items Select i.Text).ToArray()
    End Function

    Private Shared Sub Chiudi()
        ' Like every StartTests.Answer here, it is registered before the click that opens the
        ' dialog; the assertions after that click rely on the answer having run by the time the
        ' click returns.
        StartTests.Answer(Of frmMessaggio)(Sub(d) d.btChiudi.PerformClick())
    End Sub

    ''' <summary>Opens the Enigma2 folder in frmCaricaFile, as picking it in the tree and pressing Apri.</summary>
    Private Shared Sub Apri(folder As String)
        StartTests.Answer(Of frmCaricaFile)(Sub(d)
                                                ' Entry 0 is the same setting index LoadE2 uses. The
                                                ' tree is emptied so the folder is its only node,
                                                ' made selected before btSalva accepts it.
                                                d.cbSettings.SelectedIndex = 0
                                                d.TreeView1.Nodes.Clear()
                                                d.TreeView1.SelectedNode = d.TreeView1.Nodes.Add(folder)
                                                d.btSalva.PerformClick()
                                            End Sub)
    End Sub

    ''' <summary>Types the path into the next open or save file dialog (Mono's own) and accepts it.</summary>
    Private Shared Sub FileName(fullPath As String)
        ' A Windows Forms timer ticks on the UI thread, so it keeps polling every 50 ms while a
        ' modal file dialog runs. It disposes itself on the first visible DialogForm it finds, so
        ' each call answers exactly one dialog.
        Dim tick As New Timer With {.Interval = 50}
        AddHandler tick.Tick, Sub()
                                  Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = "DialogForm")
                                  If d Is Nothing Then Return
                                  tick.Dispose()
                                  ' The exact-type check leaves out ComboBox subclasses, so the
                                  ' text goes into the editable plain box that holds the file
                                  ' name.
                                  d.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fullPath
                                  ' Matching either caption lets the same helper accept both save
                                  ' and open dialogs.
                                  d.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                              End Sub
        tick.Start()
    End Sub

    ''' <summary>Answers the import dialog that the main window's Import opens; it lists the
    ''' satellites of the kingofsat.xml beside the test runner.</summary>
    Private Shared Sub Importa(reply As Action(Of frmImport))
        StartTests.Answer(Of frmImport)(reply)
    End Sub

    Private Shared Function Temp(name As String) As String
        ' CartellaVuota returns a folder ending in a separator, as folder & "lamedb" in EditTests
        ' relies on, so the name is appended directly.
        Return FilesTests.CartellaVuota() & name
    End Function

    <Fact>
    Public Sub CompareShowsAddedDeletedAndChangedChannelsAndAppliesThem()
        ' The rows and colours are copied out inside the answer, because the dialog is gone by the
        ' time the assertions run.
        Dim righe As String() = Nothing
        Dim colori As Drawing.Color() = Nothing
        StartTests.Answer(Of frmCompare)(Sub(d)
                                             Apri(Path.Combine(Dati, "altra"))
                                             d.btDaFile.PerformClick()
                                             ' Sub-item 4 holds the kind of change, so a row
                                             ' reads, for example, "ADD Canale Quattro".
                                             righe = (From i As ListViewItem In d.FastObjectListView1.Items Select i.SubItems(4).Text & " " & i.Text).ToArray()
                                             colori = (From i As ListViewItem In d.FastObjectListView1.Items Select i.ForeColor).ToArray()
                                             ' All differences are selected. Chiudi is queued for
                                             ' the message that ToolStripButton2 shows when it
                                             ' applies them to the main tables.
                                             d.btSelezionaTutto.PerformClick()
                                             Chiudi()
                                             d.ToolStripButton2.PerformClick()
                                         End Sub)
        f.btCompare.PerformClick()
        Assert.True(f.Enabled)
        Assert.Equal({"ADD Canale Quattro", "DEL Radio Due", "MOD Canale Tre"}, righe)
        ' The colours follow the order of the rows: ADD is red, DEL is blue and MOD is green.
        Assert.Equal({Drawing.Color.Red, Drawing.Color.Blue, Drawing.Color.Green}, colori)
        Assert.Equal({"Canale Uno", "Canale Tre", "Canale Quattro"}, Names(f.olvCanali))
        ' The changed channel takes VPID 512 from the other list. The deleted channel also leaves
        ' the favourites, and the added channel's transponder (position 130, 11200000) joins
        ' tabella1.
        Assert.Equal(512, tabella2.Single(Function(c) c.NomeCanale = "Canale Tre").VPID)
        Assert.DoesNotContain(tabella3, Function(p) p.NomeCanale = "Radio Due")
        Assert.Contains(tabella1, Function(t) t.position = 130 AndAlso t.frequency = 11200000)
        Dim folder = Temp("compare") & Path.DirectorySeparatorChar
        Directory.CreateDirectory(folder)
        ' The writer is fed through the w_ lists, so the edited tables are copied into them first.
        w_tabella1 = New List(Of Satelliti)(tabella1)
        w_tabella2 = New List(Of Trasponder_Service)(tabella2)
        WriteLameDB("V4", folder)
        Dim lamedb = File.ReadAllText(folder & "lamedb")
        Assert.Contains("Canale Quattro", lamedb)
        Assert.DoesNotContain("Radio Due", lamedb)
    End Sub

    <Fact>
    Public Sub MissingKingOfSatXmlIsReportedAsAFailedLoad()
        Dim lista = Path.Combine(Application.StartupPath, "kingofsat.xml")
        ' The file is moved aside, and Finally moves it back so that later tests still find it
        ' beside the runner.
        File.Move(lista, lista & ".via")
        Try
            Using imp As New frmImport()
                Assert.False(imp.caricaSatellitiXML())
            End Using
        Finally
            File.Move(lista & ".via", lista)
        End Try
    End Sub

    <Fact>
    Public Sub FavouritesFromAFileAreMatchedToTheChannels()
        Importa(Sub(d)
                    ' Apri is queued before btDaFile opens frmCaricaFile. The second list's
                    ' bouquets are all selected, ToolStripButton1 is clicked with its message
                    ' answered by Chiudi, and btSalva ends the dialog.
                    Apri(Path.Combine(Dati, "altra"))
                    d.btDaFile.PerformClick()
                    d.olvBouquet.SelectAll()
                    Chiudi()
                    d.ToolStripButton1.PerformClick()
                    d.btSalva.PerformClick()
                End Sub)
        f.btImport.PerformClick()
        Assert.True(f.Enabled)
        Assert.Equal({"Altri"}, Names(f.olvBouquet))
        Assert.Equal({"", "Canale Tre"}, Names(f.olvCanaliPreferiti))
        ' This checks the id carried by the second row of tabella3 after the import.
        Assert.Equal(2, tabella3(1).id)
    End Sub

    ''' <summary>Starts the server on a free local port; it serves the pages in data/cmpimp/web as
    ''' often as they are asked for, and gives its address.</summary>
    Private Shared Function Sito(server As HttpListener) As String
        ' Port 0 makes the system pick a free port. The probe is stopped only to release that port
        ' for the HttpListener.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        server.Prefixes.Add(url)
        server.Start()
        ' The callback is declared first so the lambda can refer to itself when it re-arms the
        ' listener.
        Dim pagina As AsyncCallback = Nothing
        pagina = Sub(ar)
                     ' The wait that is left when the test closes the server ends in an exception.
                     Try
                         Dim ctx = server.EndGetContext(ar)
                         ' The next wait begins before this page is served, so requests are
                         ' answered for as long as the server is open.
                         server.BeginGetContext(pagina, Nothing)
                         ' The last URL segment names the file, so a request ending in pos-13E.php
                         ' is served data/cmpimp/web/pos-13E.php.
                         Dim page = File.ReadAllBytes(Path.Combine(Dati, "web", ctx.Request.Url.Segments.Last()))
                         ctx.Response.ContentLength64 = page.Length
                         ctx.Response.OutputStream.Write(page, 0, page.Length)
                         ctx.Response.Close()
                     Catch
                     End Try
                 End Sub
        server.BeginGetContext(pagina, Nothing)
        Return url
    End Function

    ''' <summary>The pages of three satellites come from one server, one after another.</summary>
    <Fact>
    Public Sub PagesOfSeveralSatellitesComeFromOneServer()
        Dim server As New HttpListener
        Dim url = Sito(server)
        Dim conti As New List(Of Integer)
        Importa(Sub(d)
                    ' The same page twice, then another, shows the server answering repeated and
                    ' changing requests. The TV counts come out as 1, 1, 3.
                    For Each pagina In {"pos-19.2E.php", "pos-19.2E.php", "pos-13E.php"}
                        Dim tv, radio, dati As Integer
                        ' Position 0 and an empty name are passed. Only the TV count is kept.
                        d.EstrazioneDatiKing(url & pagina, tv, radio, dati, 0, "")
                        conti.Add(tv)
                    Next
                    d.btChiudi.PerformClick()
                End Sub)
        f.btImport.PerformClick()
        ' Closing the server ends the pending wait in the exception that the callback swallows.
        server.Close()
        Assert.Equal({1, 1, 3}, conti)
    End Sub

    ''' <summary>Scarica on the ticked satellites of the list, twice: the second click gives the same
    ''' channels, not twice as many; a transponder without a channel table (0.8W) gives none.</summary>
    <Fact>
    Public Sub DownloadedAgainTheChannelsAreNotRepeated()
        Dim server As New HttpListener
        Dim url = Sito(server)
        Dim lista = Path.Combine(Application.StartupPath, "kingofsat.xml")
        File.Move(lista, lista & ".via")
        ' A two-satellite list stands in for the real one, with both URLs pointing at the local
        ' server.
        File.WriteAllText(lista, "<kingofsat><sat name=""Hot Bird"" id=""1"" PO=""13.0E"" position=""130"" url=""" & url & "pos-13E.php"" url2=""-"" />" &
                                 "<sat name=""Thor"" id=""2"" PO=""0.8W"" position=""-8"" url=""" & url & "pos-0.8W.php"" url2=""-"" /></kingofsat>")
        Dim canali As Integer
        Try
            Importa(Sub(d)
                        d.btSelezionaTutto.PerformClick()
                        For volta = 1 To 2
                            ' Each btImportaDati click shows a message, so Chiudi is queued again
                            ' before each of the two clicks.
                            Chiudi()
                            d.btImportaDati.PerformClick()
                        Next
                        ' tbB is read before the dialog closes; 5 equals the channels the 13E page
                        ' gives once (3 TV + 1 radio + 1 data), so the second download added none.
                        canali = d.tbB.Count
                        d.btChiudi.PerformClick()
                    End Sub)
            f.btImport.PerformClick()
        Finally
            server.Close()
            ' File.Move does not overwrite an existing file, so the written list is deleted before
            ' the original comes back.
            File.Delete(lista)
            File.Move(lista & ".via", lista)
        End Try
        Assert.Equal(5, canali)
    End Sub

    <Fact>
    Public Sub KingOfSatPageGivesTranspondersAndChannelsExportedAndLoaded()
        Dim server As New HttpListener
        Dim url = Sito(server)
        Dim csv = Temp("king.csv")
        Dim conti As Integer() = Nothing
        Importa(Sub(d)
                    Dim tv, radio, dati As Integer
                    ' The page is read for position 130 under the name "13.0E Hot Bird", giving 3
                    ' TV, 1 radio and 1 data channel.
                    d.EstrazioneDatiKing(url & "pos-13E.php", tv, radio, dati, 130, "13.0E Hot Bird")
                    conti = {tv, radio, dati}
                    ' FileName is queued before btExportExcel opens its save dialog. btSalva then
                    ' takes the extracted data into the main window.
                    FileName(csv)
                    d.btExportExcel.PerformClick()
                    d.btSalva.PerformClick()
                End Sub)
        f.btImport.PerformClick()
        server.Close()
        Assert.Equal({3, 1, 1}, conti)
        ' The window now lists only the page's 5 channels, 3 + 1 + 1 as counted above.
        Assert.Equal({"RAI 1", "RAI 2 HD", "RAI RADIO 1", "RAI EPG", "RAI 4 HD"}, Names(f.olvCanali))
        Assert.Equal({11766000, 10992000}, tabella1.Select(Function(t) t.frequency).ToArray())
        Dim rai1 = tabella2(0)
        Assert.Equal({1, 3401, 318, 1, 512, 650, 0, 27500000, 2}, {rai1.type, rai1.SID, rai1.NID, rai1.TID, rai1.VPID, rai1.APID, rai1.Polarization, rai1.SymRate, rai1.FEC})
        ' After the first channel (type 1), the other four carry types 25, 2, 100 and 25, in page
        ' order.
        Assert.Equal({25, 2, 100, 25}, tabella2.Skip(1).Select(Function(c) c.type).ToArray())
        Dim righe = File.ReadAllLines(csv)
        ' There are 6 lines: one header line and one line per channel. The satellite name comes
        ' out in capitals in the channel rows.
        Assert.Equal(6, righe.Length)
        Assert.StartsWith("AC3Delay" & vbTab & "AC3PID" & vbTab & "APID", righe(0))
        Assert.Contains(vbTab & "RAI 4 HD" & vbTab & "13.0E HOT BIRD" & vbTab, righe(5))
    End Sub

    <Fact>
    Public Sub BouquetExportedToDscIsImportedBackIntoAnEmptyList()
        Dim dsc = Temp("film.dsc")
        ' Bouquet 0 is Film. The save dialog and the closing message are answered in the order the
        ' export opens them.
        f.olvBouquet.SelectedIndex = 0
        FileName(dsc)
        Chiudi()
        f.EsportaBouquet.PerformClick()
        Dim righe = File.ReadAllLines(dsc)
        Assert.Equal("3;dogsettings - bouquet export", righe(0))
        ' The header line plus Film's 3 rows (the empty first row, Canale Uno and Canale Tre)
        ' makes 4 lines.
        Assert.Equal(4, righe.Length)

        ' All three tables are emptied, so the import must rebuild the channels and the 2
        ' transponders from the .dsc file alone.
        tabella1.Clear()
        tabella2.Clear()
        tabella3.Clear()
        FileName(dsc)
        Chiudi()
        f.ImportaBouquet.PerformClick()
        Assert.Equal({"Film"}, Names(f.olvBouquet))
        Assert.Equal({"", "Canale Uno", "Canale Tre"}, Names(f.olvCanaliPreferiti))
        Assert.Equal({"Canale Uno", "Canale Tre"}, Names(f.olvCanali))
        Assert.Equal(2, tabella1.Count)
        Dim folder = Temp("dsc") & Path.DirectorySeparatorChar
        Directory.CreateDirectory(folder)
        ' WriteBouquets reads the w_ lists, so the imported tables are copied into them. The match
        ' ignores case.
        w_tabella2 = New List(Of Trasponder_Service)(tabella2)
        w_tabella3 = New List(Of Preferiti)(tabella3)
        WriteBouquets(folder)
        Assert.Contains("#SERVICE 1:0:1:3:3:13E:820000:0:0:0:", File.ReadAllText(Directory.GetFiles(folder, "userbouquet.*.tv").Single()), StringComparison.OrdinalIgnoreCase)
    End Sub

    <Fact>
    Public Sub EsportaDatiWritesEveryChannelAsCsv()
        Dim csv = Temp("canali.csv")
        FileName(csv)
        Chiudi()
        f.EsportaDati.PerformClick()
        Dim righe = File.ReadAllLines(csv)
        ' There are 5 lines. The column header is on line index 1, so the channels sit on indexes
        ' 2 to 4, with Radio Due second among them.
        Assert.Equal(5, righe.Length)
        Assert.StartsWith("id;key;Provider;NomeCanale;", righe(1))
        Assert.StartsWith("1;00C00000:0002:0001;Provider A;Radio Due;19.2E Astra;2;1;2;10744000;22000000;V;3/4;192;", righe(3))
        ' The radio channel's type is written out as the word AUDIO.
        Assert.Contains(";AUDIO;", righe(3))
    End Sub

End Class
