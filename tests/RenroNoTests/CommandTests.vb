' The Active Directory commands through the comClass as the hosts call it, against an OpenLDAP slapd that the
' fixture starts on 127.0.0.1:389 (slapd must be installed: .ci/run does it) for the domain corp.local. The
' commands derive the server "corp" from that domain; /etc/hosts maps it to 127.0.0.1 (.ci/run sets the line).

Public Class Slapd
    Implements IDisposable

    Private ReadOnly lFolder As String = Path.Combine(Path.GetTempPath(), "slapd" & Guid.NewGuid().ToString("N"))
    Private ReadOnly lServer As Process

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(lFolder, "db"))
        Dim conf As String = Path.Combine(lFolder, "slapd.conf")
        ' The commands bind with no credentials, so anonymous binds may write
        File.WriteAllText(conf, String.Join(vbLf, "allow update_anon", "include /etc/ldap/schema/core.schema",
            "include /etc/ldap/schema/cosine.schema", "include /etc/ldap/schema/inetorgperson.schema",
            "include " & Path.Combine(AppContext.BaseDirectory, "ad.schema"), "modulepath /usr/lib/ldap", "moduleload back_mdb",
            "database mdb", "suffix dc=corp,dc=local", "directory " & Path.Combine(lFolder, "db"), "access to * by * write") & vbLf)
        Tool("/usr/sbin/slapadd", "-f " & conf, "dn: dc=corp,dc=local" & vbLf & "objectClass: dcObject" & vbLf & "objectClass: organization" & vbLf & "dc: corp" & vbLf & "o: corp" & vbLf & vbLf &
             Entry("ou=Staff,dc=corp,dc=local", "organizationalUnit", "ou: Staff") & vbLf & Entry("ou=Groups,dc=corp,dc=local", "organizationalUnit", "ou: Groups"))
        lServer = Process.Start(New ProcessStartInfo("/usr/sbin/slapd", "-d 0 -f " & conf & " -h ldap://127.0.0.1:389/") With {.UseShellExecute = False, .RedirectStandardError = True})
        WaitForPort(389)
    End Sub

    Public Shared Function Entry(ByVal dn As String, ByVal objectClass As String, ByVal ParamArray values() As String) As String
        Return "dn: " & dn & vbLf & "objectClass: " & objectClass & vbLf & String.Join(vbLf, values) & vbLf
    End Function

    ''' <summary>Runs an OpenLDAP tool with input; returns what it printed.</summary>
    Public Shared Function Tool(ByVal program As String, ByVal args As String, Optional ByVal input As String = "") As String
        Dim p As Process = Process.Start(New ProcessStartInfo(program, args) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True})
        p.StandardInput.Write(input)
        p.StandardInput.Close()
        Dim output As String = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
        p.WaitForExit()
        Return output
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        lServer.Kill()
        lServer.WaitForExit()
        Directory.Delete(lFolder, True)
    End Sub
End Class

Public Class CommandTests
    Implements IClassFixture(Of Slapd)

    Private ReadOnly dir As String = NewDir()

    Public Sub New(ByVal server As Slapd)
    End Sub

    Private Shared Sub Add(ByVal ldif As String)
        Assert.Contains("adding new entry", Slapd.Tool("ldapadd", "-x -H ldap://127.0.0.1", ldif))
    End Sub

    ''' <summary>The entries that match filter, with the attributes asked for, as ldapsearch prints them.</summary>
    Private Shared Function Search(ByVal filter As String, ByVal attributes As String) As String
        Return Slapd.Tool("ldapsearch", "-x -LLL -o ldif-wrap=no -H ldap://127.0.0.1 -b dc=corp,dc=local """ & filter & """ " & attributes).Replace(vbLf, " ")
    End Function

    ''' <summary>Everything the run logged (the daemon's log folder).</summary>
    Private Function Logged() As String
        Return String.Concat(Directory.GetFiles(dir, "*WF*.txt", SearchOption.AllDirectories).Select(AddressOf File.ReadAllText))
    End Function

    Private Shared Sub Fill(ByVal f As Form, ByVal ParamArray fields() As String)
        For i As Integer = 0 To fields.Length - 1 Step 2
            Ctl(f, fields(i)).Text = fields(i + 1)
        Next
    End Sub

    <Fact>
    Public Sub CreateGroup_DialogThenRun_MakesAGlobalSecurityAndADomainLocalDistributionGroup()
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        For Each name As String In {"Sales", "Printers"}
            Dim data As String = Setup(p, "ADcreateGroup", "", Sub(f)
                                                                   Fill(f, "txtDomain", "corp.local", "txtOU", "OU=Groups", "txtGroupName", name, "txtGroupDescription", name & " team")
                                                                   If name = "Printers" Then CType(Ctl(f, "optScopeDomainLocal"), RadioButton).Checked = True : CType(Ctl(f, "optTypeDistribution"), RadioButton).Checked = True
                                                               End Sub)
            Run(p, "ADcreateGroup", data)
            Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Next
        ' groupType: global 2, domain local 4, the top bit for a security group
        Assert.Equal("dn: cn=Sales,ou=Groups,dc=corp,dc=local groupType: -2147483646 description: Sales team  ", Search("(sAMAccountName=Sales)", "groupType description"))
        Assert.Equal("dn: cn=Printers,ou=Groups,dc=corp,dc=local groupType: 4 description: Printers team  ", Search("(sAMAccountName=Printers)", "groupType description"))
    End Sub

    <Fact>
    Public Sub CreateUser_DialogThenRun_MakesEnabledUsersInTheOUWhoLogOnWithTheirPassword()
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        For Each name As String In {"jdoe", "asmith"}
            Dim data As String = Setup(p, "ADcreateUser", "", Sub(f) Fill(f, "txtDomain", "corp.local", "txtLogonName", name, "txtOU", "OU=Staff", "txtPassword", "Secret1", "txtVerifyPassword", "Secret1"))
            Run(p, "ADcreateUser", data)
            Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
            Assert.Equal("dn: cn=" & name & ",ou=Staff,dc=corp,dc=local userAccountControl: 512  ", Search("(sAMAccountName=" & name & ")", "userAccountControl"))
            Assert.Contains("dn:cn=" & name & ",ou=Staff", Slapd.Tool("ldapwhoami", "-x -H ldap://127.0.0.1 -D cn=" & name & ",ou=Staff,dc=corp,dc=local -w Secret1"))
        Next
    End Sub

    ' The attributes themselves are set behind blanked command names (README): the run reaches that step.
    <Fact>
    Public Sub ModifyUser_DialogThenRun_FindsTheUserOnTheDomainsServer()
        Add(Slapd.Entry("cn=mmiller,ou=Staff,dc=corp,dc=local", "user", "cn: mmiller", "sAMAccountName: mmiller"))
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        Dim data As String = Setup(p, "ADmodifyUser", "", Sub(f) Fill(f, "txtDomain", "corp.local", "txtLogonName", "mmiller", "txtOU", "OU=Staff"))
        Run(p, "ADmodifyUser", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Contains("Setting other (non-AD) user properties", Logged())
        Assert.DoesNotContain("WARNING", Logged())
    End Sub

    <Fact>
    Public Sub DeleteUser_DialogThenRun_DeletesTheUser_ThenWarnsThatHeIsMissing()
        Add(Slapd.Entry("cn=tgone,ou=Staff,dc=corp,dc=local", "user", "cn: tgone", "sAMAccountName: tgone"))
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        Dim data As String = Setup(p, "ADdeleteUser", "", Sub(f) Fill(f, "txtDomain", "corp.local", "txtLogonName", "tgone"))
        Run(p, "ADdeleteUser", data)
        Assert.Equal("", Search("(sAMAccountName=tgone)", "dn"))
        Assert.DoesNotContain("WARNING", Logged())
        Run(p, "ADdeleteUser", data)
        Assert.Contains("WARNING - 001: User doesn't exists.", Logged())
    End Sub

    ' Remove users: the members leave the group before it is deleted; otherwise the group is deleted at once.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub DeleteGroup_DialogThenRun(ByVal removeUsers As Boolean)
        Dim name As String = "Team" & removeUsers
        Add(Slapd.Entry("cn=" & name & ",ou=Groups,dc=corp,dc=local", "group", "cn: " & name, "sAMAccountName: " & name, "groupType: 2", "member: cn=jdoe,ou=Staff,dc=corp,dc=local"))
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        Dim data As String = Setup(p, "ADdeleteGroup", "", Sub(f)
                                                               Fill(f, "txtDomain", "corp.local", "txtOU", "OU=Groups", "txtGroupName", name)
                                                               CType(Ctl(f, "chkRemoveUsers"), CheckBox).Checked = removeUsers
                                                           End Sub)
        Run(p, "ADdeleteGroup", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal("", Search("(sAMAccountName=" & name & ")", "member"))
        Assert.Equal(removeUsers, Logged().Contains("Removed User cn=jdoe,ou=Staff,dc=corp,dc=local."))
    End Sub

    ' RemoveUserFromGroup, which no command calls: the user named leaves the group.
    <Fact>
    Public Sub RemoveUserFromGroup_TakesTheNamedUserOutOfTheGroup()
        Add(Slapd.Entry("cn=rleave,ou=Staff,dc=corp,dc=local", "user", "cn: rleave", "sAMAccountName: rleave"))
        Add(Slapd.Entry("cn=Leavers,ou=Groups,dc=corp,dc=local", "group", "cn: Leavers", "sAMAccountName: Leavers", "groupType: 2", "member: cn=rleave,ou=Staff,dc=corp,dc=local"))
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        Dim m As Type = p.GetType().Assembly.GetType("renroNo.modActiveDirectory")
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static
        m.GetMethod("GetDomainInfo", flags).Invoke(Nothing, {"corp.local", "", ""})
        Dim group As Object = m.GetMethod("GetGroupPrincipal", flags).Invoke(Nothing, {"Leavers", ""})
        Assert.True(CBool(m.GetMethod("RemoveUserFromGroup", flags).Invoke(Nothing, {"rleave", group})), Logged())
        Assert.Equal("dn: cn=Leavers,ou=Groups,dc=corp,dc=local  ", Search("(sAMAccountName=Leavers)", "member"))
    End Sub

    ' A stored step reopens in its dialog with the fields as Ok saved them, and Ok gives back the same data.
    <Fact>
    Public Sub DeleteUserAndModifyUser_StoredStepsReopenAsSaved()
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        Dim shown As String = ""
        Dim saved As String = Setup(p, "ADdeleteUser", "", Sub(f)
                                                               Fill(f, "txtLogonName", "jdoe")
                                                               CType(Ctl(f, "chkLocalMachine"), CheckBox).Checked = True
                                                           End Sub)
        Assert.Equal(saved, Setup(p, "ADdeleteUser", saved, Sub(f) shown = Ctl(f, "txtDomain").Text & "/" & Ctl(f, "txtLogonName").Text & "/" & CType(Ctl(f, "chkLocalMachine"), CheckBox).Checked))
        Assert.Equal(Environment.MachineName & "/jdoe/True", shown)

        saved = Setup(p, "ADmodifyUser", "", Sub(f)
                                                 Assert.Equal("Modify User", f.Text)
                                                 Assert.True(Ctl(f, "ilModifyUser").Visible)
                                                 Assert.False(Ctl(f, "picIcon").Visible)
                                                 Fill(f, "txtLogonName", "jdoe", "txtOU", "OU=Staff", "txtGroupsAdd", "Sales", "txtGroupRemove", "Printers")
                                                 CType(Ctl(f, "chkLocalMachine"), CheckBox).Checked = True
                                                 CType(Ctl(f, "chkChangePassword"), CheckBox).Checked = True
                                             End Sub)
        Assert.Equal(saved, Setup(p, "ADmodifyUser", saved, Sub(f) shown = String.Join("/", {"txtDomain", "txtLogonName", "txtOU", "txtGroupsAdd", "txtGroupRemove"}.Select(Function(n) Ctl(f, n).Text)) & "/" &
                                                                CType(Ctl(f, "chkLocalMachine"), CheckBox).Checked & "/" & CType(Ctl(f, "chkChangePassword"), CheckBox).Checked))
        Assert.Equal("./jdoe/OU=Staff/Sales/Printers/True/True", shown)
    End Sub

    ' Ticking "Change password" opens the password boxes, and the password typed there is saved with the step.
    <Fact>
    Public Sub CreateUser_ChangePasswordTicked_SavesThePasswordTyped()
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        Dim data As String = Setup(p, "ADcreateUser", "", Sub(f)
                                                              CType(Ctl(f, "chkChangePassword"), CheckBox).Checked = True
                                                              Assert.True(Ctl(f, "txtPassword").Enabled And Ctl(f, "txtVerifyPassword").Enabled)
                                                              Fill(f, "txtDomain", "corp.local", "txtLogonName", "jdoe", "txtPassword", "Secret1", "txtVerifyPassword", "Secret1")
                                                          End Sub)
        Assert.Equal({"TRUE", "Secret1"}, Split(data, "]|[").Skip(5).Take(2))
    End Sub

    ' A stored step's "AD properties" row reopens in the grid as Ok wrote it (Group, Description, Property, Value).
    <Fact>
    Public Sub CreateUser_StoredPropertyRowReopensInTheGrid()
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        Dim saved As String = "corp.local]|[LOCAL_DOMAIN]|[jdoe]|[OU=Staff]|[ENABLE_ACCOUNT]|[FALSE]|[]|[PASSWORD_NEVER_EXPIRES]|[]|[0]|[0]|[0]|[General!!Phone!!telephoneNumber!!555-1234^^]|[]|[]|[0]|[0]|[0"
        Dim shown As String = ""
        Assert.Equal(saved, Setup(p, "ADcreateUser", saved, Sub(f) shown = String.Join("/", CType(Ctl(f, "gridProperties"), DataGridView).Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))))))
        Assert.Equal("General,Phone,telephoneNumber,555-1234", shown)
    End Sub

    ' "Load property list" fills the grid from the list shipped beside the program (name:group:friendly name),
    ' one row a line; a second click adds none, and a value typed in a row is saved with the step.
    ' The test host's program folder is the SDK's, so the list's path leads from there to the tests' folder.
    <Fact>
    Public Sub CreateUser_LoadPropertyList_FillsTheGridFromTheShippedList()
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        Dim list As String = Path.Combine(AppContext.BaseDirectory, "ADproperties List.xml")
        p.GetType().Assembly.GetType("renroNo.modCommon").GetField("gCmdUsersPathName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, String.Concat(Enumerable.Repeat("/..", 30)) & list)
        Dim lines() As String = File.ReadAllLines(list)
        Dim messages As New List(Of String)
        Dim data As String = Setup(p, "ADcreateUser", "", Sub(f)
                                                              Dim grid As DataGridView = CType(Ctl(f, "gridProperties"), DataGridView)
                                                              ' a message box the click shows is noted and closed
                                                              Using t As New Timer With {.Interval = 100}
                                                                  AddHandler t.Tick, Sub()
                                                                                         For Each m As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible And x.GetType().Name.Contains("MessageBox")).ToList()
                                                                                             messages.Add(m.Text)
                                                                                             m.Close()
                                                                                         Next
                                                                                     End Sub
                                                                  t.Start()
                                                                  Press(Ctl(f, "cmdLoadPropertyList"))
                                                                  Dim n As Integer = grid.Rows.Count
                                                                  Press(Ctl(f, "cmdLoadPropertyList"))
                                                                  Assert.Equal(n, grid.Rows.Count)
                                                              End Using
                                                              grid.Rows(0).Cells(3).Value = "555-1234"
                                                              Fill(f, "txtDomain", "corp.local", "txtLogonName", "jdoe")
                                                          End Sub)
        Assert.Empty(messages)
        Assert.Equal(String.Concat(lines.Select(Function(l, i) Split(l, ":")(1) & "!!" & Split(l, ":")(2) & "!!" & Split(l, ":")(0) & "!!" & If(i = 0, "555-1234", "") & "^^")), Split(data, "]|[")(12))
    End Sub

    ' A list line whose first field is empty is no comment line: loading goes on with the lines after it.
    <Fact>
    Public Sub CreateUser_LoadPropertyList_ALineWithoutName_TheLinesAfterItStillLoad()
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        Dim list As String = Path.Combine(dir, "properties.txt")
        File.WriteAllLines(list, {":General:No name", "mail:General:E-mail"})
        p.GetType().Assembly.GetType("renroNo.modCommon").GetField("gCmdUsersPathName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, String.Concat(Enumerable.Repeat("/..", 30)) & list)
        Dim messages As New List(Of String)
        Dim data As String = Setup(p, "ADcreateUser", "", Sub(f)
                                                              Using t As New Timer With {.Interval = 100}
                                                                  AddHandler t.Tick, Sub()
                                                                                         For Each m As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible And x.GetType().Name.Contains("MessageBox")).ToList()
                                                                                             messages.Add(m.Text)
                                                                                             m.Close()
                                                                                         Next
                                                                                     End Sub
                                                                  t.Start()
                                                                  Press(Ctl(f, "cmdLoadPropertyList"))
                                                              End Using
                                                              Fill(f, "txtDomain", "corp.local", "txtLogonName", "jdoe")
                                                          End Sub)
        Assert.Empty(messages)
        Assert.Contains("General!!E-mail!!mail!!^^", Split(data, "]|[")(12))
    End Sub

    <Fact>
    Public Sub ServerOutOfReach_ErrorsReachTheDaemonsErrorList()
        Dim p As Object = NewPlugin("ixvolorrenroNo.comClass", dir)
        Run(p, "ADcreateGroup", "nowhere.local]|[0]|[OU=Groups]|[Lost]|[Global]|[Security]|[lost")
        Assert.True(CBool(p.RunError))
        Dim rows() As String = Split(CStr(p.ErrorList), "}|{")
        Assert.Equal(CInt(p.ErrorCounter) + 1, rows.Length)
        Assert.Equal("", rows.Last())
        For Each row As String In rows.Take(rows.Length - 1)
            Dim col() As String = Split(row, "]|[")
            Assert.Equal(6, col.Length)
            Assert.Equal("ADcreateGroup", col(0))
            Assert.Equal("wf", col(5))
        Next
    End Sub

End Class
