' The remote-control contract that RCserver implements and that a client reaches over .NET Remoting
' (written from the members RCserver.vb implements; no other part holds it).
Namespace Global.IRCinterface

    Public Interface IRCinterface

        Function CanLogon(ByVal strSessionID As String) As Boolean
        Function RequestLogon(ByVal strSessionID As String, ByVal strUsername As String, ByVal strPassword As String) As Boolean
        Function Account(ByVal strSessionID As String) As String
        Sub RequestLogoff(ByVal strSessionID As String)
        Function numDaemons(ByVal strSessionID As String) As Integer
        Function eKey(ByVal strSessionID As String) As String
        Function ServiceStatus(ByVal strSessionID As String) As String
        Function StartService(ByVal strSessionID As String, ByVal iInstance As Integer) As Boolean
        Function StopService(ByVal strSessionID As String, ByVal iInstance As Integer) As Boolean
        Function RestartService(ByVal strSessionID As String, ByVal iInstance As Integer) As Boolean
        Function ClientVerified(ByVal strSessionID As String) As Boolean
        Function DaemonInfo(ByVal strSessionID As String, ByVal iInstance As Integer) As String
        Function GetServiceDescription(ByVal strSessionID As String, ByVal strServicename As String) As String
        Function SetServiceDescription(ByVal strSessionID As String, ByVal strServicename As String, ByVal strDescription As String) As Boolean
        Function DownloadConfiguration(ByVal strSessionID As String, ByVal bOption As String) As String
        Function SaveConfiguration(ByVal strSessionID As String, ByVal bOption As String, ByVal strData As String) As Boolean
        Function AutoBackup(ByVal strSessionID As String, ByVal strBackupdir As String, ByVal iGenerations As Integer, ByVal bProtect As Boolean, Optional strDescription As String = "") As Boolean
        Function GetBackupInfo(ByVal strSessionID As String, ByVal strBackupdir As String) As String
        Function BackupChangeDescription(ByVal strSessionID As String, ByVal strBackupfile As String, ByVal strData As String) As Boolean
        Function BackupProtect(ByVal strSessionID As String, ByVal strBackupdir As String, ByVal strBackupID As String) As Boolean
        Function BackupDelete(ByVal strSessionID As String, ByVal strBackupdir As String) As Boolean
        Function BackupDeleteProtected(ByVal strSessionID As String, ByVal strBackupdir As String) As Boolean
        Function BackupDeleteRegular(ByVal strSessionID As String, ByVal strBackupdir As String) As Boolean
        Function BackupRestore(ByVal strSessionID As String, ByVal strBackupdir As String) As Boolean
        Function LogDirectory(ByVal strSessionID As String) As String
        Function GetLog(ByVal strSessionID As String, ByVal strFilename As String, ByVal iReadSize As Long, ByVal bForce As Boolean) As String
        Function PairingSaveTest(ByVal strSessionID As String) As String
        Function EncryptData(ByVal strSessionID As String, ByVal strData As String) As String
        Function TestDatabase(ByVal strSessionID As String, ByVal strDBinfo As String, ByVal isTextDB As Boolean) As String
        Function GetDSNlist(ByVal strSessionID As String) As String
        Function GetSchemaEntries(ByVal strSessionID As String, ByVal strDirectory As String) As String
        Function LoadSchema(ByVal strSessionID As String, ByVal strSchemaFile As String) As String
        Function SaveSchema(ByVal strSessionID As String, ByVal strSchemaFile As String, ByVal strSchemaData As String) As Boolean
        Function GetStatistics(ByVal strSessionID As String, ByVal iInstance As Integer) As String
        Function TestTrackingDatabase(ByVal strSessionID As String) As String
        Function RecreateTrackingTables(ByVal strSessionID As String) As String
        Function TrackingGroupAdd(ByVal strSessionID As String, ByVal strGroup As String, ByVal strDescription As String) As String
        Function TrackingGroupRemove(ByVal strSessionID As String, ByVal strGroup As String) As String
        Function TrackingGroupEdit(ByVal strSessionID As String, ByVal strGroup As String, ByVal strNewName As String, ByVal strDescription As String) As String
        Function TrackingLoadGroups(ByVal strSessionID As String) As Collection
        Function TrackingGroupInfo(ByVal strSessionID As String, ByVal strGroup As String) As String
        Function TrackingLoadFlows(ByVal strSessionID As String, ByVal strGroup As String) As Collection
        Function TrackingFlowAdd(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlowName As String, ByVal strFlowDescription As String, ByVal iSteps As Integer, ByVal bEnabled As Boolean, ByVal bDeleteJobs As Boolean) As String
        Function TrackingFlowRemove(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlow As String) As String
        Function TrackingFlowEdit(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlowName As String, ByVal strNewName As String, ByVal strFlowDescription As String, ByVal iSteps As Integer, ByVal bEnabled As Boolean, ByVal bDeleteJobs As Boolean) As String
        Function TrackingFlowInfo(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlow As String) As String
        Function TrackingLoadSteps(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlow As String) As String
        Function TrackingStepRemove(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlow As String, ByVal iStep As Integer) As String
        Function TrackingSaveSteps(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlow As String, ByVal strStepData As String) As String
        Function SetAdminPassword(ByVal strSessionID As String, ByVal strPassword As String) As Boolean
        Function GetAdminPassword(ByVal strSessionID As String) As String
        Function GetIPlist(ByVal strSessionID As String) As Collection
        Function RegistryLoad(ByVal strSessionID As String, ByVal strKeyName As String, ByVal strVarName As String) As String
        Function RegistrySave(ByVal strSessionID As String, ByVal strKeyName As String, ByVal strVarName As String, ByVal strVarValue As String) As Boolean
        Function RunNow(ByVal strSessionID As String, ByVal strInstance As String, ByVal RunNowMessage As String) As Boolean

    End Interface

End Namespace
