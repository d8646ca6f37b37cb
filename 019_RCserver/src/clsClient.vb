''' <summary>
''' Plain data records: a column described by name, data type and size; a schema entry that names a
''' format, separator and encoding and holds its columns in a Collection; a directory path; a user
''' account with credentials, a description and permission flags; and a client that ties a name and
''' verification flag to one such account and a log file. None of these classes has methods beyond
''' property accessors, so any checking of the values happens in whatever code reads them.
''' </summary>
Class clsColumn
    ''' <summary>
    ''' Both colName and colDataType are typed String, because in VB.NET the As clause covers every
    ''' name in the declaration.
    ''' </summary>
    Public colName, colDataType As String
    ''' <summary>
    ''' Defaults to 0 until set.
    ''' </summary>
    Public colDataSize As Integer
End Class
Class clsSchemaEntry
    Public strName As String
    Public strFormat As String
    ''' <summary>
    ''' Stored as given; nothing here checks its length or content.
    ''' </summary>
    Public strSeparator As String
    Public strEncoding As String
    ''' <summary>
    ''' A VB Collection is indexed from 1.
    ''' </summary>
    Public cColumns As New Collection
End Class
Class clsDirectory
    Public strDirectory As String
End Class
Class clsUserRights
    ''' <summary>
    ''' The private backing fields all start with "l", the String fields included. Every Boolean
    ''' flag starts False, so a new clsUserRights grants no permission until its properties are set.
    ''' </summary>
    Private lSaveConfiguration As Boolean
    Private lManageServices As Boolean
    Private lManageDatabases As Boolean
    Private lQueryDatabase As Boolean
    Private lCreateWorkflows As Boolean
    Private lDeleteWorkflows As Boolean
    Private lEditVariables As Boolean
    Private lEditSharedVariables As Boolean
    Private lManageBackups As Boolean
    ''' <summary>
    ''' Kept as a single String; nothing here splits or parses it.
    ''' </summary>
    Private lAuthorizedDaemons As String
    Private lPassword As String
    Private lUsername As String
    Private lEnabled As Boolean
    Private lDescription As String
    Private lAllowMultiInstance As Boolean

    ''' <summary>
    ''' Exposes lAllowMultiInstance under a shorter name than its backing field.
    ''' </summary>
    Public Property MultiInstance As Boolean
        Get
            Return lAllowMultiInstance
        End Get
        Set(value As Boolean)
            ' Like every setter in this class, it stores the value unchanged, with no validation
            ' or side effect.
            lAllowMultiInstance = value
        End Set
    End Property
    Public Property Description As String
        Get
            Return lDescription
        End Get
        Set(ByVal value As String)
            lDescription = value
        End Set
    End Property
    ''' <summary>
    ''' Starts False, so a new account is disabled until it is set.
    ''' </summary>
    Public Property Enabled As Boolean
        Get
            Return lEnabled
        End Get
        Set(ByVal value As Boolean)
            lEnabled = value
        End Set
    End Property
    Public Property Username As String
        Get
            Return lUsername
        End Get
        Set(ByVal value As String)
            lUsername = value
        End Set
    End Property

    Public Property Password As String
        Get
            Return lPassword
        End Get
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property

    Public Property AuthorizedDaemons As String
        Get
            Return lAuthorizedDaemons
        End Get
        Set(ByVal Value As String)
            lAuthorizedDaemons = Value
        End Set
    End Property

    Public Property ManageBackups As Boolean
        Get
            Return lManageBackups
        End Get
        Set(ByVal Value As Boolean)
            lManageBackups = Value
        End Set
    End Property

    Public Property EditVariables As Boolean
        Get
            Return lEditVariables
        End Get
        Set(ByVal Value As Boolean)
            lEditVariables = Value
        End Set
    End Property

    Public Property EditSharedVariables As Boolean
        Get
            Return lEditSharedVariables
        End Get
        Set(ByVal Value As Boolean)
            lEditSharedVariables = Value
        End Set
    End Property

    Public Property DeleteWorkflows As Boolean
        Get
            Return lDeleteWorkflows
        End Get
        Set(ByVal Value As Boolean)
            lDeleteWorkflows = Value
        End Set
    End Property

    Public Property CreateWorkflows As Boolean
        Get
            Return lCreateWorkflows
        End Get
        Set(ByVal Value As Boolean)
            lCreateWorkflows = Value
        End Set
    End Property

    Public Property QueryDatabase As Boolean
        Get
            Return lQueryDatabase
        End Get
        Set(ByVal Value As Boolean)
            lQueryDatabase = Value
        End Set
    End Property

    Public Property ManageDatabases As Boolean
        Get
            Return lManageDatabases
        End Get
        Set(ByVal Value As Boolean)
            lManageDatabases = Value
        End Set
    End Property
    Public Property ManageServices As Boolean
        Get
            Return lManageServices
        End Get
        Set(ByVal Value As Boolean)
            lManageServices = Value
        End Set
    End Property
    Public Property SaveConfiguration As Boolean
        Get
            Return lSaveConfiguration
        End Get
        Set(ByVal Value As Boolean)
            lSaveConfiguration = Value
        End Set
    End Property
End Class
Class clsClient
    Public clientName As String
    ''' <summary>
    ''' Starts False until set.
    ''' </summary>
    Public Verified As Boolean
    ''' <summary>
    ''' Holds Nothing until an account is assigned; the reference is stored as given, so one
    ''' clsUserRights can be shared by several clients.
    ''' </summary>
    Public Account As clsUserRights
    Public LogFile As String
    ''' <summary>
    ''' A Long that starts at 0.
    ''' </summary>
    Public logSize As Long
End Class
