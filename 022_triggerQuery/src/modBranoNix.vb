' Plugin hooks: initialization fills gInfo.ApplicationDATA from a key lookup, and capability
' checks return fixed answers.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports QueryADataset

Module modBranoNix

    Friend Sub PluginInit()
        gInfo.ApplicationDATA = AOSRGetKeyValue(CSIDL_COMMON_APPDATA)
    End Sub

    Friend Function CanDoFullText() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Always False, whatever the current state.
    ''' </summary>
    Friend Function CanDoCAL() As Boolean
        Return False
    End Function

End Module
