' Turns a packed schema description into a Schema.ini-style text file and reads a per-instance
' statistics string from the registry. SaveSchema parses the whole input into clsSchemaEntry
' objects, each holding its clsColumn list, before it writes anything, and then replaces the
' target file. GetStatistics reads the value "Statistics" from a read-only key under LocalMachine.
' Both functions catch every exception, log it through LogMessage and return a fallback value.
Imports System.IO
Imports System.Text
Imports RCFunctions.modCryptography
Imports RCFunctions.modFileFolder
Imports RCFunctions.modVarious
Imports ExportDLL
Imports ExportDLL.EDFunctions
Imports ExportDLL.clsFunctions
Imports System.ServiceProcess
Imports InstanceRegistry
Imports System.Threading.Thread

Partial Module modMain

#Region "Metadata Functions"

#Region "Schema Functions"
    ''' <summary>
    ''' Entries are split on Chr(1), header and columns on Chr(3), header fields on Chr(5), columns
    ''' on Chr(7) and column fields on Chr(9). For example,
    ''' "T.csv"+Chr(5)+"Delimited"+Chr(5)+"ANSI"+Chr(5)+";"+Chr(3)+"Id"+Chr(9)+"Integer"+Chr(9)+"4"
    ''' yields [T.csv], Format=Delimited(;), CharSet=ANSI and Col1=Id Integer Width 4.
    ''' </summary>
    Function SaveSchema(strSchemaFile As String, strSchemaData As String) As Boolean
        Try
            Dim strArray() As String
            Dim strEntry As String
            Dim colSchemaEntries As Collection
            ' Empty input writes nothing, keeps any existing file and still returns True.
            If strSchemaData <> "" Then
                colSchemaEntries = New Collection
                strArray = Split(strSchemaData, Chr(1), , CompareMethod.Text)
                For Each strEntry In strArray
                    If strEntry <> "" Then
                        Dim SchemaEntry As New clsSchemaEntry
                        ' A header with fewer than four fields, or an entry without Chr(3), throws
                        ' an index error here; that leads to False before the existing file is
                        ' touched.
                        SchemaEntry.strName = Split(Split(strEntry, Chr(3), , CompareMethod.Text)(0), Chr(5), , CompareMethod.Text)(0)
                        SchemaEntry.strFormat = Split(Split(strEntry, Chr(3), , CompareMethod.Text)(0), Chr(5), , CompareMethod.Text)(1)
                        SchemaEntry.strEncoding = Split(Split(strEntry, Chr(3), , CompareMethod.Text)(0), Chr(5), , CompareMethod.Text)(2)
                        SchemaEntry.strSeparator = Split(Split(strEntry, Chr(3), , CompareMethod.Text)(0), Chr(5), , CompareMethod.Text)(3)
                        For Each strColumn As String In Split(Split(strEntry, Chr(3), , CompareMethod.Text)(1), Chr(7), , CompareMethod.Text)
                            If strColumn <> "" Then
                                Dim Column As New clsColumn
                                Column.colName = Split(strColumn, Chr(9), , CompareMethod.Text)(0)
                                Column.colDataType = Split(strColumn, Chr(9), , CompareMethod.Text)(1)
                                ' A size that is not numeric makes CInt throw, which also returns
                                ' False with the file unchanged.
                                Column.colDataSize = CInt(Split(strColumn, Chr(9), , CompareMethod.Text)(2))
                                SchemaEntry.cColumns.Add(Column)
                            End If
                        Next
                        colSchemaEntries.Add(SchemaEntry)
                    End If
                Next
                ' The old file is replaced only when at least one entry was parsed.
                If colSchemaEntries.Count > 0 Then
                    If File.Exists(strSchemaFile) Then
                        File.Delete(strSchemaFile)
                    End If
                    Dim stwSchemaFile As New StreamWriter(strSchemaFile)
                    For Each Schema As clsSchemaEntry In colSchemaEntries
                        ' Column numbering restarts at 1 for each section.
                        Dim intColNumber As Integer = 1
                        ' The Schema.ini form that LoadSchema and GetSchemaEntries read: [name], Format=,
                        ' CharSet= and one "ColN=name type Width size" line per column.
                        stwSchemaFile.WriteLine("[" & Schema.strName & "]")
                        ' Delimited entries carry their separator in the format, as Delimited(;).
                        If Schema.strFormat = "Delimited" Then
                            stwSchemaFile.WriteLine("Format=Delimited(" & Schema.strSeparator & ")")
                        Else
                            stwSchemaFile.WriteLine("Format=" & Schema.strFormat)
                        End If
                        stwSchemaFile.WriteLine("CharSet=" & Schema.strEncoding)
                        For Each Column As clsColumn In Schema.cColumns
                            stwSchemaFile.WriteLine("Col" & intColNumber.ToString & "=" & Column.colName & " " & Column.colDataType & " Width " & Column.colDataSize.ToString)
                            intColNumber += 1
                        Next
                        ' The blank line separates sections.
                        stwSchemaFile.WriteLine()
                    Next
                    stwSchemaFile.Close()
                End If
            End If
            Return True
        Catch ex As Exception
            LogMessage("*Error* SaveSchema: " & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try
    End Function


#End Region

#End Region

#Region "Statistics"

    ''' <summary>
    ''' Returns "" when the value is absent or on any error. If the key itself does not exist,
    ''' OpenSubKey yields Nothing, key.GetValue throws, and the catch logs it.
    ''' </summary>
    Public Function GetStatistics(iInstance As Integer) As String
        Dim strStatistics As String = ""
        Try
            Dim pi As ProductInfo
            pi = New ProductInfo
            Dim obj As Object
            ' The key path is SOFTWARE\Company\ProductNameShort\instance number, opened without
            ' write access.
            Using key As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & pi.Company & "\" & pi.ProductNameShort & "\" & iInstance.ToString, False)
                obj = key.GetValue("Statistics")
            End Using
            If obj Is Nothing Then
            Else
                ' CStr turns a stored string value into the result; an empty branch above leaves
                ' "" when the value is missing.
                strStatistics = CStr(obj)
            End If
        Catch ex As Exception
            LogMessage("*Error* GetStatistics: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return strStatistics
    End Function

#End Region

End Module
