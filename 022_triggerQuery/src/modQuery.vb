' Runs a configured trigger query and reports whether its result meets a condition. TriggerQuery
' receives the trigger's settings as a string array, has GetQueries turn the stored query text
' into separate statements, and dispatches on the connection type to one Open function per kind of
' data source. Each Open function copies its connection fields and the shared timeouts from the
' array, opens the source, runs each statement and hands each dataset to ProcesData, which checks
' a record count or a column value. The statement list is held in the module field lQueries only
' during one TriggerQuery call, so the Open functions do their work only when reached through it.
Imports ActiproSoftware.SyntaxEditor

Module modQuery

    Public gSchemaFolder As String = ""
    ''' <summary>
    ''' Statements for the trigger being run. TriggerQuery sets it before dispatch and resets it to
    ''' Nothing in its Finally block, so the Open functions read the current trigger's list and see
    ''' Nothing outside a TriggerQuery call.
    ''' </summary>
    Private lQueries As Collection
    Friend gRemoteConnected As Boolean = False
    Friend gDSNlist As String = ""
    Friend gSchemaEntries As String = ""

    ''' <summary>
    ''' Returns the outcome of the chosen Open function, or False for an unknown type or any
    ''' exception, such as an index outside a short Data array. Data(1) selects the source type,
    ''' Data(17) holds the query text and Data(26) names a preset connection.
    ''' </summary>
    Friend Function TriggerQuery(Data() As String)
        Try
            ' Informational database messages are switched off for this run and are not restored
            ' here.
            gDatabaseShowInfoMessage = False
            Dim bXML As Boolean = False
            ' A preset whose driver is XML keeps its query text unparsed, because QueryToRaw
            ' returns text unchanged when bXML is set; other presets and all other types get token
            ' stripping.
            If Data(1) = gQryTypePRESET Then
                Dim dbPre As clsDBpreset = GetPresetDatabase(Data(26))
                If Not dbPre Is Nothing Then
                    If dbPre.dbDriver = DatabaseDriver.dbXML Then
                        bXML = True
                    End If
                End If
            End If

            ' The list must exist before the Select below. A Nothing result, from empty text or a
            ' parse error, makes each Open function skip its work and return False.
            lQueries = GetQueries(Data(17), False, bXML)
            Select Case Data(1)
                Case gQryTypeODBC
                    Return OpenODBC(Data)
                Case gQryTypeOLEDB
                    Return OpenOLEDB(Data)
                Case gQryTypeSQLSERVER
                    Return OpenSQLserver(Data)
                Case gQryTypeORACLE
                    ' Data(15) chooses the provider: a value equal to gOraMS uses the Microsoft
                    ' client, anything else the OLE DB one; both read the same data source, user
                    ' and password fields.
                    If Data(15) = gOraMS Then Return OpenOracleMicrosoft(Data) Else Return OpenOracleOLEDB(Data)
                Case gQryTypeMYSQL
                    Return OpenMYSQL(Data)
                Case gQryTypeACCESS
                    Return OpenMDB(Data)
                Case gQryTypePRESET
                    Return OpenPreset(Data)
                Case gQryTypeTEXT
                    Return OpenText(Data)
                Case gQryTypeXML
                    Return OpenXML(Data)
                Case gQryTypeSHAREPOINT
                    Return OpenSharePoint(Data)
                Case Else
                    LogMessage("TriggerQuery invalid type of TriggerQuery " & gTriggerName & ". " & Data(1) & " not recognised.", LogMessageEnum.eError, True)
                    Return False
            End Select
        Catch ex As Exception
            LogMessage("TriggerQuery invalid type of TriggerQuery " & gTriggerName & ". " & ex.Message, LogMessageEnum.eError, True)
            Return False
        Finally
            ' Runs even after the Return statements above, so a later trigger cannot run this
            ' trigger's statements.
            lQueries = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Turns stored query text into a collection of trimmed statements. Returns Nothing for empty
    ''' text or on an exception, and otherwise a collection that may be empty. bInteractive chooses
    ''' a message box over the log, and bXML is passed on to QueryToRaw.
    ''' </summary>
    Friend Function GetQueries(strQuery As String, bInteractive As Boolean, bXML As Boolean) As Collection

        Try
            ' Empty input returns Nothing without any message, unlike the empty-collection case
            ' below.
            If strQuery = "" Then
                Return Nothing
            End If
            Dim qry As String = "", coll As New Collection
            ' The line marks of stored setup data (Chr(165)) and carriage returns become line feeds, then one pass collapses doubled feeds. For
            ' example, "a" CR LF "b" becomes "a" LF LF "b" and then "a" LF "b". Three feeds in a
            ' row still leave two, and the blank line left behind is dropped below.
            strQuery = strQuery.Replace(Chr(165), Chr(10)).Replace(Chr(13), Chr(10)).Replace(Chr(10) & Chr(10), Chr(10))
            ' QueryToRaw runs on the whole normalised text before the split, so token stripping
            ' sees every line at once; the split on line feed then gives one element per remaining
            ' line.
            Dim sArray() As String = Split(QueryToRaw(strQuery, bInteractive, bXML), vbLf, -1, CompareMethod.Text)

            For Each sq As String In sArray
                sq = sq.Trim
                ' The length guard keeps Substring(0, 2) from failing on a one-character line; a
                ' line that starts with -- after trimming is dropped whole.
                If sq.Length > 1 _
                AndAlso sq.Substring(0, 2) = "--" Then      'remove comment lines
                    sq = ""
                End If
                If sq <> "" Then
                    ' Line endings decide how lines join. A trailing backslash is removed and the
                    ' statement continues after a bare line feed, so the lines SELECT a \ and FROM
                    ' t become SELECT a, a line feed, FROM t and a CRLF. A trailing \G in either
                    ' case is removed and the line ends with CRLF, as other lines do.
                    If Right(sq, 1) = "\" Then 'multi vbLf query
                        qry &= sq.Substring(0, sq.Length - 1) & vbLf
                    ElseIf Right(sq, 2).ToUpper = "\G" Then
                        qry &= sq.Substring(0, sq.Length - 2) & vbCrLf
                    Else
                        qry = qry & sq & vbCrLf
                    End If
                End If
            Next sq

            If qry <> "" Then
                ' Text without gQryCommand adds nothing. Otherwise the whole text is split on
                ' gQueryDelimiter, compared case-insensitively, and only non-blank pieces are
                ' kept, trimmed, so no entry in the collection is empty.
                If qry.Contains(gQryCommand) Then
                    'split all queries in 1 querystring separated by the delimiter
                    For Each cq As String In Split(qry, gQueryDelimiter, -1, CompareMethod.Text)
                        If cq.Trim <> "" Then
                            coll.Add(cq.Trim)
                        End If
                    Next
                Else
                    If bInteractive Then
                        MessageBox.Show("The specified query doesn't exists.", gMsgBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        LogMessage("The specified query doesn't exists.", LogMessageEnum.eError, True)
                    End If
                End If
            End If

            ' An empty collection is still returned rather than Nothing, so callers open their
            ' source and simply run no statements.
            If coll.Count = 0 Then
                If bInteractive Then
                    MessageBox.Show("No qerie(s) defined.", gMsgBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    LogMessage("No qerie(s) defined.", LogMessageEnum.eWarning, True)
                End If
            End If

            Return coll
        Catch ex As Exception
            If bInteractive Then
                MessageBox.Show(ex.Message, gMsgBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf ex.Message.Trim <> "" Then
                LogMessage("GetQueries: " & ex.Message, LogMessageEnum.eError, True)
            End If
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Removes tokens of selected kinds from query text with an ActiproSoftware SyntaxEditor loaded
    ''' with the language definition at gACTIPROxmlPath under the application folder. XML text skips
    ''' this and comes back unchanged. If the definition file is missing or an error occurs, a
    ''' message is shown or logged and qt is returned, which holds the input until the edit
    ''' completes.
    ''' </summary>
    Private Function QueryToRaw(commandText As String, bInteractive As Boolean, bXML As Boolean) As String
        Dim qt As String = commandText
        Try
            If bXML Then
                Return commandText
            End If
            If IO.File.Exists(Application.StartupPath & gACTIPROxmlPath) Then
                Using editor As New SyntaxEditor
                    editor.Document.LoadLanguageFromXml(Application.StartupPath & gACTIPROxmlPath, 0)
                    editor.Text = commandText
                    Dim strippedRanges As New List(Of TextRange)
                    ' The stream walks the document from offset 0. Ranges are only collected
                    ' during the walk, because deleting text while walking would shift the offsets
                    ' the stream is reading.
                    Dim stream As TextStream = editor.Document.GetTextStream(0)
                    While Not stream.IsAtDocumentEnd
                        ' Each token's Key from the loaded definition is compared exactly, case
                        ' included, with these keys.
                        Dim strippedKeys() As String = {"Comment", "WhiteSpace", "Identifier", "SingleLineComment", "Semicolon", "", ""}
                        For Each sKey As String In strippedKeys
                            If stream.Token.Key = sKey Then
                                strippedRanges.Add(stream.Token.TextRange)
                            End If
                        Next
                        stream.GoToNextToken()
                    End While
                    If strippedRanges.Count > 0 Then
                        ' Deletion runs from the last range back to the first, so each removal
                        ' changes only text after the ranges still to be deleted. For ranges at
                        ' offsets 10 and 30, deleting 30 first leaves 10 in place; deleting 10
                        ' first would move the range at 30.
                        For i As Integer = strippedRanges.Count - 1 To 0 Step -1
                            editor.Document.DeleteText(DocumentModificationType.Delete, strippedRanges.Item(i))
                        Next
                    End If
                    qt = editor.Text
                    editor.Visible = False
                End Using
            Else
                If bInteractive Then
                    MessageBox.Show("Supported file not found: SupportedFileTypes.xml", gMsgBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    LogMessage("Supported file not found: SupportedFileTypes.xml", LogMessageEnum.eError, True)
                End If
            End If
        Catch ex As Exception
            If bInteractive Then
                MessageBox.Show(ex.Message, gMsgBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                LogMessage("QueryToRaw " & ex.Message, LogMessageEnum.eError, True)
            End If
        End Try
        Return qt
    End Function
#Region "OpenDatabases"

#Region "OpenText"

    ''' <summary>
    ''' Runs the statements against text data, with the table in Data(28) and the schema folder in
    ''' Data(29). As in the other Open functions, the result is ProcesData's answer for the last
    ''' statement that ran successfully; failed statements are logged and keep the earlier result,
    ''' and if none succeeds the function returns its default False.
    ''' </summary>
    Private Function OpenText(ByVal Data() As String) As Boolean

        Dim m_objDB As DatabaseTEXT
        m_objDB = New DatabaseTEXT()

        Try
            If lQueries IsNot Nothing Then
                m_objDB.Table = Data(28)
                m_objDB.SchemaFolder = Data(29)
                ' Data(24) and Data(25) are the connection and query timeouts, in the same slots
                ' for every source type; non-numeric text makes CInt throw, which the Catch logs
                ' before returning False.
                m_objDB.ConnectionTimeout = CInt(Data(24))
                m_objDB.QueryTimeout = CInt(Data(25))
                If m_objDB.Open() Then
                    For Each sq As String In lQueries   'traverses queries
                        ' GetQueries never adds an empty entry, so this branch only guards and
                        ' does nothing.
                        If sq = "" Then
                        ElseIf Not m_objDB.Query(sq) Then
                            LogMessage("OpenTEXT failed: " & gTriggerName & "   Error: " & m_objDB.ErrorMessage, LogMessageEnum.eError, True)
                        Else
                            OpenText = ProcesData(m_objDB.ReadDataset, Data)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogMessage("OpenTEXT failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
        Finally
            ' The object is created before the Try, so Close runs even when Open failed or an
            ' exception occurred.
            m_objDB.Close()
            m_objDB = Nothing
        End Try
    End Function

#End Region
#Region "OpenXML"

    ''' <summary>
    ''' Queries the XML file named in Data(30); Data(36) is Boolean text for horizontal output. The
    ''' result follows the same last-success rule as OpenText.
    ''' </summary>
    Private Function OpenXML(ByVal Data() As String) As Boolean

        Dim m_objDB As DatabaseXML
        Dim qry As String
        m_objDB = New DatabaseXML()

        Try
            If lQueries IsNot Nothing Then
                m_objDB.XMLfile = Data(30)
                m_objDB.HorizontalOutput = CBool(Data(36))
                m_objDB.ConnectionTimeout = CInt(Data(24))
                m_objDB.QueryTimeout = CInt(Data(25))
                If m_objDB.Open() Then
                    For Each qry In lQueries
                        If qry <> "" Then
                            If m_objDB.Query(qry) Then
                                OpenXML = ProcesData(m_objDB.ReadDataset, Data)
                            Else
                                LogMessage("OpenXML: " & gTriggerName & "   Error: " & m_objDB.ErrorMessage, LogMessageEnum.eError, True)
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogMessage("OpenXML failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
        Finally
            m_objDB.Close()
            m_objDB = Nothing
        End Try
    End Function

#End Region
#Region "OpenODBC"

    ''' <summary>
    ''' Connects through the ODBC data source in Data(2), with user, password and database taken
    ''' from Data(3) to Data(5).
    ''' </summary>
    Private Function OpenODBC(ByVal Data() As String) As Boolean

        Dim m_objDB As DatabaseODBC
        m_objDB = New DatabaseODBC()

        Try
            If lQueries IsNot Nothing Then
                m_objDB.DataSource = Data(2)
                m_objDB.Username = Data(3)
                m_objDB.Password = Data(4)
                m_objDB.Database = Data(5)
                m_objDB.ConnectionTimeout = CInt(Data(24))
                m_objDB.QueryTimeout = CInt(Data(25))
                If m_objDB.Open() Then
                    For Each qry As String In lQueries
                        If qry = "" Then
                        ElseIf Not m_objDB.Query(qry) Then
                            LogMessage("OpenODBC: " & gTriggerName & "   Error: " & m_objDB.ErrorMessage, LogMessageEnum.eError, True)
                        Else
                            OpenODBC = ProcesData(m_objDB.ReadDataset, Data)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogMessage("OpenODBC failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
        Finally
            m_objDB.Close()
            m_objDB = Nothing
        End Try
    End Function

#End Region
#Region "OpenPreset"

    ''' <summary>
    ''' Runs the statements on a connection described by the preset named in Data(26), which
    ''' PresetOpenDatabase opens into m_objDB; queries and datasets go through its dbCON member. An
    ''' unresolved preset or a failed open is logged, with gDatabaseError giving the open error, and
    ''' the result stays False.
    ''' </summary>
    Private Function OpenPreset(Data() As String) As Boolean

        Dim dbPre As clsDBpreset
        Dim m_objDB As clsDatabase
        m_objDB = New clsDatabase()

        Try
            If lQueries IsNot Nothing Then
                dbPre = GetPresetDatabase(Data(26))
                If dbPre Is Nothing Then
                    LogMessage("OpenPreset failed: " & gTriggerName & "   Error: " & "PresetDatabaseName could not be resolved.", LogMessageEnum.eError, True)
                Else
                    m_objDB = New clsDatabase()
                    If PresetOpenDatabase(dbPre, m_objDB) Then
                        For Each qry As String In lQueries
                            ' There is no empty-string check here; entries from GetQueries are
                            ' never empty.
                            If m_objDB.dbCON.Query(qry) Then
                                OpenPreset = ProcesData(m_objDB.dbCON.ReadDataset, Data)
                            Else
                                LogMessage("OpenPreset failed: " & gTriggerName & "   Error: " & m_objDB.dbCON.ErrorMessage, LogMessageEnum.eError, True)
                            End If
                        Next
                    Else
                        LogMessage("OpenPreset failed: database did not open. " & gTriggerName & "   Error: " & gDatabaseError, LogMessageEnum.eError, True)
                    End If
                End If
            End If
        Catch ex As Exception
            LogMessage("OpenPreset failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
        Finally
            ' Closing happens even when the preset was not found, since m_objDB exists from before
            ' the Try.
            m_objDB.Close()
            m_objDB = Nothing
        End Try
    End Function

#End Region
#Region "OpenSQLServer"

    ''' <summary>
    ''' Data(6) to Data(9) give server, database, user and password. Data(10) and Data(11) are
    ''' Boolean text for logon identity and persisted security info, and text CBool cannot read
    ''' throws into the Catch.
    ''' </summary>
    Private Function OpenSQLserver(ByVal Data() As String) As Boolean

        Dim m_objDB As DatabaseSQLSERVER
        m_objDB = New DatabaseSQLSERVER()

        Try
            If lQueries IsNot Nothing Then
                m_objDB.Server = Data(6)
                m_objDB.Database = Data(7)
                m_objDB.Username = Data(8)
                m_objDB.Password = Data(9)
                m_objDB.UseLogonIdentity = CBool(Data(10))
                m_objDB.PersisSecurityInfo = CBool(Data(11))
                m_objDB.ConnectionTimeout = CInt(Data(24))
                m_objDB.QueryTimeout = CInt(Data(25))
                If m_objDB.Open() Then
                    For Each qry As String In lQueries
                        If qry = "" Then
                        Else
                            If m_objDB.Query(qry) Then
                                OpenSQLserver = ProcesData(m_objDB.ReadDataset, Data)
                            Else
                                LogMessage("OpenSQLserver: " & gTriggerName & "   Error: " & m_objDB.ErrorMessage, LogMessageEnum.eError, True)
                            End If
                        End If
                    Next qry
                End If
            End If
        Catch ex As Exception
            LogMessage("OpenSQLserver failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
        Finally
            m_objDB.Close()
            m_objDB = Nothing
        End Try
    End Function

#End Region
#Region "Open MYSQL (by usage of mysqlconnectorNET601)"

    ''' <summary>
    ''' Server, database, user and password come from Data(31) to Data(34).
    ''' </summary>
    Private Function OpenMYSQL(ByVal Data() As String) As Boolean

        Dim m_objDB As DatabaseMYSQL
        m_objDB = New DatabaseMYSQL()

        Try
            If lQueries IsNot Nothing Then
                m_objDB.Server = Data(31)
                m_objDB.Database = Data(32)
                m_objDB.Username = Data(33)
                m_objDB.Password = Data(34)
                m_objDB.ConnectionTimeout = CInt(Data(24))
                m_objDB.QueryTimeout = CInt(Data(25))
                If m_objDB.Open() Then
                    For Each qry As String In lQueries
                        If qry = "" Then
                        ElseIf m_objDB.Query(qry) Then
                            OpenMYSQL = ProcesData(m_objDB.ReadDataset, Data)
                        Else
                            LogMessage("OpenMYSQL: " & gTriggerName & "   Error: " & m_objDB.ErrorMessage, LogMessageEnum.eError, True)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogMessage("OpenMYSQL failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
        Finally
            m_objDB.Close()
            m_objDB = Nothing
        End Try
    End Function

#End Region
#Region "OpenORACLE"

    ''' <summary>
    ''' Oracle through OLE DB, with data source, user and password in Data(12) to Data(14) and
    ''' Data(27) as Boolean text for a trusted connection.
    ''' </summary>
    Private Function OpenOracleOLEDB(ByVal Data() As String) As Boolean

        Dim m_objDB As DatabaseORACLEoledb
        m_objDB = New DatabaseORACLEoledb()

        Try
            If lQueries IsNot Nothing Then
                m_objDB.DataSource = Data(12)
                m_objDB.Username = Data(13)
                m_objDB.Password = Data(14)
                m_objDB.ConnectionTimeout = CInt(Data(24))
                m_objDB.QueryTimeout = CInt(Data(25))
                m_objDB.TrustedConnection = CBool(Data(27))
                If m_objDB.Open() Then
                    For Each qry As String In lQueries
                        If qry = "" Then
                        Else
                            If m_objDB.Query(qry) Then
                                OpenOracleOLEDB = ProcesData(m_objDB.ReadDataset, Data)
                            Else
                                LogMessage("OpenOraceOLEDB: " & gTriggerName & "   Error: " & m_objDB.ErrorMessage, LogMessageEnum.eError, True)
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogMessage("OpenOraceOLEDB failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
        Finally
            m_objDB.Close()
            m_objDB = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads the same fields as OpenOracleOLEDB except the trusted-connection flag.
    ''' </summary>
    Private Function OpenOracleMicrosoft(ByVal Data() As String) As Boolean

        Dim m_objDB As DatabaseORACLEmicrosoft
        Dim qry As String
        m_objDB = New DatabaseORACLEmicrosoft()

        Try
            If lQueries IsNot Nothing Then
                m_objDB.DataSource = Data(12)
                m_objDB.Username = Data(13)
                m_objDB.Password = Data(14)
                m_objDB.ConnectionTimeout = CInt(Data(24))
                m_objDB.QueryTimeout = CInt(Data(25))
                If m_objDB.Open Then
                    For Each qry In lQueries
                        If qry <> "" Then
                            If m_objDB.Query(qry) Then
                                OpenOracleMicrosoft = ProcesData(m_objDB.ReadDataset, Data)
                            Else
                                LogMessage("Oracle: " & gTriggerName & "   Error: " & m_objDB.ErrorMessage, LogMessageEnum.eError, True)
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogMessage("OpenOraceMicrosoft failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
        Finally
            m_objDB.Close()
            m_objDB = Nothing
        End Try
    End Function

#End Region
#Region "OpenOLEDB (ByVal Data() As String) As Boolean"

    ''' <summary>
    ''' Only the data source in Data(35) and the two timeouts are set for a generic OLE DB source.
    ''' </summary>
    Private Function OpenOLEDB(ByVal Data() As String) As Boolean

        Dim m_objDB As DatabaseOLEDB
        m_objDB = New DatabaseOLEDB()

        Try
            If lQueries IsNot Nothing Then
                m_objDB.DataSource = Data(35)
                m_objDB.ConnectionTimeout = CInt(Data(24))
                m_objDB.QueryTimeout = CInt(Data(25))
                If m_objDB.Open Then
                    For Each qry As String In lQueries
                        If qry = "" Then
                        ElseIf m_objDB.Query(qry) Then
                            OpenOLEDB = ProcesData(m_objDB.ReadDataset, Data)
                        Else
                            LogMessage("OpenOLEDB: " & gTriggerName & "   Error: " & m_objDB.ErrorMessage, LogMessageEnum.eError, True)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogMessage("OpenOLEDB failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
        Finally
            m_objDB.Close()
            m_objDB = Nothing
        End Try
    End Function

#End Region
#Region "OpenSharePoint"

    ''' <summary>
    ''' SharePoint through OLE DB, with server, list and mode taken from Data(37) to Data(39).
    ''' </summary>
    Private Function OpenSharePoint(ByVal Data() As String) As Boolean

        Dim m_objDB As DatabaseSHAREPOINT_OLEDB
        m_objDB = New DatabaseSHAREPOINT_OLEDB()

        Try
            If lQueries IsNot Nothing Then
                m_objDB.Server = Data(37)
                m_objDB.List = Data(38)
                m_objDB.Mode = Data(39)
                m_objDB.ConnectionTimeout = CInt(Data(24))
                m_objDB.QueryTimeout = CInt(Data(25))
                If m_objDB.Open() Then
                    For Each qry As String In lQueries
                        If qry = "" Then
                        ElseIf m_objDB.Query(qry) Then
                            OpenSharePoint = ProcesData(m_objDB.ReadDataset, Data)
                        Else
                            LogMessage("OpenSharePoint: " & gTriggerName & "   Error: " & m_objDB.ErrorMessage, LogMessageEnum.eError, True)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogMessage("OpenSharePoint failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
        Finally
            m_objDB.Close()
            m_objDB = Nothing
        End Try
    End Function

#End Region
#Region "OpenMDB"

    ''' <summary>
    ''' The Access database file comes from Data(16).
    ''' </summary>
    Private Function OpenMDB(ByVal Data() As String) As Boolean
        Dim m_objDB As DatabaseACCESS
        Dim qry As String

        m_objDB = New DatabaseACCESS()
        Try
            If lQueries IsNot Nothing Then
                m_objDB.Database = Data(16)
                m_objDB.ConnectionTimeout = CInt(Data(24))
                m_objDB.QueryTimeout = CInt(Data(25))
                If m_objDB.Open() Then
                    For Each qry In lQueries
                        If qry <> "" Then
                            If m_objDB.Query(qry) Then
                                OpenMDB = ProcesData(m_objDB.ReadDataset, Data)
                            Else
                                LogMessage("OpenMDB: " & gTriggerName & "   Error: " & m_objDB.ErrorMessage, LogMessageEnum.eError, True)
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogMessage("OpenMDB failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
        Finally
            m_objDB.Close()
            m_objDB = Nothing
        End Try
    End Function

#End Region

#End Region

#Region "ProcesData"

    ''' <summary>
    ''' Checks one result set against the trigger's condition. dbRead is late bound and must expose
    ''' Tables(0) with Rows, as a DataSet does. Data(18) picks a record-count check or a
    ''' column-content check; any other value leaves the result False. Errors such as a missing
    ''' column are logged and give False.
    ''' </summary>
    Private Function ProcesData(dbRead As Object, Data() As String) As Boolean
        Dim bPass As Boolean = False
        Try
            Select Case Data(18)
                Case gQueryResultREC
                    Dim recordamount As Integer = dbRead.Tables(0).Rows.Count
                    ' The record count is compared with the expected value Data(20). With
                    ' gQueryLessOrEquals, a count of 3 against 5 passes, because 3 <= 5. An
                    ' unknown comparison falls back to equality.
                    Select Case Data(19)
                        Case gQueryEquals
                            If recordamount = CInt(Data(20)) Then bPass = True
                        Case gQueryLessOrEquals
                            If recordamount <= CInt(Data(20)) Then bPass = True
                        Case gQueryGreaterOrEquals
                            If recordamount >= CInt(Data(20)) Then bPass = True
                        Case Else
                            If recordamount = CInt(Data(20)) Then bPass = True
                    End Select
                Case gQueryResultCON
                    ' An empty result never passes the content check. Data(21) names the column
                    ' and Data(22) is the expected text, compared case-sensitively with the cell's
                    ' ToString.
                    If dbRead.Tables(0).Rows.Count > 0 Then
                        ' With Data(23) equal to gArrOne every row is scanned and the first match
                        ' passes; otherwise only the first row counts. For a column holding A then
                        ' B and an expected B, the scan passes on the second row while the
                        ' first-row check fails.
                        If Data(23) = gArrOne Then
                            For Each dtRow As DataRow In dbRead.Tables(0).Rows
                                ' Null cells are skipped rather than compared, so a null cell
                                ' never produces a match.
                                If Not IsDBNull(dtRow(Data(21))) Then
                                    If dtRow(Data(21)).ToString = Data(22) Then
                                        bPass = True
                                        Exit For
                                    End If
                                End If
                            Next
                        Else
                            If Not IsDBNull(dbRead.Tables(0).Rows(0).Item(Data(21))) Then
                                If dbRead.Tables(0).Rows(0).Item(Data(21)).ToString = Data(22) Then
                                    bPass = True
                                End If
                            End If
                        End If
                    End If
            End Select

            Return bPass
        Catch ex As Exception
            LogMessage("ProcesData: failed: " & gTriggerName & "   Error: " & ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try

    End Function

#End Region

    Friend Sub SetUserVar(Dummy1 As String, Dummy2 As String)

    End Sub

End Module
