' Lets the user pick satellites and delete every record tied to them. On load, each distinct name
' and position pair in tabella2 becomes a checkable list item whose key holds the position. After
' the user confirms, CancellaSatellite runs for each checked item and stores the name and position
' in shared fields, which the two RemoveAll predicates then read. The form's Tag records whether
' deletion ran.
Imports System
Imports System.Math
Public Class frmCancellaSatellite

    Private Sub frmCancellaSatellite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim DescrSatellite As String = ""
        lvSatelliti.Items.Clear()
        ' Distinct over the name/position pair yields one row per satellite even when tabella2
        ' holds many services for it.
        For Each tbapp In (From tb In tabella2 Select tb.NomeSatellite, tb.satPos).Distinct
            lvSatelliti.Items.Add(displayPosSat(tbapp.satPos) + " - " + tbapp.NomeSatellite, tbapp.satPos.ToString)
        Next
        lvSatelliti.CheckBoxes = True

    End Sub
    ''' <summary>
    ''' Positions are tenths of a degree, negative for west: 192 gives "19.2 E" and -50 gives "5 W";
    ''' 8888 and 7777 are fixed codes shown as TERR and CABLE.
    ''' </summary>
    Public Function displayPosSat(ByVal pos As Integer) As String
        If pos = 8888 Then Return "TERR"
        If pos = 7777 Then Return "CABLE"
        If pos < 0 Then
            Return (pos / -10).ToString + " W"
        Else
            Return (pos / 10).ToString + " E"
        End If

    End Function
    Public Sub CancellaSatellite(ByVal pos As Integer, ByVal nomesat As String)

        ' Item text is "position - name", and the position part holds no " - ", so the first match
        ' is the separator: "19.2 E - Astra" yields "Astra".
        esc_NomeSatellite = Mid(nomesat, InStr(nomesat, " - ") + 3)
        esc_SatPos = pos

        ' The shared fields must be set first because the predicates read them; favourites are
        ' matched by name and services by position.
        tabella3.RemoveAll(AddressOf ElementiSelezionatiCanaliPreferitiNomeSatellite)
        tabella2.RemoveAll(AddressOf ElementiSelezionatiCanaliPosSat)


    End Sub
    Shared Function ElementiSelezionatiCanaliPreferitiNomeSatellite(ByVal s As Preferiti) As Boolean
        If s.NomeSatellite = esc_NomeSatellite Then
            Return True
        Else
            Return False
        End If
    End Function
    Shared Function ElementiSelezionatiCanaliPosSat(ByVal s As Trasponder_Service) As Boolean
        If s.satPos = esc_SatPos Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub SelezionaMenuStrip3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaMenuStrip3.Click, InvertiSelezioneToolStripMenuItem.Click, DeselezionaMenuStrip3.Click
        For Each lvi As ListViewItem In lvSatelliti.Items()
            ' The three menu items share this handler and are told apart by Tag: ON checks all,
            ' OFF clears all, INV flips each.
            If sender.tag = "ON" Then
                lvi.Checked = True
            End If
            If sender.tag = "OFF" Then
                lvi.Checked = False
            End If
            If sender.tag = "INV" Then
                lvi.Checked = Not lvi.Checked
            End If
        Next
    End Sub

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        frmMessaggio.Testo = msg010
        frmMessaggio.Tipo = "Input"
        frmMessaggio.Icona = 2
        frmMessaggio.ShowDialog()
        If frmMessaggio.Risposta Then
            For Each item In lvSatelliti.Items
                If item.Checked = True Then
                    ' ImageKey holds the position text set on load and is converted implicitly to
                    ' Integer.
                    CancellaSatellite(item.imagekey, item.text)
                End If
            Next
            Me.Close()
            Me.Dispose()
            ' Tag tells the caller whether deletion ran: ON here, OFF in btChiudi_Click.
            Me.Tag = "ON"
        End If
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click

        Me.Tag = "OFF"
        Me.Close()
        Me.Dispose()

    End Sub
    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' With the control box hidden, the two buttons are the visible way out, and both set Tag.
        ControlBox = False
        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent().

        ImpostaLingua()

    End Sub
    Sub ImpostaLingua()
        ' With no language chosen, the designer captions are kept.
        If s_Lingua = "" Then Exit Sub
        btSalva.Text = CercaTraduzione("Cancella", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        lblHeader.Text = CercaTraduzione("CancellaSatellite", s_Lingua)
        SelezionaMenuStrip3.Text = CercaTraduzione("SelezionaSatellite", s_Lingua)
        DeselezionaMenuStrip3.Text = CercaTraduzione("DeselezionaSatellite", s_Lingua)
        InvertiSelezioneToolStripMenuItem.Text = CercaTraduzione("InvertiSatellite", s_Lingua)
    End Sub

End Class
