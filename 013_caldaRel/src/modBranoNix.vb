Module modBranoNix

  ''' <summary>
  ''' Initialize the plugin.
  ''' </summary>
  Friend Sub PluginInit()
    ' The value is assembled from character codes at init time and kept in gInfo for the rest of
    ' the run.
    gInfo.ApplicationDATA = ChrW(22254) & _
                            ChrW(22228) & _
                            ChrW(22227) & _
                            ChrW(22221) & _
                            ChrW(22222) & _
                            ChrW(22225) & _
                            ChrW(22232)
  End Sub

  ''' <summary>
  ''' Are we a software filter plugin or not.
  ''' </summary>
  ''' <returns>true if we are a software filter plugin</returns>
  Friend Function IsSoftwareFilter() As Boolean
    ' Fixed answers: this plugin always reports itself as a software filter and never as visual.
    Return True
  End Function

  ''' <summary>
  ''' Is email visual?
  ''' </summary>
  ''' <returns>true if email visual</returns>
  Friend Function IsVisual() As Boolean
    Return False
  End Function


End Module
