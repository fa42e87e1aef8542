''' <summary>
''' Holds an integer value paired with a text description through two read-write properties that
''' store and return their private fields unchanged, so a new instance reports zero and Nothing.
''' </summary>
Public Class ComboTipiCanali

#Region "Campi Privati"
    Private _valore As Int32
    Private _Descrizione As String
#End Region

#Region "Proprietà"

    Public Property valore() As Integer
        Get
            Return Me._valore
        End Get
        Set(ByVal value As Integer)
            Me._valore = value
        End Set
    End Property

    Public Property Descrizione() As String
        Get
            Return Me._Descrizione
        End Get
        Set(ByVal value As String)
            Me._Descrizione = value
        End Set
    End Property

#End Region
End Class
