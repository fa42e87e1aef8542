Public Class ComboDisplaySat

#Region "Campi Privati"
    Private _valore As Int32
    Private _Descrizione As String
#End Region

#Region "Proprietà"

    ''' <summary>
    ''' Proprietà valore associato a "Descrizione"
    ''' </summary>
    Public Property valore() As Integer
        Get
            Return Me._valore
        End Get
        Set(ByVal value As Integer)
            Me._valore = value
        End Set
    End Property

    ''' <summary>
    ''' Proprietà testuale associata a uno specifico valore 
    ''' </summary>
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
