Imports System.Data
Imports RCserver

''' <summary>
''' The server's ODBC and XML database drivers, as the daemon's handles use them: MariaDB through
''' the DSN WorkflowMariaDB that .ci/run writes to /etc/odbc.ini (database, user and password
''' "workflows"), and an XML file read with XPath.
''' </summary>
Public Class OdbcXmlDriverTests
    Implements IDisposable

    Private ReadOnly file As String = Path.Combine(Path.GetTempPath(), "rcserverxml" & Guid.NewGuid.ToString("N") & ".xml")

    Public Sub Dispose() Implements IDisposable.Dispose
        If IO.File.Exists(file) Then IO.File.Delete(file)
    End Sub

    Private Function OpenMariaDB() As DatabaseODBC
        Dim db As New DatabaseODBC With {.DataSource = "WorkflowMariaDB", .Username = "workflows", .Password = "workflows", .Database = "workflows"}
        Assert.True(db.Open(), db.ErrorMessage)
        Return db
    End Function

    <Fact>
    Public Sub OdbcReadsALowerCaseSelect()
        Dim table As String = "rcodbc_" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim db As DatabaseODBC = OpenMariaDB()
        Try
            Assert.True(db.Query("CREATE TABLE " & table & " (id INT)"), db.ErrorMessage)
            Assert.True(db.Query("INSERT INTO " & table & " VALUES (1), (2), (3)"), db.ErrorMessage)

            Assert.True(db.Query("select id from " & table), db.ErrorMessage)
            Assert.False(db.isNonQuery)
            Assert.Equal(3, db.ReadDataset().Tables(0).Rows.Count)
        Finally
            db.Query("DROP TABLE " & table)
            db.Connection.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OdbcStoredProcedureBindsItsInputParameters()
        Dim table As String = "rcodbc_" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim db As DatabaseODBC = OpenMariaDB()
        Try
            Assert.True(db.Query("CREATE TABLE " & table & " (id INT, name VARCHAR(20))"), db.ErrorMessage)
            Assert.True(db.Query("CREATE PROCEDURE " & table & "_add (IN a INT, IN b VARCHAR(20)) INSERT INTO " & table & " VALUES (a, b)"), db.ErrorMessage)

            ' the type and direction names the manager's RunStoredProcedure dialog stores, and the
            ' procedure in ODBC call syntax
            Assert.True(db.RunStoredProcedure("{call " & table & "_add(?, ?)}", {"a", "b"}, {"Int", "VarChar"}, {"4", "20"}, {"7", "seven"}, {"Input", "Input"}, {"", ""}), db.ErrorMessage)

            Assert.True(db.Query("SELECT id, name FROM " & table), db.ErrorMessage)
            Dim row As DataRow = db.ReadDataset().Tables(0).Rows(0)
            Assert.Equal({"7", "seven"}, {row("id").ToString, row("name").ToString})
        Finally
            db.Query("DROP PROCEDURE " & table & "_add")
            db.Query("DROP TABLE " & table)
            db.Connection.Close()
        End Try
    End Sub

    <Fact>
    Public Sub XmlPathNamingTheWordSelectReturnsItsNodes()
        IO.File.WriteAllText(file, "<form><field type=""select"">Colour</field><field type=""text"">Name</field></form>")
        Dim db As New DatabaseXML With {.XMLfile = file}
        Assert.True(db.Open(), db.ErrorMessage)

        Assert.True(db.Query("//field[@type='select']"), db.ErrorMessage)
        Assert.Equal("Colour", db.ReadDataset().Tables(0).Rows(0)("@value").ToString)
    End Sub

End Class
