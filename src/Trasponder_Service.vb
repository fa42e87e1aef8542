' Holds one service's data as settable auto-implemented properties with no behaviour or
' validation; a new instance carries only the defaults given in the initializers.
Option Explicit On 
Imports System
Imports System.Security.Cryptography

Public Class Trasponder_Service
#Region "Costructor"
    ''' <summary>
    ''' Empty, so construction runs nothing beyond the property initializers and callers fill the
    ''' fields afterwards.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region
#Region "Property"
    Public Property id As UInteger = 0
    Public Property key As String = String.Empty
    Public Property NameSpaces As String = String.Empty
    Public Property NomeCanale As String = String.Empty
    Public Property Provider As String = String.Empty
    Public Property NomeSatellite As String = String.Empty
    ''' <summary>
    ''' Most integer fields start at -1 rather than 0, so a value of 0 read back can only have been
    ''' assigned.
    ''' </summary>
    Public Property TID As Integer = -1
    Public Property NID As Integer = -1
    Public Property SID As Integer = -1
    Public Property frequency As Integer = -1
    Public Property SymRate As Integer = -1
    Public Property Polarization As Integer = -1
    Public Property FEC As Integer = -1
    Public Property satPos As Integer = -1
    Public Property Inversion As Integer = -1
    ''' <summary>
    ''' Flag starts at 0, not -1 like its neighbours, as do SFlags, type and the az_ integers.
    ''' </summary>
    Public Property Flag As Integer = 0
    Public Property System As Integer = -1
    Public Property Modulation As Integer = -1
    Public Property pilot As Integer = -1
    Public Property RollOff As Integer = -1
    Public Property VPID As Integer = -1
    Public Property APID As Integer = -1
    Public Property TPID As Integer = -1
    Public Property PCRPID As Integer = -1
    Public Property AC3PID As Integer = -1
    Public Property VType As Integer = -1
    Public Property AudioChannel As Integer = -1
    Public Property AC3Delay As Integer = -1
    Public Property PCMDelay As Integer = -1
    Public Property SubtitlePD As Integer = -1
    Public Property SFlags As Integer = 0
    ''' <summary>
    ''' All four booleans start False.
    ''' </summary>
    Public Property bNoSDT As Boolean = False
    Public Property bskip As Boolean = False
    Public Property bNoPMT As Boolean = False
    Public Property lock As Boolean = False
    Public Property ServiceIndex As Integer = -1
    Public Property type As Integer = 0
    Public Property az_Type As Integer = 0
    Public Property az_Flag As Integer = 0
    Public Property az_Genere As String = String.Empty
    Public Property az_Nazione As String = String.Empty
    Public Property sp_Audio_Lang As String = String.Empty
    ''' <summary>
    ''' gi_Audio_num starts at 0, while the pid and type strings start with two semicolon-separated
    ''' zeros and the language string with two empty entries.
    ''' </summary>
    Public Property gi_Audio_num As Integer = 0
    Public Property gi_Audio_pid As String = "0;0"
    Public Property gi_Audio_type As String = "0;0"
    Public Property gi_Audio_Lang As String = ";"

#End Region
End Class
