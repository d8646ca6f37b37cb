''' <summary>
''' When the plugin initializes, stores BRANONIX as the global application data value.
''' </summary>
Module modBranoNix

       Friend Sub PluginInit()

           gInfo.ApplicationDATA = BRANONIX
       End Sub

End Module
