Option Explicit On 
Imports System
Imports System.Security.Cryptography

''' <summary>
''' classe che comprende tutte le proprieta per gestire i preferiti 
''' oltre che per le tipologie del network
''' </summary>
''' <remarks></remarks>
Public Class Preferiti
    ''' <summary>
    ''' Each entry carries both a bouquet ID and a favourites ID.
    ''' </summary>
    Property IDBouquet As Integer = 0
    Property IDPreferiti As Integer = 0
    Property BouquetName As String = String.Empty
    Property TypeBouquet As Integer = 0
    Property NameSpaces As String = String.Empty
    ''' <summary>
    ''' TID, NID and SID default to 0 here, not -1 as in Trasponder_Service, so zero and unset look
    ''' alike.
    ''' </summary>
    Property TID As Integer = 0
    Property NID As Integer = 0
    Property SID As Integer = 0
    Property Flag As Integer = 0
    Property ServiceType As Integer = 0
    Property FavoriteType As Integer = 0
    Property id As Integer = 0
    Property NomeCanale As String = String.Empty
    Property NomeSatellite As String = String.Empty
    Property bskip As Boolean = False
    Property lock As Boolean = False
    Property az_Type As Integer = 0
    Property az_Flag As Integer = 0

End Class
