' Treats a folder of text files, described by one schema file, as a small database queried with
' SQL. Open parses the schema file into table entries (name, format, separator, encoding, ordered
' columns) and fills a table/field list. Query pulls table names out of the SQL, builds a typed
' DataTable for each table that has a schema entry, loads the matching text file into it and hands
' the DataSet to QueryADataSet.DsCommand. Statements that do not start with SELECT then write
' every loaded table back to disk. SchemaFolder must be set before Open, and Open must succeed
' before Query. Read and ReadDataset return what the last Query left behind.
Imports System.Text.RegularExpressions
Imports System.Text

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseTEXT
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer


	''' <summary>
	''' One table section of the schema file. Format is stored upper-cased, Separator is filled only
	''' for DELIMITED, FileEncoding keeps the raw CharacterSet text for GetEncoding, and the order
	''' of Columns sets both the field order when parsing and the field order when writing.
	''' </summary>
	Private Class clsSchemaEntry
		Public TableName As String
		Public FileEncoding As String
		Public Separator As String
		Public Format As String
		Public Columns As Collection
	End Class

	''' <summary>
	''' colDataType is the second word of a column definition. colDataSize is the width used to
	''' slice and pad FIXEDLENGTH lines; it is 1 when the definition has fewer than three words.
	''' </summary>
	Private Class clsColumn
		Public colName As String
		Public colDataType As String
		Public colDataSize As Integer
	End Class

	''' <summary>
	''' Milliseconds taken by the last successful Query; every Query on an open database first
	''' resets it to 0.
	''' </summary>
	Public ReadOnly Property LastDuration() As Integer
        Get
			LastDuration = lLastTimeDuration
		End Get
    End Property
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property

    ''' <summary>
    ''' Row count of the SELECT result, or the ExecuteNonQuery return value, never below 0.
    ''' </summary>
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property

	Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            SchemaTables = lSchemaTable
        End Get
	End Property

	''' <summary>
	''' Builds a new table on each call by filtering lSchemaTable rows on their Table value. Open
	''' must have run first, because lSchemaTable is created there.
	''' </summary>
	Public ReadOnly Property SchemaColumns(Optional ByVal strTable As String = "") As DataTable
		Get
			Dim rsResult As New DataTable
			Dim rowRow As DataRow
			Dim rowResult As DataRow
			Dim rowEnumerator As IEnumerator

			With rsResult.Columns
				.Add("Owner")
				.Add("Table")
			End With
			rsResult.Columns.Add("Field")
			With lSchemaTable
				rowEnumerator = .Rows.GetEnumerator
				Do While rowEnumerator.MoveNext
					rowRow = CType(rowEnumerator.Current, DataRow)
					If rowRow("Table") = strTable Then
						rowResult = rsResult.NewRow
						rowResult("Owner") = "SCHEMA"
						rowResult("Table") = strTable
						rowResult("Field") = rowRow("Field")
						rsResult.Rows.Add(rowResult)
					End If
				Loop
			End With
			SchemaColumns = rsResult
		End Get
	End Property

	''' <summary>
	''' The schema file path is this value joined directly to gSchemaFileTEXT, while data file paths
	''' put "\" between this folder and the table name.
	''' </summary>
	Public WriteOnly Property SchemaFolder() As String
		Set(ByVal Value As String)
			lSchemaFolder = Value
		End Set
	End Property

	Private lSchemaFolder As String
	Private lTable As String
	Public WriteOnly Property Table() As String
		Set(ByVal Value As String)
			lTable = Value
		End Set
	End Property

	Public ReadOnly Property isOpen() As Boolean
		Get
			isOpen = lOpen
		End Get
	End Property

	Public WriteOnly Property ConnectionTimeout() As Integer
		Set(ByVal Value As Integer)
			dbConnectTimeout = Value
		End Set
	End Property

	Public WriteOnly Property QueryTimeout() As Integer
		Set(ByVal Value As Integer)
			dbQueryTimeout = Value
		End Set
	End Property

	Private lOpen As Boolean
	Private lErrorMessage As String

	Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
	Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    Private lReadOpen As Boolean
	Private lSchemaTable As DataTable
	''' <summary>
	''' One slot per table name taken from the query, used from index 0. ReDim with the list count
	''' creates one more slot than is filled.
	''' </summary>
	Private lDataTable() As DataTable

    Private lDataSet As DataSet

	''' <summary>
	''' Result of the last SELECT, returned by Read.
	''' </summary>
	Private lResultTable As DataTable

    ''' <summary>
    ''' Non-select queries write their tables back to disk inside Query itself, so the three
    ''' transaction methods have nothing to commit or undo.
    ''' </summary>
    Public Sub BeginTransaction()
        ' not implemented in TEXTfile, just do nothing
        Exit Sub
    End Sub

    Public Sub CommitTransaction()
        ' not implemented in TEXTfile, just do nothing
        Exit Sub
	End Sub

    Public Sub RollbackTransaction()
        ' not implemented in TEXTfile, just do nothing
        Exit Sub
    End Sub

    Public Function Open() As Boolean
		Try
			' Must exist before GetSchemaInfo runs, because AddSchemaTable adds a row here for
			' every parsed column.
			lSchemaTable = New DataTable

			With lSchemaTable
				.Columns.Add("Owner")
				.Columns.Add("Table")
				.Columns.Add("Field")
			End With

			' A schema read failure does not throw here. GetSchemaInfo records lErrorMessage and
			' returns Nothing, and Open then reports failure.
			cSchemaInfo = GetSchemaInfo()
			If cSchemaInfo Is Nothing Then
				lOpen = False
				Open = False
				Exit Function
			End If

			lOpen = True
			Open = True

        Catch ex As Exception
            lErrorMessage = "Database Open: " & ex.Message
            Open = False
        End Try
    End Function

    ''' <summary>
    ''' Maps CharacterSet text to an encoding. Any other value, including Nothing when the section
    ''' had no CharacterSet line, falls through to Encoding.Default.
    ''' </summary>
    Private Function GetEncoding(ByVal strEncoding As String) As Text.Encoding
		Select Case strEncoding
			Case "UTF-7"
				GetEncoding = Text.Encoding.UTF7
			Case "US-ASCII"
				GetEncoding = Text.Encoding.ASCII
			Case "Unicode (Big-Endian)"
				GetEncoding = Text.Encoding.BigEndianUnicode
			Case "Unicode"
				GetEncoding = Text.Encoding.Unicode
			Case "UTF-32"
				GetEncoding = Text.Encoding.UTF32
			Case "UTF-8"
				GetEncoding = Text.Encoding.UTF8
			Case Else
				GetEncoding = Text.Encoding.Default
		End Select
	End Function

	''' <summary>
	''' Reads the schema file line by line. Each header line starts an entry, and the key=value
	''' lines after it fill that entry until the section ends. Any exception, including a missing
	''' file or a malformed column line, discards everything parsed so far: the method returns
	''' Nothing and sets lErrorMessage.
	''' </summary>
	Private Function GetSchemaInfo() As Collection
        Try
			GetSchemaInfo = New Collection
			' this is mainly pure guessing because of the lack of an official standard...

			Dim sLine As String
			Dim sValues As String
			Dim sName As String
            Dim lSchemaInfo As clsSchemaEntry = Nothing
            Dim lColumnInfo As clsColumn = Nothing

			Using objFile As System.IO.StreamReader = New System.IO.StreamReader(lSchemaFolder & gSchemaFileTEXT)

				Do While Not objFile.EndOfStream
					sLine = objFile.ReadLine

					' Case-sensitive match of "tbl" followed by any two characters anywhere in the
					' line. Lines before the first such header are skipped.
					If Regex.IsMatch(sLine, "tbl..") Then

                        lSchemaInfo = New clsSchemaEntry
                        lSchemaInfo.Columns = New Collection

                        If Regex.IsMatch(sLine, "tbl.\[*(.+?)-----", RegexOptions.IgnoreCase) = True Then
                            ' "tbl [Orders]-----" becomes "Orders". Only the matched part is
                            ' replaced, so any text after the dashes stays in the name.
                            lSchemaInfo.TableName = Regex.Replace(sLine, "tbl.\[*(.+?)\]*-----", "$1", RegexOptions.IgnoreCase)
                        Else
                            ' Replacing the match with $0 puts the whole match back, so the line
                            ' is used unchanged as the name.
                            lSchemaInfo.TableName = Regex.Replace(sLine, "(.+)-----", "$0")
                        End If
                        lSchemaInfo.TableName = CheckFixSchemaName(lSchemaInfo.TableName)

                        Do While Not objFile.EndOfStream
                            sLine = objFile.ReadLine()

                            ' A section ends at a blank line, or at a line ending in four dashes
                            ' followed only by digits and dashes, for example "-----1-----". That
                            ' line is consumed here and is not checked again as a header.
                            If sLine = "" Or Regex.IsMatch(sLine, "----[0-9\-]*$") Then
                                Exit Do
                            End If

                            ' For "[Col1]=Name Text 10", sName becomes "Col1" and sValues becomes
                            ' "Name Text 10". A line without a bracketed key passes through both
                            ' replacements unchanged.
                            sName = Regex.Replace(sLine, "\[("".+""|.+)\]=.*", "${1}")
                            sValues = Regex.Replace(sLine, "\[(.+)\]=(.*)", "${2}")

                            Select Case sName.ToUpper()
                                Case "FORMAT"
                                    lSchemaInfo.Format = sValues.ToUpper
                                    ' "Delimited(;)" gives Format "DELIMITED" and Separator ";".
                                    ' The separator is taken from the original-case value between
                                    ' the parentheses, or is the whole value when there are none.
                                    ' Other formats keep their full upper-cased text, for example
                                    ' "FIXEDLENGTH".
                                    If Left(lSchemaInfo.Format, 9) = "DELIMITED" Then
                                        lSchemaInfo.Separator = Regex.Replace(sValues, ".*\((.*)\).*", "$1")
                                        lSchemaInfo.Format = "DELIMITED"
                                    End If
                                Case "CHARACTERSET"
                                    lSchemaInfo.FileEncoding = sValues
                                Case Else
                                    ' Any key beginning with COL, in any case, defines the next
                                    ' column in declaration order.
                                    Select Case Left(sName, 3).ToUpper
                                        Case "COL"
                                            lColumnInfo = New clsColumn
                                            ' The value is split on single spaces, so doubled
                                            ' spaces create empty words and shift the indexes. A
                                            ' value with only one word throws here, which fails
                                            ' the whole schema load.
                                            lColumnInfo.colName = sValues.Split(" "c)(0)
                                            lColumnInfo.colDataType = sValues.Split(" "c)(1)
                                            If sValues.Split(" "c).Length >= 3 Then
                                                ' The size is read from word index min(3, last
                                                ' index): "Name Text Width 20" gives 20 from index
                                                ' 3, and "Name Text 20" gives 20 from index 2. A
                                                ' non-numeric size makes CInt throw.
                                                lColumnInfo.colDataSize = CInt(sValues.Split(" "c)(Math.Min(3, sValues.Split(" "c).Length - 1)))
                                            Else
                                                lColumnInfo.colDataSize = 1	' only one cell "length"
                                            End If
                                            lSchemaInfo.Columns.Add(lColumnInfo)
                                    End Select
                            End Select
                        Loop

                        ' The entry's own name is passed, so AddSchemaTable's name check always
                        ' holds and only the column count decides. Its return value is not used
                        ' here.
                        AddSchemaTable(lSchemaInfo.TableName, lSchemaInfo)
                        ' Entries are kept in file order, including duplicates. Query uses the
                        ' first entry whose name matches.
                        GetSchemaInfo.Add(lSchemaInfo)

					End If
				Loop

			End Using

		Catch ex As Exception
			lErrorMessage = "Cannot open SCHEMA.INI: " & ex.Message
			GetSchemaInfo = Nothing
            Exit Function
        End Try

    End Function


    Private cSchemaInfo As Collection

	Private lCurrentSchema As clsSchemaEntry

    ''' <summary>
    ''' Handler for DsCommand.Print. It logs each statement when gDatabaseShowInfoMessage is set and
    ''' calls DoEvents so the UI keeps processing messages while the command runs.
    ''' </summary>
    Private Sub dsCommandWriteline(ByVal sender As Object, ByVal e As QueryADataSet.PrintEventArgs)
        If gDatabaseShowInfoMessage Then LogMessage(e.Statement, LogMessageEnum.eNormal, gAutoLog)
        System.Windows.Forms.Application.DoEvents()
    End Sub

	''' <summary>
	''' Adds one Owner/Table/Field row per column to lSchemaTable. It returns True with a message
	''' when the entry has no columns, and False when the names differ.
	''' </summary>
	Private Function AddSchemaTable(ByVal strTable As String, ByRef lSchemaInfo As clsSchemaEntry) As Boolean

		Try
			If lSchemaInfo.TableName = strTable Then

				If lSchemaInfo.Columns.Count > 0 Then

                    Dim lColumns As clsColumn

                    For Each lColumns In lSchemaInfo.Columns
                        Dim rowResult As DataRow = lSchemaTable.NewRow
                        rowResult("Owner") = "SCHEMA"
                        rowResult("Table") = strTable
                        rowResult("Field") = lColumns.colName
                        lSchemaTable.Rows.Add(rowResult)
                    Next

				Else
					lErrorMessage = "Schema of table '" & strTable & "' could not be processed correctly"
					Return True
				End If

			Else
                lErrorMessage = "Schema of table '" & strTable & "' could not be found in SCHEMA.INI"
                Return False	' dont copy data to dataset, no schema definition found
            End If

            Return True

		Catch ex As Exception
			lErrorMessage = "Schema of table '" & strTable & "' could not be processed: " & ex.Message
			Return False
		End Try

	End Function

	''' <summary>
	''' Reads lCurrentSchema, which Query's loop sets just before the call. The slot Query filled
	''' with a plain table is replaced by one with typed columns. A type not listed below adds no
	''' column, and ImportTextfile also skips it while still using up a field position.
	''' </summary>
	Private Function CreateDataTable(ByVal strTable As String, ByVal tableID As Integer) As Boolean

		Try
			If lCurrentSchema.TableName.ToUpper = strTable.ToUpper Then

				If lCurrentSchema.Columns.Count > 0 Then

					lDataTable(tableID) = New DataTable(strTable)

					Dim lColumn As clsColumn
					For Each lColumn In lCurrentSchema.Columns
						Select Case lColumn.colDataType.ToUpper
							Case Is = "TEXT"
								lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.String"))
							Case Is = "INT"
								lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Int32"))
							Case Is = "DECIMAL"
								lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Double"))
							Case Is = "DATE"
								lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.DateTime"))
							Case Is = "BIT"
								lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Boolean"))
							Case Is = "BYTE"
								lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Byte"))
							Case Is = "SINGLE"
								lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Single"))
							Case Is = "WCHAR"
								lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.String"))
							Case Is = "SMALLINT"
								lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Int16"))
							Case Is = "FLOAT"
								lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Single"))
						End Select
					Next

				Else
					' True is returned here, so Query goes on with the untyped, columnless table
					' it created.
					lErrorMessage = "Schema of table '" & strTable & "' could not be processed correctly"
					Return True
				End If

			Else
				lErrorMessage = "Schema of table '" & strTable & "' could not be found in SCHEMA.INI"
				Return False	' dont copy data to dataset, no schema definition found
			End If

			Return True

		Catch ex As Exception
			lErrorMessage = "Schema of table '" & strTable & "' could not be processed: " & ex.Message
			Return False
		End Try

	End Function

    ''' <summary>
    ''' Loads the table's .TXT file with the schema's encoding, one row per non-empty line, using
    ''' lCurrentSchema for the format and columns. When the file does not exist, it returns True and
    ''' the table stays empty.
    ''' </summary>
    Private Function ImportTextfile(ByVal strTable As String, ByVal tableID As Integer, ByVal fileEncoding As Text.Encoding) As Boolean
        Dim lColumn As clsColumn
        Dim objValue As Object
        Dim rowRow As DataRow
        Dim lPosition As Integer
        Dim lLength As Integer
        Dim lColumnarray() As String
        Dim strLine As String
        Dim strSeparator As String
        Dim lCount As Integer
        ' this is mainly pure guessing because of the lack of an official standard...

		Try
			If System.IO.File.Exists(lSchemaFolder & "\" & strTable & ".txt") Then
				Using objFile As System.IO.StreamReader = New System.IO.StreamReader(lSchemaFolder & "\" & strTable & ".TXT", fileEncoding)

					lPosition = 0

					strSeparator = lCurrentSchema.Separator

					' SINGLEQUOTE splits on the five-character sequence '','' instead of the
					' schema separator.
					If lCurrentSchema.Format.ToUpper = "SINGLEQUOTE" Then strSeparator = "'',''"

					lCount = 0

					Do While Not objFile.EndOfStream
						strLine = objFile.ReadLine()

						lCount = lCount + 1
						If strLine <> "" Then
							Select Case lCurrentSchema.Format.ToUpper
								Case "FIXEDLENGTH"
									lPosition = 0
									lLength = 0
									' Creates one slot more than the number of columns; slots the
									' loop does not fill stay Nothing.
									ReDim lColumnarray(lCurrentSchema.Columns.Count)
									For Each lColumn In lCurrentSchema.Columns
										' Fixed-length slicing by declared width. With sizes 5 and
										' 3, "ABCDE123" gives "ABCDE" and "123"; "ABCDE12" gives
										' "ABCDE" and "12"; "AB" gives "AB" and "".
										If strLine.Length >= lLength And strLine.Length >= (lLength + lColumn.colDataSize) Then
											lColumnarray(lPosition) = strLine.Substring(lLength, lColumn.colDataSize)
										ElseIf strLine.Length > lLength And (lLength + lColumn.colDataSize) > strLine.Length Then
											' line read is longer than fixed length -> value was just truncated
											If lLength = 0 Then
												lColumnarray(lPosition) = strLine
											Else
												lColumnarray(lPosition) = strLine.Substring(lLength)
											End If
										ElseIf lLength + lColumn.colDataSize <= strLine.Length Then
											' ------ no action
										ElseIf lLength <> 0 Then
											' line was cut into snippets -> read and ignore all subsequent parts in this loop
											lColumnarray(lPosition) = ""
										ElseIf strLine.Length > 0 Then
											' line contains only ONE value which is FIXEDLENGTH -> read the value!
											lColumnarray(lPosition) = strLine
										End If
										' lLength is the running start offset; widths 5 and 3 give
										' starts 0 and 5.
										lLength = lLength + lColumn.colDataSize
										lPosition = lPosition + 1
									Next
								Case Else
									' With limit -1, Split returns every field, and
									' CompareMethod.Text matches a letter separator in any case.
									' ReDim Preserve then cuts extra fields and pads missing ones:
									' with three columns, "a;b" becomes {"a","b",Nothing,Nothing}.
									lColumnarray = Split(strLine, strSeparator, -1, CompareMethod.Text)
									ReDim Preserve lColumnarray(lCurrentSchema.Columns.Count)
							End Select
							lPosition = 0
							' Read Field data
							rowRow = lDataTable(tableID).NewRow

							' Fields are assigned by position in schema column order. TEXT and
							' WCHAR store the raw, untrimmed text. For the numeric and DATE types,
							' a value that fails IsNumeric or IsDate is skipped and the cell keeps
							' its initial null.
							For Each lColumn In lCurrentSchema.Columns
								objValue = Nothing
								Select Case lColumn.colDataType.ToUpper
									Case Is = "TEXT"
										rowRow(lColumn.colName) = lColumnarray(lPosition)
									Case Is = "INT"
										' IsNumeric accepts more forms than Int32.TryParse with
										' its default style. Those forms go to the looser CInt:
										' with a period decimal separator, "12.7" fails TryParse
										' and CInt rounds it to 13.
										If IsNumeric(lColumnarray(lPosition)) Then
											If Int32.TryParse(Trim$(lColumnarray(lPosition)), objValue) Then
												rowRow(lColumn.colName) = Convert.ToInt32(Trim$(lColumnarray(lPosition)))
											Else
												rowRow(lColumn.colName) = CInt(Trim$(lColumnarray(lPosition)))
											End If
										End If
									Case Is = "DECIMAL"
										If IsNumeric(lColumnarray(lPosition)) Then
											If Double.TryParse(Trim$(lColumnarray(lPosition)), objValue) Then
												rowRow(lColumn.colName) = Convert.ToDouble(Trim$(lColumnarray(lPosition)))
											Else
												rowRow(lColumn.colName) = CDbl(Trim$(lColumnarray(lPosition)))
											End If
										End If
									Case Is = "DATE"
										If IsDate(lColumnarray(lPosition)) Then
											rowRow(lColumn.colName) = Convert.ToDateTime(Trim$(lColumnarray(lPosition)))
										End If
									Case Is = "BIT"
										' BIT and BYTE have no IsNumeric gate. Convert.ToBoolean
										' takes only "True" or "False", and Convert.ToByte rejects
										' an empty string, so any other value throws. The catch
										' below then fails the whole Query.
										rowRow(lColumn.colName) = Convert.ToBoolean(Trim$(lColumnarray(lPosition)))
									Case Is = "BYTE"
										rowRow(lColumn.colName) = Convert.ToByte(Trim$(lColumnarray(lPosition)))
									Case Is = "SINGLE"
										If IsNumeric(lColumnarray(lPosition)) Then
											If Single.TryParse(Trim$(lColumnarray(lPosition)), objValue) Then
												rowRow(lColumn.colName) = Convert.ToSingle(Trim$(lColumnarray(lPosition)))
											Else
												rowRow(lColumn.colName) = CSng(Trim$(lColumnarray(lPosition)))
											End If
										End If
									Case Is = "WCHAR"
										rowRow(lColumn.colName) = lColumnarray(lPosition)
									Case Is = "SMALLINT"
										If IsNumeric(lColumnarray(lPosition)) Then
											If Short.TryParse(Trim$(lColumnarray(lPosition)), objValue) Then
												rowRow(lColumn.colName) = Convert.ToInt16(Trim$(lColumnarray(lPosition)))
											Else
												rowRow(lColumn.colName) = CShort(Trim$(lColumnarray(lPosition)))
											End If
										End If
									Case Is = "FLOAT"
										If IsNumeric(lColumnarray(lPosition)) Then
											If Single.TryParse(Trim$(lColumnarray(lPosition)), objValue) Then
												rowRow.Item(lColumn.colName) = Convert.ToSingle(Trim$(lColumnarray(lPosition)))
											Else
												rowRow(lColumn.colName) = CSng(Trim$(lColumnarray(lPosition)))
											End If
										End If
								End Select

								lPosition = lPosition + 1
							Next
							' A row is added even when every cell stayed empty.
							lDataTable(tableID).Rows.Add(rowRow)
						End If
					Loop

				End Using

			End If
			Return True

		Catch ex As Exception
			lErrorMessage = "Schema of table '" & strTable & "' could not be processed: " & ex.Message
			Return False
		End Try

	End Function

    ''' <summary>
    ''' Writes every table in lDataSet back to its .TXT file. The schema entry whose name matches,
    ''' ignoring case, supplies the format, encoding and column order. Output columns follow the
    ''' schema, not the DataTable.
    ''' </summary>
    Private Function ExportDatabase() As Boolean
        Dim lDataTable As DataTable
        Dim lColumn As clsColumn
        Dim strValue As String

        Dim rowRow As DataRow
        Dim lText As String
        Dim lCount As Integer
        ' this is mainly pure guessing because of the lack of an official standard...

		Try
			For Each lDataTable In lDataSet.Tables

				Dim lSchemaInfo As clsSchemaEntry = New clsSchemaEntry

				For Each lSchemaInfo In cSchemaInfo
					If lSchemaInfo.TableName.ToUpper = lDataTable.TableName.ToUpper Then
						Exit For
					End If
				Next

				' A table without columns is skipped, so its file on disk is neither deleted nor
				' rewritten.
				If lDataTable.Columns.Count > 0 Then
					If System.IO.File.Exists(lSchemaFolder & "\" & lDataTable.TableName & ".txt") Then
						System.IO.File.Delete(lSchemaFolder & "\" & lDataTable.TableName & ".TXT")
					End If

					Using objFile As System.IO.StreamWriter = New System.IO.StreamWriter(lSchemaFolder & "\" & lDataTable.TableName & ".TXT", False, GetEncoding(lSchemaInfo.FileEncoding))

						For Each rowRow In lDataTable.Rows
							lText = ""
							' Read Field data
							For Each lColumn In lSchemaInfo.Columns
								Select Case lSchemaInfo.Format
									Case Is = "SINGLEQUOTE"
										' Each value is followed by the separator, and the
										' trailing one is cut after the row. With DELIMITED ";"
										' and values 1 and "a", the text "1;a;" becomes "1;a".
										lText = lText & rowRow.Item(lColumn.colName).ToString & "'',''"
									Case Is = "DELIMITED"
										lText = lText & rowRow.Item(lColumn.colName).ToString & lSchemaInfo.Separator
									Case Is = "DOUBLEQUOTE"
										lText = lText & rowRow.Item(lColumn.colName).ToString & ""","""
									Case Is = "FIXEDLENGTH"
										strValue = rowRow.Item(lColumn.colName).ToString
										' Shorter values are padded with trailing spaces to the
										' column width: width 5 turns "AB" into "AB   ". Longer
										' values are written unshortened.
										If strValue.Length < lColumn.colDataSize Then
											For lCount = 1 To lColumn.colDataSize - strValue.Length
												strValue = strValue & " "
											Next
										End If
										lText = lText & strValue
								End Select

							Next

							' FIXEDLENGTH adds no separators, so only the three delimited formats
							' have a trailing one to remove.
							Select Case lSchemaInfo.Format
								Case Is = "SINGLEQUOTE"
									lText = Left(lText, lText.Length - "'',''".Length)
								Case Is = "DELIMITED"
									lText = Left(lText, lText.Length - lSchemaInfo.Separator.Length)
								Case Is = "DOUBLEQUOTE"
									lText = Left(lText, lText.Length - """,""".Length)
							End Select
							objFile.WriteLine(lText)
						Next
					End Using

				End If
			Next
			Return True
		Catch ex As Exception
			lErrorMessage = "Database could not be exported into directory! " & ex.Message
			Return False
		End Try
    End Function

    ''' <summary>
    ''' Releases the loaded data and the schema and detaches the Print handler. lOpen becomes False
    ''' even when an error was logged, so Open must run again before the next Query.
    ''' </summary>
    Public Sub Close()

		Try
			If Not lDataTable Is Nothing Then
				lDataTable = Nothing
			End If

			If Not lDataSet Is Nothing Then
				lDataSet.Clear()
				lDataSet.Dispose()
			End If
			If Not lSchemaTable Is Nothing Then
				lSchemaTable.Clear()
				lSchemaTable.Dispose()
			End If

			If Not lResultTable Is Nothing Then
				lResultTable.Clear()
				lResultTable.Dispose()
			End If

			cSchemaInfo = Nothing
			RemoveHandler QueryADataSet.DsCommand.Print, AddressOf Me.dsCommandWriteline

		Catch ex As Exception
			LogMessage("Error closing database: " & ex.Message, LogMessageEnum.eSystemError, True)
		End Try

        lOpen = False
    End Sub

    ''' <summary>
    ''' Classifies the SQL, builds a list of table names, loads each table that has a schema entry
    ''' into a new DataSet, then runs the SQL through DsCommand. Every loaded table is written back
    ''' when the statement does not start with SELECT. Any failure returns False with lErrorMessage
    ''' set.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
		Try
			Dim lCount As Integer
			If lOpen Then
				Dim objMatch As Match
				Dim objMatchSelect As Match

				lLastTimeDuration = 0

				Dim dtmStartTime As Date = Now

                Dim objTableList As Collection = New Collection
				lDataSet = New DataSet()

				' This branch matches any text containing "select", so "INSERT INTO t SELECT *
				' FROM s" lands here with table list "s". The start-of-statement check further
				' down still runs it as a non-query.
				If Regex.IsMatch(sqlQuery & ";", "\s*select.+;", RegexOptions.IgnoreCase) Then
					' ";" is appended so the lazy pattern finds an end for the last statement.
					' The table name after FROM in each match becomes a table-list entry, and
					' entries matching no schema table name are skipped below.
					For Each objMatch In Regex.Matches(sqlQuery & ";", "\s*select.+?(\s+|;)*(from|where|order\s+by|group\s+by)*(.*?)\s*;", RegexOptions.IgnoreCase)
						' "SELECT a FROM [Orders] WHERE x=1" adds "Orders". A match without FROM
						' adds an empty name, which matches no schema entry.
						objTableList.Add(Regex.Match(objMatch.Value, "\bfrom\s+\[?([^\s\];,]+)", RegexOptions.IgnoreCase).Groups(1).Value)
						LogMessage("SELECT : " & objMatch.Value & " found", LogMessageEnum.eNormal, True)
					Next
				ElseIf Regex.IsMatch(sqlQuery & ";", "\s*(update|insert|delete|create|alter|drop|replace)\s.+$", RegexOptions.IgnoreCase) Then
					For Each objMatchSelect In Regex.Matches(sqlQuery & ";", "\s*(update|insert|delete|create|alter|drop|replace)\s+.+?\s+(table\s+.*?|into\s+.*?)?\s+(from|where|on|when|values|set)\s+.*?\s*;", RegexOptions.IgnoreCase)
						' For action statements, the list entry is the whole matched statement
						' text.
						objTableList.Add(objMatchSelect.Value)
						LogMessage("ACTION : " & objMatchSelect.Value & " found", LogMessageEnum.eNormal, True)
					Next
				ElseIf Regex.IsMatch(sqlQuery & " ", "\s*(update)\s.+$", RegexOptions.IgnoreCase) Then
					objTableList.Add(Regex.Replace(sqlQuery & " ", "\s*(update)\s+.+?\s+",
												   "${2}", RegexOptions.IgnoreCase))
					LogMessage("ACTION : " & Regex.Replace(sqlQuery & " ", "\s*(update)\s+.+?\s+",
														   "${2}", RegexOptions.IgnoreCase) & " found", LogMessageEnum.eNormal, True)
				Else
					Query = False
					lErrorMessage = "The query sent to this method is not a valid SQL statement!"
					Exit Function
				End If

				If objTableList.Count > 0 Then

					' Query indexes the slots from 0, as lCount - 1.
					ReDim lDataTable(objTableList.Count)

					For lCount = 1 To objTableList.Count

						' Placeholder table. It is replaced and added to lDataSet only when a
						' schema entry matches, so names without an entry never reach the DataSet.
						lDataTable(lCount - 1) = New DataTable(CStr(objTableList.Item(lCount)))
						' now ammend the schema definition to the user-defined dataset
                        For Each lCurrentSchema In cSchemaInfo
                            If lCurrentSchema.TableName.ToUpper() = objTableList.Item(lCount).ToString.ToUpper Then
                                If CreateDataTable(CStr(objTableList.Item(lCount)), lCount - 1) = False Then
                                    Query = False
                                    Exit Function
                                End If
                                If ImportTextfile(CStr(objTableList.Item(lCount)), lCount - 1, GetEncoding(lCurrentSchema.FileEncoding)) = False Then
                                    Query = False
                                    Exit Function
                                End If
                                lDataSet.Tables.Add(lDataTable(lCount - 1))
                                LogMessage("Table " & objTableList.Item(lCount) & " successfully imported.", LogMessageEnum.eNormal, gAutoLog)
                                Exit For
                            End If
                        Next
                    Next

                    ' Removing the handler before adding it keeps a single subscription across
                    ' repeated Query calls. RemoveHandler on a handler that is not attached does
                    ' nothing.
                    RemoveHandler QueryADataSet.DsCommand.Print, AddressOf Me.dsCommandWriteline
                    AddHandler QueryADataSet.DsCommand.Print, AddressOf Me.dsCommandWriteline

                    ' Decided by how the statement starts, separately from the classification
                    ' above.
                    If Not Regex.IsMatch(sqlQuery, "^\s*select\s+", RegexOptions.IgnoreCase) Then
                        lIsNonquery = True
                        ' ExecuteNonQuery changes lDataSet in memory; ExportDatabase then rewrites
                        ' the files from it.
                        lAffectedRecords = QueryADataSet.DsCommand.ExecuteNonQuery(sqlQuery, lDataSet)
                        If lAffectedRecords < 0 Then
                            lAffectedRecords = 0
                        End If

                        If ExportDatabase() = False Then
                            Query = False
                            Exit Function
                        End If

                    Else

                        ' Read returns this table. A later non-select query leaves it unchanged.
                        lResultTable = QueryADataSet.DsCommand.ExecuteToTable(sqlQuery, lDataSet)
                        If Not lResultTable Is Nothing Then
                            lAffectedRecords = lResultTable.Rows.Count
                        Else
                            lAffectedRecords = 0
                        End If
                        lIsNonquery = False

                    End If

                    If lAffectedRecords < 0 Then
                        lAffectedRecords = 0
                    End If

                    Dim lTempTime As TimeSpan = Now.Subtract(dtmStartTime)
                    ' Hours are counted too: a run of 1 h 0 min 2.5 s reports 3602500 ms.
                    lLastTimeDuration = CInt(lTempTime.TotalMilliseconds)

                    Query = True
                    Exit Function
                End If
            Else
                LogMessage("Database not open", LogMessageEnum.eSystemError, True)
                Query = False
                Exit Function
            End If
            ' Reached when classification succeeded but no statement matched the extraction
            ' pattern, so the table list stayed empty.
            lErrorMessage = "The query sent to this method is not a valid SQL statement!"
            Query = False

        Catch ex As Exception
            lErrorMessage = "Error executing query " & ex.Message
            Query = False

        End Try

    End Function

    ''' <summary>
    ''' Always fails, setting lErrorMessage for the caller to read.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "XML output not supported in this connector"
        Return False
    End Function


    Public Function Read() As DataTable

		Read = lResultTable

	End Function

	''' <summary>
	''' Holds the tables the last Query loaded, including any in-memory changes from a non-select
	''' statement.
	''' </summary>
	Public Function ReadDataset() As DataSet

		ReadDataset = lDataSet

	End Function

	''' <summary>
	''' Always fails with lErrorMessage set; no argument is read.
	''' </summary>
	Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, _
		 ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

		lErrorMessage = "Stored procedures not supported in this connector"
		Return False

	End Function

End Class
