' Form that looks up a city's coordinates through a geocoding web request and hands them back to
' the caller. The search button passes the typed city to GeoCode, which reads the XML reply, shows
' the resolved address and a rounded position with hemisphere letters, fills the public longitude
' and latitude fields, and only then enables Save. Closing sets Tag to "ON" after Save or "OFF"
' after Close, so the caller should check Tag before reading the fields.
Imports System.IO
Imports System.Net
Imports System.Xml

Public Class frmCercaCoordinate

    ''' <summary>
    ''' Set only by a successful lookup, rounded to one decimal place.
    ''' </summary>
    Public longitudine As Double
    Public latitudine As Double

    Private Function GeoCode(ByVal city As String) As String
        ' ------------------------------------------------------------------------
        ' RICERCA COORDINATE DELLA CITTA' DA GOOGLE MAPS
        ' REST call to Google geocode
        ' ------------------------------------------------------------------------
        Dim coords() As String
        Dim request As WebRequest
        Dim response As WebResponse
        Dim reader As StreamReader
        Dim readerString As String
        Dim geoCodeRequest As String
        Dim lettoreXml As XmlReader
        Dim NS As String
        Dim punto As String
        Try

            ' The city is escaped so that spaces or commas stay inside the q parameter.
            geoCodeRequest = "http://maps.google.com/maps/geo?output=xml&key=<your_API_key>&q=" + Uri.EscapeDataString(city)
            request = WebRequest.Create(geoCodeRequest)
            response = request.GetResponse()
            reader = New StreamReader(response.GetResponseStream())

            lettoreXml = XmlReader.Create(reader)

            ' gather coords and assign to proper variables
            readerString = ""

            ' lettura indirizzo
            lettoreXml.ReadToFollowing("address")
            lblCitta.Text = lettoreXml.ReadElementContentAsString

            lettoreXml.ReadToFollowing("coordinates")
            ' The coordinates element holds longitude, latitude and altitude separated by commas,
            ' as in the sample reply below, so coords(0) is longitude and coords(1) is latitude.
            coords = Split(lettoreXml.ReadElementContentAsString, ",")

            '<?xml version="1.0"?>
            ' <kml xmlns="http://earth.google.com/kml/2.0">
            ' <Response>
            ' <Status>
            ' <code>200</code>
            ' </Status>
            ' <name>Washington, DC, USA</name>
            ' <Placemark id="p1">
            '     <Point>
            '         <coordinates>-77.037692,38.895112,0</coordinates>
            '     </Point>
            ' </Placemark>
            ' </Response>
            ' </kml>


            longitudine = Math.Round(Double.Parse(coords(0), System.Globalization.CultureInfo.InvariantCulture), 1)
            ' The values are parsed with the invariant culture, where the dot is the decimal separator.
            latitudine = Math.Round(Double.Parse(coords(1), System.Globalization.CultureInfo.InvariantCulture), 1)

            ' The sign picks the hemisphere letter, and zero counts as E or N. For example,
            ' -77.037692 rounds to -77 and shows as "77W", while 38.895112 becomes 38.9 and shows
            ' as "38.9N".
            If longitudine < 0 Then
                punto = "W"
            Else
                punto = "E"
            End If
            If latitudine < 0 Then
                NS = "S"
            Else
                NS = "N"
            End If
            ' ToString uses the current culture, so the shown decimal separator can differ from
            ' the invariant dot used when parsing.
            lblPos.Text = Math.Abs(longitudine).ToString() & punto & " " & Math.Abs(latitudine).ToString() & NS & vbCr & vbCr
            btSalva.Enabled = True

            GeoCode = readerString


        Catch
            ' Any failure (network, a missing element, or a parse error) shows msg023 in a modal
            ' dialog, and Save stays disabled.
            My.Forms.frmMessaggio.Testo = msg023
            My.Forms.frmMessaggio.Tipo = "Display"
            My.Forms.frmMessaggio.Icona = 2
            My.Forms.frmMessaggio.ShowDialog()
            GeoCode = ""
        Finally
            ' Each reader is checked for Nothing because the failure may happen before it was
            ' created.
            If lettoreXml IsNot Nothing Then lettoreXml.Close()
            If reader IsNot Nothing Then reader.Close()
            If response IsNot Nothing Then response.Close()
        End Try
    End Function

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If txtCitta.Text <> "" Then
            ' Save is disabled before every search, so a result from an earlier lookup can't be
            ' saved after a failed one.
            btSalva.Enabled = False
            GeoCode(txtCitta.Text)
        Else
            btSalva.Enabled = False
        End If
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Me.Tag = "OFF"
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        Me.Tag = "ON"
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmCercaCoordinate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btSalva.Enabled = False
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ControlBox = False

        ' Called after InitializeComponent because it overwrites control texts.
        ImpostaLingua()

    End Sub

    Sub ImpostaLingua()

        ' If no language is set, the designer texts and the current msg023 are kept.
        If s_Lingua <> "" Then
            lblDescrCitta.Text = CercaTraduzione("Citta", s_Lingua)
            btSalva.Text = CercaTraduzione("Salva", s_Lingua)
            btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
            lblHeader.Text = CercaTraduzione("CercaCoordinate", s_Lingua)
            msg023 = CercaTraduzione("msg023", s_Lingua)

        End If
    End Sub

End Class
