' Reads Windows event log entries into an in-memory DataTable kept under a named handle in
' gDatabase, and forwards stored-procedure calls to a handle's connection object. RunReadEventLog
' calls InitEventLogRecordSet to create or reset the handle's table, with columns chosen by a
' nine-character flag string. It then filters each entry by date, entry type, category and source
' before adding a row. RunStoredProcedure parses a delimited parameter string into parallel arrays
' for dbCON.RunStoredProcedure, and GetGroupPrincipal looks up a directory group from a domain and
' OU. Every routine logs its errors instead of raising them.
Option Strict Off
Option Explicit On

Imports lantetra.modFileSystem
Imports lantetra.modDatabaseObjects
Imports lantetra.modEncryptionCalls
Imports lantetra.clsError
Imports lantetra.clsEvent
Imports lantetra.clsLogin
Imports lantetra.modEmail
Imports lantetra.modSecurity
Imports lantetra.modExcelCalls
Imports lantetra.modRemoteFTP
Imports lantetra.modCommonAll
Imports lantetra.modCOMCalls
Imports lantetra.modDaemons
Imports lantetra.modCommonDaemons
Imports lantetra.modRijndael
Imports lantetra.modXMLCalls
Imports lantetra.modWMF
Imports lantetra.modTest
Imports lantetra.modSNMP
Imports System.DirectoryServices.AccountManagement
Imports System.Diagnostics
Imports System.Text

Partial Module modDatabase
	
	''' <summary>
	''' Builds a distinguished name from strDomain and strOU, then looks the group up in that
	''' container. For example, "sales.lab.local" with an empty OU gives server "sales" and
	''' container "CN=Users,DC=sales,DC=lab,DC=local". Returns Nothing if anything throws.
	''' </summary>
	Private Function GetGroupPrincipal(ByVal strDomain As String, ByVal strOU As String, ByVal strIdentity As String) As GroupPrincipal
		Dim strServer As String = "localhost"
		Dim strDomainDN As String = ""
		
		Dim objRootDSE As Object
		Dim arrDomain() As String
		Dim h As Integer
		Dim prContext As PrincipalContext
		Try
			If strDomain = "RootDSE" Then
				' The RootDSE case binds through COM to read the default naming context, and the
				' server stays "localhost".
				objRootDSE = GetObject("LDAP://" & strDomain)
				strDomainDN = objRootDSE.Get("defaultNamingContext")
			ElseIf strDomain.Contains(".") Then
				arrDomain = strDomain.Split("."c)
				strServer = arrDomain(0)
				For h = 0 To arrDomain.Length - 1
					' Empty segments, such as those from "a..b" or a trailing dot, are skipped so
					' that no bare "DC=" is produced.
					If Not arrDomain(h) = "" Then strDomainDN = strDomainDN & "DC=" & arrDomain(h) & ","
				Next h
				If Right(strDomainDN, 1) = "," Then strDomainDN = Left(strDomainDN, strDomainDN.Length - 1)
			Else
				strServer = strDomain
				strDomainDN = "DC=" & strDomain
			End If
			' Without an OU the search falls back to the default Users container.
			If strOU = "" Then
				strDomainDN = "CN=Users," & strDomainDN
			Else
				strDomainDN = strOU & "," & strDomainDN
			End If
			
			prContext = New PrincipalContext(ContextType.Domain, strServer, strDomainDN)
			GetGroupPrincipal = GroupPrincipal.FindByIdentity(prContext, strIdentity)
		Catch ex As Exception
			LogMessage(">>> WARNING in GetGroupPrincipal (Server=" & strServer & ", Domain=" & strDomainDN & ", Identity=" & strIdentity & ") : " & ex.Message, modCommonAll.LogMessageEnum.eWarning, True)
			Return Nothing
		End Try
	End Function
	
	''' <summary>
	''' Data holds: 1 "REMOTE" flag, 2 remote machine, 3 handle, 4 log name, 5 five-flag type mask,
	''' 6 date filter on, 7/8 range bounds, 9 today only, 10 category, 11 source, 12 nine-flag
	''' column mask. Data(12) must have nine characters, or Substring fails and control jumps to
	''' ErrHandler.
	''' </summary>
	Friend Sub RunReadEventLog(ByVal Data() As String)
		Dim objEventLog As EventLog
		Dim strMachine As String
		Dim e As EventLogEntry
		Dim r As DataRow
		Dim bMarked As Boolean
		Dim cRecs As Integer
		
		On Error GoTo ErrHandler
		
		If Data(12) = "" Then
			LogMessage("WARNING: Nothing to do: no columns selected!", modCommonAll.LogMessageEnum.eWarning, gAutoLog)
			Exit Sub
		End If
		
		strMachine = Environment.MachineName
		If Data(1) = "REMOTE" Then strMachine = Data(2)
		objEventLog = New EventLog
		
		cRecs = 0
		
		' Must run before the loop because rows are created from the handle's rsTable1 and written
		' only to the columns it added.
		InitEventLogRecordSet(Data(3), Data(12))
		
		If Data(6) = "1" Then
			If Data(9) = "1" Then
				LogMessage(" • processing records from today", LogMessageEnum.eNormal, gAutoLog)
			Else
				LogMessage(" • processsing records from between " & Data(7) & " and " & Data(8), LogMessageEnum.eNormal, gAutoLog)
			End If
		End If
		
		LogMessage("-- Reading EventLog [" & Data(4) & "] from [" & strMachine & "]...", modCommonAll.LogMessageEnum.eNormal, gAutoLog)
		
		objEventLog.Dispose()
		objEventLog = New EventLog(Data(4), strMachine)
		For Each e In objEventLog.Entries
			bMarked = False
			If Data(6) = "1" Then
				If Data(9) = "1" Then
					' DateDiff by day counts calendar boundaries, so any entry dated today matches
					' whatever its time.
					If DateDiff(DateInterval.Day, e.TimeGenerated, Date.Now) = 0 Then bMarked = True
				Else
					' Both bounds are inclusive. If Data(8) has no time part, CDate gives
					' midnight, so later entries on that day fail the test.
					If e.TimeGenerated.Subtract(CDate(Data(7))).Ticks >= 0 And e.TimeGenerated.Subtract(CDate(Data(8))).Ticks <= 0 Then bMarked = True
				End If
			Else
				bMarked = True
			End If
			
			If bMarked = True Then
				
				' Mask positions 0 to 4 are Information, Warning, Error, SuccessAudit and
				' FailureAudit. For example, "01100" keeps only warnings and errors, and a shorter
				' non-empty mask raises in Substring.
				bMarked = False
				If Not Data(5) = "" Then
					If Data(5).Substring(0, 1) = "1" And e.EntryType = EventLogEntryType.Information Then bMarked = True
					If Data(5).Substring(1, 1) = "1" And e.EntryType = EventLogEntryType.Warning Then bMarked = True
					If Data(5).Substring(2, 1) = "1" And e.EntryType = EventLogEntryType.Error Then bMarked = True
					If Data(5).Substring(3, 1) = "1" And e.EntryType = EventLogEntryType.SuccessAudit Then bMarked = True
					If Data(5).Substring(4, 1) = "1" And e.EntryType = EventLogEntryType.FailureAudit Then bMarked = True
				End If
				
				' When no type mask is given, the category alone decides. Otherwise a category
				' mismatch cancels a type match, so an entry is kept only on a type match or, with
				' an empty mask, a category match.
				If Not Data(10) = "" Then
					If Data(5) = "" Then bMarked = True
					If Not e.Category = Data(10) Then bMarked = False
				End If
				
				If bMarked = True Then
					' The source filter is an exact string comparison and applies only to entries
					' that passed the earlier tests.
					If Not Data(11) = "" Then
						bMarked = False
						If e.Source = Data(11) Then bMarked = True
					End If
					
					If bMarked = True Then
						' LogName and EventType are always filled because InitEventLogRecordSet
						' always creates those two columns.
						r = gDatabase.Item(Data(3)).rsTable1.NewRow()
						r.Item("LogName") = Data(4)
						r.Item("EventType") = e.EntryType.ToString
						'----
						If Data(12).Substring(0, 1) = "1" Then
							r.Item("SourceName") = e.Source
						End If
						'----
						If Data(12).Substring(1, 1) = "1" Then
							r.Item("TimeGenerated") = e.TimeGenerated.ToString
						End If
						'----
						If Data(12).Substring(2, 1) = "1" Then
							r.Item("TimeWritten") = e.TimeWritten.ToString
						End If
						'----
						If Data(12).Substring(3, 1) = "1" Then
							r.Item("EventID") = e.InstanceId.ToString
						End If
						'----
						If Data(12).Substring(4, 1) = "1" Then
							r.Item("MachineName") = e.MachineName
						End If
						'----
						If Data(12).Substring(5, 1) = "1" Then
							' Entries without a user name are stored as "N/A" rather than left
							' empty.
							If Not e.UserName Is Nothing Then
								r.Item("UserName") = e.UserName
							Else
								r.Item("UserName") = "N/A"
							End If
						End If
						'----
						If Data(12).Substring(6, 1) = "1" Then
							' The raw event data bytes are decoded as UTF-16 text.
							r.Item("Data") = System.Text.Encoding.Unicode.GetString(e.Data)
						End If
						'----
						If Data(12).Substring(7, 1) = "1" Then
							r.Item("Category") = e.Category.ToString
						End If
						'----
						If Data(12).Substring(8, 1) = "1" Then
							r.Item("Message") = e.Message
						End If
						gDatabase.Item(Data(3)).rsTable1.Rows.Add(r)
						cRecs = cRecs + 1
						' Progress is logged every 500 kept rows.
						If cRecs Mod 500 = 0 Then LogMessage(" • processed " & cRecs.ToString & " records", LogMessageEnum.eNormal, gAutoLog)
					End If
				End If
			End If
		Next e
		' Record count and cursor are set only after a full pass, so later commands read from the
		' first row.
		gDatabase.Item(Data(3)).intNumrec = cRecs
		gDatabase.Item(Data(3)).MoveFirst()
		LogMessage(" • " & cRecs.ToString & " records processed", LogMessageEnum.eNormal, gAutoLog)
		objEventLog.Dispose()
		Exit Sub
		
ErrHandler: 
		' On error, rows already added stay in the table, but intNumrec is not updated.
		LogMessage(">>> ERROR in ReadEventLog: " & Err.Description, modCommonAll.LogMessageEnum.eError, True)
		If objEventLog IsNot Nothing Then objEventLog.Dispose()
	End Sub
	
	''' <summary>
	''' Creates the handle if it is unknown, then always replaces rsTable1 with a fresh table, so a
	''' rerun discards earlier rows. With an empty flag string it only warns, and the existing table
	''' is left untouched.
	''' </summary>
	Private Sub InitEventLogRecordSet(ByVal strHandle As String, ByVal strProplist As String)
		Dim newDatabase As clsDatabase
		
		On Error GoTo ErrHandler
		If strProplist <> "" Then
			If HandleUsed(strHandle) = False Then
				'CREATE RECORDSET
				newDatabase = New clsDatabase
				newDatabase.dbCON = Nothing
				newDatabase.dbDriver = DatabaseDriver.dbRecordset
				newDatabase.strHandle = strHandle
				newDatabase.strDescription = "Recordset Handle"
				gDatabase.Add(newDatabase, strHandle)
				LogMessage(" • created RecordSet [" & strHandle & "]", LogMessageEnum.eNormal, gAutoLog)
			End If
			
			gDatabase.Item(strHandle).rsTable1 = New DataTable
			' These two columns exist for every flag string.
			gDatabase.Item(strHandle).rsTable1.Columns.Add(New DataColumn("LogName", Type.GetType("System.String")))
			gDatabase.Item(strHandle).rsTable1.Columns.Add(New DataColumn("EventType", Type.GetType("System.String")))
			
			'Columns and corresponding boolean value
			
			'SourceName (true/false)
			If strProplist.Substring(0, 1) = "1" Then gDatabase.Item(strHandle).rsTable1.Columns.Add(New DataColumn("SourceName", Type.GetType("System.String")))
			'TimeGenerated (true/false)
			If strProplist.Substring(1, 1) = "1" Then gDatabase.Item(strHandle).rsTable1.Columns.Add(New DataColumn("TimeGenerated", Type.GetType("System.String")))
			'TimeWritten (true/false)
			If strProplist.Substring(2, 1) = "1" Then gDatabase.Item(strHandle).rsTable1.Columns.Add(New DataColumn("TimeWritten", Type.GetType("System.String")))
			'EventID (true/false)
			If strProplist.Substring(3, 1) = "1" Then gDatabase.Item(strHandle).rsTable1.Columns.Add(New DataColumn("EventID", Type.GetType("System.String")))
			'MachineName (true/false)
			If strProplist.Substring(4, 1) = "1" Then gDatabase.Item(strHandle).rsTable1.Columns.Add(New DataColumn("MachineName", Type.GetType("System.String")))
			'UserName (true/false)
			If strProplist.Substring(5, 1) = "1" Then gDatabase.Item(strHandle).rsTable1.Columns.Add(New DataColumn("UserName", Type.GetType("System.String")))
			'Data (true/false)
			If strProplist.Substring(6, 1) = "1" Then gDatabase.Item(strHandle).rsTable1.Columns.Add(New DataColumn("Data", Type.GetType("System.String")))
			'Category (true/false)
			If strProplist.Substring(7, 1) = "1" Then gDatabase.Item(strHandle).rsTable1.Columns.Add(New DataColumn("Category", Type.GetType("System.String")))
			'Message (true/false)
			If strProplist.Substring(8, 1) = "1" Then gDatabase.Item(strHandle).rsTable1.Columns.Add(New DataColumn("Message", Type.GetType("System.String")))
			'-----------
			
			LogMessage(" • initialized RecordSet [" & strHandle & "]", LogMessageEnum.eNormal, gAutoLog)
		Else
			LogMessage(" -> no columns configured!", LogMessageEnum.eWarning, gAutoLog)
		End If
		
		Exit Sub
ErrHandler: 
		LogMessage(">>> ERROR in InitEventLogRecordSet: " & Err.Description, modCommonAll.LogMessageEnum.eError, True)
	End Sub
	
	''' <summary>
	''' Data(3) lists parameters separated by "}|{", each with fields separated by "]:[": name,
	''' type, size, value and direction. The variable name is taken from field 5 of the same entry
	''' in orgData(3). The arrays are passed in parallel to the handle's dbCON.RunStoredProcedure,
	''' and a false result is logged with the connection's ErrorMessage.
	''' </summary>
	Friend Sub RunStoredProcedure(ByVal Data() As String, ByVal orgData() As String)
		
		
		On Error GoTo ErrHandler
		
		If Not HandleUsed(Data(1)) Then
			LogMessage(">>> ERROR in RunStoredProcedure: Unknown handle [" & Data(1) & "]", LogMessageEnum.eError, True)
			Exit Sub
		End If
		LogMessage("-- Running stored procedure [" & Data(2) & "] on handle [" & Data(1) & "]...", LogMessageEnum.eNormal, gAutoLog)
		
		Dim strParm As String
		Dim strOrgParm As String
		strParm = ""
		strOrgParm = ""
		Dim j As Integer
		Dim i As Integer
		
		' The count minus two assumes a trailing separator. For example, "p1...}|{p2...}|{" splits
		' into three parts, giving j = 1 and arrays indexed 0 to 1. With an empty Data(3), j is
		' -1, the arrays are empty and the call is skipped.
		j = Split(Data(3), "}|{", -1, CompareMethod.Text).Length - 2
		
		Dim Parameter(j) As String
		Dim ParameterType(j) As String
		Dim ParameterSize(j) As String
		Dim ParameterValue(j) As String
		Dim ParameterDirection(j) As String
		Dim ParameterVariable(j) As String
		
		If Data(3) <> "" Then
			
			
			'GET PARAMETER LIST
			
			For i = 0 To j
				strParm = Split(Data(3), "}|{", -1, CompareMethod.Text)(i)
				' orgData(3) must split into at least as many entries as Data(3), or indexing
				' raises.
				strOrgParm = Split(orgData(3), "}|{", -1, CompareMethod.Text)(i)
				' An empty segment leaves that array slot Nothing.
				If strParm.Length > 0 Then
					Parameter(i) = Split(strParm, "]:[", -1, CompareMethod.Text)(0)
					ParameterType(i) = Split(strParm, "]:[", -1, CompareMethod.Text)(1)
					ParameterSize(i) = Split(strParm, "]:[", -1, CompareMethod.Text)(2)
					ParameterValue(i) = Split(strParm, "]:[", -1, CompareMethod.Text)(3)
					ParameterDirection(i) = Split(strParm, "]:[", -1, CompareMethod.Text)(4)
					ParameterVariable(i) = Split(strOrgParm, "]:[", -1, CompareMethod.Text)(5)
				End If
			Next i
			
			'WITH DATABASES
			If Not gDatabase(Data(1)).dbCON.RunStoredProcedure(Data(2), Parameter, ParameterType, ParameterSize, ParameterValue, ParameterDirection, ParameterVariable) Then LogMessage(">>> ERROR in RunStoredProcedure: " & gDatabase(Data(1)).dbCON.ErrorMessage, LogMessageEnum.eError, True)
			
		End If
		Exit Sub
		
ErrHandler: 
		LogMessage(">>> ERROR in RunStoredProcedure: " & Err.Description, modCommonAll.LogMessageEnum.eError, True)
	End Sub
	
	''' <summary>
	''' Holds only an input string paired with an output string and has no behaviour of its own.
	''' </summary>
	Private Class clsConversion
		Public strINstring As String
		Public strOUTstring As String
	End Class
	
	''' <summary>
	''' Holds a name, a type string and an integer length, with no behaviour of its own.
	''' </summary>
	Private Class clsFixedLength
		
		Public strName As String
		Public strType As String
		Public iLen As Integer
	End Class
End Module
