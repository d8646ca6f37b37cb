' Writes an XML text file from rows of an external database by replaying a stored tag template.
' RunXMLexport opens the internal template store (DatabaseACCESS) and the external ODBC or SQL
' Server source. LoadInternal then fills xmlTagTree with the template for xmlDatabaseID, and
' GenerateXML walks that tree, running each record's query and writing indented lines whose
' placeholders CommandInterpreter fills from the current row. Record start and end tags repeat the
' lines between them once per result row. The module fields carry the connections, template and
' selected ID between calls, so xmlInternal must be open before LoadInternal, SaveInternal,
' Copy2New or DeleteDatabaseID run.
Imports System.IO
Imports System.Xml

Partial Module modXMLexport
    'Shared objects
    Friend xmlDatabaseID As Integer
    ''' <summary>
    ''' Template ID and description used by all load, save, copy and delete statements; they stay
    ''' set between calls, so an export with an empty ID field reuses the previous ID.
    ''' </summary>
    Friend xmlDatabaseDESC As String
    ''' <summary>
    ''' Starts as a plain Object and is replaced by a DatabaseACCESS in OpenInternal; members are
    ''' reached through late binding.
    ''' </summary>
    Friend xmlInternal As Object = New Object
    ''' <summary>
    ''' Replaced in OpenExternal by an ODBC or SQL Server wrapper chosen from the export data.
    ''' </summary>
    Friend xmlExternal As Object = New DatabaseODBCxml
    ''' <summary>
    ''' 1-based collection of clsTagTree items in template order; GenerateXML relies on this order
    ''' to pair start and end tags.
    ''' </summary>
    Friend xmlTagTree As New Collection
    Friend xmlConvertList As New Collection
    ''' <summary>
    ''' When False, SaveInternal and the quote converters swallow their errors without logging.
    ''' </summary>
    Friend xmlIsRunning As Boolean

    ''' <summary>
    ''' Data(5) is the output file, Data(6) the template ID and Data(7) the source type; a zero or
    ''' negative ID stops the export before any database is opened.
    ''' </summary>
    Friend Sub RunXMLexport(ByVal Data() As String, ByVal DataOrg() As String)
        Try
            If Data(6) <> "" Then
                xmlDatabaseID = CInt(Data(6))
            End If
            If xmlDatabaseID <= 0 Then
                LogMessage(gLangRes.Strings(506), LogMessageEnum.eError, True, False)
                Exit Sub
            End If
            xmlDatabaseDESC = ""
            xmlIsRunning = False

            LogMessage(gLangRes.Strings(604), LogMessageEnum.eNormal, gAutoLog, False)
            If Not OpenInternal() Then
                LogMessage(gLangRes.Strings(658) & xmlInternal.ErrorMessage, LogMessageEnum.eError, True, False)
                Exit Sub
            End If
            If Not OpenExternal(Data) Then
                LogMessage(gLangRes.Strings(764) & xmlExternal.ErrorMessage, LogMessageEnum.eError, True, False)
                Exit Sub
            End If
            LogMessage(gLangRes.Strings(870), LogMessageEnum.eNormal, gAutoLog, False)

            ' Must run after OpenInternal, because it reads the template through xmlInternal; the
            ' description was cleared just before, so LoadInternal gives it a default.
            LoadInternal()
            LogMessage(gLangRes.Strings(916) & Data(5) & gLangRes.Strings(968), LogMessageEnum.eNormal, gAutoLog, False)
            GenerateXML(Data(5))
            ' Both wrappers are set to Nothing, so any later use needs OpenInternal and
            ' OpenExternal again.
            xmlInternal.Connection.Close()
            xmlInternal = Nothing
            xmlExternal.Connection.Close()
            xmlExternal = Nothing

        Catch ex As Exception
            LogMessage(gLangRes.Strings(1012) & gCommandName & gLangRes.Strings(1042) & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

    Private Sub GenerateXML(ByVal XMLfile As String)
        Try
            Dim idx As Integer
            Dim idx2 As Integer
            Dim count As Integer
            Dim TeststepDefined As Boolean
            Dim skipID As Integer
            Dim recID As Integer
            Dim recQuery As String
            Dim xmlText As String
            Dim xmlml As IO.StreamWriter
            Dim RecInf() As String
            Dim RecSearch() As String
            'Find the highest record number
            count = 0
            ' The highest record number sizes the external query slots. For example, start tags
            ' numbered 1, 3 and 2 give count 3, and RedimQuery(3) runs before any QueryIndex call
            ' uses those slots.
            For idx = 1 To xmlTagTree.Count
                If Left(xmlTagTree(idx).Tag, 6).ToUpper = gLangRes.Strings(1060) Then
                    RecInf = xmlTagTree(idx).Tag.ToString().Split(CChar(":"))
                    If CInt(RecInf(1)) > count Then
                        count = CInt(RecInf(1))
                    End If
                End If
            Next
            LogMessage(gLangRes.Strings(1086) & count.ToString() & gLangRes.Strings(1116), LogMessageEnum.eNormal, gAutoLog, False)
            xmlExternal.RedimQuery(count)
            ' Opened in append mode with the system default encoding, so an existing file is
            ' extended, not replaced.
            xmlml = New IO.StreamWriter(XMLfile, True, System.Text.Encoding.Default)
            LogMessage(gLangRes.Strings(1166), LogMessageEnum.eNormal, gAutoLog, False)
            For idx = 1 To xmlTagTree.Count
                xmlText = ""
                ' While skipping a record with no rows, every tag is dropped, including nested
                ' records, until the end tag carrying skipID; that end tag is dropped as well.
                If TeststepDefined Then
                    'Skip everything up to the end tag of the empty record
                    If Left(xmlTagTree(idx).Tag, 8).ToUpper = gLangRes.Strings(1216) Then
                        RecInf = xmlTagTree(idx).Tag.Split(":")
                        If CInt(RecInf(1)) = skipID Then
                            TeststepDefined = False
                        End If
                    End If
                    Continue For
                End If
                If Left(xmlTagTree(idx).Tag, 6).ToUpper = gLangRes.Strings(1276) Then          'Record start
                    ' Start tags are colon-separated, with the record number in field 1 and the
                    ' query in field 2.
                    RecInf = xmlTagTree(idx).Tag.Split(":")
                    recID = CInt(RecInf(1))
                    recQuery = RecInf(2)
                    xmlExternal.QueryIndex(QueryInterpreter(recQuery), recID)
                    If Not xmlExternal.ReadIndex(recID).HasRows Then
                        TeststepDefined = True
                        skipID = recID
                        LogMessage(gLangRes.Strings(1386) & recID.ToString() & gLangRes.Strings(1428), LogMessageEnum.eWarning, gAutoLog, False)
                    Else
                        ' Moves to the first row so that CommandInterpreter can read its fields.
                        xmlExternal.ReadIndex(recID).Read()
                    End If
                ElseIf Left(xmlTagTree(idx).Tag, 8).ToUpper = gLangRes.Strings(1534) Then      'Record end
                    RecInf = xmlTagTree(idx).Tag.Split(":")
                    ' If another row exists, idx is set to the matching start tag's index and the
                    ' loop's Next advances past it. For example, with a start at 4 and an end at
                    ' 9, tags 5 to 8 are written again for the new row, without running the query
                    ' again.
                    If xmlExternal.ReadIndex(CInt(RecInf(1))).Read Then
                        'Go back to the start tag of this record
                        For idx2 = 1 To xmlTagTree.Count
                            If Left(xmlTagTree(idx2).Tag, 6).ToUpper = gLangRes.Strings(1628) Then
                                RecSearch = xmlTagTree(idx2).Tag.Split(":")
                                If RecInf(1) = RecSearch(1) Then
                                    idx = idx2
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                Else
                    'Indent and fill in the text
                    For idx2 = 1 To (xmlTagTree(idx).Offset - 1) * 3
                        xmlText &= gLangRes.Strings(1690)
                    Next
                    xmlText &= CommandInterpreter(xmlTagTree(idx).Tag)
                End If
                If xmlText <> "" Then
                    xmlml.WriteLine(xmlText)
                End If
            Next
            xmlml.Close()
            LogMessage(gLangRes.Strings(1706), LogMessageEnum.eNormal, gAutoLog, False)

        Catch ex As Exception
            LogMessage(gLangRes.Strings(1746) & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

    Private Function CommandInterpreter(ByVal CommandString As String) As String
        ' Any failing statement, such as a bad record number or a missing column, is skipped, and
        ' the loop goes on with whatever text was built so far.
        On Error Resume Next
        CommandInterpreter = ""                     'Returnstring
        Dim idx As Integer                          'index
        ' Copies the tag character by character; a placeholder between the two delimiter strings
        ' is replaced by a field value.
        For idx = 1 To CommandString.Length()
            If CommandString.Substring(idx - 1, 1) = gLangRes.Strings(1802) Then
                Dim Replace As String = ""        'Changeable string
                For idx2 As Integer = idx + 1 To CommandString.Length()
                    If CommandString.Substring(idx2 - 1, 1) = gLangRes.Strings(1808) Then
                        ' Moving idx to the closing delimiter makes the outer loop resume right
                        ' after the placeholder.
                        idx = idx2
                        Exit For
                    End If
                    Replace += CommandString.Substring(idx2 - 1, 1)
                Next
                ' The placeholder text has the form ID!Field. For example, 3!Title reads column
                ' Title from the current row of record slot 3.
                Dim IDinf() As String = Replace.Split(CChar("!"))
                Dim TextID As Integer = CInt(IDinf(0))
                Dim TextField As String = IDinf(1)
                Dim Blanks As Boolean = False
                If IsDBNull(xmlExternal.ReadIndex(TextID).Item(TextField)) Then Blanks = True
                If xmlExternal.ReadIndex(TextID).Item(TextField).ToString() = "" Then Blanks = True
                ' An empty or null value returns the original tag cut at the first cut marker plus
                ' a closing string. Any text already built is dropped, and later placeholders in
                ' the tag are never processed.
                If Blanks Then
                    For idx2 As Integer = 1 To CommandString.Length()
                        If CommandString.Substring(idx2 - 1, 1) = gLangRes.Strings(1882) Then
                            Return CommandString.Substring(0, idx2 - 1) & gLangRes.Strings(1888)
                        End If
                    Next
                Else
                    ' The value is passed through XmlTextWriter.WriteString, so characters such as
                    ' & and < come back escaped, and is then read back as text.
                    Dim tmpFile As String = Path.GetTempFileName()              'Get tmp filename
                    Using xout As New XmlTextWriter(tmpFile, System.Text.Encoding.Default)
                        xout.WriteString(xmlExternal.ReadIndex(TextID).Item(TextField).ToString().Trim())
                        xout.Flush()
                        xout.Close()
                    End Using
                    Using sr As New StreamReader(tmpFile, System.Text.Encoding.Default)
                        CommandInterpreter &= sr.ReadToEnd
                    End Using
                    If File.Exists(tmpFile) Then File.Delete(tmpFile)

                End If
            Else
                CommandInterpreter &= CommandString.Substring(idx - 1, 1)
            End If
        Next
    End Function

    ''' <summary>
    ''' With bInteractive True the failure reason is shown in a message box; otherwise it is logged.
    ''' The result is True only when Open succeeds.
    ''' </summary>
    Friend Function OpenInternal(Optional ByVal bInteractive As Boolean = False) As Object
        Try
            xmlInternal = New DatabaseACCESS
            xmlInternal.Database = Application.StartupPath & gLangRes.Strings(2066)
            If xmlInternal.Open Then
                Return True
            End If
            If bInteractive Then
                MessageBox.Show(CStr(xmlInternal.ErrorMessage), gLangRes.Strings(2138), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                LogMessage(gLangRes.Strings(2166) & xmlInternal.ErrorMessage, LogMessageEnum.eError, True, False)
            End If
            Return False

        Catch ex As Exception
            LogMessage(gLangRes.Strings(2252) & ex.Message, LogMessageEnum.eError, True, False)
            Return False
        End Try
    End Function

    Friend Function OpenExternal(ByVal Data() As String) As Boolean

        Try
            Dim DBtype As String = Data(7)

            ' Any type other than the SQL Server one falls back to the ODBC fields in Data(1) to
            ' Data(4).
            Select Case DBtype
                Case gLangRes.Strings(2310)
                    xmlExternal = New DatabaseODBCxml()
                    xmlExternal.DataSource = Data(1)
                    xmlExternal.Username = Data(2)
                    xmlExternal.Password = Data(3)
                    xmlExternal.Database = Data(4)
                Case gLangRes.Strings(2406)
                    ' The SQL Server fields as the dialog saves them: server, catalog, user,
                    ' password, logon and persist flags.
                    xmlExternal = New DatabaseSQLSERVERxml()
                    xmlExternal.Server = Data(8)
                    xmlExternal.Database = Data(9)
                    xmlExternal.Username = Data(10)
                    xmlExternal.Password = Data(11)
                    ' CBool throws on text that is not Boolean; the Catch then logs the error and
                    ' returns False.
                    xmlExternal.UseLogonIdentity = CBool(Data(12))
                    xmlExternal.PersisSecurityInfo = CBool(Data(13))
                Case Else
                    xmlExternal = New DatabaseODBCxml()
                    xmlExternal.DataSource = Data(1)
                    xmlExternal.Username = Data(2)
                    xmlExternal.Password = Data(3)
                    xmlExternal.Database = Data(4)
            End Select

            Return xmlExternal.Open()

        Catch ex As Exception
            LogMessage(gLangRes.Strings(2742) & ex.Message, LogMessageEnum.eError, True, False)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns True only if xmlInternal is open and the lookup for TestID returns rows; any
    ''' exception yields False.
    ''' </summary>
    Friend Function CheckDatabaseID(ByVal TestID As Integer) As Boolean
        Try
            If xmlInternal.IsOpen Then
                If xmlInternal.Query(gLangRes.Strings(2830) & TestID.ToString()) Then
                    'Returns true if database ID exists
                    Return xmlInternal.Read.HasRows
                End If
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

#Region "Internal actions"
    Friend Sub LoadInternal()          'Handle reading the internalDB
        Try
            ' The old tree is discarded before reading, so a failed query leaves an empty
            ' template.
            xmlTagTree = New Collection
            If xmlInternal.Query(gLangRes.Strings(2956) & xmlDatabaseID.ToString() & gLangRes.Strings(3038)) Then
                Do While xmlInternal.Read.Read              'Connect the tags and the pointers
                    Dim newClass As New clsTagTree
                    newClass.Offset = xmlInternal.Read()(gLangRes.Strings(3086))
                    ' Tags pass through QuoteConvertOUT on load; SaveInternal applies
                    ' QuoteConvertIN before writing them back.
                    newClass.Tag = QuoteConvertOUT(xmlInternal.Read()(gLangRes.Strings(3114)))
                    xmlTagTree.Add(newClass)
                Loop
            End If
            ' When ID is 0, the ID is read from the first row of a separate query, and the
            ' description is built from it.
            If xmlDatabaseID = 0 Then
                If xmlInternal.Query(gLangRes.Strings(3162)) AndAlso xmlInternal.Read.Read Then
                    xmlDatabaseID = xmlInternal.Read()(gLangRes.Strings(3322))
                End If
                xmlDatabaseDESC = gLangRes.Strings(3346) & xmlDatabaseID.ToString()
            End If
            If xmlDatabaseDESC = "" Then
                xmlDatabaseDESC = gLangRes.Strings(3386) & xmlDatabaseID.ToString()
            End If

        Catch ex As Exception
            LogMessage(gLangRes.Strings(3426) & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

    Friend Sub SaveInternal()
        Try
            ' Runs a statement keyed by the ID before one statement per tag, built from the ID,
            ' the tag's 1-based position, its Offset and its converted Tag.
            xmlInternal.Query(gLangRes.Strings(3498) & xmlDatabaseID.ToString())
            For idx As Integer = 1 To xmlTagTree.Count
                xmlInternal.Query(gLangRes.Strings(3590) & xmlDatabaseID.ToString() & gLangRes.Strings(3712) & idx.ToString() & gLangRes.Strings(3718) & xmlTagTree(idx).Offset.ToString() & gLangRes.Strings(3742) & QuoteConvertIN(xmlTagTree(idx).Tag) & gLangRes.Strings(3762))
            Next
            If xmlTagTree.Count > 0 Then
                xmlInternal.Query(gLangRes.Strings(3784) & xmlDatabaseID.ToString())
                ' A description row is written only when none exists for this ID; an empty
                ' description gets a default text.
                If Not xmlInternal.Read.HasRows Then
                    'Save the description
                    If xmlDatabaseDESC = "" Then
                        xmlDatabaseDESC = gLangRes.Strings(3894)
                    End If
                    xmlInternal.Query(gLangRes.Strings(3946) & xmlDatabaseID.ToString() & gLangRes.Strings(4054) & xmlDatabaseDESC & gLangRes.Strings(4062))
                End If
            Else
                ' An empty tree is not saved: the user is warned, a statement keyed by the ID
                ' runs, and the ID and description are reset.
                MessageBox.Show(gLangRes.Strings(4070), gLangRes.Strings(4178), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                xmlInternal.Query(gLangRes.Strings(4242) & xmlDatabaseID.ToString())
                xmlDatabaseID = 0
                xmlDatabaseDESC = ""
            End If
        Catch ex As Exception
            If xmlIsRunning Then
                LogMessage(gLangRes.Strings(4322) & ex.Message, LogMessageEnum.eError, True, False)
            End If
        End Try
    End Sub

#End Region

#Region "Internal function"

    Private Function QuoteConvertIN(ByVal INstring As String) As String
        Try
            ' The two replacements run in order, so the second also sees any text the first
            ' produced.
            QuoteConvertIN = Replace(INstring, gLangRes.Strings(4380), gLangRes.Strings(4386))
            QuoteConvertIN = Replace(QuoteConvertIN, gLangRes.Strings(4402), gLangRes.Strings(4408))
        Catch ex As Exception
            If xmlIsRunning Then
                LogMessage(gLangRes.Strings(4424) & ex.Message, LogMessageEnum.eError, True, False)
            End If
            Return INstring
        End Try
    End Function

    Private Function QuoteConvertOUT(ByVal INstring As String) As String
        Try
            QuoteConvertOUT = Replace(INstring, gLangRes.Strings(4486), gLangRes.Strings(4502))
            QuoteConvertOUT = Replace(QuoteConvertOUT, gLangRes.Strings(4508), gLangRes.Strings(4524))
        Catch ex As Exception
            If xmlIsRunning Then
                LogMessage(gLangRes.Strings(4530) & ex.Message, LogMessageEnum.eError, True, False)
            End If
            Return INstring
        End Try
    End Function

#End Region

#Region "Extra functions"
    Friend Sub Copy2New()
        ' The load must come before the increment, because LoadInternal reads the template for the
        ' current ID. The tags are then saved under ID+1 with a prefixed description, and the
        ' description row is written only if none exists for that ID.
        LoadInternal()
        xmlDatabaseID += 1
        xmlDatabaseDESC = gLangRes.Strings(4594) & xmlDatabaseDESC
        SaveInternal()
    End Sub

    ''' <summary>
    ''' Runs two statements keyed by the current ID and ignores any error; xmlDatabaseID and the
    ''' tree are left unchanged.
    ''' </summary>
    Friend Sub DeleteDatabaseID()
        Try
            xmlInternal.Query(gLangRes.Strings(4628) & xmlDatabaseID.ToString())
            xmlInternal.Query(gLangRes.Strings(4720) & xmlDatabaseID.ToString())
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Module 'modXMLexport
