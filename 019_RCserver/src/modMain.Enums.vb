' Declares two enumerations inside modMain: failure options for a paired item (disable, stop,
' restart), and log levels split into normal, system and debug.
Imports RCoracle
Imports RCmySQL
Imports System.ServiceProcess
Imports System.Data.Common
Imports System.Reflection
Imports RCpipe

Partial Module modMain

    Private Enum enumPairedFailOption
        optionDisable = 0
        optionStop = 1
        optionRestart = 2
    End Enum
    Friend Enum LogMessageEnum
        eNormal = 0
        eWarning = 1
        eError = 2
        eSystemNormal = 3
        eSystemWarning = 4
        eSystemError = 5
        eDebug = 6
    End Enum

End Module
