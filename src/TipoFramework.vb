''' <summary>
''' OkFramework always returns True and performs no check at all.
''' </summary>
Public Class TipoFramework
    Public Function OkFramework() As Boolean

        Return True
    End Function
End Class
