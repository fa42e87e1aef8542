''' <summary>
''' Shows a message with an icon and either one close button or a yes/no pair, and reports the
''' user's choice. The caller sets Tipo, Icona and Testo before the form loads, then reads Risposta
''' after it closes. The constructor hides the control box and applies default translated captions,
''' which Load then overrides. Each button writes Risposta and closes the form.
''' </summary>
Public Class frmMessaggio

#Region "Proprietà"
    Public Property Tipo() As String
        Get
            Return m_Tipo
        End Get
        Set(ByVal value As String)
            m_Tipo = value
        End Set
    End Property
    Private m_Tipo As String

    Public Property Icona() As Integer
        Get
            Return m_Icona
        End Get
        Set(ByVal value As Integer)
            m_Icona = value
        End Set
    End Property
    Private m_Icona As Integer

    Public Property Testo() As String
        Get
            Return m_Testo
        End Get
        Set(ByVal value As String)
            m_Testo = value
        End Set
    End Property
    Private m_Testo As String

    Public Property Risposta() As Boolean
        Get
            Return m_Risposta
        End Get
        Set(ByVal value As Boolean)
            m_Risposta = value
        End Set
    End Property
    Private m_Risposta As Boolean
#End Region


    Private Sub frmMessaggio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the exact value "Display" gives the single-button layout; any other Tipo, including
        ' Nothing, shows yes/no buttons.
        If Tipo = "Display" Then
            btSalva.Visible = False
            btChiudi.Visible = True
            btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
            lblInfo.Text = Testo
        Else
            btSalva.Visible = True
            btChiudi.Visible = True
            btChiudi.Text = CercaTraduzione("NO", s_Lingua)
            btSalva.Text = CercaTraduzione("SI", s_Lingua)
            lblInfo.Text = Testo
        End If
        Dim bmp As Bitmap
        ' Icona is used directly as an index into ImageList1, so it must be within the list's
        ' range.
        bmp = Me.ImageList1.Images(Icona)
        Me.BorderContainer1.HeaderImage = bmp

    End Sub


    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        Risposta = True
        Me.Close()
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        ' Risposta defaults to False, so False is also what the caller reads if this button is
        ' never clicked.
        Risposta = False
        Me.Close()
    End Sub

    Public Sub New()

        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione in qualsiasi punto dopo la chiamata a InitializeComponent().
        Me.ControlBox = False

        ImpostaLingua()

    End Sub

    Public Sub ImpostaLingua()
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        lblHeader.Text = CercaTraduzione("Info", s_Lingua)
    End Sub
End Class
