Imports System.IO

Partial Module modMain

    '---------------------------------------------------------------------------------------
    ' Procedure : BackupRestore
    ' Date      : 10/6/09
    ' Purpose   : backs up and restores database data
    '---------------------------------------------------------------------------------------
    '
    Friend Function BackupRestore(ByVal strBackupdir As String) As Boolean
        Try
            'get directory
            Dim oDirectoryInfo As DirectoryInfo
            oDirectoryInfo = New DirectoryInfo(strBackupdir)
            'get root directory files
            Dim Files() As FileInfo = oDirectoryInfo.GetFiles("*", SearchOption.TopDirectoryOnly)
            Dim oFileInfo As FileInfo
            For i As Integer = 0 To Files.Length - 1
                oFileInfo = Files(i)
                ' Overwrites any same-named file in the Config folder, where the manager and the
                ' daemon read them. Only top-level files are copied, and an empty folder still
                ' returns True.
                System.IO.File.Copy(oFileInfo.FullName, Application.StartupPath & "\Config\" & oFileInfo.Name, True)
                If Not System.IO.File.Exists(Application.StartupPath & "\Config\" & oFileInfo.Name) Then
                    ' Encrypts the same-named file under the Databackup folder, not the folder
                    ' passed in.
                    EncryptFile(Application.StartupPath & "\Databackup\" & oFileInfo.Name)
                End If
            Next
            Return True
        Catch ex As Exception
            LogMessage("Restore: " & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try
    End Function
    '---------------------------------------------------------------------------------------
    ' Procedure : SortCollection
    ' Date      : 9/27/10
    ' Purpose   : Sorts a VB collection using the insertion sort algorithm
    '---------------------------------------------------------------------------------------
    '
    Friend Sub SortCollection(ByVal col As Collection, ByVal psSortPropertyName As String, ByVal pbAscending As Boolean, Optional ByVal psKeyPropertyName As String = "")
        Dim i As Integer
        Dim iMinimum As Integer
        Dim j As Integer
        Dim pMin As Object
        Dim pKey As String = ""
        Dim pValue As Object
        Dim pVal As Object
        Dim bChanged As Boolean
        Dim bUseKey As Boolean


        ' Without a key property name, each item must expose a Key member, read late-bound when
        ' the item is re-added.
        bUseKey = (psKeyPropertyName <> "")

        Try

            'continue for insertion sort

            For i = 1 To col.Count - 1

                'initialise variable holding smallest value
                pValue = col(i)
                ' Values compare as upper-cased text, so "b" ties with "B" and "10" sorts before
                ' "9".
                pMin = CallByName(pValue, psSortPropertyName, VbGet).ToString.ToUpper

                'assume 1st item is smallest
                iMinimum = i

                'Traverse rest of collection looking for smaller value
                'and saving it's position if found
                For j = (i + 1) To col.Count
                    pValue = col(j)
                    pVal = CallByName(pValue, psSortPropertyName, VbGet).ToString.ToUpper
                    If pbAscending Then
                        ' A strict comparison keeps the earliest of equal values, so items with
                        ' equal sort values keep their relative order.
                        bChanged = (pVal < pMin)
                    Else
                        bChanged = (pVal > pMin)
                    End If

                    If bChanged Then
                        pMin = pVal
                        iMinimum = j
                    End If
                    pValue = Nothing
                Next j

                'Now, If smaller value has been found,
                'insert it at appropriate point in collection
                'and remove the other copy.
                If iMinimum <> i Then
                    pValue = col(iMinimum)
                    ' Remove drops the item's key, so it is re-supplied on Add. Since iMinimum is
                    ' greater than i, position i is still valid as the insert-before index.
                    col.Remove(iMinimum)
                    'Now check if value should be inserted.
                    If bUseKey Then
                        pKey = CallByName(pValue, psKeyPropertyName, VbGet).ToString
                        col.Add(pValue, pKey, i)
                    Else
                        col.Add(pValue, CStr(pValue.Key), i)
                    End If
                    pValue = Nothing
                End If
                pValue = Nothing

            Next i


            Exit Sub

        Catch ex As Exception
            LogMessage("Error- <SortCollectionSingle> " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Sub


    '---------------------------------------------------------------------------------------
    ' Procedure : PairingSaveTest
    ' Date      : 9/9/11
    ' Purpose   : Used to determine if write permissions are given to deal with caching data
    '---------------------------------------------------------------------------------------
    '
    Public Function PairingSaveTest(ByVal strSessionID As String) As String
        Dim mdb As clsDatabase = New clsDatabase
        Dim strResults As String = ""
        'check the database for the the data
        Dim pBolFound As Boolean
        Dim pdtTable As DataTable
        Dim i As Integer
        Dim pDBpresets As clsDBpreset
        Try

            ' If the configuration does not load, an empty string is returned.
            If LoadConfiguration() Then
                If isValidDBpreset("ClientDatabase") Then
                    pDBpresets = GetPresetDatabase("ClientDatabase")
                    If Not IsNothing(pDBpresets) Then
                        'grab the values and open the database.
                        mdb.dbDriver = pDBpresets.dbDriver
                        mdb.strHandle = pDBpresets.dbName
                        mdb.strDescription = pDBpresets.dbDescription
                        mdb.intConnectionTimeout = pDBpresets.dbConnectionTimeout
                        mdb.intQueryTimeout = pDBpresets.dbQueryTimeout
                        'attempt the open
                        If PresetOpenDatabase(pDBpresets, mdb) Then
                            'the connection is successful
                            strResults = "Validating Main Database -------------------------------------------" & vbCrLf

                            'Check the table to see if there
                            'is a record.
                            pBolFound = False
                            If mdb.dbCON.Query("SELECT * FROM " & pHashingTable) Then pdtTable = mdb.dbCON.ReadDataset().Tables(0) Else pdtTable = New DataTable
                            For i = 0 To pdtTable.Rows.Count() - 1
                                ' Session ID must equal "Test" exactly, while TableID is compared
                                ' without regard to case. pHashingTable must be set before this
                                ' runs, or ToUpper throws and only the partial report is returned.
                                If ((pdtTable.Rows(i).Item("Session ID").ToString() = "Test") AndAlso (pdtTable.Rows(i).Item("TableID").ToString().ToUpper() = pHashingTable.ToUpper())) Then
                                    pBolFound = True
                                    strResults += vbCrLf
                                    Exit For
                                End If
                            Next
                            If (pBolFound) Then
                                'if the data is found then go on
                            Else
                                'if the data is not found check
                                If Not (mdb.dbCON.Query("SELECT COUNT(*) FROM " & pHashingTable)) Then
                                    strResults &= vbTab & "Creating Data Table(" & pHashingTable & ")"
                                    ' Exit Try jumps straight to the close block below and skips
                                    ' the partner-table check.
                                    Exit Try
                                Else
                                    strResults += vbTab & "Table Found"
                                    LogMessage("Database found:" & pHashingTable & " SessionID:" & strSessionID & ".", LogMessageEnum.eNormal, False)
                                End If
                            End If

                            'Check the table to see if there
                            'is a record.
                            pBolFound = False
                            If mdb.dbCON.Query("SELECT * FROM " & pPartnerTable) Then pdtTable = mdb.dbCON.ReadDataset().Tables(0) Else pdtTable = New DataTable
                            For i = 0 To pdtTable.Rows.Count() - 1
                                ' A match here adds " Confirmed" to the report line started by the
                                ' first check.
                                If ((pdtTable.Rows(i).Item("Session ID").ToString() = "Test") AndAlso (pdtTable.Rows(i).Item("TableID").ToString().ToUpper() = pPartnerTable.ToUpper())) Then
                                    pBolFound = True
                                    strResults += " Confirmed"
                                    Exit For
                                End If
                            Next
                            If (pBolFound) Then
                                'if the data is found then return
                            Else
                                'if the data is not found check
                                If Not (mdb.dbCON.Query("SELECT COUNT(*) FROM " & pPartnerTable)) Then
                                    strResults &= vbTab & "Creating Data Table(" & pPartnerTable & ")"
                                    Exit Try
                                Else
                                    strResults += vbTab & "Table Found"
                                    LogMessage("Database found:" & pHashingTable & " SessionID:" & strSessionID & ".", LogMessageEnum.eNormal, False)
                                End If
                            End If
                        Else
                            strResults = "Database did not open"
                            Exit Try
                            'the connection is not successful
                        End If
                    Else
                        strResults = "Can not get the required datatbase preset."
                        Exit Try
                        'the preset is not available.  Send a warning.
                    End If
                Else
                    strResults = "Invalid database preset."
                End If
            End If

        Catch ex As Exception
            LogMessage("Error- <PairingSaveTest> " & ex.Message, LogMessageEnum.eError, False)
        End Try
        ' Close is always attempted, even if the open failed or never ran, and any error from it
        ' is ignored.
        Try
            mdb.dbCON.Connection.Close()
        Catch ex As Exception
        Finally
            'attempt to free up resources
            mdb = Nothing
        End Try
        Return strResults
    End Function

End Module
