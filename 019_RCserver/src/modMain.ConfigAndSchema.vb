' Loads the shared INI configuration, decrypting it first when it is encrypted, and fills the
' module-level pairing settings and the database preset collections. It also reads Schema.ini
' files, either as a bare list of section names or as a rebuilt text summary of each section's
' format, character set, separator and columns. The functions read the files line by line with
' regular expressions. They share only the module state and LogMessage. Each one logs its own
' exceptions instead of throwing them, so the caller gets False or whatever text was built before
' the failure.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text
Imports System.Collections.ObjectModel
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports ExportDLL
Imports QueryADataset
Imports IRCinterface

Partial Module modMain

    ''' <summary>
    ''' Returns True when the INI file is absent or has been fully read, and False after any
    ''' exception. A failure leaves the settings and presets read before the bad line in place, and
    ''' the rest of the file is not read.
    ''' </summary>
    Private Function LoadConfiguration() As Boolean
        Try

            Dim AppProductInfo As New ProductInfo
            Dim iniFileName As String = Application.StartupPath & "\Config\" & AppProductInfo.SharedIni
            ' A missing file counts as success and leaves the two preset collections exactly as
            ' they were, because they are only replaced further down.
            If Not File.Exists(iniFileName) Then Return True

            Dim textFile As StreamReader
            Dim strText As String
            Dim strKey As String = ""
            Dim strValue As String = ""
            Dim strCurrentSection As String = ""
            Dim lines As String()
            Dim presetFields As String()
            Dim newPreset As clsDBpreset

            ' Both collections are rebuilt from scratch on each load, so presets are never merged
            ' with those of an earlier call.
            gPresetList = New Collection
            gDatabasePresets = New Collection

            ' The machine ID is the decryption key, so an encrypted file written on another
            ' machine cannot be read here.
            If isEncrypted(iniFileName) Then
                textFile = New StreamReader(iniFileName, System.Text.Encoding.Default)
                ' Split on LF, so lines that end in CR LF or, as the manager writes them under Mono,
                ' in LF alone are read alike (the patterns below skip the trailing CR).
                lines = Split(DecryptString128Bit(textFile.ReadToEnd(), GetMachineID()), vbLf, -1, CompareMethod.Text)
                textFile.Close()
                textFile = Nothing
            Else
                textFile = New StreamReader(iniFileName, System.Text.Encoding.Default)
                lines = Split(textFile.ReadToEnd(), vbLf, -1, CompareMethod.Text)
                textFile.Close()
                textFile = Nothing
            End If

            For Each strText In lines

                ' A header is a whole line such as "[DATABASES]", possibly padded with whitespace,
                ' and a trailing CR counts as that whitespace. Lines outside any section, and
                ' lines with no "=", are skipped below.
                If Regex.IsMatch(strText, "^\s*\[(.*?)\]\s*$") Then
                    strCurrentSection = Regex.Replace(strText, "^\s*\[(.*?)\]\s*$", "$1")
                    Continue For
                End If

                If strCurrentSection = "" Then Continue For

                'skip lines without a value
                If Regex.IsMatch(strText, "^[^=]*$") Then Continue For

                'read keys
                strKey = Regex.Replace(strText, "^\s*(.*?)\s*=.*$", "$1").ToUpper()
                ' The key is the text before the first "=", trimmed and upper-cased. The value is
                ' everything after it, trimmed, so it may itself contain "=". Example: "  Pairing
                ' = True\r" gives the key PAIRING and the value True.
                strValue = Regex.Replace(strText, "^.*?=\s*(.*?)\s*$", "$1")

                ' Section names are compared case-sensitively and are not upper-cased the way keys
                ' are, so a header of "[Databases]" is ignored.
                Select Case strCurrentSection
                    Case "CONFIGURATION"
                        Select Case strKey
                            Case "PAIREDFAILOPTION"
                                ' The value must spell an enum member name exactly. Any other text
                                ' leaves pFailOption unchanged.
                                Select Case strValue
                                    Case enumPairedFailOption.optionStop.ToString
                                        pFailOption = enumPairedFailOption.optionStop
                                    Case enumPairedFailOption.optionRestart.ToString
                                        pFailOption = enumPairedFailOption.optionRestart
                                    Case enumPairedFailOption.optionDisable.ToString
                                        pFailOption = enumPairedFailOption.optionDisable
                                End Select
                                Continue For

                            Case "PAIREDRESTARTDELAY"
                                ' A value that is not numeric, or that falls outside the Short
                                ' range, throws here and ends the whole load with False.
                                pRestartDelay = CShort(strValue)
                                Continue For

                            Case "PAIRING"
                                pPairing = CBool(strValue)
                                Continue For

                            Case "PAIREDDAEMONS"
                                pDaemons = strValue
                                Continue For

                            Case "PAIREDHASHINGTABLE"
                                pHashingTable = strValue
                                Continue For

                            Case "PAIREDPARTNERTABLE"
                                pPartnerTable = strValue
                                Continue For
                        End Select
                        Continue For

                    Case "DATABASES"
                        'read record
                        Select Case strKey
                            Case "DATABASE"

                                'check if enough elements in record
                                presetFields = Split(strValue, "}|{", -1, CompareMethod.Text)
                                ' A record needs at least seven "}|{"-separated fields: name,
                                ' driver, MDB, DSN, UID, PWD and DB. Example:
                                ' "Sales}|{ODBC}|{}|{SalesDSN}|{sa}|{pw}|{SalesDB" splits into 7
                                ' fields and is kept, while a record with 6 fields is silently
                                ' dropped.
                                If presetFields.Length <= 6 Then Continue For

                                'create a new entry
                                newPreset = New clsDBpreset
                                newPreset.dbName = presetFields(0)
                                ' Driver names are matched case-sensitively. An unknown name
                                ' leaves dbDriver at whatever value a new clsDBpreset starts with.
                                Select Case presetFields(1)
                                    Case "ODBC" : newPreset.dbDriver = DatabaseDriver.dbOdbc
                                    Case "OleDb" : newPreset.dbDriver = DatabaseDriver.dbOLEDB
                                    Case "SQLSERVER" : newPreset.dbDriver = DatabaseDriver.dbSQLserver
                                    Case "ORACLE" : newPreset.dbDriver = DatabaseDriver.dbOracle
                                    Case "OracleClient" : newPreset.dbDriver = DatabaseDriver.dbOracleODP
                                    Case "MSORACLE" : newPreset.dbDriver = DatabaseDriver.dbmsOracle
                                    Case Else
                                        Select Case presetFields(1)
                                            Case "MySQL" : newPreset.dbDriver = DatabaseDriver.dbMYSQL
                                            Case "MS-ACCESS" : newPreset.dbDriver = DatabaseDriver.dbAccess
                                            Case "Text" : newPreset.dbDriver = DatabaseDriver.dbText
                                            Case "XML" : newPreset.dbDriver = DatabaseDriver.dbXML
                                            Case "SharePointOLEDB" : newPreset.dbDriver = DatabaseDriver.dbSharePointOLEDB
                                        End Select
                                End Select
                                newPreset.dbMDB = presetFields(2)
                                newPreset.dbDSN = presetFields(3)
                                newPreset.dbUID = presetFields(4)
                                newPreset.dbPWD = presetFields(5)
                                newPreset.dbDB = presetFields(6)
                                ' Fields 8 to 14 are optional and are read in order. A record with
                                ' 10 fields sets both timeouts and the description, but not the
                                ' server or the three flags. A non-numeric timeout or a
                                ' non-boolean flag throws and ends the load.
                                If presetFields.Length > 7 Then newPreset.dbConnectionTimeout = CInt(presetFields(7))
                                If presetFields.Length > 8 Then newPreset.dbQueryTimeout = CInt(presetFields(8))
                                If presetFields.Length > 9 Then newPreset.dbDescription = presetFields(9)
                                If presetFields.Length > 10 Then newPreset.dbServer = presetFields(10)
                                If presetFields.Length > 11 Then newPreset.dbUseLogonIdentity = CBool(presetFields(11))
                                If presetFields.Length > 12 Then newPreset.dbPersistSecurityInfo = CBool(presetFields(12))
                                If presetFields.Length > 13 Then newPreset.dbTrustedConnection = CBool(presetFields(13))
                                ' The preset name is the collection key, so a second record with
                                ' the same name throws here and stops the load. gPresetList keeps
                                ' the same names in file order.
                                gDatabasePresets.Add(newPreset, newPreset.dbName)
                                gPresetList.Add(newPreset.dbName)
                        End Select

                    Case Else
                        'nop
                        Continue For

                End Select
            Next

            Return True

        Catch ex As Exception
            LogMessage("Error loading configuration: " & ex.Message, LogMessageEnum.eError, False)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Returns the bracketed section names of strDirectory\Schema.ini, each followed by ";".
    ''' Example: headers [Orders.txt] and [QUERY1] give "Orders.txt;QUERY1;". A missing directory
    ''' gives an empty string.
    ''' </summary>
    Friend Function GetSchemaEntries(ByVal strDirectory As String) As String
        Dim strSchema As String = ""
        Dim StreamToParse As StreamReader = Nothing
        Dim line As String
        Try

            If Directory.Exists(strDirectory & "\") Then

                ' If the directory exists but Schema.ini does not, this throws, the error is
                ' logged, and the empty string is returned.
                StreamToParse = New StreamReader(strDirectory & "\Schema.ini")
                Do Until StreamToParse.EndOfStream
                    line = StreamToParse.ReadLine()

                    ' Any line holding a bracketed part counts as a header. Only the brackets are
                    ' removed, so text around them stays in the name.
                    If Regex.IsMatch(line, "\[(.*?)\]") Then
                        'ok
                        If Regex.IsMatch(line, "\[QUERY(.*?)\]", RegexOptions.IgnoreCase) Then
                            strSchema &= Regex.Replace(line, "\[(.*?)\]", "$1", RegexOptions.IgnoreCase) & ";"
                        Else
                            strSchema &= Regex.Replace(line, "\[(.*?)\]", "$1") & ";"
                        End If
                    End If
                Loop

                StreamToParse.Close()

            End If

        Catch ex As Exception
            LogMessage("Error Reading Schema Folder: " & ex.Message, LogMessageEnum.eError, False)
        End Try

        ' This closes the reader on the error path too. The empty Catch also absorbs the exception
        ' raised when no reader was ever opened.
        Try : StreamToParse.Close() : Catch : End Try

        Return strSchema
    End Function

    ''' <summary>
    ''' Returns "" when the file does not exist. Otherwise it returns every section name followed by
    ''' ";", then a newline, then one block per section as rebuilt below. After an error it returns
    ''' only the names collected up to that point.
    ''' </summary>
    Friend Function LoadSchema(ByVal strSchemaFile As String) As String
        Dim colSchemaEntries As Microsoft.VisualBasic.Collection
        Dim strSchema As String = ""
        Dim schemaEntry As clsSchemaEntry
        Dim StreamToParse As StreamReader = Nothing
        Dim line As String

        Try
            If Not File.Exists(strSchemaFile) Then Return strSchema

            'read schema.ini
            strSchema = ""
            colSchemaEntries = New Collection
            StreamToParse = New StreamReader(strSchemaFile)

            Do Until StreamToParse.EndOfStream
                line = StreamToParse.ReadLine()

                If Regex.IsMatch(line, "\[(.*?)\]") Then
                    schemaEntry = New clsSchemaEntry

                    'ok
                    If Regex.IsMatch(line, "\[QUERY(.*?)\]", RegexOptions.IgnoreCase) Then
                        schemaEntry.strName = Regex.Replace(line, "\[(.*?)\]", "$1", RegexOptions.IgnoreCase)
                    Else
                        schemaEntry.strName = Regex.Replace(line, "\[(.*?)\]", "$1")
                    End If

                    schemaEntry.strName = CheckFixSchemaName(schemaEntry.strName)

                    strSchema &= schemaEntry.strName & ";"

                    'scan in
                    Do Until StreamToParse.EndOfStream
                        line = StreamToParse.ReadLine

                        ' A section's key lines end at a blank line or at the next header. The
                        ' line that ends them is consumed here and is not read again by the outer
                        ' loop, so a following header starts a new entry only when a blank line
                        ' comes before it.
                        If line = "" Or Regex.IsMatch(line, "\[(.*?)\]") Then Exit Do

                        ' The name is the text before the first "=". The value is the text after
                        ' the last "=", because the leading ".*" is greedy.
                        Dim strData As String = Regex.Replace(line, "\s*(.*?)\s*=.*", "$1").Trim
                        Dim strValue As String = Regex.Replace(line, ".*=\s*(.*?)\s*$", "$1").Trim

                        Select Case strData.ToUpper
                            Case "COLNAMEHEADER" 'TRUE/FALSE, default is TRUE.
                            '      If TRUE, the first row of the file contains the field names.
                            '      If FALSE, the field names are automatically assigned as F1, F2, and so on.

                            Case "CHARSET" 'ANSI/OEM/UNICODE, default is ANSI.
                                schemaEntry.strEncoding = strValue

                            Case "FORMAT" 'TabDelimited/CSVDelimited/Delimited(x)/FixedLength, default is Delimited(<Tab>).
                                '     For fixed length format files, you cannot configure field separators with IMEX settings.
                                '     For importing a file, you can designate the separator character, for example, Delimited(;) or Delimited(,).
                                '     This is a general delimiter that applies to the entire set of fields in the schema entry;
                                '     therefore, do not enclose a delimiter character in single quotation marks in the schema file.
                                '     To import files, a <Tab> character is the default delimiter, or you can use Delimited ( 0 ).
                                schemaEntry.strFormat = strValue

                                ' Example: "Delimited(;)" stores ";" as the separator and
                                ' "Delimited" as the format. TabDelimited, CSVDelimited and
                                ' FixedLength are kept as written, with an empty separator.
                                If Left(schemaEntry.strFormat, 10).ToUpper = "DELIMITED(" Then
                                    schemaEntry.strSeparator = Regex.Replace(strValue, "Delimited\(\s*(.*?)\s*\)", "$1")
                                    schemaEntry.strFormat = "Delimited"
                                End If

                            ' Any key starting with "Col" is read as a column definition of
                            ' space-separated tokens: name, type, then optionally "Width" and a
                            ' size.
                            Case Else : If Left(strData, 3).ToUpper = "COL" Then
                                    Dim column As clsColumn : column = New clsColumn
                                    column.colName = strValue.Split(" ")(0)
                                    ' The type is normalised to an initial capital followed by
                                    ' lower case, so "TEXT" and "text" both become "Text".
                                    column.colDataType = strValue.Split(" ")(1).Substring(0, 1).ToUpper & strValue.Split(" ")(1).Substring(1, strValue.Split(" ")(1).Length - 1).ToLower  'ToDBMS

                                    ' Example: "Col1=CustomerID Text Width 20" splits into four
                                    ' tokens and gets the size 20 from the fourth. A definition
                                    ' with only a name and a type gets the size 1.
                                    If strValue.Split(" ").Length >= 3 Then
                                        column.colDataSize = CInt(strValue.Split(" ")(3))
                                    Else
                                        column.colDataSize = 1
                                    End If

                                    schemaEntry.cColumns.Add(column)
                                End If

                        End Select
                    Loop

                    'add scanned schema entry to schema collection
                    colSchemaEntries.Add(schemaEntry)

                End If

            Loop

            StreamToParse.Close()

            'assemble schema string
            strSchema &= vbNewLine

            ' Each block holds the section name, then Format=, CharSet= and Separator='x' lines,
            ' then one "name Type Width n" line per column, then a blank line.
            For Each schemaEntry In colSchemaEntries
                strSchema &= schemaEntry.strName & vbNewLine & "Format=" & schemaEntry.strFormat & vbNewLine & "CharSet=" & schemaEntry.strEncoding & vbNewLine & "Separator='" & schemaEntry.strSeparator & "'" & vbNewLine

                For Each sColumn As clsColumn In schemaEntry.cColumns
                    strSchema &= sColumn.colName & " " & sColumn.colDataType & " " & "Width " & sColumn.colDataSize.ToString & vbNewLine
                Next

                strSchema &= vbNewLine
            Next

        Catch ex As Exception
            LogMessage("Error parsing Schema.ini: " & ex.Message, LogMessageEnum.eError, False)
        End Try

        ' This closes the reader again so that it is released after an exception. Any error here,
        ' including the one raised when no reader was opened, is ignored.
        Try : StreamToParse.Close() : Catch ex As Exception : End Try

        Return strSchema
    End Function

End Module
