Imports System.Net.NetworkInformation

''' <summary>
''' Declares no members, so instances carry no state or behaviour.
''' </summary>
Public Class SQLiteDatabase

End Class
