Imports System.Data.Odbc

' Each database command as the hosts call it: the manager's dialog (PropertiesTrial, filled, Ok), then the
' daemon's ExecuteTrial on that setup data.
Public Class CommandTests
    Implements IDisposable

    Private ReadOnly dir As String = NewDir()
    Private ReadOnly p As Object = NewPlugin("ixvolorvalroTo.comClass", dir)

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
    End Sub

    <Theory>
    <InlineData("WorkflowMariaDB")>
    <InlineData("WorkflowPostgreSQL")>
    Public Sub ExportTable_WritesTheRowsOfTheOdbcTableToTheFile(ByVal dsn As String)
        Using con As New OdbcConnection("DSN=" & dsn & ";UID=workflows;PWD=workflows;")
            con.Open()
            Call New OdbcCommand("DROP TABLE IF EXISTS exportrows", con).ExecuteNonQuery()
            Call New OdbcCommand("CREATE TABLE exportrows (id INT, name VARCHAR(10))", con).ExecuteNonQuery()
            For Each row As String() In {({"1", "one"}), ({"2", "two"})}
                Dim insert As New OdbcCommand("INSERT INTO exportrows VALUES (?, ?)", con)
                insert.Parameters.AddWithValue("id", CInt(row(0)))
                insert.Parameters.AddWithValue("name", row(1))
                insert.ExecuteNonQuery()
            Next
        End Using
        Dim data As String = Setup(p, "ExportTable", "", Sub(f)
                                                              Ctl(f, "cmbDSN").Text = dsn
                                                              Ctl(f, "txtODBCusername").Text = "workflows"
                                                              Ctl(f, "txtODBCpassword").Text = "workflows"
                                                              Ctl(f, "txtODBCdatabase").Text = "workflows"
                                                              Ctl(f, "cmbTable").Text = "exportrows"
                                                              Ctl(f, "txtDelimiter").Text = ";"
                                                              Ctl(f, "txtOutputFile").Text = dir & "/out.txt"
                                                          End Sub)
        Run(p, "ExportTable", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal("1;one" & vbCr & "2;two" & vbCr, File.ReadAllText(dir & "/out.txt"))
    End Sub

    ' A query whose column name starts with CREATE is still a query: its rows reach the file.
    <Fact>
    Public Sub ExportTable_WritesTheRowsOfAQueryWithACreatedAtColumn()
        Using con As New OdbcConnection("DSN=WorkflowMariaDB;UID=workflows;PWD=workflows;")
            con.Open()
            Call New OdbcCommand("DROP TABLE IF EXISTS exportcreated", con).ExecuteNonQuery()
            Call New OdbcCommand("CREATE TABLE exportcreated (id INT, CREATED_AT VARCHAR(10))", con).ExecuteNonQuery()
            Call New OdbcCommand("INSERT INTO exportcreated VALUES (1, 'monday'), (2, 'tuesday')", con).ExecuteNonQuery()
        End Using
        Dim data As String = Setup(p, "ExportTable", "", Sub(f)
                                                              Ctl(f, "cmbDSN").Text = "WorkflowMariaDB"
                                                              Ctl(f, "txtODBCusername").Text = "workflows"
                                                              Ctl(f, "txtODBCpassword").Text = "workflows"
                                                              Ctl(f, "txtODBCdatabase").Text = "workflows"
                                                              CType(Ctl(f, "chkUseQuery"), CheckBox).Checked = True
                                                              Ctl(f, "rtQuery").Text = "SELECT id, CREATED_AT FROM exportcreated ORDER BY id"
                                                              Ctl(f, "txtDelimiter").Text = ";"
                                                              Ctl(f, "txtOutputFile").Text = dir & "/out.txt"
                                                          End Sub)
        Run(p, "ExportTable", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal("1;monday" & vbCr & "2;tuesday" & vbCr, File.ReadAllText(dir & "/out.txt"))
    End Sub

    <Fact>
    Public Sub ExportTable_ChoosingSqlOrTableExportShowsItsPage()
        Setup(p, "ExportTable", "", Sub(f)
                                        Dim nav As Object = Ctl(f, "navMain")
                                        CType(Ctl(f, "optExportSQL"), RadioButton).Checked = True
                                        Assert.Same(Ctl(f, "pageSQL"), nav.SelectedPage)
                                        CType(Ctl(f, "optExportTable"), RadioButton).Checked = True
                                        Assert.Same(Ctl(f, "pageTable"), nav.SelectedPage)
                                    End Sub)
    End Sub

    ' A Microsoft SQL Server step stored with "Use SQL Server Logon" ticked (slot 4 "11"); the designer disables
    ' the user name and password.
    <Fact>
    Public Sub ExportTable_ClearingUseSqlServerLogonEnablesUserNameAndPassword()
        Dim d(27) As String
        d(4) = "11"
        d(27) = "MICROSOFT SQL SERVER"
        Dim data As String = Setup(p, "ExportTable", Join(d, "]|["), Sub(f)
                                                                          CType(Ctl(f, "chkSQLserverUseLogon"), CheckBox).Checked = False
                                                                          Assert.True(Ctl(f, "txtSQLusername").Enabled)
                                                                          Assert.True(Ctl(f, "txtSQLpassword").Enabled)
                                                                          Ctl(f, "txtSQLusername").Text = "sa"
                                                                      End Sub)
        Dim s() As String = Split(data, "]|[")
        Assert.Equal({"sa", "0"}, {s(2), Left(s(4), 1)})
    End Sub

    <Fact>
    Public Sub BulkImport_RefusesAnEmptyTableThenCallsBcpWithTheServerAndTheChosenOptions()
        Dim calls As String = StandIn(dir, "bcp.exe")
        Dim data As String = Setup(p, "BulkImport", "", Sub(f)
                                                             Ctl(f, "txtServer").Text = "127.0.0.1"
                                                             Ctl(f, "txtInputFile").Text = dir & "/in.csv"
                                                             Ctl(f, "txtDelimiter").Text = ";"
                                                             Ctl(f, "txtCodePageSpecifier").Text = "65001"
                                                             CType(Ctl(f, "chkTrustedConnection"), CheckBox).Checked = True
                                                             CType(Ctl(f, "cmdOk"), Button).PerformClick()
                                                             Dim errors As ErrorProvider = CType(f.GetType().GetProperty("ErrorProvider1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), ErrorProvider)
                                                             Assert.Equal(DialogResult.None, f.DialogResult)
                                                             Assert.Equal("Must specify a table name", errors.GetError(Ctl(f, "txtTableName")))
                                                             Ctl(f, "txtTableName").Text = "orders"
                                                         End Sub)
        Run(p, "BulkImport", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal({"orders in " & dir & "/in.csv -S 127.0.0.1 -T -c -t; -C 65001"}, File.ReadAllLines(calls))
    End Sub

    ' With "drop old tables" on, the run opens the .mdb through Jet's OLE DB provider, which Mono lacks; without it,
    ' it goes straight to compacting, which needs the Jet engine (stubs/JRO). Both errors reach the daemon's list.
    <Theory>
    <InlineData(True, "Error in CompactDatabase-OleDb is not implemented.")>
    <InlineData(False, "Error in CompactDatabase-The Jet database engine is not available on this machine.")>
    Public Sub CompactDatabase_StopsWhereTheJetEngineIsMissing(ByVal dropOld As Boolean, ByVal message As String)
        File.WriteAllText(dir & "/db.mdb", "")
        Dim data As String = Setup(p, "CompactDatabase", "", Sub(f)
                                                                  Ctl(f, "txtSourcefile").Text = dir & "/db.mdb"
                                                                  CType(Ctl(f, "chkEnable"), CheckBox).Checked = dropOld
                                                                  Ctl(f, "txtDays").Text = "30"
                                                                  Ctl(f, "txtExpression").Text = "^tmp"
                                                              End Sub)
        Run(p, "CompactDatabase", data)
        Assert.True(CBool(p.RunError))
        Assert.Equal(message, CStr(p.ErrorMessage))
        Assert.EndsWith("}|{", CStr(p.ErrorList))
        Dim row() As String = Split(Split(CStr(p.ErrorList), "}|{")(0), "]|[")
        Assert.Equal({"CompactDatabase", "1", message, "wf"}, {row(0), row(1), row(2), row(5)})
    End Sub

    <Fact>
    Public Sub XMLexport_StopsAtItsAccessTemplateDatabase()
        Dim data As String = Setup(p, "XMLexport", "", Sub(f)
                                                            ' The Access template lists the output configurations; none can be read here.
                                                            CType(Ctl(f, "cmbOutputConfiguration"), ComboBox).Items.Add("1:Orders")
                                                            CType(Ctl(f, "cmbOutputConfiguration"), ComboBox).SelectedIndex = 0
                                                            Ctl(f, "cmbDSN").Text = "WorkflowMariaDB"
                                                            Ctl(f, "txtXMLOutputFile").Text = dir & "/out.xml"
                                                        End Sub)
        Assert.StartsWith("WorkflowMariaDB]|[]|[]|[]|[" & dir & "/out.xml]|[1]|[", data)
        Run(p, "XMLexport", data)
        Assert.True(CBool(p.RunError))
        Assert.StartsWith("658", CStr(p.ErrorMessage))
        Assert.Contains("Microsoft Access Driver (*.mdb)", CStr(p.ErrorMessage))
    End Sub

    ' The SQL Server logon box greys out only the SQL Server credentials, not the ODBC data source list.
    <Fact>
    Public Sub XMLexport_TickingSqlServerLogonLeavesTheDataSourceListEnabled()
        Setup(p, "XMLexport", "", Sub(f)
                                      CType(Ctl(f, "chkSQLserverUseLogon"), CheckBox).Checked = True
                                      Assert.False(Ctl(f, "txtSQLusername").Enabled)
                                      Assert.True(Ctl(f, "cmbDSN").Enabled)
                                      CType(Ctl(f, "cmbOutputConfiguration"), ComboBox).Items.Add("1:Orders")
                                      CType(Ctl(f, "cmbOutputConfiguration"), ComboBox).SelectedIndex = 0
                                      Ctl(f, "cmbDSN").Text = "WorkflowMariaDB"
                                      Ctl(f, "txtXMLOutputFile").Text = dir & "/out.xml"
                                  End Sub)
    End Sub

    <Fact>
    Public Sub ScriptObject_StopsWhereNoSqlServerProviderIs()
        Dim data As String = Setup(p, "ScriptObject", "", Sub(f)
                                                               Ctl(f, "txtSQLexportServer").Text = "127.0.0.1"
                                                               Ctl(f, "txtSQLexportDatabase").Text = "workflows"
                                                               Ctl(f, "txtSQLexportUsername").Text = "sa"
                                                               CType(Ctl(f, "chkEnableTable"), CheckBox).Checked = True
                                                               Ctl(f, "cmbTable").Text = "orders"
                                                           End Sub)
        Assert.StartsWith("127.0.0.1]|[workflows]|[sa]|[]|[True]|[False]|[True]|[orders]|[", data)
        Run(p, "ScriptObject", data)
        Assert.True(CBool(p.RunError))
        Assert.Equal("SID2190OleDb is not implemented.", CStr(p.ErrorMessage))
    End Sub

    ' The view's variable list sits in navView, which the designer disables until the box is ticked.
    <Fact>
    Public Sub ScriptObject_TickingTheViewBoxEnablesTheViewListAndTheChosenViewIsSaved()
        Dim data As String = Setup(p, "ScriptObject", "", Sub(f)
                                                               Dim list As ComboBox = CType(Ctl(f, "cmbVarView"), ComboBox)
                                                               Assert.False(list.Enabled)
                                                               CType(Ctl(f, "chkEnableView"), CheckBox).Checked = True
                                                               Assert.True(list.Enabled)
                                                               Ctl(f, "cmbView").Text = "v_orders"
                                                               list.SelectedIndex = 0
                                                           End Sub, "script]~[g")
        Dim d() As String = Split(data, "]|[")
        Assert.Equal({"True", "v_orders", "[script]"}, {d(11), d(12), d(13)})
    End Sub

End Class
