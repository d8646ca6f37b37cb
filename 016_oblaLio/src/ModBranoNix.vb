' Plugin start-up stores a fixed application data value in the shared gInfo settings.
Option Explicit On

Module modBranoNix

  Friend Sub PluginInit()
    gInfo.ApplicationDATA = "YOUR_APPLICATION_DATA"
  End Sub

End Module
