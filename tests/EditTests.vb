Imports System.Windows.Forms

''' <summary>Editing bouquets, favourites and channels from the main window's menus, on the Enigma2
''' list in data/e2, and saving the result.</summary>
Public Class EditTests

    ''' <summary>
    ''' Shares LoadE2 with BrowseTests, so every test starts from the same loaded list in the TV
    ''' view.
    ''' </summary>
    Private ReadOnly f As DogSettings = BrowseTests.LoadE2()

    Private Shared Function Names(list As BrightIdeasSoftware.FastObjectListView) As String()
        Return (From i As ListViewItem In list.Items Select i.Text).ToArray()
    End Function

    Private Shared Sub Type(text As String)
        ' The answer is queued before the menu click that opens frmInput.
        StartTests.Answer(Of frmInput)(Sub(d)
                                           d.txtInput.Text = text
                                           d.btSalva.PerformClick()
                                       End Sub)
    End Sub

    Private Shared Sub Confirm()
        ' Unlike Chiudi in CompareImportTests, it presses btSalva, accepting the question the
        ' message asks.
        StartTests.Answer(Of frmMessaggio)(Sub(d) d.btSalva.PerformClick())
    End Sub

    <Fact>
    Public Sub BouquetIsInsertedRenamedAndDeleted()
        f.olvBouquet.SelectedIndex = 1
        ' With the last bouquet selected, the new one comes third. Renaming index 2 changes only
        ' that name.
        Type("Sport")
        f.InserisciBouquet.PerformClick()
        Assert.True(f.Enabled)
        Assert.Equal({"Film", "News", "Sport"}, Names(f.olvBouquet))
        f.olvBouquet.SelectedIndex = 2
        Type("Calcio")
        f.ModificaBouquet.PerformClick()
        Assert.Equal({"Film", "News", "Calcio"}, Names(f.olvBouquet))
        f.olvBouquet.SelectedIndex = 0
        ' The delete asks for confirmation first, so Confirm is queued before the click.
        Confirm()
        f.CancellaBouquet.PerformClick()
        Assert.Equal({"News", "Calcio"}, Names(f.olvBouquet))
    End Sub

    <Fact>
    Public Sub MarkerIsInsertedAndFavouriteRenamedAndDeleted()
        f.olvBouquet.SelectedIndex = 0
        ' The marker is inserted below the selected row 1 (Canale Uno), at index 2.
        f.olvCanaliPreferiti.SelectedIndex = 1
        Type("-- Cinema --")
        f.InserisciMarkerPreferiti.PerformClick()
        Assert.Equal({"", "Canale Uno", "-- Cinema --", "Canale Tre"}, Names(f.olvCanaliPreferiti))
        f.olvCanaliPreferiti.SelectedIndex = 3
        Type("Tre HD")
        f.ModificaCanalePreferiti.PerformClick()
        Assert.Equal({"", "Canale Uno", "-- Cinema --", "Tre HD"}, Names(f.olvCanaliPreferiti))
        f.olvCanaliPreferiti.SelectedIndex = 1
        Confirm()
        f.CancellaCanalePreferiti.PerformClick()
        Assert.Equal({"", "-- Cinema --", "Tre HD"}, Names(f.olvCanaliPreferiti))
    End Sub

    ''' <summary>What a list does when rows are dropped on it: it asks the window's ModelCanDrop
    ''' handler, then hands the drop to its ModelDropped handler.</summary>
    Private Sub Drop(source As BrightIdeasSoftware.FastObjectListView, list As BrightIdeasSoftware.FastObjectListView, target As Integer, where As BrightIdeasSoftware.DropTargetLocation)
        ' A negative target stands for a drop on the background, where there is no target row. The
        ' dropped models are the source list's current selection.
        Dim e As New BrightIdeasSoftware.ModelDropEventArgs With {
            .ListView = list, .SourceListView = source, .SourceModels = source.SelectedObjects,
            .DropTargetIndex = target, .DropTargetLocation = where, .Effect = DragDropEffects.Move,
            .TargetModel = If(target < 0, Nothing, list.GetItem(target).RowObject)}
        ' The handler names come from the list's Name, for example
        ' olvCanaliPreferiti_ModelDropped. If CanDrop leaves the effect at None, the drop handler
        ' is skipped, as a real list would do.
        For Each handler In {list.Name & "_ModelCanDrop", list.Name & "_ModelDropped"}
            If e.Effect = DragDropEffects.None Then Exit For
            ' The handlers are private instance methods of DogSettings, and IgnoreCase lets the
            ' lookup match them whatever the case of their names.
            GetType(DogSettings).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase).Invoke(f, {list, e})
        Next
    End Sub

    <Fact>
    Public Sub ChannelsDroppedOnFavouritesJoinTheBouquetAndFavouritesAndBouquetsReorder()
        f.olvBouquet.SelectedIndex = 1
        f.olvCanali.SelectedIndex = 0
        f.olvCanaliPreferiti.SelectedIndex = 1
        ' Canale Uno, channel row 0, is dropped below row 1 of News and lands after Canale Tre.
        Drop(f.olvCanali, f.olvCanaliPreferiti, 1, BrightIdeasSoftware.DropTargetLocation.BelowItem)
        Assert.Equal({"", "Canale Tre", "Canale Uno"}, Names(f.olvCanaliPreferiti))
        f.olvCanaliPreferiti.SelectedIndex = 2
        Drop(f.olvCanaliPreferiti, f.olvCanaliPreferiti, 1, BrightIdeasSoftware.DropTargetLocation.AboveItem)
        Assert.Equal({"", "Canale Uno", "Canale Tre"}, Names(f.olvCanaliPreferiti))
        f.olvBouquet.SelectedIndex = 1
        ' A bouquet dropped on the favourites list changes nothing there.
        Drop(f.olvBouquet, f.olvCanaliPreferiti, 1, BrightIdeasSoftware.DropTargetLocation.AboveItem)
        Assert.Equal({"", "Canale Uno", "Canale Tre"}, Names(f.olvCanaliPreferiti))
        ' News dropped above Film swaps the two bouquets.
        Drop(f.olvBouquet, f.olvBouquet, 0, BrightIdeasSoftware.DropTargetLocation.AboveItem)
        Assert.Equal({"News", "Film"}, Names(f.olvBouquet))
        ' Both bouquets dropped on the second: the first moves above it.
        f.olvBouquet.SelectedIndices.Add(1)
        Drop(f.olvBouquet, f.olvBouquet, 1, BrightIdeasSoftware.DropTargetLocation.AboveItem)
        Assert.Equal({"News", "Film"}, Names(f.olvBouquet))
        ' On the background a favourite stays, and a channel joins the end of its bouquet, whose
        ' rows stay together in tabella3.
        f.olvBouquet.SelectedIndex = 0
        f.olvCanaliPreferiti.SelectedIndex = 1
        Drop(f.olvCanaliPreferiti, f.olvCanaliPreferiti, -1, BrightIdeasSoftware.DropTargetLocation.Background)
        f.olvCanaliPreferiti.SelectedIndex = 1
        Drop(f.olvCanali, f.olvCanaliPreferiti, -1, BrightIdeasSoftware.DropTargetLocation.Background)
        Assert.Equal({"", "Canale Uno", "Canale Tre", "Canale Uno"}, Names(f.olvCanaliPreferiti))
        ' This counts the rows whose IDBouquet differs from the row before. 3 means each bouquet,
        ' Film, News and the radio Musica, is one unbroken block.
        Assert.Equal(3, tabella3.Where(Function(p, i) i = 0 OrElse p.IDBouquet <> tabella3(i - 1).IDBouquet).Count())
    End Sub

    <Fact>
    Public Sub FavouriteIsCutAndPastedIntoAnotherBouquet()
        f.olvBouquet.SelectedIndex = 0
        f.olvCanaliPreferiti.SelectedIndex = 1
        ' The cut row leaves Film and is pasted below the selected row of News.
        f.TagliaCanalePreferiti.PerformClick()
        f.olvBouquet.SelectedIndex = 1
        f.olvCanaliPreferiti.SelectedIndex = 1
        f.IncollaCanalePreferiti.PerformClick()
        Assert.Equal({"", "Canale Tre", "Canale Uno"}, Names(f.olvCanaliPreferiti))
        f.olvBouquet.SelectedIndex = 0
        Assert.Equal({"", "Canale Tre"}, Names(f.olvCanaliPreferiti))
    End Sub

    <Fact>
    Public Sub LockOnAFavouriteLocksTheChannelEverywhereAndIsSaved()
        f.olvBouquet.SelectedIndex = 1
        f.olvCanaliPreferiti.SelectedIndex = 1
        ' Locking one favourite sets lock on the channel and on every favourite of that channel.
        f.ONBloccaParentalPreferiti.PerformClick()
        Assert.True(tabella2.Single(Function(c) c.NomeCanale = "Canale Tre").lock)
        Assert.True(tabella3.Where(Function(p) p.NomeCanale = "Canale Tre").All(Function(p) p.lock))
        Dim folder = FilesTests.CartellaVuota()
        w_tabella2 = New List(Of Trasponder_Service)(tabella2)
        WriteBlacklist(folder)
        ' The saved blacklist holds the locked channel's service reference. The match ignores
        ' case.
        Assert.Contains(":3:13E:820000:", File.ReadAllText(folder & "blacklist"), StringComparison.OrdinalIgnoreCase)
    End Sub

    ''' <summary>After a delete, a channel's row and its id differ: the favourites renamed are
    ''' those of the edited channel.</summary>
    <Fact>
    Public Sub ChannelEditRenamesTheChannelAndItsFavourites()
        ' Deleting the first channel shifts the rows, so row 1 is now Canale Tre while its id is
        ' unchanged.
        f.olvCanali.SelectedIndex = 0
        Confirm()
        f.CancellaCanale.PerformClick()
        f.olvCanali.SelectedIndex = 1
        StartTests.Answer(Of frmModificaCanale)(Sub(d)
                                                    d.txtNomeCanale.Text = "Tre HD"
                                                    d.chkHD.Checked = True
                                                    d.chkNoPMT.Checked = True
                                                    d.btSalva.PerformClick()
                                                End Sub)
        f.ModificaCanale.PerformClick()
        Assert.True(f.Enabled)
        Assert.Equal({"Radio Due", "Tre HD"}, Names(f.olvCanali))
        ' HD gives type 25, and No PMT gives SFlags 4 together with bNoPMT.
        Assert.Equal({25, 4}, {tabella2(1).type, tabella2(1).SFlags})
        Assert.True(tabella2(1).bNoPMT)
        f.olvBouquet.SelectedIndex = 1
        Assert.Equal({"", "Tre HD"}, Names(f.olvCanaliPreferiti))
        ' The favourite of the other channel, Radio Due, keeps its name.
        Assert.Equal("Radio Due", tabella3.Single(Function(p) p.id = tabella2(0).id).NomeCanale)
    End Sub

    ''' <summary>No PMT and No DVB from the channel list, set and cleared, reach the flags of the
    ''' saved lamedb.</summary>
    <Fact>
    Public Sub NoPMTAndNoDVBReachTheSavedLamedb()
        f.olvCanali.SelectedIndex = 2
        f.ONNoPMTCanale.PerformClick()
        f.ONNoDVBCanale.PerformClick()
        Dim folder = FilesTests.CartellaVuota()
        ' The lamedb is read again on each call and returns the line after the channel's name.
        Dim flags = Function() File.ReadAllLines(folder & "lamedb").SkipWhile(Function(r) r <> "Canale Tre").ElementAt(1)
        FilesTests.Salva(0, folder)
        ' With both flags set the line shows 0005. With No PMT cleared it shows 0001, so No PMT is
        ' the 4 and No DVB the 1.
        Assert.Contains("f:0005", flags())
        f.OFFNoPMTCanale.PerformClick()
        FilesTests.Salva(0, folder)
        Assert.Contains("f:0001", flags())
    End Sub

    <Fact>
    Public Sub DeletedSatelliteTakesItsChannels()
        StartTests.Answer(Of frmCancellaSatellite)(Sub(d)
                                                       ' Confirm is queued inside the answer, before
                                                       ' btSalva, because the question only comes while the
                                                       ' dialog is open.
                                                       d.lvSatelliti.Items(1).Checked = True
                                                       Confirm()
                                                       d.btSalva.PerformClick()
                                                   End Sub)
        f.CancellaSatellite.PerformClick()
        ' The second satellite, the one that carries Canale Tre, is removed together with that
        ' channel.
        Assert.Equal({"Canale Uno", "Radio Due"}, Names(f.olvCanali))
    End Sub

    <Fact>
    Public Sub DeletedChannelLeavesItsFavouritesToo()
        f.olvCanali.SelectedIndex = 2
        Confirm()
        f.CancellaCanale.PerformClick()
        Assert.Equal({"Canale Uno", "Radio Due"}, Names(f.olvCanali))
        Assert.DoesNotContain(tabella3, Function(p) p.NomeCanale = "Canale Tre")
    End Sub

    <Fact>
    Public Sub SearchMovesToTheNextMatchAndFilterKeepsMatches()
        f.CercaCanale.PerformClick()
        ' Both boxes keep their designer width when empty.
        Assert.Equal({150, 150}, {f.txtCerca.Width, f.txtFiltro.Width})
        f.txtCerca.Text = "canale"
        ' "canale" matches Canale Uno and Canale Tre but not Radio Due, so forward goes 0 then 2,
        ' and back returns to 0.
        f.btCercaAvanti.PerformClick()
        Assert.Equal(0, f.olvCanali.SelectedIndex)
        f.btCercaAvanti.PerformClick()
        Assert.Equal(2, f.olvCanali.SelectedIndex)
        f.btCercaDietro.PerformClick()
        Assert.Equal(0, f.olvCanali.SelectedIndex)
        f.txtFiltro.Text = "Radio"
        f.btFiltra.PerformClick()
        Assert.Equal({"Radio Due"}, Names(f.olvCanali))
        ' An empty filter brings all 3 channels back.
        f.txtFiltro.Text = ""
        f.btFiltra.PerformClick()
        Assert.Equal(3, f.olvCanali.Items.Count)
    End Sub

    ''' <summary>Modifica canale on an AzBox and on a Spark list opens the format's own editor, whose
    ''' Salva renames the channel in the main window.</summary>
    <Fact>
    Public Sub AzBoxAndSparkChannelEditorsRenameTheChannel()
        ' Format 3 loads the AzBox sample. Its editor stays open after Salva and is closed with
        ' btChiudi.
        FilesTests.Apri(3, FilesTests.Campione("azbox"))
        f.olvCanali.SelectedIndex = 0
        StartTests.Answer(Of frmModificaCanaleAZ)(Sub(d)
                                                      d.txtNomeCanale.Text = "Rai Uno"
                                                      d.btSalva.PerformClick()
                                                      d.btChiudi.PerformClick()
                                                  End Sub)
        f.ModificaCanale.PerformClick()
        Assert.True(f.Enabled)
        Assert.Equal("Rai Uno", f.olvCanali.Items(0).Text)

        ' Format 4 loads the Spark sample, whose editor needs only Salva.
        FilesTests.Apri(4, FilesTests.Campione("spark"))
        f.olvCanali.SelectedIndex = 0
        StartTests.Answer(Of frmModificaCanaleSP)(Sub(d)
                                                      d.txtNomeCanale.Text = "Rai Uno"
                                                      d.btSalva.PerformClick()
                                                  End Sub)
        f.ModificaCanale.PerformClick()
        Assert.True(f.Enabled)
        Assert.Equal("Rai Uno", f.olvCanali.Items(0).Text)
    End Sub

End Class
