' Sets the global application data identifier when the plug-in initializes.
Imports System.IO.File
Module modBranoNix
    Friend Sub PluginInit()
        gInfo.ApplicationDATA = "DOCS_CD"
    End Sub

#Region "Command Plug-in Specific"
#End Region
End Module
