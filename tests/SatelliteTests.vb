Imports System.Windows.Forms

''' <summary>Config.Sat for Enigma2 (frmSatellite with frmSatelliteMod1/Mod2) on data/e2.</summary>
Public Class SatelliteTests

    ''' <summary>
    ''' Each test instance starts from the main window with data/e2 loaded through
    ''' BrowseTests.LoadE2.
    ''' </summary>
    Private ReadOnly main As DogSettings = BrowseTests.LoadE2()

    ''' <summary>
    ''' Returns the shown text of one subitem for every row, from top to bottom. For example, index
    ''' 0 of FastObjectListView2 gives the frequencies.
    ''' </summary>
    Private Shared Function Column(list As BrightIdeasSoftware.FastObjectListView, index As Integer) As String()
        Return (From i As ListViewItem In list.Items Select i.SubItems(index).Text).ToArray()
    End Function

    <Fact>
    Public Sub SatelliteAndTransponderAreEditedInsertedAndDeleted()
        Dim f As New frmSatellite()
        f.Show()
        Assert.Equal({"19.2E Astra", "13.0E Hotbird"}, Column(f.FastObjectListView1, 0))
        Assert.Equal({"11778000", "10744000"}, Column(f.FastObjectListView2, 0))

        StartTests.Answer(Of frmSatelliteMod1)(Sub(d)
                                                   d.txtNomeSatellite.Text = "Astra 1"
                                                   d.btSalva.PerformClick()
                                               End Sub)
        ' The handler registered above fills in and saves frmSatelliteMod1 when this menu opens
        ' it. The new name must also reach every channel at position 192.
        f.ModificaToolStripMenuItem.PerformClick()
        Assert.Equal("Astra 1", f.FastObjectListView1.Items(0).Text)
        Assert.All(tabella2.Where(Function(c) c.satPos = 192), Sub(c) Assert.Equal("Astra 1", c.NomeSatellite))

        ' After a delete, a transponder's id is no longer its row: the edits change the rows
        ' selected, also a new one, and the channels and favourites of the deleted one go.
        f.FastObjectListView2.SelectedIndex = 0
        ' Deleting the first transponder also removes its channels, so Canale Uno must leave the
        ' favourites.
        f.ToolStripMenuItem2.PerformClick()
        Assert.DoesNotContain(tabella3, Function(p) p.NomeCanale = "Canale Uno")
        f.ToolStripMenuItem3.PerformClick()
        For Each riga In {0, 1}
            f.FastObjectListView2.SelectedIndex = riga
            StartTests.Answer(Of frmSatelliteMod2)(Sub(d)
                                                       ' Row 0 gets 10740000 and row 1 gets 10741000. Each
                                                       ' edit must land on the selected row, even though
                                                       ' the delete has shifted the rows.
                                                       d.txtfrequenza.Text = "1074" & riga & "000"
                                                       d.btSalva.PerformClick()
                                                       d.btChiudi.PerformClick()
                                                   End Sub)
            f.ToolStripMenuItem1.PerformClick()
        Next
        Assert.Equal({"10740000", "10741000"}, Column(f.FastObjectListView2, 0))
        Assert.Equal(11034000, tabella1.Single(Function(t) t.position = 130).frequency)

        f.InserisciToolStripMenuItem.PerformClick()
        Assert.Contains("New", Column(f.FastObjectListView1, 0))

        f.FastObjectListView1.SelectedIndex = 1
        f.CancellaToolStripMenuItem.PerformClick()
        ' Closing the form must carry the deletions over to the main window's channel and bouquet
        ' lists and to the favourites.
        f.btChiudi.PerformClick()
        Assert.Equal({"Radio Due"}, (From i As ListViewItem In main.olvCanali.Items Select i.Text).ToArray())
        Assert.Equal({"Film", "News"}, (From i As ListViewItem In main.olvBouquet.Items Select i.Text).ToArray())
        Assert.Equal({"Radio Due"}, tabella3.Where(Function(p) p.id <> -1).Select(Function(p) p.NomeCanale).Distinct())
    End Sub

End Class
