' Downloads satellite channel lists from web pages and turns them into transponder records in tbC
' and service records in tbB; it can then map favourites loaded from a file or a decoder onto
' those services in tbA. On load, satellites read from an XML file beside the executable fill
' tabImport, which is shown as a checkbox list. The import button calls one of two HTML parsers
' for each checked row, chosen by a radio button. Both parsers fetch through GetHtmlPageSource,
' decode entities with SpecialEntityCode, strip tags with EstraiTestoDaHTML and trim with
' NormalizzaSTR, and they share the running counter ind. Saving copies the lists into tabella1,
' tabella2 and tabella3 and closes with Tag "ON"; closing without saving sets "OFF".
Imports BorderContainer.BorderDetailClass
Imports BrightIdeasSoftware
Imports System.IO.Ports
Imports System.Net
Imports System.IO
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports System.Xml

Public Class frmImport
    ''' <summary>
    ''' One FileImport per satellite taken from the XML file. The import loop reads it by list-view
    ''' row index, so the view must keep the same order as this list.
    ''' </summary>
    Dim tabImport As New List(Of FileImport)

    ''' <summary>
    ''' Transponder records from the last import. Each id is the list count at the moment of
    ''' insertion, so ids run 0, 1, 2… in insertion order.
    ''' </summary>
    Public tbC As New List(Of Satelliti)
    ''' <summary>
    ''' Service records from the last import. Their id and ServiceIndex come from ind.
    ''' </summary>
    Public tbB As New List(Of Trasponder_Service)
    ''' <summary>
    ''' Favourites rebuilt by ToolStripButton1_Click_1 from the selected bouquets, with IDs
    ''' renumbered.
    ''' </summary>
    Public tbA As New List(Of Preferiti)
    ''' <summary>
    ''' Favourites copied from w_tabella3 after a load from file or decoder; bouquet rows and
    ''' lookups read from this copy.
    ''' </summary>
    Dim tbPref As New List(Of Preferiti)

    Dim tba_id As Integer
    ''' <summary>
    ''' Running service number. It is reset to 0 at each import and keeps rising across satellites,
    ''' so ids stay distinct within one import.
    ''' </summary>
    Dim ind As Integer
    ''' <summary>
    ''' Index of the last FindIndex match in the service list, or -1 when there is none.
    ''' </summary>
    Dim idx As Integer = -1
    ''' <summary>
    ''' Predicate state: ListaRigaSelezionata_Preferiti compares against this, so it must be set
    ''' before FindAll is called.
    ''' </summary>
    Dim w_bouquetName As String = String.Empty
    ''' <summary>
    ''' Predicate state: the 8-character namespace that CercaIndice_Trasponder_service compares
    ''' against.
    ''' </summary>
    Dim w_NameSpace As String = String.Empty

    ''' <summary>
    ''' If the XML list cannot be read, a message is shown and the form stays open with an empty or
    ''' partial list.
    ''' </summary>
    Private Sub frmImport_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        lblinfo.Text = ""
        If caricaSatellitiXML() = False Then
            frmMessaggio.Testo = msg022
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 2
            frmMessaggio.ShowDialog()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Walks the XML with ReadToFollowing("sat") and reads the name, id, PO, position, url and url2
    ''' attributes into a FileImport for each satellite. It then binds the list to the view, with
    ''' checkbox state routed through the two delegates below. Any exception returns False; entries
    ''' already added stay in tabImport.
    ''' </summary>
    Public Function caricaSatellitiXML() As Boolean

        Try

            Dim r As XmlReader = XmlReader.Create(Application.StartupPath + "\kingofsat.xml")

            While Not r.EOF
                Dim w As New FileImport
                r.ReadToFollowing("sat")
                r.MoveToAttribute("name")
                w.NomeSat = r.Value

                r.MoveToAttribute("id")
                w.id = r.Value

                r.MoveToAttribute("PO")
                w.PO = r.Value

                ' The display name puts the orbital position first, so PO "13.0E" with name "SatA"
                ' becomes "13.0E SatA".
                w.NomeSat = w.PO & " " & w.NomeSat

                w.Selezionato = False

                r.MoveToAttribute("position")
                w.position = r.Value

                r.MoveToAttribute("url")
                w.url = r.Value

                r.MoveToAttribute("url2")
                w.url2 = r.Value

                ' Only entries with a non-empty url2 are listed, so a satellite that has url but
                ' no url2 never appears, whichever parser is selected.
                If w.url2 <> "" Then tabImport.Add(w)

            End While

            ' The checkboxes mirror FileImport.Selezionato through the getter and putter, so the
            ' select-all buttons and the import loop both see the same flag.
            FastObjectListView2.CheckBoxes = True

            FastObjectListView2.BooleanCheckStateGetter = AddressOf DelegateCheckGET
            FastObjectListView2.BooleanCheckStatePutter = AddressOf DelegateCheckPUT

            FastObjectListView2.UseCustomSelectionColors = True
            FastObjectListView2.HighlightBackgroundColor = Color.LightSteelBlue

            FastObjectListView2.SetObjects(tabImport)
        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Check-state getter: the box shows Selezionato of the row object.
    ''' </summary>
    Function DelegateCheckGET(ByVal rowObject As Object) As Object
        Dim food As FileImport = CType(rowObject, FileImport)
        Return food.Selezionato
    End Function

    ''' <summary>
    ''' Check-state putter: the requested state in ret is not consulted. Each call flips Selezionato
    ''' and returns the new value, which the view then displays.
    ''' </summary>
    Function DelegateCheckPUT(ByVal rowObject As Object, ByVal ret As Boolean) As Object
        Dim food As FileImport = CType(rowObject, FileImport)
        food.Selezionato = Not food.Selezionato
        ret = food.Selezionato
        Return food.Selezionato
    End Function

    ''' <summary>
    ''' Runs the download for every checked satellite. It first needs ConnessioneInternet to return
    ''' True. It clears tbB and tbC and resets ind, so each import replaces the previous results
    ''' instead of adding to them.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles btImportaDati.Click

        Dim ftp1 As New ftp
        If ftp1.ConnessioneInternet() = False Then
            frmMessaggio.Testo = msg040
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Exit Sub
        End If

        Dim z, tot, totaleTV, totDATI As Integer
        Dim totRADIO As Integer = 0
        Dim totTV As Integer = 0
        totDATI = 0
        tot = 0
        totaleTV = 0
        z = 0

        ind = 0
        tbB.Clear()
        tbC.Clear()

        ' Items(v).Checked is answered by DelegateCheckGET, so this tests Selezionato of
        ' tabImport(v).
        For v = 0 To FastObjectListView2.Items.Count - 1

            If FastObjectListView2.Items(v).Checked Then
                If rbKingOfSat.Checked Then
                    ' Each parser sets its ByRef counters to zero at the start. After the call
                    ' they hold this satellite's counts only, and the totals are summed here.
                    EstrazioneDatiKing(tabImport(v).url, totTV, totRADIO, totDATI, tabImport(v).position, tabImport(v).NomeSat)
                Else
                    EstrazioneSatBeams(tabImport(v).url2, totTV, totRADIO, totDATI, tabImport(v).position, tabImport(v).NomeSat)
                End If
                z = z + totDATI
                tot = tot + totRADIO
                totaleTV = totaleTV + totTV

                ' The per-satellite counts are stored on the row object so that the Refresh below
                ' can show them in the list.
                tabImport(v).totDATI = totDATI
                tabImport(v).totTV = totTV
                tabImport(v).totRADIO = totRADIO

                FastObjectListView2.Refresh()

                lbltotCanaliDATI.Text = z.ToString
                lbltotCanaliRADIO.Text = tot.ToString
                lbltotCanaliTV.Text = totaleTV.ToString

                ' The bar and label are cleared after each satellite because each parser drives
                ' pbar again from zero. DoEvents keeps the window repainting during the long loop.
                pbar.Value = 0
                lblinfo.Text = ""
                Application.DoEvents()
            End If
        Next v

        frmMessaggio.Testo = msg039
        frmMessaggio.Tipo = "Display"
        frmMessaggio.Icona = 2
        frmMessaggio.ShowDialog()
    End Sub

    ''' <summary>
    ''' Parses the first page layout. The upper-cased page is split on CLASS="FRQ", so each chunk
    ''' after the first describes one transponder. The chunk's "&lt;TD " cells give frequency (3),
    ''' polarization (4), system (7), modulation (8), "rate FEC" (9), NID (11) and TID (12). The
    ''' rows of its CLASS="FL" block give the services. It appends to tbC and tbB and counts TV,
    ''' radio and data services.
    ''' </summary>
    Sub EstrazioneDatiKing(url As String, ByRef totTV As Integer, ByRef totRADIO As Integer, ByRef totDATI As Integer, longitude As Integer, nomeSat As String)

        Dim request As WebRequest = WebRequest.Create(url)
        totDATI = 0
        totTV = 0
        totRADIO = 0

        Dim pos As Double = 0

        lblinfo.Text = nomeSat
        Application.DoEvents()

        Dim str As String = GetHtmlPageSource(url)
        ' GetHtmlPageSource returns the text "False" on any failure. The method then returns with
        ' the counters at zero and tbB and tbC unchanged.
        If str = "False" Then Exit Sub
        ' Entities are decoded before splitting and tag stripping, so an encoded &lt;...&gt; in
        ' cell text is later removed as if it were a tag.
        str = SpecialEntityCode(str)

        ' Upper-casing makes the marker and "<TD " matches ignore case. Each cell is lower-cased
        ' again before its tags are stripped, so extracted names reach chkMaiuscolo in lower case.
        Dim tbFreq() As String = Split(str.ToUpper, "CLASS=""FRQ""")

        ' Chunk 0 is the page text before the first marker, so parsing starts at 1.
        For i = 1 To tbFreq.Length - 1
            Dim tb1() As String = Split(tbFreq(i).ToUpper, "<TD ")             'estraggo i tag td
            ' Chunks with 16 cells or fewer are not treated as transponders; only the progress bar
            ' advances for them.
            If tb1.Length > 16 Then
                Dim vnomeCanale As String = NormalizzaSTR(EstraiTestoDaHTML("<td" & tb1(1).ToLower))
                Dim vnomeSat As String = nomeSat
                Dim vfrequency As String = NormalizzaSTR(EstraiTestoDaHTML("<td" & tb1(3).ToLower))
                Dim vPolarization As String = NormalizzaSTR(EstraiTestoDaHTML("<td" & tb1(4).ToLower))
                Dim vProgramID As String = NormalizzaSTR(EstraiTestoDaHTML("<td" & tb1(5).ToLower))
                Dim vSystem As String = NormalizzaSTR(EstraiTestoDaHTML("<td" & tb1(7).ToLower))
                Dim vModulation As String = NormalizzaSTR(EstraiTestoDaHTML("<td" & tb1(8).ToLower))

                ' Cell 9 holds the symbol rate and the FEC separated by a space: "27500 3/4" gives
                ' tb2(0) = "27500" and FEC "3/4". A single token sets FEC to "0", which also skips
                ' the services of this chunk below.
                Dim tb2() As String = Split(NormalizzaSTR(EstraiTestoDaHTML("<td" & tb1(9).ToLower)), " ")
                Dim v_ValoreLng As Object
                If tb2.Length = 1 Then
                    v_ValoreLng = "0"
                Else
                    v_ValoreLng = tb2(1)
                End If
                Dim vFEC As Object = v_ValoreLng

                Dim tb3() As String = Split(NormalizzaSTR(EstraiTestoDaHTML("<td" & tb1(10).ToLower)), ",")
                Dim w_NID As String
                ' The labels are removed in lower case because the cell text was lower-cased
                ' before extraction.
                w_NID = Replace(NormalizzaSTR(EstraiTestoDaHTML("<td" & tb1(11).ToLower)), "nid:", "")
                Dim w_TID As String
                w_TID = Replace(NormalizzaSTR(EstraiTestoDaHTML("<td" & tb1(12).ToLower)), "tid:", "")

                ' A transponder record is added only when neither Replace result is Nothing. The
                ' service rows below are parsed either way.
                If IsNothing(w_NID) = True Or IsNothing(w_TID) = True Then
                Else

                    Dim ws As New Satelliti

                    ws.id = tbC.Count
                    ws.SatName = nomeSat.ToUpper
                    ws.flags = 1
                    ws.position = longitude
                    ' The dot is replaced by a comma before CInt, which rounds to a whole number;
                    ' the result is then scaled by 1000. For example "11766" gives 11766000.
                    ws.frequency = CInt(Replace(vfrequency, ".", ",")) * 1000
                    ws.symbol_rate = CInt(Replace(tb2(0), ".", ",")) * 1000

                    ' The E2 tables are searched late-bound on value. The key of the first match
                    ' is used, and 0 when nothing matches.
                    Dim result As IEnumerable(Of Object) = v_Polarization_E2.Cast(Of Object)().Where(Function(tb) tb.value = vPolarization.ToUpper)

                    If result.Count = 0 Then
                        ws.polarization = 0
                    Else
                        ws.polarization = result(0).key
                    End If

                    Dim result1 As IEnumerable(Of Object) = v_FEC_E2.Cast(Of Object)().Where(Function(tb) tb.value = vFEC)

                    If result1.Count = 0 Then
                        ws.fec_inner = 0
                    Else
                        ws.fec_inner = result1(0).key
                    End If

                    ws.inversion = 2

                    Dim result3 As IEnumerable(Of Object) = v_Modulation_E2.Cast(Of Object)().Where(Function(tb) tb.value = vModulation.ToUpper)

                    If result3.Count = 0 Then
                        ws.modulation = 0
                    Else
                        ws.modulation = result3(0).key
                    End If

                    Dim result4 As IEnumerable(Of Object) = v_System_E2.Cast(Of Object)().Where(Function(tb) tb.value = vSystem.ToUpper)

                    If result4.Count = 0 Then
                        ws.system = 0
                    Else
                        ws.system = result4(0).key
                    End If

                    ' A system key of 0 gives -1 for pilot and rolloff; any other key gives 2 and
                    ' 3.
                    ws.pilot = IIf(ws.system = 0, -1, 2)
                    ws.rolloff = IIf(ws.system = 0, -1, 3)

                    tbC.Add(ws)

                End If

                Dim nomeCanale As String = Nothing
                Dim nazioni As String = Nothing
                Dim generi As String = Nothing
                Dim provider As String = Nothing
                Dim vNID As String = Nothing
                Dim vSID As Integer = Nothing
                Dim vVPID As String() = Nothing
                Dim vAPID As String() = Nothing
                Dim vsubPDP As Integer = Nothing
                Dim vPCRPID As Integer = Nothing
                Dim vType As String = Nothing
                ' Services are read only when cell 9 carried a FEC token.
                If v_ValoreLng <> "0" Then
                    ' Services sit in the first CLASS="FL" block after the marker, one per "<TR ". A
                    ' transponder without that block has none.
                    Dim tbd() As String = Split(tbFreq(i).ToUpper, "CLASS=""FL""")
                    Dim tbdRow() As String = Split(If(tbd.Length > 1, tbd(1), "").ToUpper, "<TR ")

                    ' The cell count of a row decides its kind: 12 cells is a data service (type
                    ' 100, PIDs zero), 13 is radio (type 2), and 15 is TV with countries and
                    ' genres. Rows with any other count are skipped.
                    For v = 1 To tbdRow.Length - 1
                        Dim tbd1() As String = Split(tbdRow(v).ToUpper, "<TD ")
                        If tbd1.Length = 12 Then
                            nomeCanale = NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(3).ToLower))
                            nazioni = ""
                            generi = ""
                            provider = NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(4).ToLower))
                            vNID = NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(5).ToLower))
                            ' A "0" is put in front so an empty cell converts to 0 instead of
                            ' failing: "" gives "0" and 0, "1234" gives "01234" and 1234.
                            vSID = CInt(String.Concat("0", NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(6).ToLower))))

                            vVPID = Split("0 0 0", " ")
                            vAPID = Split("0 0 0", " ")
                            vsubPDP = CInt(String.Concat("0", NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(8).ToLower))))
                            vPCRPID = CInt(String.Concat("0", NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(9).ToLower))))
                            vType = 100
                            totDATI += 1

                        End If

                        If tbd1.Length = 13 Then
                            nomeCanale = NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(3).ToLower))
                            nazioni = ""
                            generi = ""
                            provider = NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(4).ToLower))
                            vNID = NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(5).ToLower))
                            vSID = CInt(String.Concat("0", NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(6).ToLower))))

                            ' "!" in the video cell and "<br>" in the audio cell become spaces, so
                            ' the first token of each split is the first PID.
                            vVPID = Split(NormalizzaSTR(EstraiTestoDaHTML("<td" & Replace(tbd1(7).ToLower, "!", " "))), " ")
                            vAPID = Split(NormalizzaSTR(EstraiTestoDaHTML("<td" & Replace(tbd1(8).ToLower, "<br>", " "))), " ")
                            vsubPDP = CInt(String.Concat("0", NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(9).ToLower))))
                            vPCRPID = CInt(String.Concat("0", NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(10).ToLower))))
                            vType = 2
                            totRADIO += 1

                        End If

                        If tbd1.Length = 15 Then
                            nomeCanale = NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(3).ToLower))
                            nazioni = NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(4).ToLower))
                            generi = NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(5).ToLower))
                            provider = NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(6).ToLower))
                            vNID = NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(7).ToLower))
                            vSID = CInt(String.Concat("0", NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(8).ToLower))))

                            vVPID = Split(NormalizzaSTR(EstraiTestoDaHTML("<td" & Replace(tbd1(9).ToLower, "!", " "))), " ")
                            vAPID = Split(NormalizzaSTR(EstraiTestoDaHTML("<td" & Replace(tbd1(10).ToLower, "<br>", " "))), " ")
                            vsubPDP = CInt(String.Concat("0", NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(11).ToLower))))
                            vPCRPID = CInt(String.Concat("0", NormalizzaSTR(EstraiTestoDaHTML("<td" & tbd1(12).ToLower))))

                            ' InStr > 1 requires " HD" after the first character: "rai 1 hd"
                            ' upper-cased finds it at position 6, so the type is 25 (HD),
                            ' otherwise 1.
                            If InStr(nomeCanale.ToUpper, " HD") > 1 Then
                                vType = 25
                            Else
                                vType = 1
                            End If
                            totTV += 1
                        End If

                        ' Only the three recognised cell counts produce a service record. Here the
                        ' service record is built from whichever branch ran above.
                        If tbd1.Length = 12 Or tbd1.Length = 13 Or tbd1.Length = 15 Then
                            Dim wt As New Trasponder_Service

                            ' A non-numeric first audio token is replaced with 0 before
                            ' conversion.
                            If IsNumeric(vAPID(0)) = False Then
                                vAPID(0) = 0
                            End If

                            wt.id = ind
                            wt.AC3Delay = -1
                            wt.AC3PID = -1
                            ' The first audio token is the PID and the second, when present, is
                            ' stored as the audio language: "201 ita" gives 201 and "ita".
                            wt.APID = CInt(String.Concat("0", vAPID(0)))
                            If vAPID.Count > 1 Then
                                wt.sp_Audio_Lang = vAPID(1)
                            End If

                            wt.satPos = longitude
                            wt.AudioChannel = -1
                            wt.bNoPMT = False
                            wt.bNoSDT = False
                            wt.bskip = False

                            ' Service lookups use different defaults from the transponder record:
                            ' FEC and modulation fall back to 0, polarization and system to -1.
                            Dim result3 As IEnumerable(Of Object) = v_FEC_E2.Cast(Of Object)().Where(Function(tb) tb.value = vFEC)

                            If result3.Count = 0 Then
                                wt.FEC = 0
                            Else
                                wt.FEC = result3(0).key
                            End If

                            wt.Flag = 0
                            wt.frequency = CInt(Replace(vfrequency, ".", ",")) * 1000
                            wt.Inversion = 2
                            wt.lock = False

                            Dim result2 As IEnumerable(Of Object) = v_Modulation_E2.Cast(Of Object)().Where(Function(tb) tb.value = vModulation.ToUpper)

                            If result2.Count = 0 Then
                                wt.Modulation = 0
                            Else
                                wt.Modulation = result2(0).key
                            End If

                            ' The namespace is computed from position, scaled frequency and the
                            ' transponder's NID and TID. The same call is repeated for key below.
                            wt.NameSpaces = CalculateNamespace(longitude, wt.frequency, w_NID, w_TID)
                            wt.NID = w_NID
                            wt.NomeCanale = IIf(chkMaiuscolo.Checked, nomeCanale.ToUpper, nomeCanale)
                            wt.Provider = provider.ToUpper
                            wt.az_Genere = generi.ToUpper
                            wt.az_Nazione = nazioni.ToUpper
                            wt.NomeSatellite = nomeSat.ToUpper
                            wt.PCMDelay = -1
                            wt.PCRPID = vPCRPID
                            wt.pilot = -1

                            Dim result4 As IEnumerable(Of Object) = v_Polarization_E2.Cast(Of Object)().Where(Function(tb) tb.value = vPolarization.ToUpper)

                            If result4.Count = 0 Then
                                wt.Polarization = -1
                            Else
                                wt.Polarization = result4(0).key
                            End If
                            wt.RollOff = -1
                            wt.ServiceIndex = ind
                            wt.SFlags = 0
                            wt.SID = vSID
                            wt.SubtitlePD = vsubPDP
                            wt.SymRate = CInt(Replace(tb2(0), ".", ",")) * 1000

                            Dim result5 As IEnumerable(Of Object) = v_System_E2.Cast(Of Object)().Where(Function(tb) tb.value = vSystem.ToUpper)

                            If result5.Count = 0 Then
                                wt.System = -1
                            Else
                                wt.System = result5(0).key
                            End If
                            wt.TID = w_TID
                            wt.TPID = -1
                            wt.VPID = CInt(String.Concat("0", vVPID(0)))
                            wt.type = vType
                            wt.VType = -1
                            wt.az_Flag = 0
                            wt.az_Type = 0
                            ' The key joins the namespace, TID and NID with colons. TID and NID go
                            ' through the {0:x4} format and are upper-cased.
                            wt.key = CalculateNamespace(wt.satPos, wt.frequency, wt.NID, wt.TID) & ":" & String.Format("{0:x4}", wt.TID).ToUpper & ":" & String.Format("{0:x4}", wt.NID).ToUpper

                            tbB.Add(wt)
                            ind += 1
                        End If

                    Next v
                End If

            End If
            Application.DoEvents()
            ' Each chunk adds 100 / number of chunks. With 5 chunks, 4 transponder chunks each add
            ' 20 and reach 80, so the bar never passes 100.
            pos = pos + (100 / tbFreq.Length)    ' increment progressbar
            pbar.Value = pos
        Next i

    End Sub

    ''' <summary>
    ''' Removes square brackets and CR-LF pairs, then trims. Trim turns Nothing into an empty
    ''' string, so an empty cell comes back as "".
    ''' </summary>
    Function NormalizzaSTR(ByVal testo As String) As String
        testo = Replace(testo, "[", "")
        testo = Replace(testo, "]", "")
        testo = Replace(testo, Chr(13) & Chr(10), "")

        If Not testo Is Nothing Then
            testo = Regex.Replace(testo, "s/\s\+\S*(.\+)\S*\s\+/ /g", [String].Empty)
        End If

        testo = Trim(testo)
        Return testo
    End Function

    ''' <summary>
    ''' Removes everything from "&lt;" to the next "&gt;". Callers put "&lt;td" or "&lt;" back in
    ''' front because the split removed it: ` class="x"&gt;27500&lt;/td&gt;` becomes `&lt;td
    ''' class="x"&gt;27500&lt;/td&gt;` and then "27500".
    ''' </summary>
    Function EstraiTestoDaHTML(ByVal HTML As String) As String
        Return Regex.Replace(HTML, "<[^>]*>", "")
    End Function

    ''' <summary>
    ''' Fetches the page with the default network credentials and reads the whole body with a
    ''' StreamReader. Any exception returns the text "False", which both parsers test for.
    ''' </summary>
    Function GetHtmlPageSource(url As String, Optional username As String = Nothing, Optional password As String = Nothing) As String
        Dim sResponse As String

        Try

            Dim request As WebRequest = WebRequest.Create(url)

            request.Credentials = CredentialCache.DefaultNetworkCredentials
            Dim response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
            Dim receiveStream As Stream = response.GetResponseStream
            Dim readStream As New StreamReader(receiveStream)
            sResponse = readStream.ReadToEnd
            readStream.Close()
            response.Close()

            Return sResponse
        Catch

            Return "False"
        End Try

    End Function

    ''' <summary>
    ''' Opens Form3 with Tag "display".
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)

        Form3.Tag = "display"
        Form3.Show()

    End Sub

    ''' <summary>
    ''' With no services but some mapped favourites, only tabella3 is replaced and the form closes.
    ''' On that path tbB is empty, so the check below exits. Otherwise all three lists are copied
    ''' into new lists, so later clearing of tbA, tbB or tbC does not change them. DogSettings is
    ''' then set for an import with marker insertion.
    ''' </summary>
    Private Sub btSalva_Click(sender As System.Object, e As System.EventArgs) Handles btSalva.Click
        If tbB.Count = 0 And tbA.Count > 0 Then
            tabella3 = New List(Of Preferiti)(tbA)
            Me.Tag = "ON"
            Me.Close() ' under Mono only closing re-enables the windows ShowDialog disabled
            Me.Dispose()
        End If

        If tbB.Count = 0 Then Exit Sub

        tabella2 = New List(Of Trasponder_Service)(tbB)
        tabella3 = New List(Of Preferiti)(tbA)
        tabella1 = New List(Of Satelliti)(tbC)

        DogSettings.lblInfoSettings.Text = "Import"
        s_Setting_Corrente = 99
        DogSettings.InserisciMarkerPreferiti.Visible = True

        Me.Tag = "ON"
        Me.Close() ' under Mono only closing re-enables the windows ShowDialog disabled
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Tag "OFF" tells the caller that nothing is to be loaded.
    ''' </summary>
    Private Sub btChiudi_Click(sender As System.Object, e As System.EventArgs) Handles btChiudi.Click
        Me.Tag = "OFF"
        Me.Close() ' under Mono only closing re-enables the windows ShowDialog disabled
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Sets each flag directly; Refresh redraws the boxes through DelegateCheckGET.
    ''' </summary>
    Private Sub btSelezionaTutto_Click(sender As System.Object, e As System.EventArgs) Handles btSelezionaTutto.Click
        For Each Oggett1 In FastObjectListView2.Objects
            Oggett1.Selezionato = True
        Next
        FastObjectListView2.Refresh()
    End Sub

    Private Sub btDeselezionaTutto_Click(sender As System.Object, e As System.EventArgs) Handles btDeselezionaTutto.Click
        For Each Oggett1 In FastObjectListView2.Objects
            Oggett1.Selezionato = False
        Next
        FastObjectListView2.Refresh()
    End Sub

    ''' <summary>
    ''' Writes every service in tbB as tab-separated text, one header line then one row per service,
    ''' and overwrites the chosen file. The header names bNoPMT twice, matching the two bNoPMT
    ''' values in each row, so column positions line up. The bar advances by 100 / count per row.
    ''' </summary>
    Private Sub btExportExcel_Click(sender As System.Object, e As System.EventArgs) Handles btExportExcel.Click

        SaveFileDialog1.Filter = "Comma-Separated Value (*.csv) |*.csv;"

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim contatorePref As Integer = 0

        Dim SaveFileDialog As String = SaveFileDialog1.FileName

        Dim writer As System.IO.StreamWriter = _
                My.Computer.FileSystem.OpenTextFileWriter(SaveFileDialog, False)

        Dim totale As Double = 0.0
        Dim strRiga As String

        strRiga = "AC3Delay" & vbTab & "AC3PID" & vbTab & "APID" & vbTab
        strRiga += "AudioChannel" & vbTab & "bNoPMT" & vbTab & "bNoPMT" & vbTab
        strRiga += "bNoSDT" & vbTab & "bskip" & vbTab & "FEC" & vbTab & "Flag" & vbTab
        strRiga += "frequency" & vbTab & "Inversion" & vbTab & "lock" & vbTab & "Modulation" & vbTab
        strRiga += "NameSpaces" & vbTab & "NID" & vbTab & "NomeCanale" & vbTab & "NomeSatellite" & vbTab
        strRiga += "PCMDelay" & vbTab & "PCRPID" & vbTab & "pilot" & vbTab & "Polarization" & vbTab & "Provider" & vbTab
        strRiga += "RollOff" & vbTab & "satPos" & vbTab & "ServiceIndex" & vbTab & "SFlags" & vbTab & "SID" & vbTab
        strRiga += "SubtitlePD" & vbTab & "SymRate" & vbTab & "System" & vbTab & "TID" & vbTab & "TPID" & vbTab & "type" & vbTab
        strRiga += "VPID" & vbTab & "VType"

        writer.WriteLine(strRiga)

        For Each s In tbB

            strRiga = s.AC3Delay.ToString & vbTab & s.AC3PID.ToString & vbTab & s.APID.ToString & vbTab
            strRiga += s.AudioChannel.ToString & vbTab & s.bNoPMT.ToString & vbTab & s.bNoPMT.ToString & vbTab
            strRiga += s.bNoSDT.ToString & vbTab & s.bskip.ToString & vbTab & s.FEC.ToString & vbTab & s.Flag.ToString & vbTab
            strRiga += s.frequency.ToString & vbTab & s.Inversion.ToString & vbTab & s.lock.ToString & vbTab & s.Modulation.ToString & vbTab
            strRiga += s.NameSpaces.ToString & vbTab & s.NID.ToString & vbTab & s.NomeCanale.ToString & vbTab & s.NomeSatellite.ToString & vbTab
            strRiga += s.PCMDelay.ToString & vbTab & s.PCRPID.ToString & vbTab & s.pilot.ToString & vbTab & s.Polarization.ToString & vbTab & s.Provider.ToString & vbTab
            strRiga += s.RollOff.ToString & vbTab & s.satPos.ToString & vbTab & s.ServiceIndex.ToString & vbTab & s.SFlags.ToString & vbTab & s.SID.ToString & vbTab
            strRiga += s.SubtitlePD.ToString & vbTab & s.SymRate.ToString & vbTab & s.System.ToString & vbTab & s.TID.ToString & vbTab & s.TPID.ToString & vbTab & s.type.ToString & vbTab
            strRiga += s.VPID.ToString & vbTab & s.VType.ToString

            writer.WriteLine(strRiga)
            totale += 100 / tbB.Count
            pbar.Value = totale
            Application.DoEvents()

        Next
        writer.Close()

        pbar.Value = 0

        My.Computer.FileSystem.ReadAllText(SaveFileDialog)

    End Sub

    ''' <summary>
    ''' Parses the second page layout: one table with id channel_grid, split into "&lt;tr " rows. A
    ''' row marked "index group_tr" sets the current transponder values and adds to tbC. The
    ''' following "index class_tr" rows reuse those values for their services, so each service takes
    ''' the transponder of the nearest group row above it. Data services are not counted here, so
    ''' totDATI stays 0.
    ''' </summary>
    Private Sub EstrazioneSatBeams(url As String, ByRef totTV As Integer, ByRef totRADIO As Integer, ByRef totDATI As Integer, longitude As Integer, nomeSat As String)

        Dim vnomeSat, vfrequency, vPolarization, vSRate, vFec, vnomeSatellite, vModulation, vSystem As String
        Dim vNomeRete, vNID, vTID, vPosizione, vnomeCanale, vType, vPacchetto, vProvider As String
        Dim vQualita, vCodifica, vVPID, vAPID, vSID, tabStr, tbrGruppo, tbrCanale As String

        Dim request As WebRequest = WebRequest.Create(url)
        totDATI = 0
        totTV = 0
        totRADIO = 0

        Dim pos As Double = 0

        lblinfo.Text = nomeSat
        Application.DoEvents()

        Dim str As String = GetHtmlPageSource(url)
        If str = "False" Then Exit Sub
        str = SpecialEntityCode(str)

        vnomeSat = ""
        vfrequency = ""
        vPolarization = ""
        vSRate = ""
        vFec = ""
        vnomeSatellite = ""
        vModulation = ""
        vSystem = ""
        vNomeRete = ""
        vNID = ""
        vTID = ""
        vPosizione = ""
        vnomeCanale = ""
        vType = ""
        vPacchetto = ""
        vProvider = ""
        vQualita = ""
        vCodifica = ""
        vVPID = ""
        vAPID = ""
        vSID = ""
        tabStr = ""
        tbrGruppo = ""
        tbrCanale = ""

        ' InStr is 1-based. The end index adds 8, the length of "</table>", so the Mid$ slice
        ' includes the closing tag.
        Dim index As Integer = InStr(1, str.ToLower, "<table cellpadding=""0"" cellspacing=""0"" id=""channel_grid"">")

        Dim indexEnd As Integer = InStr(index, str.ToLower, "</table>") + 8
        tabStr = Mid$(str, index, indexEnd - index)

        Dim tabStr1() As String = Split(tabStr, "<tr ")
        ' The bar maximum is the row count, and each row sets the bar to its own index.
        pbar.Maximum = tabStr1.Length - 1

        For v = 1 To tabStr1.Length - 1
            If InStr(1, tabStr1(v), "index group_tr") > 0 Then
                tbrGruppo = "<tr " & tabStr1(v)
                ' The group row is split on "<div". Pieces 3 to 7 are satellite, frequency,
                ' polarization, symbol rate and FEC. 11 pieces carry no modulation, system or
                ' network; 12 add the system; 13 add modulation, system and a network cell "Name
                ' (NID/TID)".
                Dim tbrStr() As String = Split(tbrGruppo, "<div")

                vnomeSat = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(3)))
                vfrequency = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(4)))
                vPolarization = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(5)))
                vSRate = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(6)))
                vFec = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(7)))
                vnomeSatellite = nomeSat

                Dim tbr As Object = Nothing

                If tbrStr.Length = 11 Then
                    vModulation = ""
                    vSystem = ""
                    tbr = Split("", " ")
                End If
                If tbrStr.Length = 12 Then
                    vModulation = ""
                    vSystem = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(10)))
                    tbr = Split("", " ")
                End If
                If tbrStr.Length = 13 Then
                    vModulation = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(10)))
                    vSystem = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(11)))
                    tbr = Split(EstraiTestoDaHTML("<" & tbrStr(12)), "(")
                End If

                ' Split("", " ") gives one empty element, so layouts without a network cell end
                ' here with NID and TID set to -1.
                If tbr.Length = 1 Then
                    vNomeRete = ""
                    vNID = -1
                    vTID = -1
                Else
                    vNomeRete = NormalizzaSTR(tbr(0))

                    ' Text up to ")" is kept: the cell "Net (318/8400)" gives tbr(0) "Net " and
                    ' tbr(1) "318/8400", so NID is 318 and TID 8400.
                    tbr(1) = Mid(tbr(1), 1, InStr(1, tbr(1), ")") - 1)
                    Dim tbId() As String = Split(tbr(1), "/")
                    If tbId.Length = 0 Then
                        vNID = -1
                        vTID = -1
                    Else
                        vNID = NormalizzaSTR(tbId(0))
                        vTID = NormalizzaSTR(tbId(1))
                    End If
                End If

                Dim ws As New Satelliti

                ws.id = tbC.Count
                ws.SatName = nomeSat
                ws.flags = 1
                ws.position = longitude
                ws.frequency = CInt(Replace(vfrequency, ".", ",")) * 1000

                ' Symbolrate
                If IsNumeric(vSRate) Then
                    ws.symbol_rate = CInt(Replace(vSRate, ".", ",")) * 1000
                Else
                    ws.symbol_rate = 0
                    vSRate = 0
                End If

                Dim result As IEnumerable(Of Object) = v_Polarization_E2.Cast(Of Object)().Where(Function(tb) tb.value = vPolarization.ToUpper)

                If result.Count = 0 Then
                    ws.polarization = 0
                Else
                    ws.polarization = result(0).key
                End If

                Dim result1 As IEnumerable(Of Object) = v_FEC_E2.Cast(Of Object)().Where(Function(tb) tb.value = vFec)

                If result1.Count = 0 Then
                    ws.fec_inner = 0
                Else
                    ws.fec_inner = result1(0).key
                End If
                ws.inversion = 2

                Dim result3 As IEnumerable(Of Object) = v_Modulation_E2.Cast(Of Object)().Where(Function(tb) tb.value = vModulation.ToUpper)

                If result3.Count = 0 Then
                    ws.modulation = 0
                Else
                    ws.modulation = result3(0).key
                End If

                Dim result4 As IEnumerable(Of Object) = v_System_E2.Cast(Of Object)().Where(Function(tb) tb.value = vSystem.ToUpper)

                If result4.Count = 0 Then
                    ws.system = 0
                Else
                    ws.system = result4(0).key
                End If

                ws.pilot = IIf(ws.system = 0, -1, 2)
                ws.rolloff = IIf(ws.system = 0, -1, 3)

                tbC.Add(ws)

                '--- fine impostazione Transponder

            End If
            ' A service row is split on "<td". Pieces 2 to 11 are position, name, type, package,
            ' provider, quality, encryption, video PID, audio and SID.
            If InStr(1, tabStr1(v), "index class_tr") > 0 Then
                tbrCanale = "<tr " & tabStr1(v)
                Dim tbrStr() As String = Split(tbrCanale, "<td")

                vPosizione = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(2)))
                vnomeCanale = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(3)))
                vType = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(4)))
                vPacchetto = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(5)))
                vProvider = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(6)))
                vQualita = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(7)))
                vCodifica = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(8)))
                vVPID = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(9)))
                vAPID = 0
                Dim w_tbr() As String = Split(NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(10))), " ")

                ' With one token or an empty first token the audio PID is -1. Otherwise a numeric
                ' second token overrides a numeric first: "201 202" gives 202, and "201 eng" gives
                ' 201.
                If w_tbr.Length = 1 Or w_tbr(0) = "" Then
                    vAPID = -1
                Else
                    If IsNumeric(w_tbr(0)) Then vAPID = NormalizzaSTR(w_tbr(0))
                    If IsNumeric(w_tbr(1)) Then vAPID = NormalizzaSTR(w_tbr(1))
                End If

                vSID = NormalizzaSTR(EstraiTestoDaHTML("<" & tbrStr(11)))

                Dim wt As New Trasponder_Service
                wt.id = ind
                wt.AC3Delay = -1
                wt.AC3PID = -1
                wt.APID = vAPID
                wt.satPos = longitude
                wt.AudioChannel = -1
                wt.bNoPMT = False
                wt.bNoSDT = False
                wt.bskip = False

                Dim result3 As IEnumerable(Of Object) = v_FEC_E2.Cast(Of Object)().Where(Function(tb) tb.value = vFec)

                If result3.Count = 0 Then
                    wt.FEC = -1
                Else
                    wt.FEC = result3(0).key
                End If

                wt.Flag = 0
                wt.frequency = CInt(Replace(vfrequency, ".", ",")) * 1000
                wt.Inversion = 2
                wt.lock = False

                Dim result2 As IEnumerable(Of Object) = v_Modulation_E2.Cast(Of Object)().Where(Function(tb) tb.value = vModulation.ToUpper)

                If result2.Count = 0 Then
                    wt.Modulation = -1
                Else
                    wt.Modulation = result2(0).key
                End If

                wt.NameSpaces = CalculateNamespace(longitude, wt.frequency, vNID, vTID)
                wt.NID = vNID
                wt.NomeCanale = IIf(chkMaiuscolo.Checked, vnomeCanale.ToUpper, vnomeCanale)
                wt.Provider = vProvider
                wt.NomeSatellite = nomeSat.ToUpper

                wt.PCMDelay = -1
                wt.PCRPID = -1
                wt.pilot = -1

                Dim result4 As IEnumerable(Of Object) = v_Polarization_E2.Cast(Of Object)().Where(Function(tb) tb.value = vPolarization.ToUpper)

                If result4.Count = 0 Then
                    wt.Polarization = -1
                Else
                    wt.Polarization = result4(0).key
                End If
                wt.RollOff = -1
                wt.ServiceIndex = ind
                wt.SFlags = 0
                ' An empty SID cell gives -1.
                wt.SID = IIf(vSID = "", -1, vSID)
                wt.SubtitlePD = -1
                wt.SymRate = CInt(Replace(vSRate, ".", ",")) * 1000

                Dim result5 As IEnumerable(Of Object) = v_System_E2.Cast(Of Object)().Where(Function(tb) tb.value = vSystem.ToUpper)

                If result5.Count = 0 Then
                    wt.System = -1
                Else
                    wt.System = result5(0).key
                End If
                wt.TID = vTID
                wt.TPID = -1
                wt.VPID = vVPID

                ' Type "R" gives 2 (radio). Otherwise quality "HD" gives 25 and anything else 1;
                ' only types 1 and 25 count as TV.
                Dim tipo = IIf(vType = "R", 2, IIf(vQualita = "HD", 25, 1))

                wt.type = tipo
                wt.VType = -1
                wt.az_Flag = 0
                wt.az_Type = 0
                tbB.Add(wt)
                ind += 1
                If tipo = 1 Or tipo = 25 Then totTV += 1
                If tipo = 2 Then totRADIO += 1

            End If
            Application.DoEvents()
            pbar.Value = v
        Next

    End Sub

    ''' <summary>
    ''' Removes line feeds, then replaces a fixed list of named entities with characters, in the
    ''' order written. Numeric forms such as &amp;#233; are not in the list and stay in the text.
    ''' </summary>
    Public Function SpecialEntityCode(ByVal testo As String) As String
        testo = Replace(testo, Chr(10), "")

        testo = Replace(testo, "&quot;", ChrW(34)) ' " 
        ' &amp; is decoded before the entities below it, so "&amp;eacute;" ends as "é", not
        ' "&eacute;".
        testo = Replace(testo, "&amp;", ChrW(38)) '&
        testo = Replace(testo, "&lt;", ChrW(60)) '<
        testo = Replace(testo, "&gt;", ChrW(62)) '>
        testo = Replace(testo, "&nbsp;", ChrW(160)) ' 
        testo = Replace(testo, "&iexcl;", ChrW(161)) '¡
        testo = Replace(testo, "&cent;", ChrW(162)) '¢
        testo = Replace(testo, "&pound;", ChrW(163)) '£
        testo = Replace(testo, "&curren;", ChrW(164)) '¤
        testo = Replace(testo, "&yen;", ChrW(165)) '¥
        testo = Replace(testo, "&brvbar;", ChrW(166)) '¦
        testo = Replace(testo, "&sect;", ChrW(167)) '§
        testo = Replace(testo, "&uml;", ChrW(168)) '¨
        testo = Replace(testo, "&copy;", ChrW(169)) '©
        testo = Replace(testo, "&ordf;", ChrW(170)) 'ª
        testo = Replace(testo, "&laquo;", ChrW(171)) '«
        testo = Replace(testo, "&not", ChrW(172)) '¬
        testo = Replace(testo, "&shy;" & vbTab, ChrW(172)) '¬
        testo = Replace(testo, "&reg;", ChrW(174)) '®
        testo = Replace(testo, "&macr;", ChrW(175)) '¯
        testo = Replace(testo, "&deg;", ChrW(176)) '°
        testo = Replace(testo, "&plusmn;", ChrW(177)) '±
        testo = Replace(testo, "&sup2;", ChrW(178)) '²
        testo = Replace(testo, "&sup3;", ChrW(179)) '³
        testo = Replace(testo, "&acute;", ChrW(180)) '´
        testo = Replace(testo, "&micro;", ChrW(181)) 'µ
        testo = Replace(testo, "&para;", ChrW(182)) '¶
        testo = Replace(testo, "&middot;", ChrW(8226)) '•
        testo = Replace(testo, "&cedil;", ChrW(184)) '¸
        testo = Replace(testo, "&sup1;", ChrW(185)) '¹
        testo = Replace(testo, "&ordm;", ChrW(186)) 'º
        testo = Replace(testo, "&raquo;", ChrW(187)) '»
        testo = Replace(testo, "&frac14;", ChrW(188)) '¼
        testo = Replace(testo, "&frac12;", ChrW(189)) '½
        testo = Replace(testo, "&frac34;", ChrW(190)) '¾
        testo = Replace(testo, "&iquest;", ChrW(191)) '¿
        testo = Replace(testo, "&Agrave;", ChrW(192)) 'À
        testo = Replace(testo, "&Aacute;", ChrW(193)) 'Á
        testo = Replace(testo, "&Acirc;", ChrW(194)) 'Â
        testo = Replace(testo, "&Atilde;", ChrW(195)) 'Ã
        testo = Replace(testo, "&Auml;", ChrW(196)) 'Ä
        testo = Replace(testo, "&Aring;", ChrW(197)) 'Å
        testo = Replace(testo, "&AElig;", ChrW(198)) 'Æ
        testo = Replace(testo, "&Ccedil;", ChrW(199)) 'Ç
        testo = Replace(testo, "&Egrave;", ChrW(200)) 'È
        testo = Replace(testo, "&Eacute;", ChrW(201)) 'É
        testo = Replace(testo, "&Ecirc;", ChrW(202)) 'Ê
        testo = Replace(testo, "&Euml;", ChrW(203)) 'Ë
        testo = Replace(testo, "&Igrave;", ChrW(204)) 'Ì
        testo = Replace(testo, "&Iacute;", ChrW(205)) 'Í
        testo = Replace(testo, "&Icirc;", ChrW(206)) 'Î
        testo = Replace(testo, "&Iuml;", ChrW(207)) 'Ï
        testo = Replace(testo, "&ETH;", ChrW(208)) 'Ð
        testo = Replace(testo, "&Ntilde;", ChrW(209)) 'Ñ
        testo = Replace(testo, "&Ograve;", ChrW(210)) 'Ò
        testo = Replace(testo, "&Oacute;", ChrW(211)) 'Ó
        testo = Replace(testo, "&Ocirc;", ChrW(212)) 'Ô
        testo = Replace(testo, "&Otilde;", ChrW(213)) 'Õ
        testo = Replace(testo, "&Ouml;", ChrW(214)) 'Ö
        testo = Replace(testo, "&times;", ChrW(215)) '×
        testo = Replace(testo, "&Oslash;", ChrW(216)) 'Ø
        testo = Replace(testo, "&Ugrave;", ChrW(217)) 'Ù
        testo = Replace(testo, "&Uacute;", ChrW(218)) 'Ú
        testo = Replace(testo, "&Ucirc;", ChrW(219)) 'Û
        testo = Replace(testo, "&Uuml;", ChrW(220)) 'Ü
        testo = Replace(testo, "&Yacute;", ChrW(221)) 'Ý
        testo = Replace(testo, "&THORN;", ChrW(222)) 'Þ
        testo = Replace(testo, "&szlig;", ChrW(223)) 'ß
        testo = Replace(testo, "&agrave;", ChrW(224)) 'à
        testo = Replace(testo, "&aacute;", ChrW(225)) 'á
        testo = Replace(testo, "&acirc;", ChrW(226)) 'â
        testo = Replace(testo, "&atilde;", ChrW(227)) 'ã
        testo = Replace(testo, "&auml;", ChrW(228)) 'ä
        testo = Replace(testo, "&aring;", ChrW(229)) 'å
        testo = Replace(testo, "&aelig;", ChrW(230)) 'æ
        testo = Replace(testo, "&ccedil;", ChrW(231)) 'ç
        testo = Replace(testo, "&egrave;", ChrW(232)) 'è
        testo = Replace(testo, "&eacute;", ChrW(233)) 'é
        testo = Replace(testo, "&ecirc;", ChrW(234)) 'ê
        testo = Replace(testo, "&euml;", ChrW(235)) 'ë
        testo = Replace(testo, "&igrave;", ChrW(236)) 'ì
        testo = Replace(testo, "&iacute;", ChrW(237)) 'í
        testo = Replace(testo, "&icirc;", ChrW(238)) 'î
        testo = Replace(testo, "&iuml;", ChrW(239)) 'ï
        testo = Replace(testo, "&eth;", ChrW(240)) 'ð
        testo = Replace(testo, "&ntilde;", ChrW(241)) 'ñ
        testo = Replace(testo, "&ograve;", ChrW(242)) 'ò
        testo = Replace(testo, "&oacute;", ChrW(243)) 'ó
        testo = Replace(testo, "&ocirc;", ChrW(244)) 'ô
        testo = Replace(testo, "&otilde;", ChrW(245)) 'õ
        testo = Replace(testo, "&ouml;", ChrW(246)) 'ö
        testo = Replace(testo, "&divide;", ChrW(247)) '÷
        testo = Replace(testo, "&oslash;", ChrW(248)) 'ø
        testo = Replace(testo, "&ugrave;", ChrW(249)) 'ù
        testo = Replace(testo, "&uacute;", ChrW(250)) 'ú
        testo = Replace(testo, "&ucirc;", ChrW(251)) 'û
        testo = Replace(testo, "&uuml;", ChrW(252)) 'ü
        testo = Replace(testo, "&yacute;", ChrW(253)) 'ý
        testo = Replace(testo, "&thorn;", ChrW(254)) 'þ
        testo = Replace(testo, "&yuml;", ChrW(255)) 'ÿ
        Return testo
    End Function

    ''' <summary>
    ''' With no language set, the texts from the designer are kept. btImportaDati and
    ''' ToolStripButton1 get the same translation key.
    ''' </summary>
    Public Sub ImpostaLingua()
        If s_Lingua = "" Then Exit Sub

        Label5.Text = CercaTraduzione("TotCanRadio", s_Lingua)
        Label6.Text = CercaTraduzione("TotCanDati", s_Lingua)
        Label4.Text = CercaTraduzione("TotCanTV", s_Lingua)
        btImportaDati.Text = CercaTraduzione("ScaricaCanali", s_Lingua)

        ToolStripButton1.Text = CercaTraduzione("ScaricaCanali", s_Lingua)
        chkMaiuscolo.Text = CercaTraduzione("NomeCanaliMaiuscolo", s_Lingua)
        btSalva.Text = CercaTraduzione("Carica", s_Lingua)

        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        btSelezionaTutto.Text = CercaTraduzione("SelezionaTutto", s_Lingua)
        btDeselezionaTutto.Text = CercaTraduzione("DeselezionaTutto", s_Lingua)

        lblHeader.Text = CercaTraduzione("Importa", s_Lingua)
        TabPage1.Text = CercaTraduzione("CanaliWeb", s_Lingua)
        TabPage2.Text = CercaTraduzione("CanaliPreferiti", s_Lingua)

        Label1.Text = msg042 & Chr(10) & Chr(10) & msg043 & Chr(10) & Chr(10) & msg044

    End Sub

    ''' <summary>
    ''' Translation runs after InitializeComponent so the controls exist. With no control box, the
    ''' form closes only through its buttons, which set Tag.
    ''' </summary>
    Sub New()

        InitializeComponent()

        ControlBox = False
        ImpostaLingua()

    End Sub

    ''' <summary>
    ''' The loader dialog reports cancellation by Tag "OFF"; otherwise its result is read from
    ''' w_tabella3. The bouquet list shows favourites with TypeBouquet 0, projected to name, type
    ''' and id, with Distinct.
    ''' </summary>
    Private Sub btDaFile_Click(sender As System.Object, e As System.EventArgs) Handles btDaFile.Click

        Dim frmC As New frmCaricaFile
        frmC.Tag = "NORESET"
        frmC.ShowDialog()
        If frmC.Tag = "OFF" Then Exit Sub

        tbPref = New List(Of Preferiti)(w_tabella3)

        Dim bouquets = From tb1 In tbPref
                       Where tb1.TypeBouquet = 0
                       Select tb1.BouquetName, tb1.TypeBouquet, tb1.IDBouquet
                       Distinct
        olvBouquet.SetObjects(bouquets)

    End Sub

    ''' <summary>
    ''' Same flow as btDaFile_Click, loading through the decoder dialog instead.
    ''' </summary>
    Private Sub btDaDecoder_Click(sender As System.Object, e As System.EventArgs) Handles btDaDecoder.Click

        Dim frmC As New frmCaricaFTP
        frmC.Tag = "NORESET"
        frmC.ShowDialog()
        If frmC.Tag = "OFF" Then Exit Sub

        tbPref = New List(Of Preferiti)(w_tabella3)

        Dim bouquets = From tb1 In tbPref
                       Where tb1.TypeBouquet = 0
                       Select tb1.BouquetName, tb1.TypeBouquet, tb1.IDBouquet
                       Distinct
        olvBouquet.SetObjects(bouquets)

    End Sub

    ''' <summary>
    ''' Rebuilds tbA from the selected bouquets. It matches against tbB when that has services, else
    ''' against tabella2, and does nothing when both are empty. Entries with id -1 and FavoriteType
    ''' 0 are kept unmatched, and an empty NomeCanale among them starts a new bouquet number. Other
    ''' entries are kept only when a service with the same namespace, TID, SID and NID exists, and
    ''' they take that service's id. wIDPref starts at -1 so the first bouquet header gives 0, and
    ''' provId numbers kept entries 0, 1, 2… across all bouquets.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Dim wIDPref As Integer = -1
        Dim provId As Integer = -1
        Dim tb As New List(Of Trasponder_Service)

        If tbB.Count > 0 Then
            tb = tbB
        ElseIf tabella2.Count > 0 Then
            tb = tabella2
        Else
            Exit Sub
        End If

        ' The bar counts selected bouquets and steps once per bouquet.
        ToolStripProgressBar1.Maximum = olvBouquet.SelectedObjects.Count
        ToolStripProgressBar1.Value = 0
        tbA.Clear()

        For Each bouquet In olvBouquet.SelectedObjects

            w_bouquetName = bouquet.BouquetName

            ' FindAll keeps list order, so entries are renumbered in the order they were loaded.
            Dim tb1 As List(Of Preferiti) = tbPref.FindAll(AddressOf ListaRigaSelezionata_Preferiti)

            For Each pref In tb1
                Dim wrk As New Preferiti
                If pref.id = -1 And pref.FavoriteType = 0 Then
                    If pref.NomeCanale = "" Then wIDPref += 1
                    provId += 1
                    wrk = pref
                    wrk.IDBouquet = wIDPref
                    wrk.IDPreferiti = provId
                    tbA.Add(wrk)
                Else

                    ' The namespace is left-padded to 8 characters to match the stored form:
                    ' "C00000" becomes "00C00000", and longer values keep their last 8 characters.
                    w_NameSpace = Microsoft.VisualBasic.Right("00000000" & pref.NameSpaces, 8)

                    ' These values feed CercaIndice_Trasponder_service and must be set before
                    ' FindIndex runs.
                    w_tid = pref.TID
                    w_sid = pref.SID
                    w_nid = pref.NID

                    idx = tb.FindIndex(AddressOf CercaIndice_Trasponder_service)
                    If idx <> -1 Then
                        provId += 1
                        wrk = pref
                        wrk.id = tb(idx).id
                        wrk.IDBouquet = wIDPref
                        wrk.IDPreferiti = provId
                        tbA.Add(wrk)
                    End If

                End If
            Next pref
            ToolStripProgressBar1.Increment(1)
            Application.DoEvents()

        Next bouquet

        frmMessaggio.Testo = msg039
        frmMessaggio.Tipo = "Display"
        frmMessaggio.Icona = 2
        frmMessaggio.ShowDialog()

    End Sub

    ''' <summary>
    ''' FindAll predicate: keeps favourites whose bouquet name equals w_bouquetName.
    ''' </summary>
    Function ListaRigaSelezionata_Preferiti(ByVal s As Preferiti) As Boolean
        If s.BouquetName = w_bouquetName Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' FindIndex predicate: all four of TID, NID, SID and namespace must equal the values set
    ''' beforehand; the first match wins.
    ''' </summary>
    Public Function CercaIndice_Trasponder_service(ByVal s As Trasponder_Service) As Boolean
        If s.TID = w_tid And s.NID = w_nid And s.SID = w_sid And s.NameSpaces = w_NameSpace Then
            Return True
        End If
        Return False
    End Function

End Class
