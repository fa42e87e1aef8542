''' <summary>
''' Serializable holder of integer, long and string values with no logic of its own; numbers start
''' at zero, most strings empty, and the A_ fields start as semicolon-separated pairs.
''' </summary>
<Serializable> _
Public Class importDati
    Public Property possat As Integer = 0
    Public Property freq As Long = 0
    Public Property pol As String = ""
    Public Property sr As Long = 0
    Public Property fec As String = ""
    Public Property modulation As String = ""
    Public Property formato As String = ""
    Public Property NID As Integer = 0
    Public Property TID As Integer = 0
    Public Property SID As Integer = 0
    Public Property PCR As Integer = 0
    Public Property PMT As Integer = 0
    Public Property Codifica As String = ""
    Public Property channel As String = ""
    Public Property compress As String = ""
    Public Property V_PID As Integer = 0
    ''' <summary>
    ''' Default "0;0" splits on ';' into two zero entries.
    ''' </summary>
    Public Property A_PID As String = "0;0"
    Public Property A_type As String = "0;0"
    ''' <summary>
    ''' Default ";" splits into two empty entries, matching the two entries of A_PID and A_type.
    ''' </summary>
    Public Property A_Lang As String = ";"

End Class
