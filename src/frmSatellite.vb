''' <summary>
''' Lets the user browse and edit the satellites and transponders kept in the shared list tabella1,
''' where each row is one transponder and carries its satellite's name, position and flags. The
''' upper list shows rows projected from tabella1, with flag bits 1, 2, 4 and 8 turned into four ON
''' columns. Selecting a satellite fills the lower list with every transponder at the same position.
''' Edit commands store the chosen row in the shared b_riga and then open a modal dialog. Insert and
''' delete commands change tabella1 directly, and deletes also drop matching channels from tabella2
''' and their tabella3 entries; after each command the upper list is rebuilt and its first row
''' selected.
''' </summary>
Public Class frmSatellite

    Private Sub frmSatellite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Projects each row to the fields the satellite list shows, with every flag bit turned
        ' into a Boolean; for example flags = 5 gives netScan and useBAT True and useONID and
        ' skipNIT False.
        Dim Items = From tb1 In tabella1 Select tb1.SatName, tb1.position, netScan = (tb1.flags And 1) = 1, useONID = (tb1.flags And 2) = 2, useBAT = (tb1.flags And 4) = 4, skipNIT = (tb1.flags And 8) = 8 Distinct

        lblInfoSatellite.Text = msg002 & " : " & (From elemento In Items).Count.ToString

        With OlvColumn3
            .IsHeaderVertical = True
        End With

        ' Column two shows its text through col2, and columns three to six show the flag states
        ' through col3 to col6.
        OlvColumn2.AspectGetter = AddressOf col2
        OlvColumn3.ImageGetter = AddressOf col3
        OlvColumn4.ImageGetter = AddressOf col4
        OlvColumn5.ImageGetter = AddressOf col5
        OlvColumn6.ImageGetter = AddressOf col6

        With FastObjectListView1
            .UseCustomSelectionColors = True
            .HighlightBackgroundColor = Color.LightSteelBlue
            .HideSelection = False
            .SetObjects(Items)
            .SelectedIndex = 0
        End With

    End Sub

    ''' <summary>
    ''' Position is held in tenths of a degree, with west as negative, so -50 shows "5 W" and 192
    ''' shows "19.2 E". SelectionChanged parses this text back, so the one-space suffix format must
    ''' stay in step with it.
    ''' </summary>
    Function col2(ByVal rowObject As Object) As Object
        Dim riga = rowObject
        Dim position As Integer
        position = riga.position
        If position < 0 Then
            Return (position / -10).ToString & " W"
        Else
            Return (position / 10).ToString & " E"
        End If
    End Function

    ''' <summary>
    ''' The field is already a Boolean, and True converts to -1 with every bit set, so True And 1
    ''' gives 1 and False gives 0; the masks 2, 4 and 8 in the next getters work the same way.
    ''' </summary>
    Function col3(ByVal rowObject As Object) As Object
        Dim riga = rowObject
        If (riga.netScan And 1) = 1 Then
            Return ("ON")
        Else
            Return ("")
        End If
    End Function

    Function col4(ByVal rowObject As Object) As Object
        Dim riga = rowObject
        If (riga.useONID And 2) = 2 Then
            Return ("ON")
        Else
            Return ("")
        End If
    End Function

    Function col5(ByVal rowObject As Object) As Object
        Dim riga = rowObject
        If (riga.useBAT And 4) = 4 Then
            Return ("ON")
        Else
            Return ("")
        End If
    End Function

    Function col6(ByVal rowObject As Object) As Object
        Dim riga = rowObject
        If (riga.skipNIT And 8) = 8 Then
            Return ("ON")
        Else
            Return ("")
        End If
    End Function

    Private Sub FastObjectListView1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastObjectListView1.SelectionChanged

        ' Sender is the upper list, bound late; the handler exits when the selection becomes
        ' empty.
        Dim riga = sender.SelectedObject
        If riga Is Nothing Then Exit Sub

        Dim valore As String
        Dim sat_pos As Double
        ' The position is read back from the displayed text of column two, not from the row
        ' object.
        valore = sender.SelectedItem.SubItems(1).text
        Dim posizione As String = valore.Substring(valore.Length - 1, 1)
        ' For "19.2 E" the last character is "E" and the text before the space is "19.2", so
        ' master_position becomes 192 once the product is converted to Long.
        sat_pos = CDbl(valore.Substring(0, valore.Length - 2))
        Dim master_position As Long
        master_position = IIf(posizione = "W", sat_pos * -10, sat_pos * 10)
        FastObjectListView2.ClearObjects()

        ' Picks every transponder at the selected position and turns the coded fields into display
        ' text through the v_..._E2 helpers.
        Dim Items = From tb1 In tabella1 _
                    Where tb1.position = master_position _
                    Select tb1.position, tb1.id, tb1.frequency, v_polarization = v_Polarization_E2(tb1.polarization), tb1.symbol_rate, v_fec_inner = v_FEC_E2(tb1.fec_inner), v_Inversion = v_Inversion_E2(tb1.inversion), _
                    v_Modulation = v_Modulation_E2(tb1.modulation), v_system = v_System_E2(tb1.system), v_pilot = v_Pilot_E2(tb1.pilot), v_rolloff = v_RollOff_E2(tb1.rolloff)

        lblInfoTrasponder.Text = msg003 & " : " & (From elemento In Items).Count.ToString

        With FastObjectListView2
            .HideSelection = False
            .UseCustomSelectionColors = True
            .HighlightBackgroundColor = Color.LightSteelBlue
            .SetObjects(Items)
        End With

    End Sub

    Private Sub ModificaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificaToolStripMenuItem.Click

        ' When no row is selected, no dialog opens.
        b_riga = FastObjectListView1.SelectedObject
        If b_riga Is Nothing Then Exit Sub
        Dim frm As New frmSatelliteMod1
        frm.ShowDialog()

        ' The list is rebuilt after the dialog closes so any change shows, and the selection
        ' returns to the first row.
        Dim Items = From tb1 In tabella1 Select tb1.SatName, tb1.position, netScan = (tb1.flags And 1) = 1, useONID = (tb1.flags And 2) = 2, useBAT = (tb1.flags And 4) = 4, skipNIT = (tb1.flags And 8) = 8 Distinct
        lblInfoSatellite.Text = msg002 & " : " & (From elemento In Items).Count.ToString

        FastObjectListView1.SetObjects(Items)
        FastObjectListView1.SelectedIndex = 0

    End Sub

    Private Sub CancellaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaToolStripMenuItem.Click

        ' SelectedObjects holds every selected row, so several satellites can be deleted in one
        ' command.
        b_riga = FastObjectListView1.SelectedObjects
        If b_riga Is Nothing Then Exit Sub

        For Each riga In b_riga
            Dim satPos As Long = riga.position

            ' Deleting a satellite removes all its transponder rows and every tabella2 entry at
            ' that position, with the favourites of those channels.
            Dim elimina1 = From val In tabella1 Where val.position = satPos
            ' Count is read only once, and each elimina1(i) runs the query again on the shrinking
            ' list. Walking from the last index down means a removal never shifts the indices
            ' still to be visited.
            For i As Integer = elimina1.Count - 1 To 0 Step -1
                tabella1.Remove(elimina1(i))
            Next

            Dim elimina2 = From val In tabella2 Where val.satPos = satPos
            For i As Integer = elimina2.Count - 1 To 0 Step -1
                Dim canale = elimina2(i)
                tabella3.RemoveAll(Function(x) x.id = canale.id)
                tabella2.Remove(canale)
            Next

        Next

        Dim Items = From tb1 In tabella1 Select tb1.SatName, tb1.position, netScan = (tb1.flags And 1) = 1, useONID = (tb1.flags And 2) = 2, useBAT = (tb1.flags And 4) = 4, skipNIT = (tb1.flags And 8) = 8 Distinct
        FastObjectListView1.SetObjects(Items)
        FastObjectListView1.SelectedIndex = 0
        lblInfoSatellite.Text = msg002 & " : " & (From elemento In Items).Count.ToString
        ' DogSettings gets the reduced tabella2 and its bouquet selection is reset before its data
        ' is reinitialised.
        My.Forms.DogSettings.olvCanali.SetObjects(tabella2)
        My.Forms.DogSettings.olvBouquet.SelectedIndex = 0

        My.Forms.DogSettings.InizializzaDati()

    End Sub

    Private Sub InserisciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciToolStripMenuItem.Click

        Dim nuovoTB1 As New Satelliti
        ' The new id is one above the highest, so it repeats none left after a delete.
        nuovoTB1.id = tabella1.Select(Function(x) x.id).DefaultIfEmpty().Max + 1
        ' The placeholder row sits at position 0, so it shows as "0 E" under the name "New" until
        ' it is edited. DefaultIfEmpty above makes its id 1 when tabella1 is empty.
        nuovoTB1.position = 0
        nuovoTB1.SatName = "New"
        nuovoTB1.flags = 0
        nuovoTB1.rolloff = -1
        nuovoTB1.pilot = -1

        tabella1.Add(nuovoTB1)

        Dim Items = From tb1 In tabella1 Select tb1.SatName, tb1.position, netScan = (tb1.flags And 1) = 1, useONID = (tb1.flags And 2) = 2, useBAT = (tb1.flags And 4) = 4, skipNIT = (tb1.flags And 8) = 8 Distinct
        FastObjectListView1.SetObjects(Items)
        FastObjectListView1.SelectedIndex = 0
        lblInfoSatellite.Text = msg002 & " : " & (From elemento In Items).Count.ToString

    End Sub


#Region "Canali"

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        ' Same pattern as the satellite edit, with the selected transponder row placed in b_riga
        ' for frmSatelliteMod2.
        b_riga = FastObjectListView2.SelectedObject
        If b_riga Is Nothing Then Exit Sub
        Dim frm As New frmSatelliteMod2
        frm.ShowDialog()

        Dim Items = From tb1 In tabella1 Select tb1.SatName, tb1.position, netScan = (tb1.flags And 1) = 1, useONID = (tb1.flags And 2) = 2, useBAT = (tb1.flags And 4) = 4, skipNIT = (tb1.flags And 8) = 8 Distinct

        FastObjectListView1.SetObjects(Items)
        FastObjectListView1.SelectedIndex = 0

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        b_riga = FastObjectListView2.SelectedObjects
        If b_riga Is Nothing Then Exit Sub

        For Each riga In b_riga
            ' The transponder's keys are copied before its tabella1 row goes, because the tabella2
            ' match below needs them.
            Dim id As Long = riga.id
            Dim frequency As Integer = riga.frequency
            Dim position As Integer = riga.position
            Dim symrate As Integer = riga.symbol_rate

            Dim elimina11 = From val In tabella1 Where val.id = id
            ' Only the first row with this id is removed.
            tabella1.Remove(elimina11(0))

            ' tabella2 entries are matched to the transponder by frequency, position and symbol
            ' rate, and go with their favourites.
            Dim elimina12 = From val In tabella2 Where val.frequency = frequency _
                                 And val.satPos = position _
                                 And val.SymRate = symrate

            ' Same backward walk as in the satellite delete, for the same reason.
            For i As Integer = elimina12.Count - 1 To 0 Step -1
                Dim canale = elimina12(i)
                tabella3.RemoveAll(Function(x) x.id = canale.id)
                tabella2.Remove(canale)
            Next

        Next

        Dim Items = From tb1 In tabella1 Select tb1.SatName, tb1.position, netScan = (tb1.flags And 1) = 1, useONID = (tb1.flags And 2) = 2, useBAT = (tb1.flags And 4) = 4, skipNIT = (tb1.flags And 8) = 8 Distinct
        FastObjectListView1.SetObjects(Items)
        FastObjectListView1.SelectedIndex = 0

        ' The channel list in DogSettings is refreshed to show the channels that remain.
        My.Forms.DogSettings.olvCanali.SetObjects(tabella2)
        My.Forms.DogSettings.olvBouquet.SelectedIndex = 0

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        b_riga = FastObjectListView1.SelectedObjects
        If b_riga Is Nothing Then Exit Sub

        For Each riga In b_riga
            Dim position As Long = riga.position 'In base a cosa clicca l'utente sullo schermo
            ' The first tabella1 row at the selected position serves as the template for the new
            ' transponder's name and flags.
            Dim nuovoSat = From tb1 In tabella1 Where tb1.position = position

            Dim nuovoTB1 As New Satelliti
            nuovoTB1.position = nuovoSat(0).position
            ' No DefaultIfEmpty is needed here because the selected satellite came from tabella1,
            ' so the list has at least one row.
            nuovoTB1.id = tabella1.Select(Function(x) x.id).Max + 1
            nuovoTB1.SatName = nuovoSat(0).SatName
            nuovoTB1.flags = nuovoSat(0).flags
            nuovoTB1.rolloff = -1
            nuovoTB1.pilot = -1

            tabella1.Add(nuovoTB1)
        Next
        Dim Items = From tb1 In tabella1 Select tb1.SatName, tb1.position, netScan = (tb1.flags And 1) = 1, useONID = (tb1.flags And 2) = 2, useBAT = (tb1.flags And 4) = 4, skipNIT = (tb1.flags And 8) = 8 Distinct
        FastObjectListView1.SetObjects(Items)
        FastObjectListView1.SelectedIndex = 0
    End Sub

#End Region

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        ' DogSettings is reinitialised before this form closes, so its view reflects the edits
        ' made here.
        My.Forms.DogSettings.InizializzaDati()
        Me.Close()
        Me.Dispose()
    End Sub

    Sub New()
        InitializeComponent()
        ' The title-bar buttons are hidden, which leaves btChiudi as the visible way to close the
        ' form.
        ControlBox = False
        ImpostaLingua()
    End Sub

    Sub ImpostaLingua()

        ' With s_Lingua empty, the designer captions stay as they are.
        If s_Lingua = "" Then Exit Sub

        OlvColumn1.Text = CercaTraduzione("NomeSatellite", s_Lingua)

        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)

        lblHeader.Text = CercaTraduzione("GestioneSatelliti", s_Lingua)

        ModificaToolStripMenuItem.Text = CercaTraduzione("Modifica", s_Lingua)
        InserisciToolStripMenuItem.Text = CercaTraduzione("Inserisci", s_Lingua)
        CancellaToolStripMenuItem.Text = CercaTraduzione("Cancella", s_Lingua)

        ' The transponder menu reuses the same translation keys as the satellite menu.
        ToolStripMenuItem1.Text = CercaTraduzione("Modifica", s_Lingua)
        ToolStripMenuItem3.Text = CercaTraduzione("Inserisci", s_Lingua)
        ToolStripMenuItem2.Text = CercaTraduzione("Cancella", s_Lingua)

    End Sub

End Class
