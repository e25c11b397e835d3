''' <summary>
''' Holds program-wide shared state: untyped lists, integer and string ID arrays, product details
''' split across separate arrays, and two page strings, all public and uninitialized here.
''' </summary>
Module Module1
    Public Gamelist As Array
    Public Productlist As Array
    Public Serverlist As Array
    Public Factionlist As Array

    Public GameID() As Integer
    Public ProductID() As String
    Public ProductServer() As Integer
    Public ProductFaction() As Integer
    Public ProductAmount() As String
    Public ServerID() As Integer
    Public FactionID() As Integer
    Public HomePage As String
    Public SearchPage As String
End Module
