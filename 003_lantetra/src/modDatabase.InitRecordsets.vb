' Four private routines prepare in-memory recordset handles: each makes sure a clsDatabase entry
' exists in the shared gDatabase collection under the given handle, then gives it a new empty
' DataTable in rsTable1. Three build a fixed schema (an FTP-style listing, a local file listing
' and a process list), and one copies the column layout of another registered handle. Because
' rsTable1 is replaced on every call, calling a routine again for a known handle empties it rather
' than adding a second entry. Runtime errors are logged through LogMessage and swallowed, so
' callers get no signal that a table was not built.
Partial Module modDatabase
#Region "Private Functions"
	Private Sub InitFTPlistRecordSet(strHandle As String)
		' Any runtime error below, such as a duplicate key on Add or a failed collection lookup,
		' jumps to the handler at the end, which logs it and returns normally.
		On Error GoTo InitFileListRecordSetError

		' Only an unknown handle gets a new entry, so repeated calls with the same handle never
		' Add a duplicate key; an existing entry keeps its other fields and only has its table
		' replaced.
		If (Not HandleUsed(strHandle)) Then
			Dim g_Database As New clsDatabase

			' With no connection and the dbRecordset driver, the entry is marked as a purely
			' in-memory table rather than a live database link.
			g_Database.dbCON = Nothing
			g_Database.dbDriver = DatabaseDriver.dbRecordset
			g_Database.strHandle = strHandle
			g_Database.strDescription = "Recordset Handle"
			' The handle is both stored on the object and used as the collection key, which is
			' what lets the later gDatabase(strHandle) lookups find this entry.
			gDatabase.Add(g_Database, strHandle)

			LogMessage(" • created RecordSet [" + strHandle + "]", LogMessageEnum.eNormal, gAutoLog)
		End If
		'// ----------------------------------------
		gDatabase(strHandle).rsTable1 = New System.Data.DataTable
		'/// full path for selected file (or directory)
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("FullPath", System.Type.GetType("System.String")))
		'// current directory
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("Directory", System.Type.GetType("System.String")))
		'// file name (selected file)
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("Filename", System.Type.GetType("System.String")))
		'// file size
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("Filesize", System.Type.GetType("System.Int64")))
		'// flag: is selected file a directory?
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("isDirectory", System.Type.GetType("System.String")))
		'// flag: is selected file a file system link, that refers to a directory?
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("isFolderlink", System.Type.GetType("System.String")))
		'// flag: is selected file a file system link?
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("isLink", System.Type.GetType("System.String")))
		'// timestamp (of the current file)
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("Timestamp", System.Type.GetType("System.String")))
		'// group (of the current file)
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("Group", System.Type.GetType("System.String")))
		'// owner (of the current file)
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("Owner", System.Type.GetType("System.String")))
		'// permissions (of the current file)
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("Permissions", System.Type.GetType("System.String")))

		' rsTable1 is now an empty table with eleven columns; Filesize is the only numeric one
		' (Int64), while the three flags and Timestamp are kept as strings, so readers must parse
		' them.
		LogMessage(" • initialized RecordSet [" + strHandle + "]", LogMessageEnum.eNormal, gAutoLog)

		' Returning here keeps the normal path from falling into the error handler below.
		Return
		'// ----------------------------------------
InitFileListRecordSetError:
		' Unlike the progress messages, which pass gAutoLog, the error message always passes True
		' as the last argument.
		LogMessage(">>> ERROR in InitFTPlistRecordSet: " & Err.Description, LogMessageEnum.eError, True)
		Return
	End Sub

	Private Sub InitFileListRecordSet(strHandle As String)
		On Error GoTo InitFileListRecordSetError

		If (Not HandleUsed(strHandle)) Then
			Dim g_Database As New clsDatabase

			g_Database.dbCON = Nothing
			g_Database.dbDriver = DatabaseDriver.dbRecordset
			g_Database.strHandle = strHandle
			g_Database.strDescription = "Recordset Handle"
			gDatabase.Add(g_Database, strHandle)

			LogMessage(" • created RecordSet [" + strHandle + "]", LogMessageEnum.eNormal, gAutoLog)
		End If
		'// ----------------------------------------
		gDatabase(strHandle).rsTable1 = New System.Data.DataTable
		' A fresh DataTable was assigned just above, so any rows from an earlier call for this
		' handle are discarded before these eleven columns are added.
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("FilePathName", System.Type.GetType("System.String")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("FileName", System.Type.GetType("System.String")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("FileExt", System.Type.GetType("System.String")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("FileNameNoExt", System.Type.GetType("System.String")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("FilePath", System.Type.GetType("System.String")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("FileSize", System.Type.GetType("System.Int64")))
		' The four date columns are typed DateTime here, unlike the string Timestamp of the FTP
		' listing table, so values stored in them must convert to dates.
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("Timestamp", System.Type.GetType("System.DateTime")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("CreationDate", System.Type.GetType("System.DateTime")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("LastAccessed", System.Type.GetType("System.DateTime")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("LastWritten", System.Type.GetType("System.DateTime")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("SubDir", System.Type.GetType("System.String")))

		LogMessage(" • initialized RecordSet [" + strHandle + "]", LogMessageEnum.eNormal, gAutoLog)

		Return
		'// ----------------------------------------
InitFileListRecordSetError:
		LogMessage(">>> ERROR in InitFTPlistRecordSet: " & Err.Description, LogMessageEnum.eError, True)
		Return
	End Sub

	''' <summary>
	''' Builds an empty table whose columns copy the names and data types of the table registered
	''' under strSource; for example a source with FileName (String) and FileSize (Int64) yields an
	''' empty table with exactly those two columns. strSource must already be in gDatabase, or the
	''' lookup error goes to the handler.
	''' </summary>
	Private Sub InitRecordsetF1(strHandle As String, strSource As String)
		On Error GoTo InitRecordsetError

		If (Not HandleUsed(strHandle)) Then
			Dim g_Database As New clsDatabase

			g_Database.dbCON = Nothing
			g_Database.dbDriver = DatabaseDriver.dbRecordset
			g_Database.strHandle = strHandle
			g_Database.strDescription = "Recordset Handle"
			gDatabase.Add(g_Database, strHandle)

			LogMessage(" • created RecordSet [" + strHandle + "]", LogMessageEnum.eNormal, gAutoLog)
		End If
		'// ----------------------------------------
		gDatabase(strHandle).rsTable1 = New System.Data.DataTable
		Dim oColumn As System.Data.DataColumn
		' The columns are copied once, whatever the number of rows, and the source stays at its
		' first row for the caller that reads it next.
		gDatabase(strSource).MoveFirst()
		' If strHandle and strSource are the same, the source table was already replaced just
		' above, so no columns are copied and the result is an empty table with no schema.
		For Each oColumn In gDatabase(strSource).rsTable1.Columns
			' Only the column name and DataType are carried over; other settings of the source
			' column are not passed to the new DataColumn.
			gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn(oColumn.ColumnName, oColumn.DataType))
		Next

		LogMessage(" • initialized RecordSet [" + strHandle + "]", LogMessageEnum.eNormal, gAutoLog)

		Return
		'// ----------------------------------------
InitRecordsetError:
		LogMessage(">>> ERROR in InitRecordsetF2: " & Err.Description, LogMessageEnum.eError, True)
		Return
	End Sub

	''' <summary>
	''' Builds a fixed process-list schema of eight columns, following the same
	''' register-then-replace steps as the other routines.
	''' </summary>
	Private Sub InitRecordsetF2(strHandle As String)
		On Error GoTo InitRecordsetError

		If (Not HandleUsed(strHandle)) Then
			Dim g_Database As New clsDatabase

			g_Database.dbCON = Nothing
			g_Database.dbDriver = DatabaseDriver.dbRecordset
			g_Database.strHandle = strHandle
			g_Database.strDescription = "Recordset Handle"
			gDatabase.Add(g_Database, strHandle)

			LogMessage(" • created RecordSet [" + strHandle + "]", LogMessageEnum.eNormal, gAutoLog)
		End If
		'// ----------------------------------------
		gDatabase(strHandle).rsTable1 = New System.Data.DataTable
		' ProcessIndex, ParentIndex and ProcessID are Int32, so values written to them must
		' convert to integers.
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("ProcessIndex", System.Type.GetType("System.Int32")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("ParentIndex", System.Type.GetType("System.Int32")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("ProcessID", System.Type.GetType("System.Int32")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("ProcessName", System.Type.GetType("System.String")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("ProcessFullPath", System.Type.GetType("System.String")))
		' ParentProcessID is a String while ProcessID is Int32, so matching a parent to its
		' process row needs a conversion on one side.
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("ParentProcessID", System.Type.GetType("System.String")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("ParentProcessName", System.Type.GetType("System.String")))
		gDatabase(strHandle).rsTable1.Columns.Add(New System.Data.DataColumn("ParentProcessFullPath", System.Type.GetType("System.String")))

		LogMessage(" • initialized RecordSet [" + strHandle + "]", LogMessageEnum.eNormal, gAutoLog)

		Return
		'// ----------------------------------------
InitRecordsetError:
		' As in the other routines, the error is logged and the sub returns, leaving whatever
		' table state existed at the point of failure.
		LogMessage(">>> ERROR in InitRecordsetF2: " & Err.Description, LogMessageEnum.eError, True)
		Return
	End Sub
#End Region

End Module
