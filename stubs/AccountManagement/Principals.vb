' Stand-in for System.DirectoryServices.AccountManagement (System.DirectoryServices.AccountManagement.dll), which
' Mono does not have: PrincipalContext, UserPrincipal, GroupPrincipal and a group's Members, with only the members
' that the Active Directory commands (007) call. The work is done through System.DirectoryServices (LDAP in Mono)
' on the server that the context names. Users and groups are entries of Active Directory's classes "user" and
' "group" (ad.schema beside this file holds them for OpenLDAP), named CN=<name> and found by sAMAccountName. A user's
' state is kept where Active Directory keeps it (userAccountControl, accountExpires, pwdLastSet, lockoutTime), its
' password in userPassword; a group's scope and kind in groupType, its members' names in member. The binds carry no
' credentials, as the commands give none, so the directory must let them write.
Imports System.Linq

Namespace System.DirectoryServices.AccountManagement

    Public Enum ContextType
        Domain = 1
    End Enum

    Public Enum GroupScope
        Local = 0
        [Global] = 1
        Universal = 2
    End Enum

    ''' <summary>A directory server and the container where principals are created and looked up.</summary>
    Public Class PrincipalContext

        Private ReadOnly lServer As String
        Private ReadOnly lContainer As String

        Public Sub New(ByVal contextType As ContextType, ByVal name As String)
            Me.New(contextType, name, Nothing)
        End Sub

        Public Sub New(ByVal contextType As ContextType, ByVal name As String, ByVal container As String)
            lServer = name
            lContainer = container
        End Sub

        Friend Function Entry(ByVal dn As String) As DirectoryEntry
            Return New DirectoryEntry("LDAP://" & lServer & "/" & dn)
        End Function

        ''' <summary>The container; without one, the naming context that the server's root entry names.</summary>
        Friend Function Container() As DirectoryEntry
            If lContainer <> "" Then Return Entry(lContainer)
            Dim root As SearchResult = New DirectorySearcher(Entry(""), "(objectClass=*)", {"defaultNamingContext", "namingContexts"}, SearchScope.Base).FindOne()
            Return Entry(CStr(root.Properties(If(root.Properties.Contains("defaultNamingContext"), "defaultNamingContext", "namingContexts"))(0)))
        End Function

    End Class

    ''' <summary>A user or a group: an entry of the context's directory, written by Save.</summary>
    Public MustInherit Class Principal

        Private ReadOnly lContext As PrincipalContext
        Private ReadOnly lClass As String
        ' Nothing until the principal is saved or found
        Protected Entry As DirectoryEntry

        Public Property SamAccountName As String
        Public Property Name As String
        Public Property Description As String

        Protected Sub New(ByVal context As PrincipalContext, ByVal objectClass As String)
            lContext = context
            lClass = objectClass
        End Sub

        ''' <summary>Puts this kind's own values into Entry before it is written.</summary>
        Protected MustOverride Sub PutValues()

        ''' <summary>Reads this kind's own values from a found Entry.</summary>
        Protected MustOverride Sub GetValues()

        ''' <summary>Creates the entry (CN=Name, or CN=SamAccountName without a name) in the container, or writes the changes.</summary>
        Public Sub Save()
            If Entry Is Nothing Then
                Dim cn As String = If(Name, SamAccountName)
                Entry = lContext.Container().Children.Add("CN=" & cn, lClass)
                Entry.Properties("objectClass").Add(lClass)
                Entry.Properties("cn").Add(cn)
            End If
            Put("sAMAccountName", SamAccountName)
            Put("description", Description)
            PutValues()
            Entry.CommitChanges()
        End Sub

        Public Sub Delete()
            Entry.DeleteTree()
        End Sub

        ''' <summary>Finds the one entry of this class in the context whose account name is identity and reads it; False when there is none.</summary>
        Protected Function Load(ByVal identity As String) As Boolean
            Dim filter As String = "(&(objectClass=" & lClass & ")(sAMAccountName=" & identity.Replace("\", "\5c").Replace("*", "\2a").Replace("(", "\28").Replace(")", "\29") & "))"
            Dim found As SearchResultCollection = New DirectorySearcher(lContext.Container(), filter).FindAll()
            If found.Count > 1 Then Throw New InvalidOperationException("More than one principal has the name " & identity & ".")
            If found.Count = 0 Then Return False
            Entry = found(0).GetDirectoryEntry()
            SamAccountName = Value("sAMAccountName")
            Name = Value("cn")
            Description = Value("description")
            GetValues()
            Return True
        End Function

        ''' <summary>Sets an attribute to one value; Nothing leaves it as it is.</summary>
        Protected Sub Put(ByVal attribute As String, ByVal newValue As Object)
            If newValue IsNot Nothing Then Entry.Properties(attribute).Value = CStr(newValue)
        End Sub

        Protected Function Value(ByVal attribute As String) As String
            Return CStr(Entry.Properties(attribute).Value)
        End Function

        ''' <summary>The entry's distinguished name, from its path LDAP://server[:port]/dn.</summary>
        Friend ReadOnly Property DistinguishedName As String
            Get
                Return Uri.UnescapeDataString(Entry.Path.Substring(Entry.Path.IndexOf("/"c, Entry.Path.IndexOf("//") + 2) + 1))
            End Get
        End Property

    End Class

    Public Class UserPrincipal
        Inherits Principal

        ' userAccountControl flags: disabled, password cannot change, normal account, password never expires
        Private Const AccountDisabled As Integer = &H2, CannotChangePassword As Integer = &H40, NormalAccount As Integer = &H200, DontExpirePassword As Integer = &H10000
        ' A new account stays disabled until it is enabled
        Private lControl As Integer = NormalAccount Or AccountDisabled

        Public Property UserPrincipalName As String
        Public Property AccountExpirationDate As Date?

        Public Sub New(ByVal context As PrincipalContext)
            MyBase.New(context, "user")
        End Sub

        Public Shared Function FindByIdentity(ByVal context As PrincipalContext, ByVal identityValue As String) As UserPrincipal
            Dim user As New UserPrincipal(context)
            Return If(user.Load(identityValue), user, Nothing)
        End Function

        Public Property Enabled As Boolean
            Get
                Return Not Flag(AccountDisabled)
            End Get
            Set(ByVal value As Boolean)
                Flag(AccountDisabled) = Not value
            End Set
        End Property

        Public Property PasswordNeverExpires As Boolean
            Get
                Return Flag(DontExpirePassword)
            End Get
            Set(ByVal value As Boolean)
                Flag(DontExpirePassword) = value
            End Set
        End Property

        Public Property UserCannotChangePassword As Boolean
            Get
                Return Flag(CannotChangePassword)
            End Get
            Set(ByVal value As Boolean)
                Flag(CannotChangePassword) = value
            End Set
        End Property

        Private Property Flag(ByVal bit As Integer) As Boolean
            Get
                Return (lControl And bit) <> 0
            End Get
            Set(ByVal value As Boolean)
                lControl = If(value, lControl Or bit, lControl And Not bit)
            End Set
        End Property

        ''' <summary>Sets the password of the saved account at once.</summary>
        Public Sub SetPassword(ByVal newPassword As String)
            Write("userPassword", newPassword)
        End Sub

        ''' <summary>Marks the password as expired, so that it must be changed at the next logon.</summary>
        Public Sub ExpirePasswordNow()
            Write("pwdLastSet", 0)
        End Sub

        Public Function IsAccountLockedOut() As Boolean
            Return Val(Value("lockoutTime")) > 0
        End Function

        Public Sub UnlockAccount()
            Write("lockoutTime", 0)
        End Sub

        Private Sub Write(ByVal attribute As String, ByVal newValue As Object)
            Put(attribute, newValue)
            Entry.CommitChanges()
        End Sub

        Protected Overrides Sub PutValues()
            Put("userPrincipalName", UserPrincipalName)
            Put("userAccountControl", lControl)
            If AccountExpirationDate.HasValue Then Put("accountExpires", AccountExpirationDate.Value.ToFileTimeUtc())
        End Sub

        Protected Overrides Sub GetValues()
            UserPrincipalName = Value("userPrincipalName")
            If Value("userAccountControl") IsNot Nothing Then lControl = CInt(Value("userAccountControl"))
        End Sub

    End Class

    Public Class GroupPrincipal
        Inherits Principal

        ' groupType: the scope's flag, by GroupScope (domain local 4, global 2, universal 8), and the top bit for a security group
        Private Shared ReadOnly ScopeFlags() As Integer = {4, 2, 8}

        Public Property GroupScope As GroupScope = GroupScope.Global
        Public Property IsSecurityGroup As Boolean = True
        Public ReadOnly Property Members As New PrincipalCollection

        Public Sub New(ByVal context As PrincipalContext)
            MyBase.New(context, "group")
        End Sub

        Public Shared Function FindByIdentity(ByVal context As PrincipalContext, ByVal identityValue As String) As GroupPrincipal
            Dim group As New GroupPrincipal(context)
            Return If(group.Load(identityValue), group, Nothing)
        End Function

        Protected Overrides Sub PutValues()
            Put("groupType", ScopeFlags(GroupScope) Or If(IsSecurityGroup, &H80000000, 0))
            If Not Members.Changed Then Return
            Dim member As PropertyValueCollection = Entry.Properties("member")
            For Each dn As String In member.Cast(Of String).ToList()
                If Not Members.Names.Contains(dn) Then member.Remove(dn)
            Next
            For Each dn As String In Members.Names
                If Not member.Contains(dn) Then member.Add(dn)
            Next
        End Sub

        Protected Overrides Sub GetValues()
            Dim type As Integer = CInt(Value("groupType"))
            GroupScope = CType(Array.IndexOf(ScopeFlags, type And &HE), GroupScope)
            IsSecurityGroup = type < 0
            Members.Names.AddRange(Entry.Properties("member").Cast(Of String))
        End Sub

    End Class

    ''' <summary>A group's members by their distinguished names; Save on the group writes them.</summary>
    Public Class PrincipalCollection

        Friend ReadOnly Names As New List(Of String)
        Friend Changed As Boolean

        Public Function Contains(ByVal principal As Principal) As Boolean
            Return Names.Exists(Function(n) String.Equals(n, principal.DistinguishedName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Sub Add(ByVal principal As Principal)
            Names.Add(principal.DistinguishedName)
            Changed = True
        End Sub

        Public Function Remove(ByVal principal As Principal) As Boolean
            Remove = Names.RemoveAll(Function(n) String.Equals(n, principal.DistinguishedName, StringComparison.OrdinalIgnoreCase)) > 0
            Changed = Changed Or Remove
        End Function

    End Class

End Namespace
