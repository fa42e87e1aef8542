' Startup and list setup for the DogSettings form. Load checks the framework, makes sure the
' DogSettings registry key and its profiles hold the values read later, applies language and
' connections, and leaves only the buttons usable before any data is loaded. InizializzaDati reads
' tabella2 and s_Setting_Corrente to fill the satellite and type filters and to set up the
' channel, bouquet and favourites lists: drag and drop, menu items shown for each setting, and
' column getters. PrimoCaricamentoGriglie then fills the bouquet and favourites lists with bouquet
' 0. The column getters read s_Setting_Corrente each time a row is drawn, so changing the setting
' changes how flags are shown.
Imports BrightIdeasSoftware
Imports Microsoft.Win32

Partial Public Class DogSettings
    Inherits Form

    ''' <summary>
    ''' One font instance is reused by every channel tooltip rather than created on each hover, and
    ''' it lives as long as the form.
    ''' </summary>
    Private ReadOnly fontToolTip As New System.Drawing.Font("Tahoma", 8)


    ''' <summary>
    ''' Attached to olvCanali in InizializzaDati. It fills a balloon tooltip only when the cursor is
    ''' over the first column, so every other column keeps the list's own tooltip behaviour.
    ''' </summary>
    Private Sub olv_CellToolTipShowing(ByVal sender As Object, ByVal e As BrightIdeasSoftware.ToolTipShowingEventArgs)

        ' ToolTipShowingEventArgs widens to CellEventArgs, which supplies the row and column under
        ' the cursor.
        Dim wCellEvent As BrightIdeasSoftware.CellEventArgs = e

        If wCellEvent.ColumnIndex = 0 Then

            ' GetItem maps the row index to its list item, and the cast expects the object bound
            ' there to be a Trasponder_Service, which is what olvCanali is filled with.
            Dim wCanale As Trasponder_Service = CType(olvCanali.GetItem(wCellEvent.RowIndex).RowObject, Trasponder_Service)

            e.Title = wCanale.NomeCanale.ToString
            e.IsBalloon = True
            e.StandardIcon = BrightIdeasSoftware.ToolTipControl.StandardIcons.Info
            e.Font = fontToolTip

            ' The leading line feed puts the details one line below the title. The paired fields
            ' are joined with two tabs so they share a line, and the polarization code is turned
            ' into text through the v_Polarization_E2 lookup.
            e.Text = _
                    vbLf & "Satellite : " & wCanale.NomeSatellite.ToString & vbLf & _
                    "Provider : " & wCanale.Provider.ToString & vbLf & _
                    "Frequency : " & _
                     wCanale.frequency.ToString & " " + v_Polarization_E2.Item(wCanale.Polarization) & vbLf & _
                    "Symbol rate : " & _
                    wCanale.SymRate.ToString & vbLf & _
                    "SID : " & wCanale.SID.ToString & vbTab & vbTab & _
                    "TID : " & wCanale.TID.ToString & vbLf & _
                    "NID : " & wCanale.NID.ToString & vbTab & vbTab & _
                    "PMT : " & wCanale.SubtitlePD.ToString & vbLf & _
                    "vPID : " & wCanale.VPID.ToString & vbTab & vbTab & _
                    "aPID : " & wCanale.APID.ToString & vbLf & _
                    "PCR : " & wCanale.PCRPID.ToString & vbLf & _
                    "Name Space : " & wCanale.NameSpaces.ToString & "" & vbLf & _
                    " " & vbLf

        End If
    End Sub


    Private Sub DogSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'controlla framework
        Dim wVersione As New TipoFramework

        ' Application.Exit does not leave this handler, so the registry and layout steps below
        ' still run before the forms close.
        If wVersione.OkFramework = False Then
            frmMessaggio.Testo = msg048 & vbLf
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Application.Exit()
        End If


        Dim reg5 As RegistryKey

        ' When regKey is Nothing, a DogSettings key is created under the current user with global
        ' values and one "Default" profile subkey. regKey is then reopened with write access,
        ' because the steps below call SetValue on it.
        If regKey Is Nothing Then
            reg5 = Registry.CurrentUser.CreateSubKey("DogSettings")
            reg5.SetValue("Default", "Default")
            reg5.SetValue("Lingua", "Italian")
            reg5.SetValue("Filepath", "/")
            reg5.SetValue("Info", "OFF")

            ' reg5 now points at the nested Default subkey, so the connection, folder and settings
            ' values below belong to that profile and not to the top key.
            reg5 = reg5.CreateSubKey("Default")
            reg5.SetValue("User", "root")
            reg5.SetValue("Password", "dreambox")
            reg5.SetValue("Indirizzo", "192.168.1.26")
            reg5.SetValue("PortaTelnet", "23")
            reg5.SetValue("PortaFTP", "21")
            reg5.SetValue("FTPPassivo", "false")

            reg5.SetValue("Dir1", "/etc/tuxbox/")
            reg5.SetValue("Dir2", "/etc/enigma2/")

            reg5.SetValue("Settings", "Enigma2 v.4")
            reg5.SetValue("CodSettings", "0")

            regKey = Registry.CurrentUser.OpenSubKey("DogSettings", True)
        End If

        ' Each subkey is one profile shaped like the Default one written above.
        Dim NomiChiavi As String() = regKey.GetSubKeyNames

        For Each wChiave In NomiChiavi
            ' The profile is opened read-only here. Any write goes through the separate key
            ' returned by CreateSubKey, which opens the existing subkey for writing.
            Dim valChiave As RegistryKey = regKey.OpenSubKey(wChiave.ToString)

            ' CodSettings is only derived when it is missing, so an existing code is never
            ' overwritten. The Settings text picks the code: for example, "Neutrino" gives "1" and
            ' "GIFly" gives "6". A Settings name outside these six leaves the profile without
            ' CodSettings, and code 2 is never produced here.
            If IsNothing(valChiave.GetValue("CodSettings")) Then

                Dim regComunE2 As RegistryKey = regKey.CreateSubKey(wChiave.ToString)

                If valChiave.GetValue("Settings") = "Enigma2 v.4" Then
                    regComunE2.SetValue("CodSettings", "0")
                End If
                If valChiave.GetValue("Settings") = "Neutrino" Then
                    regComunE2.SetValue("CodSettings", "1")
                End If
                If valChiave.GetValue("Settings") = "AzBox" Then
                    regComunE2.SetValue("CodSettings", "3")
                End If
                If valChiave.GetValue("Settings") = "Spark XML" Then
                    regComunE2.SetValue("CodSettings", "4")
                End If
                If valChiave.GetValue("Settings") = "A3 Spark2 XML" Then
                    regComunE2.SetValue("CodSettings", "5")
                End If
                If valChiave.GetValue("Settings") = "GIFly" Then
                    regComunE2.SetValue("CodSettings", "6")
                End If
                regComunE2.Close()
            End If

            valChiave.Close()
        Next


        ' Info is created as OFF when absent, so the later read of Info always finds a value to
        ' call ToString on.
        If regKey.GetValue("Info") Is Nothing Then
            regKey.SetValue("Info", "OFF")
        End If

        ' Lingua has no fallback. If the value is absent, GetValue returns Nothing and ToString
        ' throws. It is stored in s_Lingua before ImpostaLingua runs.
        s_Lingua = regKey.GetValue("Lingua").ToString

        ImpostaLingua()

        Me.Text = "DogSettings ver." & Application.ProductVersion.ToString

        InizializzaConnessioni()

        Dim xxInfoWeb As String = ""
        xxInfoWeb = regKey.GetValue("Info").ToString
        ' The news dialog opens only when Info is ON, and Info is reset to OFF once the dialog
        ' closes, so it appears on a single start.
        If xxInfoWeb = "ON" Then
            Dim myInfoNews As New frmInfoNews

            myInfoNews.ShowDialog()
            regKey.SetValue("Info", "OFF")
        End If

        ' Layout is suspended while the status strip gains items and the buttons change, and it
        ' resumes once at the end.
        SuspendLayout()

        ' Mono sizes a ToolStripTextBox by its text, which leaves an empty one 0 pixels wide, so the
        ' width the designer gives both boxes is kept as their least.
        txtCerca.TextBox.MinimumSize = New Size(150, 0)
        txtFiltro.TextBox.MinimumSize = txtCerca.TextBox.MinimumSize
        ' Each ToolStripControlHost wraps a whole tool strip, so ToolStrip5 and ToolStrip6 appear
        ' as single items inside StatusStrip1.
        Dim host As New ToolStripControlHost(ToolStrip5)
        Dim host2 As New ToolStripControlHost(ToolStrip6)
        StatusStrip1.Items.Add(host)
        StatusStrip1.Items.Add(host2)

        ' Items are hidden by position, so adding or removing status strip items before these
        ' indexes changes which items are hidden.
        StatusStrip1.Items(6).Visible = False
        StatusStrip1.Items(7).Visible = False

        CaricaSistemi()

        InizializzaHash()
        ' This is the state before anything is loaded: open, read from decoder, configure and info
        ' are usable, while the save, send, compare and select buttons and all three context menus
        ' wait for data.
        btApri.Enabled = True
        btSalva.Enabled = False
        btDaDecoder.Enabled = True
        btADecoder.Enabled = False
        btConfigSat.Enabled = False
        btConfigura.Enabled = True
        btInfo.Enabled = True
        btCompare.Enabled = False
        btselectTV.Enabled = False
        btSelectRadio.Enabled = False

        ContextMenuStrip1.Enabled = False
        ContextMenuStrip2.Enabled = False
        ContextMenuStrip3.Enabled = False

        ResumeLayout()


    End Sub



    Sub InizializzaDati()

        CopiaCanalePreferiti.Enabled = True
        TagliaCanalePreferiti.Enabled = True
        IncollaCanalePreferiti.Enabled = False


        ' Distinct removes repeated position and name pairs, so a satellite is listed once however
        ' many services it has. The same position stored under two names would still give two
        ' entries.
        Dim q_cbSat = (From T1 In tabella2 Select satpos = T1.satPos, NomeSatellite = T1.NomeSatellite).Distinct

        Dim wCbSatellite As New List(Of ComboDisplaySat)

        ' The first entry uses -999 with the "all" text and is selected by default, ahead of the
        ' real positions taken from the data.
        Dim wElemento As New ComboDisplaySat
        wElemento.valore = -999
        wElemento.Descrizione = wTutti
        wCbSatellite.Add(wElemento)
        For Each k In q_cbSat
            wElemento = New ComboDisplaySat
            wElemento.valore = k.satpos
            wElemento.Descrizione = k.NomeSatellite
            wCbSatellite.Add(wElemento)
        Next


        ' DisplayMember and ValueMember are set before DataSource, so the combo shows Descrizione
        ' and returns valore as soon as it is bound.
        cbSatellite.ComboBox.DisplayMember = "Descrizione"
        cbSatellite.ComboBox.ValueMember = "valore"
        cbSatellite.ComboBox.DataSource = wCbSatellite
        cbSatellite.ComboBox.SelectedIndex = 0

        '------------------------------
        ' carica tipi canali 


        Dim wCbTipo As New List(Of ComboTipiCanali)

        Dim wElementoTipo As New ComboTipiCanali
        ' The type filter follows the same pattern, with -1 as its "all" entry and then every key
        ' and text pair of v_TipoCanali_E2 in enumeration order.
        wElementoTipo.valore = -1
        wElementoTipo.Descrizione = wTutti
        wCbTipo.Add(wElementoTipo)
        For Each obj In v_TipoCanali_E2
            wElementoTipo = New ComboTipiCanali

            wElementoTipo.valore = obj.key
            wElementoTipo.Descrizione = obj.value
            wCbTipo.Add(wElementoTipo)
        Next


        cbTipo.ComboBox.DisplayMember = "Descrizione"
        cbTipo.ComboBox.ValueMember = "valore"
        cbTipo.ComboBox.DataSource = wCbTipo
        cbTipo.ComboBox.SelectedIndex = 0


        olvCanali.FullRowSelect = True
        olvCanali.UseCustomSelectionColors = True
        olvCanali.HighlightBackgroundColor = Color.LightSteelBlue
        olvCanali.HideSelection = False
        olvCanali.ShowItemToolTips = True

        olvCanali.ShowImagesOnSubItems = True

        olvCanali.ShowGroups = False

        olvCanali.UseFiltering = True

        olvCanali.HeaderWordWrap = True

        olvCanali.DragSource = New SimpleDragSource

        ' Only GIFly lets rows of the channel list be reordered by dropping between rows. Every
        ' other setting can drag from this list but has no drop sink on it.
        If s_Setting_Corrente = ENumSetting.E_GIFLY Then

            olvCanali.IsSimpleDragSource = True
            Dim wDropSink = New RearrangingDropSink()
            wDropSink.CanDropOnItem = False
            olvCanali.DropSink = wDropSink

        Else
            olvCanali.IsSimpleDragSource = True
            olvCanali.DropSink = Nothing


        End If

        Dim o As BrightIdeasSoftware.TextOverlay = New BrightIdeasSoftware.TextOverlay
        ' Setting 99 shows "Import" as the watermark. Any other code indexes tbTipoSistema
        ' directly, so the code must be a valid index there.
        If s_Setting_Corrente = 99 Then
            o.Text = "Import"
        Else
            o.Text = tbTipoSistema(s_Setting_Corrente).DesSistema
        End If
        o.Alignment = ContentAlignment.BottomRight
        o.TextColor = Color.LightGray
        o.Font = New Font("Tahoma", 36, FontStyle.Bold)
        olvCanali.OverlayText = o


        ' Each block below sets the same group of channel and favourites menu items for one
        ' setting. A code matched by none of them, such as 99, leaves the items as they were.
        If s_Setting_Corrente = EnumSetting.E_AzBox Then
            NoDVBCanale.Visible = False
            NoPMTCanale.Visible = False
            CriptatoCanale.Visible = True
            HDCanale.Visible = True
            ModificaCanale_da_preferiti.Visible = True
            ModificaCanalePreferiti.Visible = False

            NoDVBPreferiti.Visible = False
            NascondiPreferiti.Visible = True
            NoPMTPreferiti.Visible = False
            BloccaParentalPreferiti.Visible = True
            CancellaSatellite.Visible = True

            HDCanalePreferito.Visible = True
            CriptatoCanalePreferito.Visible = True
        End If
        If s_Setting_Corrente = EnumSetting.E_Neutrino Or s_Setting_Corrente = EnumSetting.E_VDR Or s_Setting_Corrente = EnumSetting.E_Enigma Then
            NoDVBCanale.Visible = True
            NoPMTCanale.Visible = True
            CriptatoCanale.Visible = False
            HDCanale.Visible = False
            ModificaCanale_da_preferiti.Visible = False
            ModificaCanalePreferiti.Visible = True

            NoDVBPreferiti.Visible = False
            NascondiPreferiti.Visible = True
            NoPMTPreferiti.Visible = False
            BloccaParentalPreferiti.Visible = True
            CancellaSatellite.Visible = True
            HDCanalePreferito.Visible = False
            CriptatoCanalePreferito.Visible = False
        End If
        If s_Setting_Corrente = EnumSetting.E_Spark_XML Then
            NoDVBCanale.Visible = False
            NoPMTCanale.Visible = False
            CriptatoCanale.Visible = True
            HDCanale.Visible = True
            ModificaCanale_da_preferiti.Visible = False
            ModificaCanalePreferiti.Visible = False

            NoDVBPreferiti.Visible = False
            NascondiPreferiti.Visible = True
            NoPMTPreferiti.Visible = False
            BloccaParentalPreferiti.Visible = True
            CancellaSatellite.Visible = True
            HDCanalePreferito.Visible = True
            CriptatoCanalePreferito.Visible = True
        End If
        If s_Setting_Corrente = EnumSetting.E_Spark2_XML Then
            NoDVBCanale.Visible = False
            NoPMTCanale.Visible = False
            CriptatoCanale.Visible = True
            HDCanale.Visible = True
            ModificaCanale_da_preferiti.Visible = False
            ModificaCanalePreferiti.Visible = False

            NoDVBPreferiti.Visible = False
            NascondiPreferiti.Visible = True
            NoPMTPreferiti.Visible = False
            BloccaParentalPreferiti.Visible = True
            CancellaSatellite.Visible = True
            HDCanalePreferito.Visible = True
            CriptatoCanalePreferito.Visible = True
        End If
        If s_Setting_Corrente = EnumSetting.E_GIFLY Then

            NoDVBCanale.Visible = False
            NoPMTCanale.Visible = False
            CriptatoCanale.Visible = True
            HDCanale.Visible = True
            ModificaCanale_da_preferiti.Visible = False
            ModificaCanalePreferiti.Visible = False

            NoDVBPreferiti.Visible = False
            NascondiPreferiti.Visible = False
            NoPMTPreferiti.Visible = False
            BloccaParentalPreferiti.Visible = True
            CancellaSatellite.Visible = False
            HDCanalePreferito.Visible = True
            CriptatoCanalePreferito.Visible = True

        End If

        ' The tooltip handler is added on each call of InizializzaDati.
        AddHandler olvCanali.CellToolTipShowing, New EventHandler(Of BrightIdeasSoftware.ToolTipShowingEventArgs)(AddressOf olv_CellToolTipShowing)

        olvBouquet.FullRowSelect = True
        olvBouquet.IsSimpleDropSink = True
        olvBouquet.IsSimpleDragSource = True


        olvBouquet.UseCustomSelectionColors = True
        olvBouquet.HighlightBackgroundColor = Color.LightSteelBlue

        olvBouquet.DragSource = New SimpleDragSource

        ' The bouquet list reorders rows dropped between items and accepts drags from other lists
        ' through AcceptExternal. The billboard styles the text shown while dragging.
        Dim wDropSinkBQ = New RearrangingDropSink()
        wDropSinkBQ.CanDropOnItem = False
        wDropSinkBQ.AcceptExternal = True

        wDropSinkBQ.Billboard.BorderWidth = 1
        wDropSinkBQ.Billboard.TextColor = Color.Blue
        wDropSinkBQ.Billboard.BackColor = Color.LightGray
        wDropSinkBQ.Billboard.BorderColor = Color.Black
        wDropSinkBQ.Billboard.Font = New Font("Tahoma", 10)

        olvBouquet.DropSink = wDropSinkBQ

        olvBouquet.HideSelection = False

        olvCanaliPreferiti.FullRowSelect = True

        olvCanaliPreferiti.IsSimpleDropSink = True
        olvCanaliPreferiti.IsSimpleDragSource = True

        olvCanaliPreferiti.UseCustomSelectionColors = True
        olvCanaliPreferiti.HighlightBackgroundColor = Color.LightSteelBlue

        olvCanaliPreferiti.DragSource = New SimpleDragSource
        ' The favourites list uses its own drop sink with the same settings, so both lists behave
        ' alike when items are dropped on them.
        Dim wDropSink2 = New RearrangingDropSink()
        wDropSink2.CanDropOnItem = False
        wDropSink2.AcceptExternal = True

        wDropSink2.Billboard.BorderWidth = 1
        wDropSink2.Billboard.TextColor = Color.Blue
        wDropSink2.Billboard.BackColor = Color.LightGray
        wDropSink2.Billboard.BorderColor = Color.Black
        wDropSink2.Billboard.Font = New Font("Tahoma", 10)

        olvCanaliPreferiti.DropSink = wDropSink2
        olvCanaliPreferiti.HideSelection = False

        ' Each bit is mapped to an image key, and the renderer draws the image for every bit set
        ' in the column's value. The flag getters below must only set bits listed here.
        Dim rendererFlag As FlagRenderer = New FlagRenderer
        rendererFlag.Add(&H2, "TV")
        rendererFlag.Add(&H4, "radio")
        rendererFlag.Add(&H8, "vuoto")
        rendererFlag.Add(&H100, "tunerA")
        rendererFlag.Add(&H200, "tunerB")
        rendererFlag.Add(&H10, "HD")
        rendererFlag.Add(&H20, "lock")
        rendererFlag.Add(&H40, "skip")
        rendererFlag.Add(&H80, "dati")
        rendererFlag.Add(&H400, "criptato")
        ' One renderer is shared by the favourites and channel flag columns, so a bit has the same
        ' meaning in both lists.
        OlvColumn6.Renderer = rendererFlag

        OlvColumn9.Renderer = rendererFlag

        OlvColumn3.ImageGetter = AddressOf DelegateColonna1_FOV2

        OlvColumn6.AspectGetter = AddressOf DelegateColonna6_FOV2


        OlvColumn4.ImageGetter = AddressOf DelegateColonna4_FOV3

        OlvColumn7.AspectGetter = AddressOf DelegateColonna7_FOV3


        OlvColumn9.AspectGetter = AddressOf DelegateColonna9_FOV3



    End Sub
    ''' <summary>
    ''' Image index for the favourites type column, taken from the low byte of ServiceType. For
    ''' example, ServiceType &amp;H119 masks to 25 and gives 0, the same as Digital_TV. A DBNull
    ''' value, or any other type, gives 6.
    ''' </summary>
    Private Function DelegateColonna1_FOV2(ByVal rowObject As Object) As Object


        Dim p = CType(rowObject, Preferiti)

        If Not IsDBNull(p.ServiceType) Then
            Select Case p.ServiceType And 255
                Case EnumE2_servicetype.Digital_TV
                    Return 0
                Case EnumE2_servicetype.Digital_Radio
                    Return 1
                Case 25
                    Return 0
                Case Else
                    Return 6
            End Select
        Else
            Return 6
        End If


    End Function

    ''' <summary>
    ''' Builds the flag value for the favourites list. The service type, skip and lock bits are set
    ''' for every setting, then AzBox and the Spark and GIFly settings add bits from az_Type and
    ''' az_Flag.
    ''' </summary>
    Private Function DelegateColonna6_FOV2(ByVal rowObject As Object) As Object

        Dim p = CType(rowObject, Preferiti)

        Dim xxFlag As Int32 = 0

        If Not IsDBNull(p.ServiceType) Then

            If (p.ServiceType And 255) = EnumE2_servicetype.DVD Then
                xxFlag = xxFlag Or &H10
            End If
            If (p.bskip = True) Then xxFlag = xxFlag Or &H40
            If (p.lock = True) Then xxFlag = xxFlag Or &H20
        End If

        If s_Setting_Corrente = EnumSetting.E_AzBox Then

            ' Only a high byte of exactly 1 or 2 sets a tuner bit. For example, az_Type &H0201
            ' with az_Flag &H46 returns &H630 (&H200, &H10, &H400 and &H20), while az_Type &H0301
            ' sets no tuner bit.
            If (p.az_Type And &HFF00) = &H100 Then xxFlag = xxFlag Or &H100
            If (p.az_Type And &HFF00) = &H200 Then xxFlag = xxFlag Or &H200
            If (p.az_Flag And &H40) = &H40 Then xxFlag = xxFlag Or &H10
            If (p.az_Flag And &H4) = &H4 Then xxFlag = xxFlag Or &H400
            If (p.az_Flag And &H2) = &H2 Then xxFlag = xxFlag Or &H20
        End If

        If s_Setting_Corrente = EnumSetting.E_Spark_XML Or s_Setting_Corrente = EnumSetting.E_Spark2_XML Or s_Setting_Corrente = EnumSetting.E_GIFLY Then
            If (p.az_Flag And &H4) = &H4 Then xxFlag = xxFlag Or &H400

        End If


        Return xxFlag

    End Function

    ''' <summary>
    ''' Same mapping as DelegateColonna1_FOV2, but it reads the type of a channel row. Both must
    ''' change together so the two lists show the same images.
    ''' </summary>
    Private Function DelegateColonna4_FOV3(ByVal rowObject As Object) As Object

        Dim p = CType(rowObject, Trasponder_Service)

        If Not IsDBNull(p.type) Then
            Select Case p.type And 255
                Case EnumE2_servicetype.Digital_TV
                    Return 0
                Case EnumE2_servicetype.Digital_Radio
                    Return 1
                Case 25
                    Return 0
                Case Else
                    Return 6
            End Select
        Else
            Return 6
        End If

    End Function
    ''' <summary>
    ''' Frequency and polarization text are joined into one cell. The polarization code must be
    ''' present in v_Polarization_E2.
    ''' </summary>
    Private Function DelegateColonna7_FOV3(ByVal rowObject As Object) As Object

        Dim p = CType(rowObject, Trasponder_Service)

        Return p.frequency.ToString + v_Polarization_E2.Item(p.Polarization)
    End Function

    ''' <summary>
    ''' Same bit rules as DelegateColonna6_FOV2, applied to Trasponder_Service rows. Keep both in
    ''' step, because they feed the shared FlagRenderer.
    ''' </summary>
    Private Function DelegateColonna9_FOV3(ByVal rowObject As Object) As Object

        Dim p = CType(rowObject, Trasponder_Service)

        Dim xxFlag As Int32 = 0

        If Not IsDBNull(p.type) Then

            If (p.type And 255) = EnumE2_servicetype.DVD Then
                xxFlag = xxFlag Or &H10
            End If
            If (p.bskip = True) Then xxFlag = xxFlag Or &H40
            If (p.lock = True) Then xxFlag = xxFlag Or &H20
        End If

        If s_Setting_Corrente = EnumSetting.E_AzBox Then

            If (p.az_Type And &HFF00) = &H100 Then xxFlag = xxFlag Or &H100
            If (p.az_Type And &HFF00) = &H200 Then xxFlag = xxFlag Or &H200
            If (p.az_Flag And &H40) = &H40 Then xxFlag = xxFlag Or &H10
            If (p.az_Flag And &H4) = &H4 Then xxFlag = xxFlag Or &H400
            If (p.az_Flag And &H2) = &H2 Then xxFlag = xxFlag Or &H20
        End If

        If s_Setting_Corrente = EnumSetting.E_Spark_XML Or s_Setting_Corrente = EnumSetting.E_Spark2_XML Or s_Setting_Corrente = EnumSetting.E_GIFLY Then
            If (p.az_Flag And &H4) = &H4 Then xxFlag = xxFlag Or &H400

        End If


        Return xxFlag

    End Function

    ''' <summary>
    ''' First fill of the bouquet and favourites lists: the TV bouquets, as the TV button lists them,
    ''' and the favourites of bouquet 0.
    ''' </summary>
    Sub PrimoCaricamentoGriglie()

        ' Distinct on name, id and type, the fields the bouquet list and a drop on the favourites
        ' read, as in btSelectTV_CheckedChanged.
        Dim q_g4 = ((From T3 In tabella3 Where T3.TypeBouquet = 0 _
                                Select T3.BouquetName, T3.IDBouquet, T3.TypeBouquet)).Distinct


        ' wTypeBouquet records that TV bouquets (type 0) are the ones listed, matching the query
        ' above.
        wTypeBouquet = 0

        olvBouquet.SetObjects(q_g4)

        ' The favourites query reads w_idBouquet when it is enumerated, not when it is built, so
        ' this value must be set before SetObjects walks the query.
        w_idBouquet = 0


        ' qui carichiamo una prima volta la Lista Preferiti
        q_CanaliPreferiti = (From tp In tabella3 Where tp.idBouquet = w_idBouquet)

        olvCanaliPreferiti.SetObjects(q_CanaliPreferiti)

        ' The first favourite and the first bouquet are selected so both lists start with a
        ' highlighted row.
        olvCanaliPreferiti.SelectedIndex = 0
        olvBouquet.SelectedIndex = 0

    End Sub


End Class
