Imports System.Runtime.CompilerServices

''' <summary>
''' rappresenta una risorsa FTP
''' <para>utilizzato per il trasferimento dell'informazione fra le classi</para>
''' </summary>
Public Class clsFileInfo
    ''' <summary>
    ''' nome della risorsa
    ''' </summary>
    Public FileName As String
    ''' <summary>
    ''' directory nella quale la risorsa è presente
    ''' </summary>
    Public Directory As String
    ''' <summary>
    ''' dimensione della risorsa
    ''' </summary>
    Public FileSize As Long
    ''' <summary>
    ''' timestamp della risorsa
    ''' </summary>
    Public Timestamp As String
    ''' <summary>
    ''' la risorsa è una directory?
    ''' </summary>
    Public isDirectory As Boolean
    ''' <summary>
    ''' la risorsa è un link?
    ''' </summary>
    Public isLink As Boolean
    ''' <summary>
    ''' il link è ad una directory?
    ''' </summary>
    Public isFolderLink As Boolean
    ''' <summary>
    ''' la risorsa ha un attributo di lettura?
    ''' </summary>
    Public isRead As Boolean
    ''' <summary>
    ''' la risorsa è stata cancellata?
    ''' </summary>
    Public isDeleted As Boolean
    ''' <summary>
    ''' la risorsa è stata trasferita? (una directory: il suo elenco è stato letto)
    ''' </summary>
    Public transfered As Boolean

    ''' <summary>
    ''' NoInlining stops the JIT from folding callers down to the constant, so each use stays a real
    ''' method call; the result is always True.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function AlwaysTrue() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' same as AlwaysTrue: NoInlining keeps the call out of line, and the result is always False.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function AlwaysFalse() As Boolean
        Return False
    End Function
End Class
