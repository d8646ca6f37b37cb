' Expands angle-bracket placeholders in a command string into text. It takes one token at a time,
' rightmost and innermost first, so a token nested inside a function call is resolved before the
' call runs. Each token is looked up first among local user variables, then shared user variables,
' then built-in names for the current file, the clock, the active workflow and the environment.
' Failing those, it is treated as a function call with the prefix RS:, RE_, SF_, MF_ or OF_.
' Values are read from module-level state such as gActiveWorkflow, gWorkflows and the variable
' collections at the moment of the call. The first unresolvable token stops expansion, a recursive
' pass runs only when function tokens remain and this pass changed the text, and any run-time
' error is logged and yields Nothing.
Imports System.Runtime.InteropServices
Imports System.DirectoryServices
Imports System.Security.Principal
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Briderix.PowerTCP.Ftp

Partial Module modCommonDaemons
    ''' <summary>
    ''' Text outside tokens is returned unchanged, as is a &lt; or &gt; that does not close a
    ''' bracket pair; &lt;&gt; with nothing between is not a token, because [^&lt;&gt;]+ needs at
    ''' least one character.
    ''' </summary>
    Friend Function CommandInterpreter(ByVal strCommand As String) As String
        ' Any run-time error in the body jumps to errPROC and discards the expansion done so far,
        ' such as a missing current file entry, a non-numeric SF_ argument or an invalid pattern
        ' given to RE_TEST or RE_REPLACE.
        On Error GoTo errPROC

        ' Empty input returns at once, without reading any global state.
        If strCommand = "" Then Return ""

        Dim varFullSearchText As String
        Dim varSearchText As String
        ' varTemp is typed Object, so members such as FilePathName or varValue are bound at run
        ' time, and a missing member raises an error handled at errPROC.
        Dim varTemp As Object
        Dim avarParts() As String
        Dim wfX As clsWorkflow
        Dim regOptions As RegexOptions

        ' NotFound ends the loop once a token cannot be resolved; OF_WFVALUE also sets it when no
        ' workflow has the requested name.
        Dim NotFound As Boolean = False
        ' strOriginal keeps the input so that, after the loop, the code can tell whether this pass
        ' changed anything before deciding to recurse.
        Dim strOriginal As String = strCommand


        ' The leading and trailing .* may match nothing, so this only asks whether any bracket
        ' pair with no other bracket inside exists, and [^<>] lets such a token span line breaks.
        Do While System.Text.RegularExpressions.Regex.IsMatch(strCommand, ".*<([^<>]+)>.*") And NotFound = False

            NotFound = False

            ' With Singleline the whole string matches, and the greedy leading .* pushes the
            ' capture to the rightmost innermost token. For <SF_LENGTH¦<FILENAME>> the first pass
            ' gets FILENAME. Once that becomes, say, report.pdf, the next pass gets
            ' SF_LENGTH¦report.pdf.
            varSearchText = System.Text.RegularExpressions.Regex.Replace(strCommand, ".*<([^<>]+)>.*", "$1", RegexOptions.Singleline)
            ' Same search, but capturing the brackets as well; the result, passed through
            ' ciReplace, is the pattern every branch below hands to Regex.Replace.
            varFullSearchText = ciReplace(System.Text.RegularExpressions.Regex.Replace(strCommand, ".*(<[^<>]+>).*", "$1", RegexOptions.Singleline))

            ' Because the variable checks come first, any name that IsLocalUserVar or
            ' IsSharedUserVar accepts is never matched against the built-in names below, and a
            ' local variable wins over a shared one.
            If IsLocalUserVar(varSearchText) Then
                ' The lookup uses the bracket content exactly as written, and CStr turns varValue
                ' into text. A value that itself contains a token is expanded on a later
                ' iteration, because it now holds the rightmost token.
                varTemp = gVariables.Item(varSearchText)
                ' varFullSearchText is used as a regex pattern, so Regex.Replace substitutes every
                ' match of it in one step. A $ in the value is doubled so that it is inserted
                ' literally.
                strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, CStr(varTemp.varValue).Replace("$", "$$"))
            ElseIf IsSharedUserVar(varSearchText) Then
                ' Shared variables are read from gVariablesShared and inserted the same way, with
                ' $ doubled.
                varTemp = gVariablesShared.Item(varSearchText)
                strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, CStr(varTemp.varValue).Replace("$", "$$"))
            Else

                ' Built-in names are compared in upper case, so <filename> and <FileName> both
                ' match; the function prefixes further down are not upper-cased.
                Select Case varSearchText.ToUpper
                    'File variables
                    Case "SCANPATHFILENAME"
                        ' The file placeholders read the FileQueue entry at index CurrentFile of
                        ' the active workflow, so they only resolve while a file is current; a
                        ' missing entry raises an error that ends at errPROC.
                        varTemp = gActiveWorkflow.FileQueue.Item(gActiveWorkflow.CurrentFile)
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, CStr(varTemp.FilePathName).Replace("$", "$$"))
                    Case "FILENAME"
                        varTemp = gActiveWorkflow.FileQueue.Item(gActiveWorkflow.CurrentFile)
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, CStr(varTemp.FileName).Replace("$", "$$"))
                    Case "FILENAMEEXT"
                        varTemp = gActiveWorkflow.FileQueue.Item(gActiveWorkflow.CurrentFile)
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, CStr(varTemp.FileExt).Replace("$", "$$"))
                    Case "FILENAMENOEXT"
                        varTemp = gActiveWorkflow.FileQueue.Item(gActiveWorkflow.CurrentFile)
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, CStr(varTemp.FileNameNoExt).Replace("$", "$$"))
                    ' SCANDIR uses the module-level gHotFolder, whereas WORKFLOWHOTFOLDER below
                    ' uses the active workflow's own ScanDirectory.
                    Case "SCANDIR"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gHotFolder)
                    Case "SCANPATH"
                        varTemp = gActiveWorkflow.FileQueue.Item(gActiveWorkflow.CurrentFile)
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, CStr(varTemp.FilePath).Replace("$", "$$"))
                    Case "SUBDIR"
                        varTemp = gActiveWorkflow.FileQueue.Item(gActiveWorkflow.CurrentFile)
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, CStr(varTemp.SubDir).Replace("$", "$$"))
                    Case "FILESIZE"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.FileQueue.Item(gActiveWorkflow.CurrentFile).FileSize.ToString)
                    Case "FILETIMESTAMP"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.FileQueue.Item(gActiveWorkflow.CurrentFile).Timestamp.ToString)
                    Case "FILELASTACCESSED"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.FileQueue.Item(gActiveWorkflow.CurrentFile).LastAccessed.ToString)
                    Case "FILELASTWRITTEN"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.FileQueue.Item(gActiveWorkflow.CurrentFile).LastWritten.ToString)
                    Case "FILECREATIONDATE"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.FileQueue.Item(gActiveWorkflow.CurrentFile).CreationDate.ToString)
                    Case "TOTALFILENUMBER"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.FileListCount.ToString)
                    Case "CURRENTFILENUMBER"
                        ' CurrentFile is the same index the file placeholders above use to pick
                        ' their queue entry.
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.CurrentFile.ToString)

                    ' Each date and time token formats Date.Now at the moment it is substituted.
                    ' Two tokens in one command are read at different instants and can straddle a
                    ' second or day boundary.
                    Case "DD-MMM-YYYY"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "dd-MMM-yyyy"))
                    Case "YYYY-MM-DD"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "yyyy-MM-dd"))
                    Case "DD-MM-YYYY"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "dd-MM-yyyy"))
                    Case "DDMMYYYY"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "ddMMyyyy"))
                    Case "YYYYMMDD"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "yyyyMMdd"))
                    Case "DD"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "dd"))
                    Case "MMM"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "MMM"))
                    ' DATE_MM and DATE_M give the month, because plain MM further down means
                    ' minutes. In month 3, DATE_M gives 3 and DATE_MM gives 03.
                    Case "DATE_MM"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "MM"))
                    Case "DATE_M"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "M"))
                    Case "YYYY"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "yyyy"))
                    Case "YY"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "yy"))
                    Case "WEEKNUM"
                        ' Uses the current thread culture's calendar, with week 1 starting on 1
                        ' January and each later week starting on Monday. If 1 January is a
                        ' Wednesday, Monday 6 January is in week 2.
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Threading.Thread.CurrentThread.CurrentCulture.Calendar.GetWeekOfYear(Date.Now, Globalization.CalendarWeekRule.FirstDay, DayOfWeek.Monday).ToString)
                    Case "DAYOFWEEK"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, GetWeekday(Date.Now))
                    Case "HH:MM:SS"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "HH:mm:ss"))
                    Case "HHMMSS"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "HHmmss"))
                    Case "HH:MM"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "HH:mm"))
                    Case "HH"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "HH"))
                    ' Here MM is minutes (format mm), not the month; see DATE_MM for the month.
                    Case "MM"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "mm"))
                    Case "SS"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(Date.Now, "ss"))
                    Case "MS"
                        ' Milliseconds are padded on the left to three digits, so 7 becomes 007
                        ' and 45 becomes 045.
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Date.Now.Millisecond.ToString.PadLeft(3, "0"))

                    Case "WORKFLOWNAME"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.Name)
                    Case "WORKFLOWDESCRIPTION"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.Description)
                    Case "WORKFLOWLOG"
                        ' Builds LogDirectory\Daemon<instance>\yyyy\MM\dd\WF<workflow>_<name>.log.
                        ' The instance is padded to two digits and gActiveWorkflow.ToString to
                        ' three, so instance 3 gives the folder Daemon03.
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gConfiguration.LogDirectory & "\Daemon" & dInstance.PadLeft(2, "0") & "\" & Format(Date.Now, "yyyy") & "\" & Format(Date.Now, "MM") & "\" & Format(Date.Now, "dd") & "\WF" & gActiveWorkflow.ToString.PadLeft(3, "0") & "_" & gActiveWorkflow.Name & ".log")
                    Case "WORKFLOWHOTFOLDER"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.ScanDirectory)
                    Case "WORKFLOWERRORCOUNTER"
                        ' WORKFLOWERRORCOUNTER is the active workflow's own counter, unlike
                        ' ERRORCOUNTER below, which reads the module-wide gErrorCounter.
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.ErrorCounter.ToString)

                    Case "PARENTWORKFLOW"
                        ' ParentScanner counts as a parent only when it lies from 0 to
                        ' gWorkflows.Count inclusive. The parent is then fetched with the key "I"
                        ' plus that number, so 2 looks up I2. Any other value, such as -1, gives
                        ' the literal {none}.
                        If (gActiveWorkflow.ParentScanner >= 0 And gActiveWorkflow.ParentScanner <= gWorkflows.Count) Then
                            varTemp = gWorkflows.Item("I" & gActiveWorkflow.ParentScanner.ToString)
                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, varTemp.Name)
                        Else
                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "{none}")
                        End If

                    Case "ROOTWORKFLOW"
                        If (gActiveWorkflow.ParentScanner >= 0 And gActiveWorkflow.ParentScanner <= gWorkflows.Count) Then
                            ' With ParentScanner in the same range, the root name comes from
                            ' GetRootWorkflow; otherwise the active workflow counts as its own
                            ' root and its name is used.
                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, GetRootWorkflow())
                        Else
                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.Name)
                        End If

                    Case "ERRORCOUNTER"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gErrorCounter.ToString)


                        'OTHER Variables
                    Case "FORNEXTVALUE"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gForNextValue)
                    Case "FOREACHVALUE"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gForEachValue)
                    Case "COMPUTERNAME"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Environment.MachineName)
                    Case "DAEMONINSTANCE"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, dInstance.ToUpper)
                    Case "CRLF"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, vbCrLf)
                    Case "TAB"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, vbTab)
                        'PROGRAM-RELATED
                    Case "ERRORMESSAGE"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gErrorMessage)
                    Case "ERRORCOMMANDID"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gErrorID)
                    Case "DATABASEERRORS" 'This environment variable is obsolete
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gDatabaseError)
                        'WORKFLOW-RELATED
                    Case "PROCESSEDFILESCOUNTER"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gProcessedFilesCounter.ToString)
                    Case "PROCESSEDFILESWORKFLOW"
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.Processed.ToString)

                    Case "WORKFLOWVALUE"
                        ' FunctionValue is the same property OF_WFVALUE reads from another
                        ' workflow after forking it.
                        strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, gActiveWorkflow.FunctionValue)

                    Case Else
                        ' Left is applied to the text as written, so a token counts as a function
                        ' call only if its first three characters are exactly one of these
                        ' upper-case prefixes; anything else falls to the final Case Else.
                        Select Case Left(varSearchText, 3)
                            Case "RS:"
                                ' RS tokens are split on colons, prefix included, so <RS:a:b>
                                ' gives the array RS, a, b, which rsCommandInterpreter turns into
                                ' the replacement text.
                                avarParts = Split(varSearchText, ":", -1, CompareMethod.Text)
                                strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, rsCommandInterpreter(avarParts))

                            Case "RE_"
                                ' RE_, SF_, MF_ and OF_ tokens are split on the broken bar ¦, not
                                ' the | shown in the inline notes. The part count must match
                                ' exactly, so an argument that itself holds ¦ changes the count.
                                avarParts = Split(varSearchText, "¦")
                                Select Case avarParts(0).ToUpper
                                    Case "RE_TEST" 'RE_TEST|text to test|regExp|I
                                        If avarParts.Length = 4 Then
                                            ' A fourth part of I, in any case, makes the test
                                            ' case-insensitive; any other fourth part keeps it
                                            ' case-sensitive. The result is True or False.
                                            If avarParts(3).ToUpper = "I" Then regOptions = RegexOptions.IgnoreCase Else regOptions = RegexOptions.None
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, System.Text.RegularExpressions.Regex.IsMatch(avarParts(1), avarParts(2), regOptions).ToString)
                                        Else
                                            ' On a wrong part count, the token is replaced by its
                                            ' content between ?? markers. With the brackets gone,
                                            ' the loop does not revisit it, so <RE_TEST¦abc>
                                            ' becomes ??RE_TEST¦abc?? and expansion continues to
                                            ' the left.
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case "RE_REPLACE" 'RE_REPLACE|text for replacing|regExpCriteria|newText|I
                                        If avarParts.Length = 5 Then
                                            If avarParts(4).ToUpper = "I" Then regOptions = RegexOptions.IgnoreCase Else regOptions = RegexOptions.None
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, System.Text.RegularExpressions.Regex.Replace(avarParts(1), avarParts(2), avarParts(3), regOptions).ToString)
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case Else
                                        ' An unknown function name ends the loop, leaving this
                                        ' token and every token to its left unexpanded, since
                                        ' tokens are taken from the right.
                                        NotFound = True '<function not found>

                                End Select

                            Case "SF_"
                                avarParts = Split(varSearchText, "¦", -1, CompareMethod.Text)
                                Select Case avarParts(0).ToUpper
                                    Case "SF_SUBSTRING" 'SF_SUBSTRING|text from which to chop a substring|start|end
                                        If avarParts.Length = 4 Then
                                            ' Mid takes a 1-based start and a length, so
                                            ' ABCDEF¦2¦3 yields BCD; a non-numeric start or length
                                            ' fails the conversion and ends at errPROC.
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Mid(avarParts(1), CType(avarParts(2), Integer), CType(avarParts(3), Integer)))
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case "SF_LENGTH" 'SF_LENGTH|text of which to obtain length
                                        If avarParts.Length = 2 Then
                                            ' The argument is measured after any inner tokens have
                                            ' been expanded, so <SF_LENGTH¦<FILENAME>> counts the
                                            ' characters of the current file name.
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, avarParts(1).Length.ToString)
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case "SF_LEFT" 'SF_LEFT|text from which to chop the left characters|length of substring
                                        If avarParts.Length = 3 Then
                                            ' Left and Right return the whole text when the length
                                            ' exceeds it, so AB¦5 gives AB; a negative length
                                            ' raises an error handled at errPROC.
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Left(avarParts(1), CType(avarParts(2), Integer)))
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case "SF_RIGHT" 'SF_RIGHT|text from which to chop the right characters|length of substring
                                        If avarParts.Length = 3 Then
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Right(avarParts(1), CType(avarParts(2), Integer)))
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case "SF_TRIM" 'SF_TRIM|text from which to trim
                                        If avarParts.Length = 2 Then
                                            ' Only space characters are trimmed from both ends;
                                            ' tabs and line breaks stay.
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, avarParts(1).Trim(" "))
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case "SF_UPPERCASE" 'SF_UPPERCASE|text to convert
                                        If avarParts.Length = 2 Then
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, avarParts(1).ToUpper)
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case "SF_LOWERCASE" 'SF_LOWERCASE|text to convert
                                        If avarParts.Length = 2 Then
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, avarParts(1).ToLower)
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case "SF_FORMAT" 'SF_FORMAT|text to convert|format
                                        If avarParts.Length = 3 Then
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, Format(avarParts(1), avarParts(2)))
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case Else
                                        NotFound = True '<function not found>

                                End Select

                            Case "MF_"
                                avarParts = Split(varSearchText, "¦", -1, CompareMethod.Text)
                                Select Case avarParts(0).ToUpper
                                    Case "MF_CALCULATE"
                                        If avarParts.Length = 2 Then
                                            ' Inner tokens are already expanded, so a token such
                                            ' as <FILESIZE> inside the expression reaches
                                            ' MF_Calculate as its number.
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, MF_Calculate(avarParts(1)))
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case Else
                                        NotFound = True '<function not found>

                                End Select

                            Case "OF_"
                                avarParts = Split(varSearchText, "¦", -1, CompareMethod.Text)
                                Select Case avarParts(0).ToUpper
                                    Case "OF_PID"
                                        If avarParts.Length = 2 Then
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, getPID(avarParts(1)))
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case "OF_WFVALUE"
                                        If avarParts.Length = 3 Then
                                            ' DoForkWorkflow runs first with the workflow name and
                                            ' the second argument. FunctionValue is then read from
                                            ' the first workflow in gWorkflows whose Name equals
                                            ' part 2.
                                            Call DoForkWorkflow(avarParts(1), avarParts(2))
                                            ' NotFound is set beforehand, so if no workflow has
                                            ' that name the loop ends with the token left in
                                            ' place.
                                            NotFound = True
                                            For Each wfX In gWorkflows
                                                If wfX.Name = avarParts(1) Then
                                                    strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, wfX.FunctionValue)
                                                    NotFound = False
                                                    Exit For
                                                End If
                                            Next
                                        Else
                                            strCommand = System.Text.RegularExpressions.Regex.Replace(strCommand, varFullSearchText, "??" & varSearchText & "??")
                                        End If

                                    Case Else
                                        ' An unknown OF_ name leaves the loop at once, with the
                                        ' same effect as NotFound; the recursion check below still
                                        ' runs.
                                        Exit Do

                                End Select

                            Case Else
                                ' A name that is neither a variable, a built-in nor a known prefix
                                ' stops all expansion. For <DD> <other> neither token is replaced,
                                ' because the unknown one on the right is met first.
                                NotFound = True '<variable not found>

                        End Select

                End Select

            End If
        Loop

        ' Function placeholders still present after the loop stops get a fresh pass through a
        ' recursive call when this pass changed the text.
        If (strCommand.Contains("<RS:") = True Or strCommand.Contains("<RE_") = True Or strCommand.Contains("<SF_") = True Or strCommand.Contains("<MF_") = True Or strCommand.Contains("<OF_") = True) And strCommand <> strOriginal Then
            ' The nested call treats the text it receives as its own original, so it recurses
            ' again only if it changes that text.
            strCommand = CommandInterpreter(strCommand)
        End If

        Return strCommand

errPROC:
        LogMessage(">>> ERROR in CommandInterpreter: " & Err.Description, LogMessageEnum.eSystemError, True)
        ' The function's own name is never assigned in this body, so after an error the caller
        ' gets Nothing rather than partly expanded text. A failing nested call passes Nothing up
        ' through the outer call the same way.
        Return CommandInterpreter
    End Function

End Module
