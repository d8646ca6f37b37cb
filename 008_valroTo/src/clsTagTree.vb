' Plain data holder grouping a query text, an integer index and offset, and a tag string.
Imports System.Data.Odbc

Class clsTagTree
    Public Query As String
    Public QueryIndex As Integer
    Public Offset As Integer
    Public Tag As String

End Class
