' Stores and reads program settings in the HKEY_LOCAL_MACHINE registry hive, including an admin
' password that is encrypted before it is written, and lists the machine's IPv4 addresses. Each
' registry and network helper catches its own exceptions and returns an empty string, False or an
' empty collection instead of throwing; most of them also log the error through LogMessage.
' SetAdminPassword and GetAdminPassword build the same key path from ProductInfo, so they write
' and read the same value.
Option Strict Off
Option Explicit On

imports System.io
imports System.security.Cryptography
imports System.Data.Odbc
imports System.Security.Permissions
imports System.ServiceProcess
Imports System.Management
Imports System.text

Partial Module modMain

    Friend Function SetAdminPassword(ByVal strPassword As String) As Boolean
        Try
            Dim objProductInfo As New ProductInfo
            ' The encryption key joins the fixed password key with the machine ID, so the stored
            ' text depends on the machine it was written on. SetValue creates the key path if it
            ' does not exist yet.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\" & gstrREGISTRY_HEAD & "\" & objProductInfo.Company & "\" & objProductInfo.ProductNameShort & gstrREGISTRY_ROOT, gstrREGISTRY_CONTROLLER_PASSWORD, EncryptString128Bit(strPassword, gstrPASSWORD_KEY & GetMachineID))

            Return True

        Catch excep As Exception

            Call LogMessage(gstrMESSAGEHEADER & "Error saving admin password!" & excep.Message, LogMessageEnum.eError, False)  'No localiztion required
            Return False

        End Try

    End Function

    Friend Function GetAdminPassword() As String
        Try
            Dim objProductInfo As New ProductInfo

            Dim objData As Object
            ' OpenSubKey returns Nothing when the key is absent, and the GetValue call then
            ' throws; the Catch below logs that and returns an empty string.
            Using key As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey(gstrREGISTRY_HEAD & "\" & objProductInfo.Company & "\" & objProductInfo.ProductNameShort & gstrREGISTRY_ROOT, False)
                objData = key.GetValue(gstrREGISTRY_CONTROLLER_PASSWORD)
            End Using

            If Not objData Is Nothing Then
                ' The value comes back exactly as stored, which is the encrypted text written by
                ' SetAdminPassword rather than the plain password.
                Return CStr(objData)
            Else
                Return ""

            End If

        Catch excep As Exception

            Call LogMessage(gstrMESSAGEHEADER & "Error retrieving admin password: " & excep.Message, LogMessageEnum.eError, False)  'No localiztion required
            Return ""

        End Try

    End Function

    Friend Function GetIPlist() As Collection

        Dim objIPList As New Collection
        Dim objTempIP As Net.IPAddress
        Dim intCounter As Integer
        Dim objAddresses() As Net.IPAddress

        Try
            ' Resolves the local host name through DNS, so the list holds whatever addresses the
            ' resolver reports for this machine.
            Dim objIPHostEntry As Net.IPHostEntry = Net.Dns.GetHostEntry(Net.Dns.GetHostName())

            objAddresses = objIPHostEntry.AddressList

            For intCounter = 0 To objAddresses.Length - 1

                objTempIP = CType(objAddresses(intCounter), Net.IPAddress)

                'Make sure the address is an IPv4 address...
                If objTempIP.AddressFamily.ToString <> "InterNetwork" Then Continue For  'No localiztion required

                'Add them to the collection of IPs...
                objIPList.Add(objTempIP.ToString)

            Next

        Catch excep As Exception
            Call LogMessage(gstrMESSAGEHEADER & "Error fetching local IP information: " & excep.Message, LogMessageEnum.eError, False)  'No localiztion required
        End Try

        ' After a failure, whatever was collected so far is returned, possibly nothing. Collection
        ' indexing starts at 1.
        Return objIPList

    End Function

    Public Function RegistryLoad(ByVal strKeyName As String, ByVal strVarName As String) As String

        Try
            Dim objData As Object = Nothing

            ' The inner Try absorbs a missing key without logging, so an absent key and an absent
            ' value both yield "".
            Try
                Using key As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey(strKeyName, False)
                    objData = key.GetValue(strVarName)
                End Using
            Catch excep As Exception
            End Try

            If objData Is Nothing Then Return "" Else Return objData.ToString 'No localiztion required

        Catch excep As Exception

            Call LogMessage(gstrMESSAGEHEADER & "Error fetching registry key information: " & excep.Message, LogMessageEnum.eError, False)  'No localiztion required
            Return ""

        End Try

    End Function

    ''' <summary>
    ''' strKeyName must be a full path that starts with a root hive name such as HKEY_LOCAL_MACHINE,
    ''' as Registry.SetValue requires.
    ''' </summary>
    Public Function RegistrySave(ByVal strKeyName As String, ByVal strVarName As String, ByVal strVarValue As String) As Boolean

        Try
            My.Computer.Registry.SetValue(strKeyName, strVarName, strVarValue)
            Return True

        Catch excep As Exception

            Call LogMessage(gstrMESSAGEHEADER & "Error saving registry key information: " & excep.Message, LogMessageEnum.eError, False)  'No localiztion required
            ' Nothing converts to False for a Boolean return.
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Restores backslashes that were sent as a placeholder token, for example "A$BACKSLASH$B"
    ''' becomes "A\B".
    ''' </summary>
    Private Function DR(ByVal strData As String) As String

        Return Replace(strData, "$BACKSLASH$", "\")  'No localiztion required

    End Function

    Private Sub lTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles lTimer.Elapsed

        ' Counts Elapsed events, so the count times the timer's interval approximates the time
        ' that has passed.
        lTimerValue = lTimerValue + 1

    End Sub

    Friend Function CommandInterpreter(ByVal strData As String) As String

        ' Returns the input unchanged.
        Return strData

    End Function

End Module
