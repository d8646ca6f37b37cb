''' <summary>
''' Reads an XML data file through DatabaseXML and writes its contents out as files in the output
''' folder given by Data(2). RunDecodeXML opens the file and queries three tables, named by Data(3),
''' Data(5) and Data(6), through QueryADataSet.DsCommand. Rows of the first table are saved as XML
''' files. Rows of the other two are paired by position: one supplies Base64 content and the other
''' the relative target name. Each target path must pass IsInsideFolder before SaveBase64Data
''' decodes and writes it. DsCommand's Print event feeds the log only while the command runs.
''' </summary>
Module modDecodeXML

    Friend Sub RunDecodeXML(ByVal Data() As String, ByVal orgData() As String)
        Dim xdbCfg As DatabaseXML = New DatabaseXML
        Dim dtDBInfo As DataTable = Nothing
        Dim dtFiles As DataTable = Nothing
        Dim dtDBData As DataTable = Nothing
        Dim dbRow As DataRow 'database row
        Try
            LogMessage("Start decoding data listed in file " & Data(1) & "...", LogMessageEnum.eNormal, gAutoLog, False)
            If Not Data(2) = "" Then
                ' A trailing backslash lets later code build paths by plain concatenation, so
                ' "C:\out" plus "a.bin" becomes "C:\out\a.bin". An empty Data(2) is left as is,
                ' which makes targets relative to the working directory.
                If Not Data(2).Substring(Data(2).Length - 1, 1) = "\" Then
                    Data(2) &= "\"
                End If
            End If
            xdbCfg.XMLfile = Data(1)
            xdbCfg.HorizontalOutput = False
            ' The handler is attached before Open so statements printed during the queries reach
            ' the log. The Finally block detaches it, so it stays attached only while this command
            ' runs.
            AddHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
            If xdbCfg.Open(True) Then
                If xdbCfg.Query("select from filelist") Then
                    dtDBInfo = QueryADataSet.DsCommand.ExecuteToTable("select * from " & Data(3), xdbCfg.ReadDataset())
                    If dtDBInfo.Rows.Count > 0 Then
                        Dim iCount As Integer = 1
                        For Each dbRow In dtDBInfo.Rows
                            ' With several rows, each file gets a running number before the
                            ' extension: Data(4) = "out.xml" with three rows gives out1.xml,
                            ' out2.xml and out3.xml. A single row keeps the name out.xml.
                            If dtDBInfo.Rows.Count > 1 Then
                                SaveXMLfile(dbRow("inputdata").ToString, Data(2) & IO.Path.GetFileNameWithoutExtension(Data(4)) & iCount.ToString & IO.Path.GetExtension(Data(4)))
                                iCount += 1
                            Else
                                SaveXMLfile(dbRow("inputdata").ToString, Data(2) & Data(4))
                            End If
                        Next
                    End If
                    dtFiles = QueryADataSet.DsCommand.ExecuteToTable("select * from " & Data(5), xdbCfg.ReadDataset())
                    dtDBData = QueryADataSet.DsCommand.ExecuteToTable("select * from " & Data(6), xdbCfg.ReadDataset())
                    ' iRow pairs row n of the Data(6) table with row n of the Data(5) table. If
                    ' Data(5) has fewer rows, Rows(iRow) throws and the outer Catch ends the
                    ' command.
                    Dim iRow As Integer = 0
                    For Each dbRow In dtDBData.Rows 'Cycle all rows
                        Dim strTarget As String = Data(2) & dbRow("inputdata").ToString
                        If IsInsideFolder(Data(2), strTarget) Then
                            SaveBase64Data(dtFiles.Rows(iRow)("inputdata").ToString, strTarget)
                        Else
                            LogMessage("Error saving decoded data: the file " & strTarget & " lies outside the target directory.", LogMessageEnum.eError, True, False)
                        End If
                        iRow += 1
                    Next
                Else
                    LogMessage("Error in command " & gCommandName & ": " & xdbCfg.ErrorMessage, LogMessageEnum.eError, True, False)
                End If
            Else
                LogMessage("Error in command " & gCommandName & ": " & xdbCfg.ErrorMessage, LogMessageEnum.eError, True, False)
            End If
            LogMessage("End decoding data listed in file.", LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            LogMessage("Error in command " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
        Finally
            RemoveHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
            If dtDBInfo IsNot Nothing Then dtDBInfo.Dispose()
            If dtFiles IsNot Nothing Then dtFiles.Dispose()
            If dtDBData IsNot Nothing Then dtDBData.Dispose()
            ' Any exception from Close is discarded, so cleanup never throws out of the command.
            Try
                xdbCfg.Close()
            Catch ex As Exception

            End Try
            xdbCfg = Nothing
        End Try
    End Sub

    Private Function IsInsideFolder(ByVal baseFolder As String, ByVal filePath As String) As Boolean
        Try
            ' Both paths are resolved to full form, which collapses segments such as "..". The
            ' base gets a trailing separator so that a sibling such as C:\out2 does not count as
            ' inside C:\out. An empty base means the current directory, and a path that cannot be
            ' resolved counts as outside.
            Dim basePath As String = IO.Path.GetFullPath(If(baseFolder = "", ".", baseFolder))
            If Not basePath.EndsWith(IO.Path.DirectorySeparatorChar.ToString) Then basePath &= IO.Path.DirectorySeparatorChar
            Dim fullPath As String = IO.Path.GetFullPath(filePath)
            Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub dsCommandWriteline(ByVal sender As Object, ByVal e As QueryADataSet.PrintEventArgs)
        LogMessage(e.Statement, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

    Private Sub SaveXMLfile(ByVal strData As String, ByVal strFilename As String)
        Try
            LogMessage("Saving decoded data to file " & strFilename & "...", LogMessageEnum.eNormal, gAutoLog, False)
            Using xmlFile As New IO.StreamWriter(strFilename, False, System.Text.Encoding.UTF8)
                ' The data is written after a "<filelist>" prefix. The Return inside Using still
                ' disposes the writer, which flushes it. A failure is only logged, so the caller's
                ' loop moves on to the next row.
                xmlFile.Write("<filelist>")
                xmlFile.Write(strData)
                Return
            End Using
        Catch ex As Exception
            LogMessage("Error saving decoded data: " & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

    Private Sub SaveBase64Data(ByVal strData As String, ByVal strFilename As String)
        Try
            LogMessage("Saving decoded file from working directory into " & strFilename & "...", LogMessageEnum.eNormal, gAutoLog, False)
            ' The whole string is decoded in memory, and FileMode.Create replaces any existing
            ' file. A bad string or a write error is logged, and the caller continues with the
            ' next row.
            Dim DecodedArray() As Byte = Convert.FromBase64String(strData)

            Using fs = New IO.FileStream(strFilename, IO.FileMode.Create)
                fs.Write(DecodedArray, 0, DecodedArray.Length)
            End Using
        Catch ex As Exception
            LogMessage("Error saving decoded data: " & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

End Module
