''' <summary>
''' Pairs an integer code with a descriptive string through two read-write properties that pass
''' values straight to and from private fields, with no validation, so unset instances report zero
''' and Nothing.
''' </summary>
Public Class TipoSistema

#Region "Campi Privati"
    Private _CodSistema As Int32
    Private _DesSistema As String
#End Region

#Region "Proprietà"

    Public Property CodSistema() As Integer
        Get
            Return Me._CodSistema
        End Get
        Set(ByVal value As Integer)
            Me._CodSistema = value
        End Set
    End Property

    Public Property DesSistema() As String
        Get
            Return Me._DesSistema
        End Get
        Set(ByVal value As String)
            Me._DesSistema = value
        End Set
    End Property

#End Region
End Class
