''' <summary>
''' Classe di gestione dei sattelliti e relativi transponder
''' della raccolta abbinate alle funzioni sulla cartella di installazione del software
''' </summary>
''' <remarks></remarks>
Public Class Satelliti


    ''' <summary>
    ''' Every field defaults to 0, so an unset field reads as zero.
    ''' </summary>
    Public Property id As UInteger = 0
    Public Property SatName As String = String.Empty
    Public Property flags As Integer = 0
    Public Property position As Integer = 0
    Public Property frequency As Integer = 0
    ''' <summary>
    ''' Long, unlike the Integer SymRate of Trasponder_Service; assigning it there throws
    ''' OverflowException beyond Integer range.
    ''' </summary>
    Public Property symbol_rate As Long = 0
    Public Property polarization As Integer = 0
    Public Property fec_inner As Integer = 0
    Public Property inversion As Integer = 0
    Public Property modulation As Integer = 0
    Public Property system As Integer = 0
    Public Property pilot As Integer = 0
    Public Property rolloff As Integer = 0
    Public Property sp_TID As Integer = 0
    Public Property sp_NID As Integer = 0

End Class
