' Drops old tables from a Jet database, then compacts it through a temporary file that is copied
' back over the original. Data(1) is the database path, Data(2) turns dropping on, Data(3) is the
' age limit in days and Data(4) is the table-name regular expression. Any exception is logged, and
' the rest of the run is skipped.
Imports System.IO
Imports System.Data.OleDb
Imports JRO

Module modDBcompact
    Friend Sub RunDBcompact(ByVal Data() As String)
        Dim tmpDataFile As String
        Dim FI As FileInfo
        Dim MyDB As JetEngine
        Dim lStartSize As Long
        Dim DataRow As DataRow
        Dim lDateDiff As Long
        Dim DT As DataTable

        Try
            ' Old tables are dropped only when Data(2) is "1", as the dialog saves the box. Compacting
            ' runs either way.
            If Data(2) = "1" Then
                LogMessage("Interrogating DB schema: " + Data(3) + " days.", LogMessageEnum.eNormal, gAutoLog, False)

                Using MyOleDbConnection As New OleDbConnection("Provider = Microsoft.Jet.OLEDB.4.0; Data Source=" & Data(1))
                MyOleDbConnection.Open()
                DT = MyOleDbConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)

                For Each DataRow In DT.Rows
                    ' Determine whether it is your specific data table
                    If System.Text.RegularExpressions.Regex.IsMatch(DataRow("TABLE_NAME").ToString(), Data(4)) Then
                        ' Whole days since the table's DATE_MODIFIED. If the table was modified
                        ' ten days ago and Data(3) is "7", then 10 >= 7 and the table is dropped.
                        lDateDiff = DateDiff(DateInterval.Day, CDate(DataRow("DATE_MODIFIED")), System.DateTime.Now)

                        If lDateDiff >= CLng(Data(3)) Then
                            ' Brackets let names with spaces or reserved words work in DROP TABLE.
                            Dim cmd As New OleDbCommand("DROP TABLE [" + DataRow("TABLE_NAME").ToString() + "]", MyOleDbConnection)
                            cmd.ExecuteNonQuery()
                            LogMessage("TableDropped=" + DataRow("TABLE_NAME").ToString + ", LastModifiedDate is " + lDateDiff.ToString + " days.", LogMessageEnum.eNormal, gAutoLog, False)
                        End If
                    End If

                Next
                'Close and dispose connection
                MyOleDbConnection.Close()
                MyOleDbConnection.Dispose()
                End Using
            End If

            LogMessage("Compacting DataBase " & Data(1) & ".", LogMessageEnum.eNormal, gAutoLog, False)
            MyDB = New JetEngineClass

            ' GetTempFileName creates an empty file to reserve a unique name.
            tmpDataFile = System.IO.Path.GetTempFileName()
            FI = New FileInfo(Data(1))
            lStartSize = FI.Length

            ' Check temp file still exists and if so destroy.
            If System.IO.File.Exists(tmpDataFile) Then
                ' CompactDatabase needs a destination that does not exist yet, so the reserved
                ' file is removed.
                System.IO.File.Delete(tmpDataFile)
            End If

            ' Engine Type=5 writes the compacted copy in Jet 4.0 format.
            MyDB.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;" & _
             "Data Source=" & Data(1), _
             "Provider=Microsoft.Jet.OLEDB.4.0;" & _
             "Data Source=" & tmpDataFile & ";" & _
             "Jet OLEDB:Engine Type=5")

            If System.IO.File.Exists(tmpDataFile) Then
                FI = New FileInfo(tmpDataFile)
                ' The original is overwritten only when the compacted copy exists. FI now points
                ' at the copy, so the final size reported is the compacted one.
                System.IO.File.Copy(tmpDataFile, Data(1), True)

                ' Sizes are truncated to whole kilobytes. For example, 1,536,000 bytes gives 1500
                ' kb.
                LogMessage("Start db size in kb=" + Int(lStartSize / 1024).ToString + " kb.", LogMessageEnum.eNormal, gAutoLog, False)
                LogMessage("Final db size in kb=" + Int(FI.Length / 1024).ToString + " kb.", LogMessageEnum.eNormal, gAutoLog, False)

                System.IO.File.Delete(tmpDataFile)
            End If

        Catch ex As Exception
            LogMessage("Error in " + gCommandName + "-" + ex.Message, LogMessageEnum.eError, True, False)
        End Try

    End Sub


End Module
