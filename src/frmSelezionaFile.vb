Public Class frmSelezionaFile

    Private m_Icona As Integer
    ''' <value><strong>Icona</strong> il valore da assegnare alla proprietà.</value>
    ''' <summary>Proprietà dell'icona da caricare.</summary>
    Public Property Icona() As Integer
        Get
            Icona = m_Icona
        End Get
        Set(ByVal value As Integer)
            m_Icona = value
        End Set
    End Property
    ''' <value><strong>lista</strong> la valore da assegnare alla proprieta.</value>
    ''' <summary>Proprieta della lista da elencare</summary>
    Private m_lista As Array
    Public Property lista() As Array
        Get
            Return m_lista
        End Get
        Set(ByVal value As Array)
            m_lista = value
        End Set
    End Property
    ''' <summary>
    ''' lista must be set before the form is shown, or the For Each fails on Nothing. Each element
    ''' goes through Path.GetFileName, so only names are listed.
    ''' </summary>
    Private Sub frmSelezionaFile_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'per ogni file nella lista aggiungilo al listbox
        For Each file In lista
            'aggiungi solo il nome
            ListBox1.Items.Add(IO.Path.GetFileName(file))
        Next
        btSalva.Visible = True
        btChiudi.Visible = True
        'Trasalti
        btChiudi.Text = CercaTraduzione("NO", s_Lingua)
        btSalva.Text = CercaTraduzione("SI", s_Lingua)

        ' Icona indexes ImageList1, whose keys run from 0 Warning to 5 Critical. A value outside
        ' 0..5 throws here, and the default 0 shows Warning.
        Dim bmp As Bitmap = CType(ImageList1.Images(Icona), Bitmap)
        Me.BorderContainer1.HeaderImage = bmp
    End Sub

    Private m_Risposta As Boolean
    ''' <value><strong>Risposta</strong> il valore da assegnare alla proprietà.</value>
    ''' <summary>Proprietà risposta da caricare.</summary>
    Public Property Risposta() As Boolean
        Get
            Risposta = m_Risposta
        End Get
        Set(ByVal value As Boolean)
            m_Risposta = value
        End Set
    End Property
    Private m_fileSelect As String
    ''' <value><strong>fileSelect</strong> la valore da assegnare alla proprieta.</value>
    ''' <summary>File selezionato nella lista</summary>

    Public Property fileSelect() As String
        Get
            Return m_fileSelect
        End Get
        Set(ByVal value As String)
            m_fileSelect = value
        End Set
    End Property
    Private Sub btSalva_Click(sender As System.Object, e As System.EventArgs) Handles btSalva.Click
        'se confermi so sempre yersssssssss
        Risposta = True
        Me.Close()

    End Sub

    Private Sub btChiudi_Click(sender As System.Object, e As System.EventArgs) Handles btChiudi.Click
        ' Risposta stays False unless Salva is clicked.
        Risposta = False
        Me.Close()
    End Sub


    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent().
        Me.ControlBox = False
        ImpostaLingua()

    End Sub


    Sub ImpostaLingua()
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        lblHeader.Text = CercaTraduzione("Info", s_Lingua)
    End Sub


    Private Sub ListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Holds the name only, not the full path from lista, and stays Nothing until an item is
        ' selected.
        fileSelect = ListBox1.SelectedItem
      
    End Sub
End Class
