Imports System.Windows.Forms

''' <summary>Browsing and editing in the main window, on the Enigma2 list in data/e2 loaded the way
''' btApri does after frmCaricaFile.</summary>
Public Class BrowseTests

    Private ReadOnly f As DogSettings = LoadE2()

    ''' <summary>The main window with data/e2 loaded into it.</summary>
    Friend Shared Function LoadE2() As DogSettings
        Dim folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "data", "e2") & Path.DirectorySeparatorChar
        s_Setting_Corrente = 0
        ReadSatelite(folder)
        ReadLameDB(folder)
        ReadBouquets(folder)
        tabella1 = New List(Of Satelliti)(w_tabella1)
        tabella2 = New List(Of Trasponder_Service)(w_tabella2)
        tabella3 = New List(Of Preferiti)(w_tabella3)
        Dim f = StartTests.MainWindow()
        f.btselectTV.Enabled = True
        f.InizializzaDati()
        f.btselectTV.CheckState = CheckState.Checked
        f.PrimoCaricamentoGriglie()
        f.AggiornaTotali()
        Return f
    End Function

    Private Shared Function Names(list As BrightIdeasSoftware.FastObjectListView) As String()
        Return (From i As ListViewItem In list.Items Select i.Text).ToArray()
    End Function

    <Fact>
    Public Sub LoadedListShowsChannelsBouquetsAndTotals()
        Assert.Equal({"Canale Uno", "Radio Due", "Canale Tre"}, Names(f.olvCanali))
        Assert.Equal({"Film", "News"}, Names(f.olvBouquet))
        Assert.Equal("3", f.lblTotCanaliSat.Text)
        Assert.Equal("2", f.lblTotCanaliTV.Text)
        Assert.Equal("1", f.lblTotCanaliAudio.Text)
    End Sub

    <Fact>
    Public Sub SelectingABouquetShowsItsFavourites()
        f.olvBouquet.SelectedIndex = 1
        Assert.Equal({"", "Canale Tre"}, Names(f.olvCanaliPreferiti))
        f.btSelectRadio.CheckState = CheckState.Checked
        f.btselectTV.CheckState = CheckState.Unchecked
        Assert.Equal({"Musica"}, Names(f.olvBouquet))
        Assert.Equal({"", "Radio Due"}, Names(f.olvCanaliPreferiti))
    End Sub

    <Fact>
    Public Sub SatelliteAndTypeFiltersNarrowTheChannels()
        f.cbSatellite.ComboBox.SelectedIndex = 2
        Assert.Equal({"Canale Tre"}, Names(f.olvCanali))
        f.cbSatellite.ComboBox.SelectedIndex = 0
        Assert.Equal(3, f.olvCanali.Items.Count)
    End Sub

End Class
