Imports System.IO
Imports System.Data
Imports Xunit
Imports lantetra

''' <summary>
''' The daemon's database drivers as its handles use them: a folder of text tables described by
''' Schema.txt, and MariaDB on 127.0.0.1 (database, user and password "workflows", as .ci/run
''' sets it up).
''' </summary>
Public Class DatabaseDriverTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "daemondb" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        gConfiguration = New clsConfiguration With {.EnableLogging = False}
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub TextTablesAreQueriedAndWrittenBack()
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "Schema.txt"), String.Join(vbCrLf,
            "[people]:", "FORMAT:Delimited(;):", "ENCODING:UTF-8:", "COL1:Name STRING 10:", "COL2:Age INT32 3:", "",
            "[codes]:", "FORMAT:FixedWidth:", "ENCODING:UTF-8:", "COL1:Code STRING 3:", "COL2:Label STRING 6:", "") & vbCrLf)
        File.WriteAllText(Path.Combine(dir, "People.txt"), "Ann;31" & vbCrLf & "Bob;42" & vbCrLf & "Cy;57" & vbCrLf)
        File.WriteAllText(Path.Combine(dir, "codes.txt"), "A01Alpha" & vbCrLf & "B02Be" & vbCrLf)
        Dim db As New DatabaseTEXT With {.SchemaFolder = dir}
        Assert.True(db.Open())

        ' a bracketed table, a lower-case select, a last fixed-width field shorter than its width
        Assert.True(db.Query("select Label from [codes] order by Code"), db.ErrorMessage)
        Assert.Equal({"Alpha", "Be"}, db.Read().Rows.Cast(Of DataRow).Select(Function(r) r("Label").ToString.Trim).ToArray())

        ' the table named in another case than in Schema.txt is written back in its own format
        Assert.True(db.Query("DELETE FROM [People] WHERE Age > 40"), db.ErrorMessage)
        Assert.Equal({"Ann;31"}, File.ReadAllLines(Path.Combine(dir, "People.txt")))
        ' and deleting every row empties it
        Assert.True(db.Query("DELETE FROM [People]"), db.ErrorMessage)
        Assert.Equal("", File.ReadAllText(Path.Combine(dir, "People.txt")))
        db.Close()
    End Sub

    Private Function OpenMariaDB() As DatabaseMYSQL
        Dim db As New DatabaseMYSQL With {.Server = "127.0.0.1", .Username = "workflows", .Password = "workflows", .Database = "workflows"}
        Assert.True(db.Open(), db.ErrorMessage)
        Return db
    End Function

    <Fact>
    Public Sub MySqlReadsALowerCaseSelect()
        Dim table As String = "daemon_" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim db As DatabaseMYSQL = OpenMariaDB()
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
    Public Sub MySqlStoredProcedureReturnsItsOutputParameters()
        Dim proc As String = "daemon_sp_" & Guid.NewGuid.ToString("N").Substring(0, 8)
        gVariables = New Collection
        gVariables.Add(New clsVariable With {.varName = "answer", .varValue = ""}, "answer")
        gVariables.Add(New clsVariable With {.varName = "flag", .varValue = ""}, "flag")
        gVariables.Add(New clsVariable With {.varName = "nothing", .varValue = "x"}, "nothing")
        Dim db As DatabaseMYSQL = OpenMariaDB()
        Try
            Assert.True(db.Query("CREATE PROCEDURE " & proc & " (OUT b INT, OUT c BOOL, OUT d INT) BEGIN SET b = 42; SET c = b > 1; SET d = NULL; END"), db.ErrorMessage)

            ' the directions and type names as the driver checks them, in upper case
            Assert.True(db.RunStoredProcedure(proc, {"b", "c", "d"}, {"INT", "BOOL", "SIGNED"}, {"4", "1", "4"}, {"0", "false", "0"},
                                              {"OUTPUT", "OUTPUT", "OUTPUT"}, {"%answer%", "%flag%", "%nothing%"}), db.ErrorMessage)
            Assert.Equal("42", gVariables("answer").varValue)
            Assert.Equal("1", gVariables("flag").varValue)
            Assert.Equal("", gVariables("nothing").varValue)
        Finally
            db.Query("DROP PROCEDURE " & proc)
            db.Connection.Close()
        End Try
    End Sub

End Class
