''' <summary>
''' Plain properties for frequency, polarization, symbol rate, FEC, system mode and two integer
''' indexes, each starting at zero, with no checks.
''' </summary>
Public Class gi_Trasponder

    Public Property Trasponder_index() As Integer = 0
    Public Property SateInfo_index() As Integer = 0

    Public Property frequency() As UInt32 = 0
    Public Property polarization() As Integer = 0
    Public Property symbol_rate() As Long = 0

    Public Property fec() As Integer = 0
    Public Property system_mode() As Integer = 0
End Class
