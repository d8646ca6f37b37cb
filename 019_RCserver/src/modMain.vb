' Manages the server's shared state: the accounts list, the logged-on account, the client
' collection, and helpers for ODBC data sources, a machine identifier and encrypted files.
' LoadAccounts decrypts the accounts file into gAccounts using a key from GetMachineID, and Logon
' then finds a name there and copies its rights into gAccount. GetActiveAccount hands out copies
' of gAccount. Logon depends on LoadAccounts having filled gAccounts first. GetFile and PutFile
' pass file text through EncryptString128Bit with the machine identifier as key, so the output
' differs from machine to machine.
#Region "Imports statements"


Imports System.Runtime.InteropServices
Imports System.Text
Imports System.IO
Imports System.Threading
Imports Microsoft.Win32
Imports System.Timers
Imports System.Data.SqlClient
Imports System.Management
Imports System.ServiceProcess
Imports System.Windows.Forms
#End Region

Partial Module modMain

    ''' <summary>
    ''' Replaced by each LoadAccounts call and searched by name in Logon; it stays Nothing until
    ''' LoadAccounts runs without a trial expiry.
    ''' </summary>
    Private gAccounts As Collection
    ''' <summary>
    ''' Holds the rights of the last matched logon; GetActiveAccount returns copies of it, so
    ''' callers cannot change it through the returned object.
    ''' </summary>
    Friend gAccount As clsUserRights
    ''' <summary>
    ''' Keyed by client session id; ClientExists relies on a lookup by that key.
    ''' </summary>
    Friend gClients As Collection
    ''' <summary>
    ''' WithEvents lets an Elapsed handler be bound with Handles; the constructor argument sets a
    ''' 1000 ms interval.
    ''' </summary>
    Private WithEvents lTimer As New Timers.Timer(1000)                     'License timer to check if the license is available on the 1Hz
    Private lTimerValue As Integer = 0
    Friend gAutoLog As Boolean = False      'If true, autolog will happen
    Private gPresetList As New Collection
    Private pPairing As Boolean = False

#Region "ODBC api"

    ' Return Values
    Private Const SQL_SUCCESS As Integer = 0
    ' SQLDataSources Defines
    Private Const SQL_FETCH_NEXT As Integer = 1

    ''' <summary>
    ''' Fills caller-supplied fixed-length string buffers and returns the written lengths through
    ''' the ByRef counts; a return of SQL_SUCCESS means one more data source was read.
    ''' </summary>
    Private Declare Function SQLDataSources _
        Lib "ODBC32.DLL" _
        (ByVal henv As IntPtr, _
         ByVal fDirection As Short, _
         ByVal szDSN As String, _
         ByVal cbDSNMax As Short, _
         ByRef pcbDSN As Short, _
         ByVal szDescription As String, _
         ByVal cbDescriptionMax As Short, _
         ByRef pcbDescription As Short) As Short

    ''' <summary>
    ''' Returns zero on success, which GetDSNlist tests with Not, because Not 0 is True.
    ''' </summary>
    Private Declare Function SQLAllocEnv _
        Lib "ODBC32.DLL" _
        (ByRef env As IntPtr) As Short

#End Region

    ''' <summary>
    ''' Get the list of the DSN's available on the production server
    ''' </summary>
    Friend Function GetDSNlist() As String
        Dim Desc As String
        Dim DSN As String
        Dim DescLen As Short
        Dim DSNLen As Short

        ' Starts at zero, equal to SQL_SUCCESS, so the loop below runs at least once.
        Dim Ret As Short
        Dim Env As IntPtr
        Dim strReturn As String

        strReturn = ""
        Try
            If Not SQLAllocEnv(Env) Then

                ' Enumerate DSN's
                Do While Ret = SQL_SUCCESS
                    ' Fresh 1024-space buffers on each pass match the 1024 limits passed to the
                    ' driver, so a name longer than the buffer cannot overrun it.
                    DSN = Space$(1024) : Desc = Space$(1024)
                    Ret = SQLDataSources(Env, SQL_FETCH_NEXT, DSN, 1024, _
                    DSNLen, Desc, 1024, DescLen)

                    ' Remove extra whitespace by triming the string
                    DSN = DSN.Substring(0, DSNLen)
                    ' The driver reports the real lengths, so cutting at DSNLen keeps only the
                    ' written name; for example, a length of 5 keeps the first five characters.
                    Desc = Desc.Substring(0, DescLen)


                    ' An empty result is skipped: with DSNLen 0, DSN is "" and equals Space(0), so
                    ' nothing is appended. Each kept name ends with CrLf.
                    If DSN <> Space(DSNLen) Then strReturn = strReturn & DSN & vbCrLf

                Loop

            End If
        Catch ex As Exception
            ' Errors are only logged, and the names gathered so far are still returned.
            LogMessage("GetDSNList: " & ex.Message, LogMessageEnum.eError, False)
        End Try

        Return strReturn
    End Function

    Friend Function GetMachineID() As String
        Try
            Dim computerName As String = String.Empty
            ' If several boards are listed, the loop keeps only the last board's Product value.
            Dim Query As New SelectQuery("SELECT *  FROM Win32_BaseBoard")
            Dim Search As New ManagementObjectSearcher(Query)
            For Each MOS As ManagementObject In Search.Get
                computerName = MOS("Product").ToString()
            Next
            ' The board product text and the computer name are joined with no separator, so a
            ' product "A1" on machine "PC" gives "A1PC".
            Return computerName & Environment.MachineName

        Catch ex As Exception
            ' Any WMI failure falls back to GetMACAddress, so the key used by callers can change
            ' if WMI becomes unavailable.
            Return GetMACAddress()
        End Try
    End Function

    ''' <summary>
    ''' Load in the local database 
    ''' </summary>
    Friend Sub LoadAccounts()

        ' On trial expiry gAccounts is left as it was, which is Nothing if no load has happened
        ' yet.
        If TrialExpired Then Exit Sub
        Try
            gAccounts = New Collection

            If File.Exists(Application.StartupPath & "\accounts.incite") Then
                Dim fReader As StreamReader
                Dim strEncrypted As String
                Dim strLines() As String
                Dim strLine As String
                Dim strFields() As String
                Dim i As Integer
                Dim MyAccount As clsUserRights

                fReader = New StreamReader(Application.StartupPath & "\accounts.incite", System.Text.Encoding.Default)
                ' Lines are split on CrLf; blank lines, including a trailing one, are skipped
                ' below.
                strLines = Split(fReader.ReadToEnd, vbCrLf, -1, CompareMethod.Text)

                For i = 0 To strLines.Length - 1
                    strEncrypted = strLines(i)
                    If strEncrypted = "" Then GoTo NextAccount

                    ' Each line is decrypted with the machine identifier as key, so an accounts
                    ' file copied from another machine does not decrypt to valid records.
                    strLine = DecryptString128Bit(strEncrypted, GetMachineID())
                    strFields = Split(strLine, vbTab, -1, CompareMethod.Text)
                    ' Only records whose first tab field is exactly "User" become accounts.
                    If strFields(0) <> "User" Then GoTo NextAccount
                    MyAccount = New clsUserRights
                    With MyAccount
                        .Enabled = CType(strFields(1), Boolean)
                        .Username = strFields(2)
                        .Password = strFields(3)
                        .Description = strFields(4)
                        .AuthorizedDaemons = strFields(5)
                        ' Field 6 is a string of flag digits, one position per right, in the order
                        ' assigned below; "1000000001" gives CreateWorkflows and
                        ' EditSharedVariables True and all others False. A string shorter than ten
                        ' characters throws and ends the load.
                        .CreateWorkflows = CType(strFields(6).Substring(0, 1), Boolean) 'Create files on the server
                        .DeleteWorkflows = CType(strFields(6).Substring(1, 1), Boolean)
                        .EditVariables = CType(strFields(6).Substring(2, 1), Boolean)
                        .ManageBackups = CType(strFields(6).Substring(3, 1), Boolean)
                        .ManageDatabases = CType(strFields(6).Substring(4, 1), Boolean)
                        .ManageServices = CType(strFields(6).Substring(5, 1), Boolean)
                        .QueryDatabase = CType(strFields(6).Substring(6, 1), Boolean)
                        .SaveConfiguration = CType(strFields(6).Substring(7, 1), Boolean)
                        .MultiInstance = CType(strFields(6).Substring(8, 1), Boolean)
                        .EditSharedVariables = CType(strFields(6).Substring(9, 1), Boolean)
                    End With
                    gAccounts.Add(MyAccount)
NextAccount:
                Next
                fReader.Close()
            End If
        Catch ex As Exception
            ' An exception stops the whole load; accounts added before it stay in the fresh
            ' gAccounts.
            LogMessage("Exception while loading account: " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Sub

    ''' <summary>
    ''' Get a copy of the currently active account
    ''' </summary>
    Friend Function GetActiveAccount() As clsUserRights

        If gAccount Is Nothing Then
            Return Nothing
        End If
        ' A field-by-field copy, including Password, keeps callers from changing the logged-on
        ' account.
        GetActiveAccount = New clsUserRights
        With GetActiveAccount
            .Enabled = gAccount.Enabled
            .Username = gAccount.Username
            .Password = gAccount.Password
            .Description = gAccount.Description
            .AuthorizedDaemons = gAccount.AuthorizedDaemons
            .CreateWorkflows = gAccount.CreateWorkflows
            .DeleteWorkflows = gAccount.DeleteWorkflows
            .EditVariables = gAccount.EditVariables
            .ManageBackups = gAccount.ManageBackups
            .ManageDatabases = gAccount.ManageDatabases
            .ManageServices = gAccount.ManageServices
            .QueryDatabase = gAccount.QueryDatabase
            .SaveConfiguration = gAccount.SaveConfiguration
            .MultiInstance = gAccount.MultiInstance
            .EditSharedVariables = gAccount.EditSharedVariables
        End With
    End Function

    ''' <summary>
    ''' Load the active account.
    ''' </summary>
    ''' <param name="strUsername">Username for the account</param>
    ''' <param name="strPassword">Encrypted password for the account</param>
    ''' <returns>Logon success (boolean)</returns>
    Friend Function Logon(ByVal strUsername As String, ByVal strPassword As String) As Boolean
        Dim MyAccount As clsUserRights
        Dim objAccount As clsUserRights

        Try
            MyAccount = Nothing

            Dim myProductInfo As New ProductInfo()
            Dim objOriginalPassword As String = ""

            ' Either value being empty fails the logon before any account or registry lookup.
            If strUsername = "" Or strPassword = "" Then Return False
            ' A username equal to the product serial number skips the accounts list and goes to
            ' the registry check further down.
            If ProductInfo.SerialNumber(myProductInfo) <> strUsername Then
                For Each objAccount In gAccounts
                    ' Names are compared without regard to case, and the first match wins.
                    If objAccount.Username.ToUpper = strUsername.ToUpper Then
                        MyAccount = objAccount
                        ' gAccount is replaced as soon as a name matches, before the password,
                        ' enabled and daemon checks run. Password is not copied into it.
                        gAccount = New clsUserRights
                        gAccount.AuthorizedDaemons = MyAccount.AuthorizedDaemons
                        gAccount.CreateWorkflows = MyAccount.CreateWorkflows
                        gAccount.DeleteWorkflows = MyAccount.DeleteWorkflows
                        gAccount.Description = MyAccount.Description
                        gAccount.EditVariables = MyAccount.EditVariables
                        gAccount.Enabled = MyAccount.Enabled
                        gAccount.ManageBackups = MyAccount.ManageBackups
                        gAccount.ManageDatabases = MyAccount.ManageDatabases
                        gAccount.ManageServices = MyAccount.ManageServices
                        gAccount.MultiInstance = MyAccount.MultiInstance
                        gAccount.QueryDatabase = MyAccount.QueryDatabase
                        gAccount.SaveConfiguration = MyAccount.SaveConfiguration
                        gAccount.Username = MyAccount.Username
                        gAccount.EditSharedVariables = MyAccount.EditSharedVariables
                        Exit For
                    End If
                Next

                If Not MyAccount Is Nothing Then
                    ' The typed password is encrypted with LicenseMachineId and compared with the
                    ' stored value. A disabled account fails even when the password matches.
                    If (MyAccount.Password <> EncryptString128Bit(strPassword, _
                        modLicense.LicenseMachineId) Or MyAccount.Enabled = False) Then
                        Return False
                    ElseIf MyAccount.AuthorizedDaemons.Contains(Daemon.RCServer.ToString()) = False Then
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return False
                End If
            End If

            gAccount = New clsUserRights
            gAccount.Username = strUsername

            Dim regVal As Object = Nothing
            Try
                ' If the key is absent, OpenSubKey returns Nothing and GetValue throws; the empty
                ' Catch leaves regVal as Nothing, so the logon fails below. The key is opened for
                ' writing.
                regVal = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\" _
                & myProductInfo.Company & "\" & myProductInfo.AssemblyNameIni, True).GetValue("Value")
            Catch ex As Exception

            End Try

            Dim objKey As String = ""
            If Not regVal Is Nothing Then objKey = regVal.ToString()

            If objKey <> "" Then

                ' The stored registry value is compared with the typed password encrypted the same
                ' way as for list accounts.
                If (EncryptString128Bit(strPassword, modLicense.LicenseMachineId) <> objKey) Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            LogMessage("Exception while logging on: " & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try


    End Function

    Friend Sub SetUserVar(ByVal dummy1 As String, ByVal dummy2 As String)

    End Sub

    Private Function isEncrypted(ByVal strFilename As String) As Boolean
        Try
            Dim fReader As New StreamReader(strFilename, System.Text.Encoding.Default)
            Dim strLine As String

            strLine = fReader.ReadLine
            ' Only an exact first line marks a file as encrypted; any read error counts as not
            ' encrypted.
            If strLine = "#THIS FILE IS CURRENTLY ENCRYPTED" Then
                fReader.Close()
                Return True
            Else
                fReader.Close()
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Get currently configured file
    ''' </summary>
    Friend Function GetFile(ByVal strFilename As String) As String
        Try
            If File.Exists(strFilename) Then
                Dim fReader As StreamReader
                Dim strAllText As String

                strAllText = ""
                fReader = New StreamReader(strFilename, System.Text.Encoding.Default)
                ' The whole file is read with the system default ANSI encoding, the same encoding
                ' PutFile writes with.
                strAllText = fReader.ReadToEnd
                fReader.Close()
                fReader = Nothing

                ' Files without the marker line are returned unchanged; files with it are returned
                ' passed through EncryptString128Bit keyed by the machine identifier.
                If Not isEncrypted(strFilename) Then
                    Return strAllText
                End If

                Return EncryptString128Bit(strAllText, GetMachineID())

            Else
                ' A missing file and any read error both give an empty string, so callers cannot
                ' tell them apart from an empty file.
                Return ""
            End If

        Catch ex As Exception
            LogMessage("GetFile: " & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try

    End Function

    Friend Function PutFile(ByVal strOutputfile As String, ByVal strData As String) As Boolean
        Try
            Dim fWriter As StreamWriter

            ' Empty data writes nothing, leaves any existing file in place and returns False.
            If strData <> "" Then
                ' Passing False overwrites any existing file rather than appending to it.
                fWriter = New StreamWriter(strOutputfile, False, System.Text.Encoding.Default)
                fWriter.Write(EncryptString128Bit(strData, GetMachineID()))
                fWriter.Close()
                fWriter = Nothing
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            LogMessage("PutFile: " & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Check whether a client with the given session id is known
    ''' </summary>
    ''' <param name="strSessionID">The session id of the client</param>
    Friend Function ClientExists(ByVal strSessionID As String) As Boolean
        Try
            Dim strValue As String
            ' A missing key makes the Collection lookup throw, and the Catch turns that into
            ' False; the late-bound clientName read also throws if the item has no such member.
            strValue = gClients(strSessionID).clientName
            Return True

        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' These settings start as empty strings rather than Nothing.
    ''' </summary>
    Private pDaemons As String = ""
    Private pHashingTable As String = ""
    Private pPartnerTable As String = ""
    Private pFailOption As enumPairedFailOption
    Private pRestartDelay As Int16

End Module
