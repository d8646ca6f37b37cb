''' <summary>
''' One entry of gPlugins: a built-in command, a plug-in library (Control is its comClass) or one
''' module of a library (ControlName is the library's file name, the key of its entry).
''' </summary>
Friend Class clsPlugin

    Public Command As String = ""
    Public MyKey As String
    Public Category As String
    Public IconSmall As Image
    Public IconLarge As Image
    Public CatIconSmall As Image
    Public CatIconLarge As Image
    Public isInternal As Boolean
    Public Version As String
    Public Info As String
    Public Author As String
    Public Registered As Boolean
    Public Control As Object
    Public ControlName As String

End Class
