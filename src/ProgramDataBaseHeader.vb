''' <summary>
''' Holds a program database header's fields as plain settable properties, with no parsing or
''' checking of its own.
''' </summary>
Public Class ProgramDataBaseHeader
    Public Property magic() As String
    Public Property version() As Integer
    Public Property sortType() As Integer
    Public Property scramblerSortOnOff() As Integer
    Public Property bytesPerProgram() As Integer
    Public Property programCount() As Integer
End Class
