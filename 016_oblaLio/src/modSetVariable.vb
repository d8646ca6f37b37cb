Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing
Imports System.IO
Imports oblaLio.modCommon.LogMessageEnum

Module modSetVariable

    ''' <summary>
    ''' Entry n (1 to 5) reads its variable name from orgData(6n-4), its function from
    ''' Data(6n-3), and Data1 to Data4 from Data(6n-2) to Data(6n+1). For n = 1 that is
    ''' orgData(2), Data(3) and Data(4) to Data(7). Entry 5 reaches index 31, so both arrays
    ''' need at least 32 elements.
    ''' </summary>
    Friend Sub RunSetVariable(ByVal Data() As String, ByVal orgData() As String)
        'Note: Variables work with their original name and value.
        'Data() contain only the variable values (no vars)
        'orgData() contains the variables(original names) & values

        On Error GoTo errHandler

        Dim NoOfVariables As Integer
        Dim NoOfFunction As Integer
        Dim i, cntr As Integer
        ' Slots 1 to 5 are used and slot 0 stays empty.
        Dim orgVar(5) As String
        Dim strFunction(5) As String
        Dim strData1(5) As String
        Dim orgData1(5) As String
        Dim strData2(5) As String
        Dim orgData2(5) As String
        Dim strData3(5) As String
        Dim orgData3(5) As String
        Dim strData4(5) As String
        Dim orgData4(5) As String
        Dim strData5(5) As String
        Dim orgData5(5) As String
        Dim strTmp As String

        ' The vars are in the Datastring.

        NoOfVariables = 1  ' Only 5 varibles can be handled by the command SetVariable
        NoOfFunction = 1

        ' Both counters advance together, so each pass fills the same slot it reads.
        Do   ' loop for variables and functions

            orgVar(NoOfVariables) = orgData(NoOfFunction * 6 - 4) 'pick up the original variable name

            strFunction(NoOfVariables) = Data(NoOfFunction * 6 - 3)
            strData1(NoOfVariables) = Data(NoOfFunction * 6 - 2)
            orgData1(NoOfVariables) = orgData(NoOfFunction * 6 - 2)
            strData2(NoOfVariables) = Data(NoOfFunction * 6 - 1)
            orgData2(NoOfVariables) = orgData(NoOfFunction * 6 - 1)
            strData3(NoOfVariables) = Data(NoOfFunction * 6)
            orgData3(NoOfVariables) = orgData(NoOfFunction * 6)
            strData4(NoOfVariables) = Data(NoOfFunction * 6 + 1)
            orgData4(NoOfVariables) = orgData(NoOfFunction * 6 + 1)

            NoOfVariables = NoOfVariables + 1
            NoOfFunction = NoOfFunction + 1

        Loop While (NoOfFunction <= 5)

        ' Process the function and store the result in the variable 
        For i = 1 To 5
            ' A Nothing name or function compares equal to "" here, so it is skipped too.
            If (orgVar(i) = "") Or (strFunction(i) = "") Then
                'skip the execution of the function
                ' there are no empty functions
            Else
                LogMessage(i.ToString & ": Function : " & strFunction(i), eNormal, gAutoLog)
                LogMessage(i.ToString & ": Variable : " & orgVar(i), eNormal, gAutoLog)
                If Not (Data(1) = "1") Then 'if NOT LogOnly then additional info to log
                    If Not (strData1(i) = "") Then LogMessage(i.ToString & ":    Data1 : " & strData1(i) & " (" & orgData1(i) & ")", eNormal, gAutoLog)
                    If Not (strData2(i) = "") Then LogMessage(i.ToString & ":    Data2 : " & strData2(i) & " (" & orgData2(i) & ")", eNormal, gAutoLog)
                    If Not (strData3(i) = "") Then LogMessage(i.ToString & ":    Data3 : " & strData3(i) & " (" & orgData3(i) & ")", eNormal, gAutoLog)
                    If Not (strData4(i) = "") Then LogMessage(i.ToString & ":    Data4 : " & strData4(i) & " (" & orgData4(i) & ")", eNormal, gAutoLog)
                End If
                ' If ProcesFunction raises, its own handler logs the error and returns
                ' Nothing. That Nothing is still logged and passed to Save2Variable below.
                strTmp = ProcesFunction(strFunction(i), strData1(i), strData2(i), strData3(i), strData4(i), orgVar(i), i.ToString)

                ' A result of exactly "$$$NoSet$$$" is never stored, whatever function
                ' produced it. RegExpReplaceGroup returns it because it saves its own
                ' variables.
                If Not (strTmp = "$$$NoSet$$$") Then
                    LogMessage(i.ToString & ": Result   : " & strTmp, eNormal, gAutoLog)
                    Save2Variable(orgVar(i), strTmp)
                End If

            End If
        Next
        Exit Sub

' Any error ends the run here, so later entries are not processed while earlier ones stay saved.
errHandler:
        LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, eError, True)
    End Sub

    ''' <summary>
    ''' Codes are case-sensitive: "M" is month and "m" is minute, "d" is day and "dd" is day of
    ''' year. An unknown code leaves the default value, DateInterval.Year.
    ''' </summary>
    Private Function GetDateInterval(ByVal strData As String) As DateInterval
        Select Case strData
            Case "yyyy", "y"
                GetDateInterval = DateInterval.Year
            Case "q"
                GetDateInterval = DateInterval.Quarter
            Case "M"
                GetDateInterval = DateInterval.Month
            Case "d"
                GetDateInterval = DateInterval.Day
            Case "dd"
                GetDateInterval = DateInterval.DayOfYear
            Case "ww"
                GetDateInterval = DateInterval.WeekOfYear
            Case "w"
                GetDateInterval = DateInterval.Weekday
            Case "h"
                GetDateInterval = DateInterval.Hour
            Case "m"
                GetDateInterval = DateInterval.Minute
            Case "s"
                GetDateInterval = DateInterval.Second
        End Select

    End Function

    Private Function ProcesFunction(ByVal strFunction As String, ByVal strData1 As String, _
        ByVal strData2 As String, ByVal strData3 As String, ByVal strData4 As String, _
        ByVal strVarName As String, ByVal strVarIndex As String) As String
        ' VarName is needed for RegExp based funtions and it contains the original variable name
        On Error GoTo errHandler

        Select Case strFunction

            Case "Add"
                ' Val reads only the leading number and always takes "." as the decimal point.
                ' So "12abc" gives 12, "1,5" gives 1 and plain text gives 0, and bad input
                ' never raises here.
                ProcesFunction = (Val(strData1) + Val(strData2)).ToString

            Case "CreateHash"
                ProcesFunction = lCreateHash(strData1)

            Case "DateAdd"
                If strData4 = "" Then
                    ' Unlike Val, CDate and CDbl follow the current culture and raise on text
                    ' they cannot read. Data2 is the interval code, Data3 the amount and Data4
                    ' an optional format.
                    ProcesFunction = DateAdd(GetDateInterval(strData2), CDbl(strData3), CDate(strData1)).ToString
                Else
                    ProcesFunction = Strings.Format(DateAdd(GetDateInterval(strData2), CDbl(strData3), CDate(strData1)), strData4)
                End If
            Case "DateTimeDiff"
                ' The count is Data2 minus Data1 in Data3 units, so it is negative when Data2
                ' is earlier.
                ProcesFunction = DateDiff(GetDateInterval(strData3), CDate(strData1), CDate(strData2))

            Case "DateTimeFormat"
                ProcesFunction = Strings.Format(CDate(strData1), strData2)

            Case "Divide"
                ' A zero divisor gives infinity or NaN as a Double, not an error.
                ProcesFunction = (Val(strData1) / Val(strData2)).ToString

            Case "ExtractStringFromFile"
                'ExtractStringFromFile(Data1 = path of file, Data2 = RegExp, Data3 = Replacement, Data4 = Options "I"
                ProcesFunction = lExtractStringFromFile(strData1, strData2, strData3, strData4)

            Case "FindString"
                ' Data1 is a 0-based start index, unlike SubString. Searching "b" in "abc"
                ' from 0 gives 1, a miss gives -1, and a start past the end raises.
                ProcesFunction = strData3.IndexOf(strData2, CInt(strData1))

            Case "GetComputerName"
                ProcesFunction = Environment.MachineName()

            Case "GetDefaultPrinter"
                ProcesFunction = GetDefaultPrinterName()

            Case "GetEnvironVariable"
                ProcesFunction = Environment.GetEnvironmentVariable(strData1)

            Case "GetFileContent"
                'GetFileContent(path of file, Data1 == Start Data2=RegExp=End Data3=RegExp)
                ProcesFunction = GetFileContent(strData1, strData2, strData3)

            Case "GetFileLine"
                ProcesFunction = GetFileLine(strData1, strData2)

            Case "GetFileSize"
                ProcesFunction = GetFileSize(strData1)

            Case "GetFileTotalLines"
                ProcesFunction = GetFileTotalLines(strData1)

            Case "GetPDFPageCount"
                ProcesFunction = GetPDFPageCount(strData1)

            Case "GetPSInfo"
                ProcesFunction = GetPSinfo(strData1, strData2)

            Case "GetTempDirectory"
                ' Reads TEMP directly and yields Nothing if it is not set.
                ProcesFunction = Environment.GetEnvironmentVariable("TEMP")

            Case "GetUptimeMinutes"
                ProcesFunction = GetUptimeMinutes()

            Case "GetUserName"
                ProcesFunction = GetUserName()

            Case "InitVariable"
                ProcesFunction = strData1

            Case "Int"
                ' CInt rounds to the nearest integer, sending halves to the even neighbour. So
                ' "2.7" gives 3 and "2.5" gives 2, and Int has no fraction left to cut.
                ProcesFunction = Int(CInt(strData1))

            Case "LowerCase"
                ProcesFunction = strData1.ToLower

            Case "Multiply"
                ProcesFunction = (Val(strData1) * Val(strData2)).ToString

            Case "RandomKey"
                ProcesFunction = RandomKey(strData1, strData2)

            Case "RegExpReplace"
                'RegExpReplace(Data1 = string to search, Data2 = search string, Data3 = Replacement, Data4 = Options "I"
                ProcesFunction = RegExpReplace(strData1, strData2, strData3, strData4)

            Case "RegExpReplaceGroup"
                'RegExpReplaceGroup(Data1 = string to search, Data2 = search string, Data3 = Replacement string <> "", Data4 = Options "I"
                RegExpReplaceGroup(strData1, strData2, strData3, strData4, strVarName)
                ProcesFunction = "$$$NoSet$$$"  'This means no call to SetVariable : Save2Variable

            Case "RegExpTest"
                'RegExpTest(string to search,search string,options ("I"=Ignore case))
                '   Returns True (-1) or False(0)
                ProcesFunction = RegExpTest(strData1, strData2, strData3)

            Case "ReplaceChar"
                ProcesFunction = ReplaceChar(strData1, strData2, strData3)

            Case "ReplaceSpace"
                ProcesFunction = ReplaceSpace(strData1, strData2)

            Case "ReplaceString"
                ProcesFunction = ReplaceString(strData1, strData2, strData3)

            Case "StringLength"
                ProcesFunction = strData1.Length

            Case "StripChar"
                ProcesFunction = StripChar(strData1, strData2)

            Case "SubString"
                ' Data1 is a 1-based start and Data2 a length, so ("2", "3", "abcdef") gives
                ' "bcd". A range beyond the string raises, which sends control to the handler.
                ProcesFunction = strData3.Substring((CInt(strData1) - 1), CInt(strData2))
            Case "Subtract"
                ProcesFunction = (Val(strData1) - Val(strData2)).ToString

            Case "TrimString"
                ProcesFunction = strData1.Trim()

            Case "UpperCase"
                ProcesFunction = strData1.ToUpper

            Case "TrialKeyExp"
                ProcesFunction = lTrialKeyExp()

            ' An unknown function name yields "", which RunSetVariable still logs and saves.
            Case Else
                ProcesFunction = ""
        End Select

        Exit Function

errHandler:
        LogMessage(">>> ErrorToString in ProcesFunction: " & Err.Description, eError, True)
    End Function

    ''' <summary>
    ''' Returns the 20th of next month as "20-MM-yyyy", or the 20th of the month after if the
    ''' first is under 31 days away. The result is therefore always at least 31 days ahead. On
    ''' the 25th, for example, the next 20th is under 31 days off, so two months are added.
    ''' </summary>
    Private Function lTrialKeyExp() As String
        Dim l As Date

        lTrialKeyExp = "20-" & Strings.Format(DateAdd(DateInterval.Month, 1, Now.Date), "MM-yyyy")
        If DateDiff(DateInterval.Day, Now.Date, CDate(lTrialKeyExp)) < 31 Then
            lTrialKeyExp = "20-" & Strings.Format(DateAdd(DateInterval.Month, 2, Now.Date), "MM-yyyy")
        End If

    End Function

    Private Function StripChar(ByVal strData1 As String, ByVal strData2 As String) As String
        ' strData1 = CharsToBeRemoved, strData2 = String to be processed
        'Returns strData2 without the chars from strData1
        On Error GoTo errHandler

        Dim i As Integer

        StripChar = strData2
        ' Each character of Data1 is removed wherever it occurs, case-sensitively. "-/" on
        ' "12-34/56" gives "123456".
        For i = 1 To strData1.Length
            StripChar = Replace(StripChar, strData1.Substring(i - 1, 1), "")
        Next

        Exit Function

errHandler:
        LogMessage(">>> ERROR in StripChar: " & Err.Description, eError, True)
        StripChar = ""
    End Function

    Private Function ReplaceString(ByVal strData1 As String, ByVal strData2 As String _
            , ByVal strData3 As String) As String
        'strData1=Searched string; strData2 = Replacement; strData3 = String to be processed

        On Error GoTo errHandler

        ' The text to process is Data3 here, not Data1 as in RegExpReplace.
        ReplaceString = Replace(strData3, strData1, strData2)

        Exit Function

errHandler:
        LogMessage(">>> ERROR in ReplaceString: " & Err.Description, eError, True)
        ReplaceString = ""
    End Function

    Private Function ReplaceSpace(ByVal strData1 As String, ByVal strData2 As String) As String
        'strData1 = string to be processed; strData2 = replacement for spaces; 
        On Error GoTo errHandler

        ReplaceSpace = Replace(strData1, " ", strData2)

        Exit Function

errHandler:
        LogMessage(">>> ERROR in ReplaceSpace: " & Err.Description, eError, True)
        ReplaceSpace = ""
    End Function

    Private Function ReplaceChar(ByVal strData1 As String, ByVal strData2 As String _
            , ByVal strData3 As String) As String
        ' strData1 = CharsToBeReplaced, strData2 = Replacement, strData3 = String to be processed
        'Returns strData3 with replacements for the chars from strData1
        On Error GoTo errHandler

        Dim i As Integer

        ReplaceChar = strData3
        ' Characters are replaced in turn, so later ones also hit text inserted earlier. Chars
        ' "ab" with replacement "bb" on "a" give "bb", then "bbbb".
        For i = 1 To strData1.Length
            ReplaceChar = Replace(ReplaceChar, strData1.Substring(i - 1, 1), strData2)
        Next

        Exit Function

errHandler:
        LogMessage(">>> ERROR in ReplaceChar: " & Err.Description, eError, True)
        ReplaceChar = ""
    End Function

    Private Function RegExpTest(ByVal strData1 As String, ByVal strData2 As String _
            , ByVal strData3 As String) As String
        ' strData1 = String to search (Regularexperssion to search, strData2 = Regularexperssion to search, strData3 = options 
        ' Returns 1 if strData2 is found in strData1 or 0 if not found 
        On Error GoTo errHandler

        Dim result As Boolean
        Dim strTmp As String = ""
        Dim Options As RegexOptions = RegexOptions.None

        ' Only the option "I", in either case, adds IgnoreCase; any other value is ignored.
        If strData3.ToUpper = "I" Then
            Options = RegexOptions.IgnoreCase
        End If
        result = Regex.IsMatch(strData1, strData2, Options)
        If result Then
            RegExpTest = "1"
        Else
            RegExpTest = "0"
        End If

        Exit Function

errHandler:
        LogMessage(">>> ERROR in RegExpTest: " & Err.Description, eError, True)
        RegExpTest = ""
    End Function

    Private Function RegExpReplace(ByVal strData1 As String, ByVal strData2 As String _
            , ByVal strData3 As String, ByVal strData4 As String) As String
        'RegExpReplace(strData1,strData2,strData3,strData4)
        'strData1: Data to be searched
        'strData2: The search string
        'strData3: The replacement string
        'strData4: Options

        On Error GoTo errHandler

        Dim result As Boolean
        Dim strTmp As String = ""
        Dim Options As RegexOptions = RegexOptions.None

        If strData4.ToUpper = "I" Then
            Options = RegexOptions.IgnoreCase
        End If
        RegExpReplace = Regex.Replace(strData1, strData2, strData3, Options)

        Exit Function

errHandler:
        LogMessage(">>> ERROR in RegExpReplace: " & Err.Description, eError, True)
        RegExpReplace = ""
    End Function

    Private Sub RegExpReplaceGroup(ByVal strData1 As String, ByVal strData2 As String _
            , ByVal strData3 As String, ByVal strData4 As String, ByVal varName As String)
        'RegExpReplaceGroup(strData1,strData2,strData3,strData4)
        'strData1: Data to be searched
        'strData2: The search string
        'strData3: The replacement words
        'strData4: Options
        'For each word in strData3 a SetVariable call is done

        On Error GoTo errHandler

        Dim result As Boolean
        Dim words() As String
        Dim strTmp As String
        Dim Options As RegexOptions = RegexOptions.None
        Dim varCore As String   'This is the name of the variable removing the digits at the end
        Dim groupCntr As Integer

        If strData4.ToUpper = "I" Then
            Options = RegexOptions.IgnoreCase
        End If

        groupCntr = 0
        ' The first and last characters of the name are dropped, then a 3-, 2- or 1-character
        ' numeric tail becomes the start counter. For example, "<Var12>" gives core "Var" and
        ' counter 12. Leading zeros are lost, so "<V007>" goes on as "<V7>", "<V8>". The inner
        ' name must not be empty, or Substring raises and the handler runs
        ' with nothing saved.
        varCore = varName.Substring(1, varName.Length - 2) ' store original variable name without { }
        'we don't know how many digits contains variablename. 1,2 or 3. For ex. from 1 to 999
        If varCore.Length >= 3 AndAlso IsNumeric(varCore.Substring(varCore.Length - 3, 3)) Then
            groupCntr = CInt(varCore.Substring(varCore.Length - 3, 3))
            varCore = varCore.Substring(0, varCore.Length - 3)
        ElseIf varCore.Length >= 2 AndAlso IsNumeric(varCore.Substring(varCore.Length - 2, 2)) Then
            groupCntr = CInt(varCore.Substring(varCore.Length - 2, 2))
            varCore = varCore.Substring(0, varCore.Length - 2)
        ElseIf IsNumeric(varCore.Substring(varCore.Length - 1, 1)) Then
            groupCntr = CInt(varCore.Substring(varCore.Length - 1, 1))
            varCore = varCore.Substring(0, varCore.Length - 1)
        Else
            LogMessage(">>> WARNING: variable " & varName & " has an incompatible format!", eWarning, True)
            Exit Sub
        End If

        ' The split is on single spaces. Runs of spaces give empty words, which are skipped
        ' without advancing the counter.
        words = strData3.Split(" "c)
        strTmp = ""
        For Each word As String In words
            strTmp = ""
            If Not (word = "") Then
                ' Each non-empty word replaces every match in Data1, so group references work.
                ' With Data1 "ab", pattern "(a)(b)" and Data3 "$2 $1", "b" is stored in
                ' <Var12> and "a" in <Var13>.
                strTmp = Regex.Replace(strData1, strData2, word, Options)
                LogMessage("  <" & varCore & groupCntr.ToString & "> : " & strTmp, eNormal, gAutoLog)
                Save2Variable("<" & varCore & groupCntr.ToString & ">", strTmp)
                groupCntr += 1
            End If
        Next

        Exit Sub

errHandler:
        LogMessage(">>> ERROR in RegExpReplaceGroup: " & Err.Description, eError, True)

    End Sub

    ''' <summary>
    ''' Type A gives 52 letters, 0 gives 10 digits, S gives 31 specials and E all 93; the type's
    ''' case is ignored. An unknown type leaves the alphabet empty, so any positive length hits
    ''' Mod by zero and returns empty. A length of 0 or less returns an empty key.
    ''' </summary>
    Private Function RandomKey(ByVal strData1 As String, ByVal strData2 As String) As String
        'strData1 = type of key, strData2 = length of key
        On Error GoTo errHandler

        Dim strKey, strAlpha, strNumeric, strSpecial, strTemp As String
        Dim i As Integer

        strAlpha = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ"
        strNumeric = "0123456789"
        strSpecial = "`~!@#$%^&*()-_=+[]{}\|;:',./?><"

        strKey = ""
        strTemp = ""
        i = 0

        Select Case strData1.ToUpper
            Case "A"
                strTemp = strAlpha
            Case "0"
                strTemp = strNumeric
            Case "S"
                strTemp = strSpecial
            Case "E"
                strTemp = strAlpha & strNumeric & strSpecial
        End Select

        Dim rng As New RNGCryptoServiceProvider
        Dim rndBytes(3) As Byte

        For i = 1 To CInt(strData2)
            rng.GetBytes(rndBytes)
            ' Four random bytes are read as a UInt32 and reduced modulo the alphabet size.
            ' With the digit set, 1234567 picks index 7, which is "7".
            strKey = strKey & strTemp.Substring(CInt(BitConverter.ToUInt32(rndBytes, 0) Mod CUInt(strTemp.Length)), 1)
        Next

        Return strKey

errHandler:
        LogMessage(">>> ERROR in RandomKey: " & Err.Description, eError, True)
        RandomKey = ""
    End Function

    Private Function GetUserName() As String
        ' returns username
        On Error GoTo errHandler

        Dim i As Integer
        Dim strTmp As String = ""

        'return just username withou machine name
        strTmp = My.User.Name
        i = strTmp.LastIndexOf("\")
        Return strTmp.Substring(i + 1)

errHandler:
        LogMessage(">>> ERROR in GetUserName: " & Err.Description, eError, True)
        GetUserName = ""
    End Function

    Private Declare Function GetTickCount64 Lib "kernel32" () As ULong

    Private Function GetUptimeMinutes() As String
        'return Uptime minutes 
        On Error GoTo errHandler

        Dim i As Integer
        Dim strTmp As String = ""
        Dim mlSecs As Double, lngDays As Integer, lngHours As Integer _
        , lngMinutes As Integer, lngSeconds As Integer

        ' TickCount is in milliseconds, and the days, hours and minutes add back up to whole
        ' minutes. 90,061,000 ms is 1 d 1 h 1 min 1 s, which gives 1440 + 60 + 1 = 1501.
        mlSecs = Environment.TickCount And &HFFFFFFFFL
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then mlSecs = GetTickCount64()
        mlSecs /= 1000
        lngDays = Int(mlSecs / 86400)
        mlSecs = mlSecs - Int(mlSecs / 86400) * 86400
        lngHours = Int(mlSecs / 3600)
        mlSecs = mlSecs - Int(mlSecs / 3600) * 3600
        lngMinutes = Int(mlSecs / 60)
        mlSecs = mlSecs - Int(mlSecs / 60) * 60
        lngSeconds = mlSecs

        Return ((lngDays * 1440) + (lngHours * 60) + lngMinutes).ToString

errHandler:
        LogMessage(">>> ERROR in GetUptimeMinutes: " & Err.Description, eError, True)
        GetUptimeMinutes = ""
    End Function

    Private Function GetPSinfo(ByVal strData1 As String, ByVal strData2 As String) As String
        ' ps info is extracted from the ps
        ' file based on the DSC Comment lines
        ' strData1 = ps path name, strData2 = DSCcommand to search
        ' for example : GetPSinfo (C:\test.ps,"%%Pages: ")
        On Error GoTo errHandler

        Dim strTmp As String = ""
        Dim strLine As String = ""
        Dim fileReader As StreamReader
        Dim intTmp As Integer

        ' the value of the DSC comment is extracted
        fileReader = New StreamReader(strData1, System.Text.Encoding.Default)
        strTmp = ""
        intTmp = 1
        Do While Not (fileReader.EndOfStream)

            strLine = fileReader.ReadLine()
            ' The keyword is expected at the start of the line, because the value is cut by
            ' its length from position 0. "%%Pages: 12" with "%%Pages: " gives "12". Only the
            ' first matching line counts, and no match gives "".
            If strLine.Contains(strData2) Then
                strTmp = strLine.Substring(strData2.Length, strLine.Length - strData2.Length)
                Exit Do

            End If
        Loop

        fileReader.Close()

        Return strTmp

errHandler:

        LogMessage(">>> ERROR in GetPSinfo: " & Err.Description, eError, True)
        GetPSinfo = ""
    End Function

    Private Function GetPDFPageCount(ByVal strData1 As String) As String

        'strData1 = Path to pdf file
        On Error GoTo errHandler

        Dim mAcroExch As Object
        Dim avDoc As Object
        Dim feDoc As Object
        Dim strTmp As String = ""

        ' These are late-bound COM calls, which depend on Option Strict Off. CreateObject
        ' raises if the AcroExch classes are not registered.
        mAcroExch = CreateObject("AcroExch.App")
        avDoc = CreateObject("AcroExch.AVDoc")
        feDoc = CreateObject("AcroExch.PDDoc")

        'open file
        avDoc.Open(strData1, "")


        feDoc = avDoc.GetPDDoc()

        'get number of pages
        strTmp = CStr(feDoc.GetNumPages())

        avDoc.Close(True)
        mAcroExch.Exit()

        mAcroExch = Nothing
        avDoc = Nothing
        feDoc = Nothing

        Return strTmp

errHandler:
        LogMessage(">>> ERROR in GetPDFPageCount: " & Err.Description, eError, True)
        ' Resume Next lets cleanup continue when an object was never created, where each call
        ' would otherwise raise again.
        On Error Resume Next

        avDoc.Close(True)
        mAcroExch.Exit()

        mAcroExch = Nothing
        avDoc = Nothing
        feDoc = Nothing

        Return ""

    End Function

    Private Function GetFileSize(ByVal strData1 As String) As String
        'strData1 = path to file
        On Error GoTo errHandler

        Dim strTmp As String = ""
        Dim objFile As FileInfo

        objFile = New FileInfo(strData1)
        ' Length is in bytes and raises for a missing file, in which case the handler returns
        ' "".
        Return objFile.Length.ToString

errHandler:
        LogMessage(">>> ERROR in GetFileSize: " & Err.Description, eError, True)
        GetFileSize = ""
    End Function

    Private Function GetFileTotalLines(ByVal strData1 As String) As String
        On Error GoTo errHandler

        Dim strTmp As String = ""
        Dim fileReader As StreamReader
        Dim strLine As String = ""
        Dim intTmp As Integer

        fileReader = New StreamReader(strData1, System.Text.Encoding.Default)
        strTmp = ""
        intTmp = 0
        ' ReadLine counts a last line without a newline and adds none for a trailing newline.
        ' "a\r\nb" and "a\r\nb\r\n" both give 2, and an empty file gives 0.
        Do While Not (fileReader.EndOfStream)
            strLine = fileReader.ReadLine()
            intTmp += 1
        Loop
        fileReader.Close()

        Return intTmp.ToString

errHandler:
        LogMessage(">>> ERROR in GetFileTotalLines: " & Err.Description, eError, True)
        GetFileTotalLines = ""
    End Function

    Private Function GetFileLine(ByVal strData1 As String, ByVal strData2 As String) As String
        On Error GoTo errHandler

        Dim strTmp As String = ""
        Dim fileReader As StreamReader = Nothing
        Dim strLine As String = ""
        Dim intTmp As Integer

        fileReader = New StreamReader(strData1, System.Text.Encoding.Default)
        strTmp = ""
        intTmp = 1
        Do While Not (fileReader.EndOfStream)
            strLine = fileReader.ReadLine()
            ' Data2 is a 1-based line number. A value below 1 or past the last line gives "".
            If intTmp = CInt(strData2) Then
                strTmp = strLine
                Exit Do
            End If
            intTmp = intTmp + 1
        Loop
        fileReader.Close()

        Return strTmp

errHandler:
        LogMessage(">>> ERROR in GetFileLine: " & Err.Description, eError, True)
        If fileReader IsNot Nothing Then fileReader.Close()
        GetFileLine = ""
    End Function

    Private Function GetFileContent(ByVal strData1 As String, ByVal strData2 As String, ByVal strData3 As String) As String
        ' data1: file name (path)
        ' data2: Start String or number of line; can also be Start
        ' data3: End String or number of line; can also be END
        ' result: all data in file starting (null or line* - included) to end (null or line* - included)
        '       *lines are numbered starting with 1
        ' If begin/end exist in text then they are not considered!
        On Error GoTo errHandler

        Dim strFinal As String = ""
        Dim strTmp As String = ""
        Dim fileReader As StreamReader = Nothing
        Dim strLine As String = ""
        Dim intTmp As Integer

        fileReader = New StreamReader(strData1, System.Text.Encoding.Default)
        strLine = ""
        strTmp = ""
        intTmp = 1

        ' START and END must match exactly in upper case. Any other value is a 1-based line
        ' number if IsNumeric accepts it, otherwise a case-sensitive regex. Every returned
        ' line ends with CRLF, except in the START/END case, which returns the file text as it
        ' is.
        If (strData2 = "START") And (strData3 = "END") Then
            'whole file; no need for further processing
            strFinal = fileReader.ReadToEnd
        ElseIf strData2 = "START" Then
            Do While Not (fileReader.EndOfStream)
                strLine = fileReader.ReadLine()
                If IsNumeric(strData3) Then
                    If CInt(strData3) < intTmp Then
                        strFinal = strTmp
                        Exit Do
                    Else
                        strTmp = strTmp & strLine & vbCrLf
                    End If
                Else    'string to check
                    ' A regex end stops before the matching line, which is not included.
                    If Regex.IsMatch(strLine, strData3) Then
                        strFinal = strTmp
                        Exit Do
                    Else
                        strTmp = strTmp & strLine & vbCrLf
                    End If
                End If

                intTmp = intTmp + 1
            Loop
            strFinal = strTmp
        ElseIf strData3 = "END" Then
            'Search actual end
            If IsNumeric(strData2) AndAlso CInt(strData2) = 1 Then intTmp = 0
            Do While intTmp > 0 And Not (fileReader.EndOfStream)

                strLine = fileReader.ReadLine()
                If IsNumeric(strData2) Then
                    If CInt(strData2) - 1 = intTmp Then
                        Exit Do
                    End If
                Else
                    ' A regex start consumes the matching line, so the result begins with the
                    ' line after it.
                    If Regex.IsMatch(strLine, strData2) Then
                        Exit Do
                    End If
                End If

                intTmp = intTmp + 1
            Loop
            ' now that end is found read lines from there on

            Do While Not (fileReader.EndOfStream)
                strLine = fileReader.ReadLine()
                strTmp = strTmp & strLine & vbCrLf
            Loop

            strFinal = strTmp
        Else
            'search for start
            If IsNumeric(strData2) AndAlso CInt(strData2) = 1 Then intTmp = 0
            Do While intTmp > 0 And Not (fileReader.EndOfStream)

                strLine = fileReader.ReadLine()
                If IsNumeric(strData2) Then
                    If CInt(strData2) - 1 = intTmp Then
                        Exit Do
                    End If
                Else
                    If Regex.IsMatch(strLine, strData2) Then
                        Exit Do
                    End If
                End If

                intTmp = intTmp + 1
            Loop
            ' now that start is found read lines till #strData3. #strData3 is >=1
            Do While Not (fileReader.EndOfStream)
                strLine = fileReader.ReadLine()
                If IsNumeric(strData3) Then
                    If CInt(strData3) = intTmp Then
                        strFinal = strTmp
                        Exit Do
                    Else
                        strTmp = strTmp & strLine & vbCrLf
                    End If
                Else    'string to check
                    If Regex.IsMatch(strLine, strData3) Then
                        strFinal = strTmp
                        Exit Do
                    Else
                        strTmp = strTmp & strLine & vbCrLf
                    End If
                End If

                intTmp = intTmp + 1
            Loop
            strFinal = strTmp
        End If
        fileReader.Close()
        Return strFinal

errHandler:
        LogMessage(">>> ERROR in GetFileContent: " & Err.Description, eError, True)
        If fileReader IsNot Nothing Then fileReader.Close()
        GetFileContent = ""
    End Function

    Private Function GetDefaultPrinterName() As String
        ' A new PrinterSettings starts out set to the default printer, so its PrinterName is
        ' that printer's name.
        Dim settings As New PrinterSettings
        Try
            GetDefaultPrinterName = settings.PrinterName
        Catch ex As Exception
            GetDefaultPrinterName = ""
        Finally
            settings = Nothing
        End Try
    End Function

    Private Function lExtractStringFromFile(ByVal strData1 As String, ByVal strData2 As String _
            , ByVal strData3 As String, ByVal strData4 As String)
        'Extract from the file strData1 all string that match regular expression strData2
        'and replace all match with strData3
        'return first group of data1 that match strData2
        'strData1 = File path, strData2 = RegExp, strData3 = Replacement, strData4 = Options ("I")

        On Error GoTo errHandler

        Dim fileReader As StreamReader = Nothing
        Dim strLine As String = ""
        Dim Options As RegexOptions

        fileReader = New StreamReader(strData1, System.Text.Encoding.Default)
        strLine = ""
        Options = RegexOptions.Multiline

        If strData4.ToUpper = "I" Then
            Options = Options Or RegexOptions.IgnoreCase
        End If
        Do While Not (fileReader.EndOfStream)
            strLine = fileReader.ReadLine()
            ' Lines are tested one at a time, so a match never spans lines. The whole first
            ' matching line is returned with its matches replaced: "Total: 42 items" with
            ' "^.*Total: (\d+).*$" and "$1" gives "42".
            If Regex.IsMatch(strLine, strData2, Options) Then
                fileReader.Close()
                Return Regex.Replace(strLine, strData2, strData3, Options)
            End If
        Loop

        fileReader.Close()
        lExtractStringFromFile = ""
        Exit Function

errHandler:
        LogMessage(">>> ERROR in ExtractStringFromFile: " & Err.Description, eError, True)
        If fileReader IsNot Nothing Then fileReader.Close()
        lExtractStringFromFile = ""

    End Function

    Private Function lCreateHash(ByVal strString As String) As String
        'Hash a string
        'strString: string to be hashed
        On Error GoTo errHandler

        ' The text is hashed as UTF-16 little-endian bytes, and any other encoding gives a
        ' different hash. The 16-byte MD5 digest becomes 24 Base64 characters ending in "==".
        ' The error path assigns nothing, so the caller then gets Nothing.
        Dim encoding As New UnicodeEncoding
        Dim data() As Byte = encoding.GetBytes(strString)
        Dim md5 As New MD5CryptoServiceProvider
        Dim result() As Byte = md5.ComputeHash(data)

        Return Convert.ToBase64String(result)

errHandler:
        LogMessage(">>> ERROR in CreateHash: " & Err.Description, eError, True)

    End Function

End Module
