' Carries out Active Directory user and group commands: creating, modifying and deleting users,
' and creating and deleting groups, each driven by a positional Data string array. Every Run*
' entry point first calls GetDomainInfo, which turns the domain name and optional OU into
' module-level server, base DN and LDAP path fields. All other helpers read those fields, so they
' are valid only after that call, and every command in the module shares them. User creation
' chains CreateUser, ModifyUser and SetUser, and each step runs only if the one before returned
' True. Failures are logged rather than rethrown.
Imports System.DirectoryServices.AccountManagement
Imports System.DirectoryServices
Imports System.Text.RegularExpressions

Module modActiveDirectory
    ''' <summary>
    ''' Shared state filled in by GetDomainInfo. lDomain is the base DN and lServer is the host used
    ''' in LDAP paths and principal contexts. lDomain2 is the container DN for new accounts and
    ''' lookups. lDomainLDAP and lDomainLDAP2 are full LDAP URLs used by the group-delete path.
    ''' </summary>
    Private lDomain As String = ""
    Private lDomainOrg As String
    Private lDomain2 As String
    Private lDomainLDAP As String
    Private lDomainLDAP2 As String
    Private lServer As String

    ''' <summary>
    ''' Derives the server name and DN strings from a DNS-style domain, an optional OU and an
    ''' optional group name, and stores them in the module fields.
    ''' </summary>
    Private Sub GetDomainInfo(strDomain As String, strOU As String, strGroup As String)
        Dim d
        Try
            Dim arrDomain() As String
            Dim strServer As String
            Dim strDomainPath As String
            Dim arrServer() As String
            Dim strTemp As String
            Dim i As Integer

            lDomainOrg = strDomain
            strServer = ""
            strDomainPath = ""

            ' With no domain given, the base path comes from the defaultNamingContext of the
            ' directory's rootDSE, and the server part stays empty.
            If strDomain = "" Then
                d = New DirectoryEntry("LDAP://rootDSE/" & strDomain)
                strDomainPath = d.Properties("defaultNamingContext").Value
                lDomainOrg = ""
                arrServer = strDomainPath.Split(".")
                For Each strTemp In arrServer
                    lDomainOrg = lDomainOrg & strTemp & ","
                Next
                lDomainOrg = lDomainOrg.Substring(0, lDomainOrg.Length - 1)
            ElseIf strDomain.Contains(".") Then
                ' Splits a dotted domain into labels and uses the first label as the server, so
                ' "corp.example.com" gives server "corp" and path "DC=corp,DC=example,DC=com".
                arrDomain = strDomain.Split(".")
                strServer = arrDomain(0)
                For i = 0 To arrDomain.Length - 1
                    ' Empty labels are skipped, so "corp..com" still yields "DC=corp,DC=com".
                    If arrDomain(i) <> "" Then
                        strDomainPath = strDomainPath & "DC=" & arrDomain(i) & ","
                    End If
                Next
                ' Drops the trailing comma left by the loop above.
                If Right(strDomainPath, 1) = "," Then
                    strDomainPath = Left(strDomainPath, strDomainPath.Length - 1)
                End If
            Else
                ' A single-label domain such as "corp" is used both as the server and as the only
                ' DC component, giving "DC=corp".
                strServer = strDomain
                strDomainPath = "DC=" & strDomain
            End If

            ' Without an OU, new objects go under "OU=groups" and the user LDAP path points at
            ' "OU=Users", both beneath the domain DN.
            If strOU = "" Then
                lDomain2 = "OU=groups," & strDomainPath
                lDomainLDAP = "LDAP://" & strServer & "/OU=Users," & strDomainPath
                lDomainLDAP2 = "LDAP://" & strServer & "/" & strDomainPath
            Else
                lDomain2 = strOU & "," & strDomainPath
                If strGroup <> "" Then
                    lDomainLDAP = "LDAP://" & strServer & "/CN=" & strGroup & "," & strOU & "," & strDomainPath
                Else
                    lDomainLDAP = "LDAP://" & strServer & "/OU=" & strOU & "," & strDomainPath
                End If
                lDomainLDAP2 = "LDAP://" & strServer & "/" & strOU & "," & strDomainPath
            End If

            ' lDomain and lServer are assigned last, so an exception earlier in the method leaves
            ' them holding the previous command's values.
            lDomain = strDomainPath
            lServer = strServer
        Catch ex As Exception
            ' The error is logged but not rethrown, so the calling command carries on with
            ' whatever the fields already held.
            If ex.Message.Trim <> "" Then Call LogMessage("Error in 'GetDomainInfo': " & ex.Message, LogMessageEnum.eError, True,)
        Finally
            d = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Creates a user account from Data. Data(1) is the domain, Data(3) the username and Data(4)
    ''' the optional OU. It does nothing but warn when the username already exists.
    ''' </summary>
    Friend Sub RunADcreateUser(Data() As String)
        Try

            Call GetDomainInfo(Data(1), Data(4), "")

            Call lLogMessage("Creating user on domain: " & lDomain, LogMessageEnum.eNormal, gAutoLog)

            If Data(4) <> "" Then
                Call lLogMessage("Creating user in OU: " & Data(4), LogMessageEnum.eNormal, gAutoLog)
            End If

            Call lLogMessage("Creating user: " & Data(3), LogMessageEnum.eNormal, gAutoLog)

            If userExists(Data(3)) Then
                LogMessage("User already exists.", LogMessageEnum.eWarning, True)
            Else
                ' The three steps run in order, and each runs only if the previous one returned
                ' True. ModifyUser is called silently here and needs the account that CreateUser
                ' has just saved.
                If CreateUser(Data) Then
                    If ModifyUser(Data, True) Then
                        SetUser(Data, True)
                    End If
                End If
            End If

            Call lLogMessage("Finished creating user.", LogMessageEnum.eNormal, gAutoLog)

        Catch ex As Exception
            LogMessage("Error while running command 'create' for adUsers command file from " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a user by sAMAccountName under the domain root and returns its DirectoryEntry. It
    ''' returns Nothing when there is no match, because FindOne then yields Nothing, so
    ''' GetDirectoryEntry throws and the Catch runs.
    ''' </summary>
    Private Function getUser(strUsername As String) As DirectoryEntry
        Dim dirSearcher As System.DirectoryServices.DirectorySearcher
        Try
            Dim dirEntry = New System.DirectoryServices.DirectoryEntry("LDAP://" & lServer & "/" & lDomain)

            Dim strSearchString = "(&(ObjectClass=user)(SAMAccountName=" & EscapeLdapFilter(strUsername) & "))"

            dirSearcher = New System.DirectoryServices.DirectorySearcher(dirEntry, strSearchString)

            getUser = dirSearcher.FindOne.GetDirectoryEntry
        Catch ex As Exception
            getUser = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Works like getUser but returns only whether a match was found. A connection or search error
    ''' also returns False, so it cannot be told apart from a missing user.
    ''' </summary>
    Private Function userExists(strUser As String) As Boolean
        Dim dirSearcher As System.DirectoryServices.DirectorySearcher
        Try
            Dim deUserSearch = New DirectoryEntry("LDAP://" & lServer & "/" & lDomain)

            Dim strSearchString = "(&(ObjectClass=user)(SAMAccountName=" & EscapeLdapFilter(strUser) & "))"

            dirSearcher = New System.DirectoryServices.DirectorySearcher(deUserSearch, strSearchString)

            userExists = (Not dirSearcher.FindOne.GetDirectoryEntry Is Nothing)
        Catch ex As Exception
            userExists = False
        End Try
    End Function

    ''' <summary>
    ''' Searches for the group only within the lDomain2 container, not the whole domain.
    ''' </summary>
    Private Function groupExists(strGroup As String) As Boolean
        Try
            Dim deGroup = GetGroupPrincipal(strGroup, lDomain2)

            groupExists = Not deGroup Is Nothing
        Catch ex As Exception
            groupExists = False
        End Try
    End Function

    ''' <summary>
    ''' Modifies an existing user with the same Data layout as RunADcreateUser. SetUser runs with
    ''' bCreate False, so group removals in Data(15) are also applied.
    ''' </summary>
    Public Sub RunADmodifyUser(Data() As String)
        Try

            Call GetDomainInfo(Data(1), Data(4), "")

            Call lLogMessage("Modifying user on server: " & lDomain, LogMessageEnum.eNormal, gAutoLog)

            If Data(4) <> "" Then Call lLogMessage("Modifying user in OU: " & Data(4), LogMessageEnum.eNormal, gAutoLog)
            Call lLogMessage("Modifying user: " & Data(3), LogMessageEnum.eNormal, gAutoLog)

            If userExists(Data(3)) Then
                If ModifyUser(Data, False) Then
                    SetUser(Data, False)
                End If
            Else
                Call lLogMessage("User doesn't exist.", LogMessageEnum.eWarning, True)
            End If

            Call lLogMessage("Finished modifying user.", LogMessageEnum.eNormal, gAutoLog)

        Catch ex As Exception
            LogMessage("Error while running command 'modify' for adUsers command file from " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a user named in Data(4), not Data(3) as in create and modify. The domain root is
    ''' used because an empty OU is passed.
    ''' </summary>
    Friend Sub RunADdeleteUser(Data() As String)
        Try
            Call GetDomainInfo(Data(1), "", "")

            Call lLogMessage("Deleting user on server: " & lDomain, LogMessageEnum.eNormal, gAutoLog)
            Call lLogMessage("Deleting user: " & Data(4), LogMessageEnum.eNormal, gAutoLog)

            If userExists(Data(4)) Then
                Call lLogMessage("" & Data(4) & "from server: " & lDomain & ";", LogMessageEnum.eNormal, gAutoLog)

                ' Without a container, the principal lookup spans the whole domain. If it returns
                ' Nothing, the Delete call below throws and the outer Catch logs the error.
                Dim deUser = GetUserPrincipal(Data(4))

                deUser.Delete()

                Call lLogMessage("User deleted.", LogMessageEnum.eNormal, gAutoLog)

            Else
                Call lLogMessage("User doesn't exists.", LogMessageEnum.eWarning, True)
            End If

            Call lLogMessage("Finished deleting user.", LogMessageEnum.eNormal, gAutoLog)

        Catch ex As Exception
            LogMessage("Error while running command 'delete' for adUsers command file from " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a group. Data(3) is the OU, Data(4) the name, Data(5) the scope, Data(6) the type
    ''' and Data(7) the description.
    ''' </summary>
    Friend Sub RunADcreateGroup(Data() As String, DataOrg() As String)
        Dim deGroup As GroupPrincipal
        Dim strType As String
        Dim context As PrincipalContext
        Try
            Call GetDomainInfo(Data(1), Data(3), Data(4))

            Call lLogMessage("Creating group on domain: " & lDomain, LogMessageEnum.eNormal, gAutoLog)

            If Data(3) <> "" Then
                Call lLogMessage("Looking for OU: " & Data(3), LogMessageEnum.eNormal, gAutoLog)
            End If

            Call lLogMessage("Creating group: " & Data(4), LogMessageEnum.eNormal, gAutoLog)

            If Not groupExists(Data(4)) Then
                ' The principal context is bound to lDomain2, so the new group is saved in that
                ' container.
                context = New PrincipalContext(ContextType.Domain, lServer, lDomain2)
                deGroup = New GroupPrincipal(context)

                deGroup.SamAccountName = Data(4)
                deGroup.Name = Data(4)
                deGroup.Description = Data(7)

                ' Any scope other than "DomainLocal" or "Universal", including an empty one, produces
                ' a Global group.
                Select Case Data(5)
                    Case "DomainLocal"
                        deGroup.GroupScope = GroupScope.Local
                        strType = "Domain local"
                    Case "Universal"
                        deGroup.GroupScope = GroupScope.Universal
                        strType = "Universal"
                    Case Else
                        deGroup.GroupScope = GroupScope.Global
                        strType = "Global"
                End Select

                ' Only the exact value "Security" makes a security group, and anything else yields
                ' a distribution group. With "Universal" and "Security" the log reads "Universal
                ' Security".
                Select Case Data(6)
                    Case Is = "Security"
                        deGroup.IsSecurityGroup = True
                        strType = strType & " Security"
                    Case Else
                        deGroup.IsSecurityGroup = False
                        strType = strType & " Distribution"
                End Select

                ' Nothing is written to the directory until this Save.
                deGroup.Save()

                Call lLogMessage("Default Group Type: " & strType, LogMessageEnum.eNormal, gAutoLog)
                Call lLogMessage("Finished creating group: " & Data(4) & ".", LogMessageEnum.eNormal, gAutoLog)
            Else
                Call lLogMessage("Group already exists.", LogMessageEnum.eWarning, True)
            End If

            Call lLogMessage("Finished creating group.", LogMessageEnum.eNormal, gAutoLog)

        Catch ex As Exception
            LogMessage("Error while running command 'create' for adGroups command file from " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the group named in Data(4) from the container given by Data(3). Members are removed
    ''' first only when Data(5) is "1".
    ''' </summary>
    Friend Sub RunADdeleteGroup(Data() As String)
        Dim dePrincipal
        Dim domainGroup
        Try
            Call GetDomainInfo(Data(1), Data(3), Data(4))

            Call lLogMessage("Deleting group on domain: " & lDomain, LogMessageEnum.eNormal, gAutoLog)
            If Data(2) <> "" Then
                Call lLogMessage("Deleting group in OU: " & Data(3), LogMessageEnum.eNormal, gAutoLog)
            End If

            Call lLogMessage("Deleting group: " & Data(4), LogMessageEnum.eNormal, gAutoLog)
            ' Because GetDomainInfo received the group name, this entry points at the group object
            ' itself. It is passed to RemoveGroupMembers as the group whose member list is edited.
            dePrincipal = New DirectoryEntry(lDomainLDAP)

            If dePrincipal Is Nothing Then
                Call lLogMessage("specified OU not found.", LogMessageEnum.eWarning, True)
            Else
                If Data(5) = "1" Then
                    Call lLogMessage("Deleting group: " & Data(4) & " on domain: " & lDomain & ";", LogMessageEnum.eNormal, gAutoLog)

                    Call RemoveGroupMembers(Data, dePrincipal)
                Else
                    Call lLogMessage("Unsupported Group delete type: " & Data(4) & " on domain: " & lDomain & ";", LogMessageEnum.eNormal, gAutoLog)
                End If

                domainGroup = New DirectoryEntry(lDomainLDAP2)
                ' Removes the child "CN=<name>" from the OU-level container. Children.Find throws
                ' when no such child exists, and that exception reaches the outer Catch.
                domainGroup.Children.Remove(domainGroup.Children.Find("CN=" & Data(4)))
                domainGroup = Nothing

                Call lLogMessage("Group deleted.", LogMessageEnum.eNormal, gAutoLog)
            End If

            Call lLogMessage("", LogMessageEnum.eNormal, gAutoLog)

            dePrincipal = Nothing
        Catch ex As Exception
            LogMessage("Error running command 'delete': " & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the member attribute of the group entry passed in. It searches under lDomainLDAP for
    ''' the CN given in Data(4) to read the current member DNs. domainGroup is typed Object, so its
    ''' Properties and CommitChanges calls are late-bound.
    ''' </summary>
    Private Sub RemoveGroupMembers(Data() As String, domainGroup As Object)
        Try
            Dim i As Integer = 0
            Dim dsResult As DirectorySearcher = New DirectorySearcher()
            Dim deParent = New DirectoryEntry(lDomainLDAP)

            If Not dsResult Is Nothing Then
                With dsResult
                    .SearchRoot = deParent
                    .Filter = "(CN=" & EscapeLdapFilter(Data(4)) & ")"
                End With

                ' The member attribute holds distinguished names. If the search finds nothing,
                ' FindOne returns Nothing and this line throws into the Catch.
                Dim members As Object = dsResult.FindOne.GetDirectoryEntry().Properties("member")

                If members Is Nothing = False Then
                    For Each member As Object In members
                        ' Each DN is wrapped in an LDAP path only so the log line below can show
                        ' it.
                        Dim userToDelete As DirectoryEntry = New DirectoryEntry("LDAP://" & CStr(member))

                        If Not userToDelete Is Nothing Then
                            ' Removes each DN from the passed-in entry's member values. These
                            ' changes stay local until CommitChanges.
                            domainGroup.Properties("member").Remove(member)

                            i += 1
                            Call lLogMessage("Removed User " & userToDelete.Path.Remove(0, 7) & ".", LogMessageEnum.eNormal, gAutoLog)
                        End If
                    Next
                    ' All removals are written in one commit after the loop.
                    domainGroup.CommitChanges()
                End If

                ' i counts removed members, and zero means the group had no members.
                If i = 0 Then
                    Call LogMessage("No users in this group.  Isn't this fun.", LogMessageEnum.eWarning, True)
                End If

                members = Nothing
            Else
                Call LogMessage("group matching the criteria was not found.", LogMessageEnum.eWarning, True)
            End If

            deParent = Nothing
            dsResult = Nothing

        Catch ex As Exception
            If ex.Message.Trim <> "" Then Call LogMessage("Error in 'RemoveGroupMembers': " & ex.Message, LogMessageEnum.eError, True,)
        End Try
    End Sub

    ''' <summary>
    ''' Removes one user from an already loaded group. It returns True only when the user was a
    ''' member and the group was saved. A missing user or group, a non-member or an error all return
    ''' False.
    ''' </summary>
    Public Function RemoveUserFromGroup(userName As String, domainGroup As GroupPrincipal) As Boolean
        Try
            ' The greedy pattern strips everything up to and including the last backslash, so
            ' "CORP\jsmith" becomes "jsmith". The user is then looked up across the whole domain.
            Dim pUser As UserPrincipal = GetUserPrincipal(Regex.Replace(userName, "^.*\" + "\", "", RegexOptions.IgnoreCase))

            If pUser Is Nothing Then
                Call lLogMessage("User: " & userName & " not found", LogMessageEnum.eError, True)
                Return False
            End If

            If domainGroup Is Nothing Then
                Call lLogMessage("Couldn't open group", LogMessageEnum.eError, True)
            ElseIf domainGroup.Members.Contains(pUser) Then
                domainGroup.Members.Remove(pUser)

                domainGroup.Save()

                Call lLogMessage("Removed User: " & userName & " from Domain Group.", LogMessageEnum.eNormal, gAutoLog)

                Return True
            End If

            pUser = Nothing
            Return False
        Catch ex As Exception
            If ex.Message.Trim <> "" Then Call LogMessage("Error in 'RemoveUserFromGroup': " & ex.Message, LogMessageEnum.eError, True,)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates the account in the lDomain2 container. Both sAMAccountName and UserPrincipalName are
    ''' set to the bare username from Data(3), and the password comes from Data(7).
    ''' </summary>
    Private Function CreateUser(Data() As String) As Boolean
        Dim context As PrincipalContext
        Dim deUserNew As UserPrincipal

        Try
            Call lLogMessage("Creating User:" & Data(3) & " inside of domain: " & lDomain & ";", LogMessageEnum.eNormal, gAutoLog)

            context = New PrincipalContext(ContextType.Domain, lServer, lDomain2)
            deUserNew = New UserPrincipal(context)
            deUserNew.SamAccountName = Data(3)
            deUserNew.UserPrincipalName = Data(3)
            ' The account is saved first, then the password is set, the account is enabled and it
            ' is saved again. A failure after the first Save leaves the account in the directory
            ' even though the function returns False.
            deUserNew.Save()
            deUserNew.SetPassword(Data(7))
            deUserNew.Enabled = True
            deUserNew.Save()

            Call lLogMessage("User " & Data(3) & " created successfully.", LogMessageEnum.eNormal, gAutoLog)

            Return True
        Catch ex As Exception
            If ex.Message.Trim <> "" Then Call LogMessage("Error creating user: " & ex.Message, LogMessageEnum.eError, True,)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Applies account flags, password settings and group membership to a user found by name within
    ''' the lDomain2 container. Any exception aborts the remaining steps and is only logged.
    ''' </summary>
    Private Sub SetUser(Data() As String, bCreate As Boolean)
        Dim deUser As UserPrincipal
        Dim strGrp() As String
        Dim deGroup As GroupPrincipal
        Dim i As Integer
        Dim j As Integer

        Try
            Call lLogMessage("Setting other (non-AD) user properties", LogMessageEnum.eNormal, gAutoLog)

            deUser = GetUserPrincipal(Data(3), lDomain2)

            If gCommandName = "" Or gCommandName = "" And Not Data(16) = "" Then
                Select Case Data(5)
                    Case ""
                        deUser.Enabled = False
                        Call lLogMessage("", LogMessageEnum.eNormal, gAutoLog)
                    Case ""
                        deUser.Enabled = True
                        Call lLogMessage("", LogMessageEnum.eNormal, gAutoLog)
                End Select

                If Data(6) = "" Then
                    deUser.SetPassword(Data(7))
                    Call lLogMessage("", LogMessageEnum.eNormal, gAutoLog)
                End If

                Select Case Data(8)
                    Case ""
                        deUser.PasswordNeverExpires = True
                        Call lLogMessage("", LogMessageEnum.eNormal, gAutoLog)
                    Case ""
                        deUser.PasswordNeverExpires = False
                        deUser.AccountExpirationDate = CDate(DateAdd("", CDbl(Data(9)), Now).ToString)
                        Call LogMessage("" & DateAdd("", CDbl(Data(9)), Now).ToString, LogMessageEnum.eNormal, gAutoLog)
                End Select

                If Data(10) = "" Then
                    deUser.ExpirePasswordNow()
                    Call lLogMessage("", LogMessageEnum.eNormal, gAutoLog)
                End If

                If Data(11) = "" Then
                    deUser.UserCannotChangePassword = True
                Else
                    deUser.UserCannotChangePassword = False
                End If

                If Data(11) = "true" Then
                    Call lLogMessage("Requiring new password", LogMessageEnum.eNormal, gAutoLog)
                End If

                If Data(12) = "false" Then
                    If deUser.IsAccountLockedOut Then
                        deUser.UnlockAccount()
                        Call lLogMessage("Unlocking account", LogMessageEnum.eNormal, gAutoLog)
                    End If
                End If

                deUser.Save()
            End If

            If gCommandName = "" Or gCommandName = "" And Not Data(17) = "" Then
                If Data(14) <> "" Then
                    ' Data(14) is a semicolon-separated list of groups to add, and empty entries
                    ' from doubled or trailing semicolons are skipped.
                    strGrp = Split(Data(14), ";", -1, CompareMethod.Text)

                    For i = 0 To strGrp.Length - 1
                        If strGrp(i) <> "" Then
                            Call lLogMessage("" & strGrp(i), LogMessageEnum.eNormal, gAutoLog)

                            ' Any "DOMAIN\" prefix is stripped as in RemoveUserFromGroup, and the
                            ' group is then found anywhere in the domain.
                            deGroup = GetGroupPrincipal(Regex.Replace(strGrp(i), "^.*\" + "\", "", RegexOptions.IgnoreCase))

                            If Not deGroup Is Nothing Then
                                ' The membership check avoids adding the user a second time. Each
                                ' group is saved right after its own change.
                                If deGroup.Members.Contains(deUser) Then
                                    Call lLogMessage("", LogMessageEnum.eWarning, gAutoLog)
                                Else
                                    deGroup.Members.Add(deUser)
                                    deGroup.Save()
                                    Call lLogMessage("", LogMessageEnum.eNormal, gAutoLog)
                                End If
                            Else
                                Call lLogMessage("", LogMessageEnum.eError, True)
                            End If
                        End If
                    Next
                End If

                ' Removals from the Data(15) list happen only on modify, never on create.
                If Data(15) <> "" And Not bCreate Then
                    strGrp = Split(Data(15), ";", -1, CompareMethod.Text)

                    For j = 0 To strGrp.Length - 1
                        If strGrp(j) <> "" Then
                            Call lLogMessage("Removing user from group: " & strGrp(j), LogMessageEnum.eNormal, gAutoLog)

                            deGroup = GetGroupPrincipal(Regex.Replace(strGrp(j), "^.*\" + "\", "", RegexOptions.IgnoreCase))

                            If Not deGroup Is Nothing Then
                                If deGroup.Members.Contains(deUser) Then
                                    deGroup.Members.Remove(deUser)
                                    deGroup.Save()
                                    Call lLogMessage("Removed user from group.", LogMessageEnum.eNormal, gAutoLog)
                                Else
                                    Call lLogMessage("User is not a member of the group that is being removed.", LogMessageEnum.eWarning, gAutoLog)
                                End If
                            Else
                                Call lLogMessage("", LogMessageEnum.eError, True)
                            End If
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            LogMessage("Error setting the user: " & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the user's DirectoryEntry and applies the tab-separated attribute list in Data(13).
    ''' When its gating condition is not met it returns True, so the caller still goes on to
    ''' SetUser.
    ''' </summary>
    Private Function ModifyUser(Data() As String, bSilent As Boolean) As Boolean
        Dim dsUser As DirectoryEntry

        Try
            If gCommandName = "" Or gCommandName = "" And Not Data(18) = "" Then
                dsUser = getUser(Data(3))

                If dsUser Is Nothing Then
                    Call LogMessage("Can't modify user because the user was not found", LogMessageEnum.eError, True)
                    Return False
                Else
                    ' The result of ModifyUserProps decides whether SetUser runs afterwards.
                    Return ModifyUserProps(dsUser, Data(13), bSilent)
                End If
            Else
                Return True
            End If

        Catch ex As Exception
            Call LogMessage("Error in 'ModifyUser': " & ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Applies attribute assignments from a multi-line string to one user entry. Each non-empty
    ''' line is split on tabs, and fields 2 and 3 are the attribute name and value.
    ''' </summary>
    Private Function ModifyUserProps(deUser As DirectoryEntry, propList As String, bSilent As Boolean) As Boolean
        Dim propValue() As String
        Dim aProps() As String
        Dim i As Integer
        Try
            If Not bSilent Then
                Call lLogMessage("modifying values specified in the file", LogMessageEnum.eNormal, gAutoLog)
            End If

            aProps = Split(propList, vbNewLine, -1, CompareMethod.Text)

            For i = 0 To aProps.Length - 1
                If aProps(i) <> "" Then
                    ' A line with fewer than four tab-separated fields throws IndexOutOfRange,
                    ' which skips the remaining lines and returns False. For example,
                    ' "a<TAB>b<TAB>department<TAB>Sales" sets department to Sales.
                    propValue = Split(aProps(i), vbTab, -1, CompareMethod.Text)
                    If SetProperty(deUser, propValue(2), propValue(3)) Then
                        Call lLogMessage("Set '" & propValue(2) & "' to: " & propValue(3), LogMessageEnum.eNormal, gAutoLog)
                    End If
                End If
            Next

            ' SetProperty already commits each property, and this final commit flushes anything
            ' still pending on the entry.
            deUser.CommitChanges()

            Return True
        Catch ex As Exception
            Call LogMessage("Error setting additional properties for the user: " & ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Logs a message that may contain line breaks as separate entries, one per non-empty line, so
    ''' an empty message logs nothing. Logging errors are swallowed so they never interrupt a
    ''' directory operation.
    ''' </summary>
    Private Sub lLogMessage(ByVal strMessage As String, ByVal Mtype As LogMessageEnum, ByVal bLog As Boolean)
        Dim cStrArray() As String
        Dim i As Integer

        Try
            cStrArray = Split(strMessage, vbNewLine, -1, CompareMethod.Text)

            For i = 0 To UBound(cStrArray)
                If cStrArray(i) <> "" Then
                    Call LogMessage(cStrArray(i), Mtype, bLog)
                End If
            Next

        Catch
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Writes one attribute to a directory entry and commits it at once. It returns True when the
    ''' value is Nothing, since nothing is changed then. It returns False when a photo file is
    ''' missing or an error is raised.
    ''' </summary>
    Private Function SetProperty(ByVal de As DirectoryEntry, ByVal pName As String, ByVal pValue As String) As Boolean
        Dim fs As System.IO.FileStream
        Dim lBinary As System.IO.BinaryReader
        Dim lValue As Byte()

        Try
            If pValue Is Nothing = False Then
                ' The name is compared in upper case, so "jpegPhoto" and "thumbnailPhoto" in any
                ' casing take the binary path, and pValue is treated as a file path.
                If pName.ToUpper = "JPEGPHOTO" Or pName.ToUpper = "THUMBNAILPHOTO" Then
                    If System.IO.File.Exists(pValue) Then
                        Call LogMessage("Adding photo: " & pValue & " to property: " & pName, LogMessageEnum.eNormal, gAutoLog, False)

                        fs = New System.IO.FileStream(pValue, System.IO.FileMode.Open)
                        Using fs

                            lBinary = New System.IO.BinaryReader(fs)
                            Using lBinary
                                lBinary.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)

                                lValue = New Byte(CInt(lBinary.BaseStream.Length - 1)) {}
                                ' Reads the whole file into a byte array. A file longer than
                                ' Integer.MaxValue bytes overflows CInt and ends in the Catch.
                                lValue = lBinary.ReadBytes(CInt(lBinary.BaseStream.Length))
                                ' Clearing before Insert leaves the photo attribute with exactly
                                ' one binary value.
                                de.Properties(pName).Clear()
                                de.Properties(pName).Insert(0, lValue)
                                de.CommitChanges()
                            End Using
                        End Using
                    Else
                        Call LogMessage("File: " & pName & " not found at: " & pValue, LogMessageEnum.eError, True, False)
                        Return False
                    End If
                Else
                    ' An existing attribute has only its first value replaced. A missing one gets
                    ' the value added as its first entry.
                    If de.Properties.Contains(pName) Then
                        de.Properties(pName)(0) = pValue
                    Else
                        de.Properties(pName).Add(pValue)
                    End If

                    de.CommitChanges()
                End If

            End If
            Return True

        Catch ex As Exception
            If ex.Message.Trim <> "" Then Call LogMessage("Error setting property: " & ex.Message, LogMessageEnum.eError, True,)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Finds a user by any identity form that FindByIdentity accepts, optionally restricted to a
    ''' container DN. It returns Nothing when no user is found or an error occurs, and errors are
    ''' logged.
    ''' </summary>
    Private Function GetUserPrincipal(strIdentity As String, Optional strContainer As String = "") As UserPrincipal
        Try
            If strContainer = "" Then
                GetUserPrincipal = UserPrincipal.FindByIdentity(New PrincipalContext(ContextType.Domain, lServer), strIdentity)
            Else
                GetUserPrincipal = UserPrincipal.FindByIdentity(New PrincipalContext(ContextType.Domain, lServer, strContainer), strIdentity)
            End If

        Catch ex As Exception
            LogMessage("Error in GetUserPrincipal: " & ex.Message, LogMessageEnum.eError, True)
            GetUserPrincipal = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The group counterpart of GetUserPrincipal, with the same container and error handling.
    ''' Callers test its result for Nothing to decide whether the group exists.
    ''' </summary>
    Private Function GetGroupPrincipal(strIdentity As String, Optional strContainer As String = "") As GroupPrincipal
        Try
            If strContainer = "" Then
                GetGroupPrincipal = GroupPrincipal.FindByIdentity(New PrincipalContext(ContextType.Domain, lServer), strIdentity)
            Else
                GetGroupPrincipal = GroupPrincipal.FindByIdentity(New PrincipalContext(ContextType.Domain, lServer, strContainer), strIdentity)
            End If

        Catch ex As Exception
            Call LogMessage("Error in GetGroupPrincipal: " & ex.Message, LogMessageEnum.eError, True)
            GetGroupPrincipal = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Escapes a value for use inside an LDAP search filter by turning each filter metacharacter
    ''' into a backslash and two hex digits. For example, "a*(b)" becomes "a\2a\28b\29", and Nothing
    ''' becomes an empty string.
    ''' </summary>
    Private Function EscapeLdapFilter(strValue As String) As String
        If strValue Is Nothing Then Return ""

        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In strValue
            Select Case c
                ' The backslash has to be escaped as well, or it would be read as the start of an
                ' escape sequence in the filter.
                Case "\"c
                    sb.Append("\5c")
                Case "*"c
                    sb.Append("\2a")
                Case "("c
                    sb.Append("\28")
                Case ")"c
                    sb.Append("\29")
                Case ChrW(0)
                    sb.Append("\00")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString
    End Function
End Module
