' Reads Active Directory users, groups or one group's members into an in-memory DataTable stored
' in gDatabase under a handle. RunADinfo builds the LDAP search root from a domain and an optional
' OU, calls InitADinfoRecordSet to create the table, then either pages through a search and calls
' GetADprops for each result, or reads a group's "member" attribute in ranges. GetADprops fills
' one row per result and uses GetUserPrincipal for user account flags. colExists checks each extra
' column before it is written. The extra property list is a string of entries split on "]-[", each
' with fields split on "]:[", and the third field names both the column and the directory
' attribute.
Option Strict Off
Option Explicit On

Imports System.Data.sqlclient
Imports System.IO
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System
Imports System.Environment
Imports System.ComponentModel
Imports System.DirectoryServices
Imports System.DirectoryServices.AccountManagement
Imports System.Text.RegularExpressions
Imports System.Data.DataRow

Partial Module modDatabase
    ''' <summary>
    ''' Data(5) picks the mode: "USER" and "GROUP" search for objects, and "LISTUSERS" lists the
    ''' members of the object at Data(4). Any other value only connects and saves a count of zero.
    ''' Errors jump to PROC_ERR, which logs them and skips saving the count.
    ''' </summary>
    Friend Sub RunADinfo(ByVal Data() As String) 'ADinfo
        On Error GoTo PROC_ERR

        LogMessage("-- Domain: " & Data(2), LogMessageEnum.eNormal, gAutoLog)
        If Not Data(4) = "" Then LogMessage("-- Organizational Unit: " & Data(4), LogMessageEnum.eNormal, gAutoLog)
        ' The table must exist before any row is added. A new DataTable is built on every call, so
        ' running this again on the same handle drops the earlier rows.
        InitADinfoRecordSet(Data(1), Data(6))

        Dim DEadinfo As DirectoryEntry
        Dim DSsearch As DirectorySearcher
        Dim strPath As String
        Dim intCount As Integer
        Dim varObj As Object
        Dim varAttr As Object
        Dim intCounter As Integer
        Dim strTokens() As String
        Dim strRoot As String
        Dim strOU() As String
        Dim strSplits() As String
        Dim colResults As SearchResultCollection
        Dim deUser As SearchResult
        Dim isMoreMember As Boolean
        Dim isEnough As Boolean
        Dim rangeLow As Integer
        Dim rangeHigh As Integer
        Dim strProp As String
        Dim deResult As SearchResult
        Dim objMember As Object
        Dim DEgroupMember As DirectoryEntry
        Dim drNewRow As System.Data.DataRow

        Select Case Data(5)
            Case "USER" : LogMessage("-- Retrieving user info from domain [" & Data(2) & "]", LogMessageEnum.eNormal, gAutoLog)
            Case "GROUP" : LogMessage("-- Retrieving group info from domain [" & Data(2) & "]", LogMessageEnum.eNormal, gAutoLog)
            Case "LISTUSERS" : LogMessage("-- Retrieving group membership info from [" & Data(4) & "] in domain [" & Data(2) & "]", LogMessageEnum.eNormal, gAutoLog)
        End Select

        ' Connect to the AD domain...
        strRoot = ""
        strPath = ""
        ' "RootDSE" asks the server for its default naming context instead of building the DN from
        ' the name.
        If Data(2) = "RootDSE" Then
            varObj = GetObject("LDAP://" & Data(2))
            strRoot = varObj.Get("defaultNamingContext")
        ElseIf Data(2).Contains(".") Then
            ' For example, "corp.example.com" gives "DC=corp,DC=example,DC=com,". Empty tokens
            ' from doubled or trailing dots are skipped, and the last comma is cut on the next
            ' line.
            strTokens = Data(2).Split(".")
            For intCounter = 0 To strTokens.Length - 1
                If strTokens(intCounter) <> "" Then
                    strRoot = strRoot & "DC=" & strTokens(intCounter) & ","
                End If
            Next
            If Right(strRoot, 1) = "," Then strRoot = Left(strRoot, strRoot.Length - 1)
        Else
            ' A single-label domain such as "CORP" becomes "DC=CORP".
            strRoot = "DC=" & Data(2)
        End If
        strPath = strRoot
        ' With no OU the root is the CN=Users container. Otherwise Data(4) is put in front as it
        ' is, so it must already be a DN fragment such as "OU=Sales".
        If Data(4) = "" Then
            strRoot = "LDAP://" & "CN=Users," & strRoot
        Else
            strRoot = "LDAP://" & Data(4) & "," & strRoot
        End If
        DEadinfo = New DirectoryEntry(strRoot)

        DSsearch = New DirectorySearcher
        intCount = 0
        varAttr = Nothing
        ' Specify the root of the search.
        DSsearch.SearchRoot = DEadinfo

        ' Filter the results so we only get the data we want...
        Select Case Data(5)
            Case "USER", "GROUP"
                Select Case Data(5)
                    Case "USER" : DSsearch.Filter = "(&(objectClass=user))"
                    Case "GROUP" : DSsearch.Filter = "(&(objectClass=group))"
                End Select

                ' Only "1" turns on the subtree search; any other value searches only the direct
                ' children of the root.
                If Data(7) = "1" Then
                    LogMessage(" " & ChrW(8226) & " include subtree", LogMessageEnum.eNormal, gAutoLog)
                    DSsearch.SearchScope = SearchScope.Subtree
                Else
                    DSsearch.SearchScope = SearchScope.OneLevel
                End If

                ' Specify a page size: this will page through the results 500 at a time
                ' (in place of size limits)
                DSsearch.PageSize = 500

                ' Perform the search of the directory...
                colResults = DSsearch.FindAll

                ' Walk through the result set, assigning parts to a row as we go
                For Each deUser In colResults
                    ' A failed row stops the loop and skips the remaining results. The rows added
                    ' so far and their count are still saved below.
                    If Not GetADprops(Data, deUser) Then Exit For
                    intCount = intCount + 1
                    If intCount Mod 500 = 0 Then LogMessage(" " & ChrW(8226) & " processed " & intCount.ToString & " records", LogMessageEnum.eNormal, gAutoLog)
                Next
                colResults.Dispose()
            ' Here the search root is the object named by Data(4), and the filter matches any
            ' object. FindOne is expected to return that group so its member attribute can be
            ' read.
            Case "LISTUSERS"
                ' Meta data must exist for View associated with AD Cache.
                ' Use only "member" attribute when callibrating.

                ' Do the following to get members of a group.
                DSsearch.Filter = "(objectClass=*)"

                ' Members are asked for in blocks of 1000, so the first request is
                ' "member;range=0-999".
                Dim Range As Integer = 1000

                'Set initial limit of group members to retrieve.
                rangeLow = 0

                'Upper limit of group members to retrieve.
                rangeHigh = rangeLow + (Range - 1)

                ' Detect when we reach the end of the list.
                isMoreMember = False
                ' The loop works as a two-flag state machine. While each fixed range comes back,
                ' it moves ahead by 1000. The first missing range switches to an open-ended "X-*"
                ' request for the same start. The loop ends after that request is processed, or
                ' when it comes back missing as well.
                isEnough = False

                ' Repeat until loop completes.
                Do While isEnough = False
                    ' Reset field name.
                    strProp = ""

                    ' Set field name to "member;range=X-Y" if not yet at end of list. The LDAP
                    ' syntax is "X" is the lower limit and "Y" is the upper limit.
                    If isMoreMember = False Then
                        strProp = String.Format("member;range={0}-{1}", rangeLow, rangeHigh)
                    Else
                        ' Set field name to "member;range=X-*" if not yet at end of list. The LDAP
                        ' syntax is "X" is the lower limit and "*" means no upper limit.
                        strProp = String.Format("member;range={0}-*", rangeLow)
                    End If

                    ' Add property to be retrieved to filter. The filter determines what
                    ' fields (attributes or properties, as they are known in AD) will be returned.
                    DSsearch.PropertiesToLoad.Clear()
                    ' Clearing first makes each FindOne request only the current range name. That
                    ' name is also the key checked in Properties below.
                    DSsearch.PropertiesToLoad.Add(strProp)

                    ' Perform search.
                    deResult = DSsearch.FindOne

                    ' Check that field was returned in search.
                    If deResult.Properties.Contains(strProp) Then
                        ' Bind to each member.
                        For Each objMember In deResult.Properties(strProp)
                            ' Check to see if each member is a string
                            If objMember.GetType Is GetType(String) Then
                                ' Each member value is a DN. It is bound on its own so that its
                                ' description, account name and extra attributes can be read.
                                DEgroupMember = New DirectoryEntry("LDAP://" & objMember.ToString)

                                ' This section will depend on what fields the user wants
                                ' to have set as View output fields.
                                drNewRow = gDatabase(Data(1)).rsTable1.NewRow()
                                drNewRow("Path") = objMember.ToString
                                If Not DEgroupMember.Properties("description").Value Is Nothing Then drNewRow("Description") = DEgroupMember.Properties("description").Value
                                If Not DEgroupMember.Properties("sAMAccountName").Value Is Nothing Then drNewRow("Name") = DEgroupMember.Properties("sAMAccountName").Value
                                If Not Data(6) = "" Then
                                    ' The property list is parsed here the same way as in
                                    ' InitADinfoRecordSet. The third "]:[" field is used as the
                                    ' attribute name.
                                    strSplits = Split(Data(6), "]-[", -1, CompareMethod.Text)
                                    For intCounter = 0 To strSplits.Length - 1
                                        If Not strSplits(intCounter) = "" Then
                                            strOU = Split(strSplits(intCounter), "]:[", -1, CompareMethod.Text)
                                            ' colExists also writes "" into the column. An
                                            ' attribute that is present on the member then
                                            ' replaces that empty string.
                                            If colExists(drNewRow, strOU(2)) Then
                                                If Not DEgroupMember.Properties(strOU(2)).Value Is Nothing Then drNewRow(strOU(2)) = DEgroupMember.Properties(strOU(2)).Value
                                            End If
                                        End If
                                    Next
                                End If
                                gDatabase(Data(1)).rsTable1.Rows.Add(drNewRow)
                                DEgroupMember.Dispose()
                                intCount = intCount + 1
                                If intCount Mod 500 = 0 Then LogMessage(" " & ChrW(8226) & " processed " & intCount.ToString & " records", LogMessageEnum.eNormal, gAutoLog)
                            End If
                        Next
                        ' Detect end of list.
                        If isMoreMember = True Then
                            ' The open-ended "X-*" block has been read, so nothing more follows.
                            isEnough = True
                        End If
                    Else
                        ' Detect end of list.
                        If isMoreMember = False Then
                            ' A fixed range did not come back, so the next pass asks for
                            ' "rangeLow-*" from the same start.
                            isMoreMember = True
                        Else
                            isEnough = True
                        End If
                    End If

                    ' Increment values to get next segment of list if not at end.
                    If isMoreMember = False Then
                        ' For example, after 0-999 comes back, the next request is 1000-1999. Once
                        ' isMoreMember is set, rangeLow stays fixed for the open-ended request.
                        rangeLow = rangeHigh + 1
                        rangeHigh = rangeLow + (Range - 1)
                    End If
                Loop
        End Select

        ' The count covers only rows that were added. MoveFirst leaves the handle positioned at
        ' the first row for later readers.
        gDatabase(Data(1)).intNumrec = intCount
        gDatabase(Data(1)).MoveFirst()

        LogMessage(" " & ChrW(8226) & " " & intCount.ToString & " records processed", LogMessageEnum.eNormal, gAutoLog)
        Exit Sub

' The handler logs the error and returns. Rows added before the error stay in the table, but
' intNumrec and MoveFirst are not updated.
PROC_ERR:
        LogMessage(">>> ERROR in ADinfo: " & Err.Description, LogMessageEnum.eError, True)
    End Sub
    ''' <summary>
    ''' Registers the handle the first time it is seen, then replaces its table with fixed columns
    ''' plus one column per property-list entry.
    ''' </summary>
    Private Sub InitADinfoRecordSet(ByVal strHandle As String, ByVal strProplist As String) 'Create ADinfo set
        On Error GoTo PROC_ERR

        Dim intCount As Integer
        Dim strSplits() As String
        Dim strPlist() As String
        Dim dbCon As clsDatabase

        ' gDatabase is keyed by handle. A handle already in use keeps its existing clsDatabase and
        ' only gets a new table.
        If Not HandleUsed(strHandle) Then
            dbCon = New clsDatabase
            dbCon.dbCON = Nothing
            dbCon.dbDriver = DatabaseDriver.dbRecordset
            dbCon.strHandle = strHandle
            dbCon.strDescription = "Recordset Handle"
            gDatabase.Add(dbCon, strHandle)
            LogMessage(" " & ChrW(8226) & " created RecordSet [" & strHandle & "]", LogMessageEnum.eNormal, gAutoLog)
        End If
        gDatabase(strHandle).rsTable1 = New DataTable

        ' Openings...
        gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn("Path", Type.GetType("System.String")))
        ' Every column is a String column, including the flags and the last-login time that
        ' GetADprops writes as text.
        gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn("Name", Type.GetType("System.String")))
        gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn("FullName", Type.GetType("System.String")))
        gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn("Description", Type.GetType("System.String")))
        gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn("AccountDisabled", Type.GetType("System.String")))
        gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn("IsAccountLocked", Type.GetType("System.String")))
        gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn("Profile", Type.GetType("System.String")))
        gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn("memberOf", Type.GetType("System.String")))
        gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn("LoginScript", Type.GetType("System.String")))
        gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn("HomeDirectory", Type.GetType("System.String")))
        gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn("LastLogin", Type.GetType("System.String")))

        ' An empty list skips straight to END_PROC, so the "initialized" message is still logged.
        If strProplist = "" Then GoTo END_PROC

        ' Construct property list for retrieval...
        strPlist = Split(strProplist, "]-[", -1, CompareMethod.Text)
        For intCount = 0 To strPlist.Length - 1
            If Not strPlist(intCount) = "" Then
                ' An entry with fewer than three fields, or a name that repeats an existing
                ' column, raises an error. The handler logs it, and any columns after it are not
                ' added.
                strSplits = Split(strPlist(intCount), "]:[", -1, CompareMethod.Text)
                gDatabase(strHandle).rsTable1.Columns.Add(New DataColumn(strSplits(2), Type.GetType("System.String")))
            End If
        Next

END_PROC:
        LogMessage(" " & ChrW(8226) & " initialized RecordSet [" & strHandle & "]", LogMessageEnum.eNormal, gAutoLog)
        Exit Sub

PROC_ERR:
        LogMessage(">>> ERROR in InitADinfoRecordSet: " & Err.Description, LogMessageEnum.eError, True)
    End Sub
    ''' <summary>
    ''' Returns False on any error so that RunADinfo stops its loop. In that case the row is not
    ''' added.
    ''' </summary>
    Private Function GetADprops(ByVal Data() As String, ByVal sResult As SearchResult) As Boolean 'Get AD user or group property data
        'Data(1) = database handle
        'Data(2) = domain
        'Data(4) = organizational unit (opt)
        'Data(5) = search type (USER/GROUP/LISTUSERS)
        'Data(6) = property list
        'Data(7) = "1"=include subtree
        On Error GoTo PROC_ERR

        Dim deObject As New DirectoryEntry(sResult.Path)
        Dim drNewRow As System.Data.DataRow
        Dim strOU() As String
        Dim strSplits() As String
        Dim i As Int32

        drNewRow = gDatabase(Data(1)).rsTable1.NewRow()
        Select Case Data(5)
            Case "USER"
                Dim UserObject As DirectoryServices.AccountManagement.UserPrincipal
                UserObject = GetUserPrincipal(Data(2), Regex.Replace(sResult.Path, "LDAP://CN([^,]*),(.*?),(DC=.*)", "$2", RegexOptions.IgnoreCase), deObject.Properties("sAMAccountName").Value)
                If Not UserObject Is Nothing Then
                    ' The column holds the inverse of Enabled, written as text.
                    drNewRow("AccountDisabled") = (Not UserObject.Enabled).ToString
                    drNewRow("IsAccountLocked") = UserObject.IsAccountLockedOut.ToString
                    If Not UserObject.ScriptPath Is Nothing Then drNewRow("LoginScript") = UserObject.ScriptPath
                    If Not UserObject.HomeDirectory Is Nothing Then drNewRow("HomeDirectory") = UserObject.HomeDirectory
                    ' A missing LastLogon fails IsDate, so LastLogin stays empty.
                    If IsDate(UserObject.LastLogon) Then drNewRow("lastLogin") = UserObject.LastLogon.ToString
                    ' The context is captured before the principal is disposed. GetUserPrincipal
                    ' leaves the context open when it finds the user, so this code has to close
                    ' it.
                    Dim prContext As PrincipalContext = UserObject.Context
                    UserObject.Dispose()
                    prContext.Dispose()
                End If

                If Not deObject.Properties("displayName").Value Is Nothing Then drNewRow("FullName") = deObject.Properties("displayName").Value
                If Not deObject.Properties("profilePath").Value Is Nothing Then drNewRow("Profile") = deObject.Properties("profilePath").Value
                If Not deObject.Properties("memberOf").Value Is Nothing Then drNewRow("memberOf") = deObject.Properties("memberOf").Value
            ' Groups and member lists get only the common fields below.
            Case "GROUP"
            Case "LISTUSERS"
        End Select

        drNewRow("Path") = Regex.Replace(deObject.Path, "LDAP://(.*)", "$1", RegexOptions.IgnoreCase)
        If Not deObject.Properties("description").Value Is Nothing Then drNewRow("Description") = deObject.Properties("description").Value
        If Not deObject.Properties("sAMAccountName").Value Is Nothing Then drNewRow("Name") = deObject.Properties("sAMAccountName").Value

        ' Get property list and add...
        If Not Data(6) = "" Then
            strSplits = Split(Data(6), "]-[", -1, CompareMethod.Text)
            For i = 0 To strSplits.Length - 1
                If Not strSplits(i) = "" Then
                    strOU = Split(strSplits(i), "]:[", -1, CompareMethod.Text)
                    If colExists(drNewRow, strOU(2)) Then
                        ' Extra attributes that are not present on the object keep the "" that
                        ' colExists wrote, instead of staying DBNull.
                        If Not deObject.Properties(strOU(2)).Value Is Nothing Then drNewRow(strOU(2)) = deObject.Properties(strOU(2)).Value
                    End If
                End If
            Next
        End If

        gDatabase(Data(1)).rsTable1.Rows.Add(drNewRow)

        deObject.Dispose()
        Return True
' Only reached on an error. The DirectoryEntry is disposed here because the normal dispose above
' was skipped.
PROC_ERR:
        LogMessage(">>> ERROR in GetADprops: " & Err.Description, LogMessageEnum.eError, True)
        If Not deObject Is Nothing Then deObject.Dispose()
        GetADprops = False
    End Function
    ''' <summary>
    ''' Checks whether a column exists by writing "" into it and catching the error if the name is
    ''' unknown. On success the empty value stays in the row.
    ''' </summary>
    Private Function colExists(ByVal dRow As System.Data.DataRow, ByVal strName As String) As Boolean
        On Error GoTo PROC_EXCEPTION

        dRow(strName) = ""

        Return True
PROC_EXCEPTION:
        Return False
    End Function
    ''' <summary>
    ''' Builds the same container DN as RunADinfo and also picks a server. It uses the first label
    ''' of a dotted domain ("corp.example.com" gives "corp"), the whole name for a single label, and
    ''' "localhost" for RootDSE.
    ''' </summary>
    Private Function GetUserPrincipal(ByVal strDomain As String, ByVal strOU As String, ByVal strIdentity As String) As UserPrincipal
        Dim varObj As Object
        Dim strOUPath() As String
        Dim i As Int32

        Dim strServer As String = "localhost"
        Dim strDomainDN As String = ""

        Try
            If strDomain = "RootDSE" Then
                varObj = GetObject("LDAP://" & strDomain)
                strDomainDN = varObj.Get("defaultNamingContext")
            ElseIf strDomain.Contains(".") Then
                strOUPath = strDomain.Split(".")
                strServer = strOUPath(0)
                For i = 0 To strOUPath.Length - 1
                    If Not strOUPath(i) = "" Then
                        strDomainDN = strDomainDN & "DC=" & strOUPath(i) & ","
                    End If
                Next
                If Right(strDomainDN, 1) = "," Then strDomainDN = Left(strDomainDN, strDomainDN.Length - 1)
            Else
                strServer = strDomain
                strDomainDN = "DC=" & strDomain
            End If

            ' An empty strOU falls back to CN=Users. A non-empty one is put in front of the domain
            ' DN as it is.
            If strOU = "" Then
                strDomainDN = "CN=Users," & strDomainDN
            Else
                strDomainDN = strOU & "," & strDomainDN
            End If

            Dim prContext As PrincipalContext = New PrincipalContext(ContextType.Domain, strServer, strDomainDN)
            GetUserPrincipal = UserPrincipal.FindByIdentity(prContext, strIdentity)
            ' The context is disposed only when no user is found. When a user is found, the caller
            ' disposes it through the principal's Context property.
            If GetUserPrincipal Is Nothing Then prContext.Dispose()
            Return GetUserPrincipal

        Catch ex As Exception
            LogMessage(">>> WARNING in GetUserPrincipal (Server=" & strServer & _
                       ", Domain=" & strDomain & ", Identity=" & strIdentity & _
                       ") : " & ex.Message, LogMessageEnum.eWarning, True)
            Return Nothing
        End Try
    End Function
End Module
