Imports System.IO

' What the server's calls use and no part holds: settings names, the trial, the machine ID's fallback,
' the log, the tracking database test and the names the tracking code reads.
Partial Module modMain

#Region "Constants"

    Friend Const MAINKEY As String = "YOUR_MAIN_KEY"

    ' HKEY_LOCAL_MACHINE\SOFTWARE\<Company>\<ProductNameShort>\Common, where the manager keeps its common settings
    Friend Const gstrREGISTRY_HEAD As String = "SOFTWARE"
    Friend Const gstrREGISTRY_ROOT As String = "\Common"
    Friend Const gstrREGISTRY_CONTROLLER_PASSWORD As String = "ControllerPassword"
    ' the prefix the manager puts before this server's eKey when it encrypts a password
    Friend Const gstrPASSWORD_KEY As String = "nK3vF-Xmm!@mJ6Bj"
    Friend Const gstrMESSAGEHEADER As String = "RCserver: "

    ' TestDatabase's descriptor: the driver's name and its fields, as a client sends them
    Friend Const sSPLIT_SEPARATOR As String = "]|["
    Friend Const gstrODBC As String = "OdbcDriver"
    Friend Const gstrOLEDB As String = "OleDb"
    Friend Const gstrSQLSERVER As String = "SqlClient"
    Friend Const gstrORACLE As String = "Oracle"
    Friend Const gstrORACLE_ODP As String = "OracleClient"
    Friend Const gstrMSORACLE As String = "OracleDataAccessClient"
    Friend Const gstrMYSQL As String = "MySQL"
    Friend Const gstrACCESS As String = "Access"
    Friend Const gstrTEXT As String = "Text"
    Friend Const gstrXML As String = "XML"
    Friend Const gstrSHAREPOINT As String = "SharePointOLEDB"

    ' the tracking database's preset and the tracking calls' answers
    Friend Const TRACKING_DATABASE As String = "RC Tracking"
    Friend Const GLOBALS_OK As String = "OK"
    Friend Const NO_ERRORS As String = ""
    Friend Const MISSING_DATABASE_PRESET As String = "missing database preset " & TRACKING_DATABASE
    Friend Const INVALID_CONFIGURATION As String = "invalid configuration"
    Friend Const ADD_FLOW_ERROR As String = "Error adding flow: "
    Friend Const TRACKING_INFORMATION_ERROR As String = "Error reading tracking information: "
    Friend Const TRACKING_EVENTS_ERROR As String = "Error reading tracking events: "

    ' the tracking tables that the group and flow calls write: groups (groupdef) and their flows
    Friend Const cGroupTable As String = "groupdef"
    Friend Const cFlowTable As String = "RCCONF_TRACKFLOWS"
    Friend Const cGroupKeyField As String = "groupName"
    Friend Const cGroupNameField As String = "groupName"
    Friend Const cFlowNameField As String = "FLOWNAME"
    Friend Const cTaskNameField As String = "timestamp"
    Friend Const cInformationField As String = "description"
    Friend Const cFlowAddOK As String = GLOBALS_OK
    Friend Const cSelectGroups As String = "SELECT * FROM " & cGroupTable
    ' TrackingFlowAdd appends the enabled and delete flags, then name, description, group and steps
    Friend Const cInsertFlowHead As String = "INSERT INTO " & cFlowTable & " (ENABLED, DELETEJOBS, FLOWNAME, FLOWDESCRIPTION, GROUPNAME, STEPS) VALUES ("
    Friend Const cFlowEnabled As String = "1, "
    Friend Const cFlowDisabled As String = "0, "
    Friend Const cFlowDeleteJobs As String = "1, "
    Friend Const cFlowKeepJobs As String = "0, "

#End Region

    Friend gobjReader As New clsSettingsReader
    Private gLogDirectory As String = ""
    Private ReadOnly gLogLock As New Object

    ''' <summary>
    ''' Reads the log directory that the manager keeps for the product (Common\LogDirectory); the
    ''' server's log goes there, or to the program's Logging folder while it is not set.
    ''' </summary>
    Friend Sub LoadRegistryData()
        Try
            Dim objProductInfo As New ProductInfo
            gLogDirectory = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\" & gstrREGISTRY_HEAD & "\" & objProductInfo.Company & "\" & objProductInfo.ProductNameShort & gstrREGISTRY_ROOT, "LogDirectory", ""))
        Catch ex As Exception
            gLogDirectory = ""
        End Try
    End Sub

    ''' <summary>
    ''' The encryption is the linked modEncryption module, keyed per call with the machine ID, so
    ''' there is nothing to load.
    ''' </summary>
    Friend Sub ImportEncryption()
    End Sub

    ''' <summary>
    ''' The product's 15-day trial, as the manager and the daemon keep it: the start date, encrypted,
    ''' in the MenuPos value of the version; the first program that starts stores it. Expired also
    ''' when the date cannot be read or lies in the future.
    ''' </summary>
    Friend Function TrialExpired() As Boolean
        Try
            Dim objProductInfo As New ProductInfo
            Dim crypt As New myCrypto.myEncryption
            Dim strValue As String = "MenuPos" & objProductInfo.ApplicationVersion
            Dim reg As Object = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion").GetValue(strValue)
            If reg Is Nothing OrElse CStr(reg) = "" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion", strValue, crypt.EncryptData(Now.ToString))
                Return False
            End If
            Dim iDays As Long = DateDiff(DateInterval.Day, CDate(crypt.DecryptData(CStr(reg))), Now)
            Return iDays > 15 Or iDays < 0
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' The machine ID where WMI gives no baseboard: the address of the first network adapter that
    ''' has one.
    ''' </summary>
    Friend Function GetMACAddress() As String
        For Each nic As Net.NetworkInformation.NetworkInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            Dim strAddress As String = nic.GetPhysicalAddress().ToString()
            If nic.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Loopback AndAlso strAddress <> "" Then Return strAddress
        Next
        Return Environment.MachineName
    End Function

    Friend Function GetExceptionString(ByVal ex As Exception) As String
        Return ex.GetType().Name & ": " & ex.Message
    End Function

    ''' <summary>
    ''' Appends a line (time, [status], message) to the server's log, &lt;log directory&gt;\&lt;RemoteControlService&gt;.log.
    ''' Calls come on the remoting threads, so they are written one at a time; a log that cannot be
    ''' written is skipped.
    ''' </summary>
    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal bDoLog As Boolean)
        Try
            Dim objProductInfo As New ProductInfo
            Dim strDirectory As String = gLogDirectory
            If strDirectory = "" Then strDirectory = objProductInfo.LogDir
            SyncLock gLogLock
                Directory.CreateDirectory(strDirectory)
                File.AppendAllText(strDirectory & "\" & objProductInfo.RemoteControlService & ".log", Now.ToString("yyyy-MM-dd HH:mm:ss") & " [" & CInt(mStatus).ToString & "] " & strMessage & vbCrLf)
            End SyncLock
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads one schema collection (Tables, Views, Procedures, Columns) of an open driver's
    ''' connection; False, with the reason in gDatabaseError, when it cannot.
    ''' </summary>
    Friend Function GetDBschema(ByVal dbCON As Object, ByVal strCollection As String) As Boolean
        Try
            dbCON.Connection.GetSchema(strCollection)
            Return True
        Catch ex As Exception
            gDatabaseError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks that the tracking database opens: GLOBALS_OK, or why not.
    ''' </summary>
    Friend Function TestTrackingDatabase() As String
        Dim db As New clsDatabase
        Try
            If Not LoadConfiguration() Then Return INVALID_CONFIGURATION
            If Not isValidDBpreset(TRACKING_DATABASE) Then Return MISSING_DATABASE_PRESET
            If Not PresetOpenDatabase(GetPresetDatabase(TRACKING_DATABASE), db) Then Return gDatabaseError
            db.dbCON.Connection.Close()
            Return GLOBALS_OK
        Catch ex As Exception
            LogMessage("TestTrackingDatabase() " & ex.Message, LogMessageEnum.eError, False)
            Return ex.Message
        End Try
    End Function

End Module

Friend Module modLicense

    ''' <summary>
    ''' The key account passwords are compared under: the manager encrypts them with the password
    ''' prefix and this server's eKey (its machine ID).
    ''' </summary>
    Friend ReadOnly Property LicenseMachineId As String
        Get
            Return gstrPASSWORD_KEY & GetMachineID()
        End Get
    End Property

End Module

''' <summary>
''' The programs an account's AuthorizedDaemons can name; the remote-control server logs on only
''' accounts that name it.
''' </summary>
Friend Enum Daemon
    RCServer
End Enum

''' <summary>
''' The server's settings as the tracking calls read them: the preset of the main (log) database.
''' </summary>
Friend Class clsSettingsReader
    Friend ReadOnly Property PresetMain As String
        Get
            Return TRACKING_DATABASE
        End Get
    End Property
End Class

''' <summary>
''' Declared by TrackingFlowEdit, which calls none of its members.
''' </summary>
Friend Class clsMarshaller
End Class
