''' <summary>
''' PluginInit sets gInfo.ApplicationDATA to a fixed string concatenated from literals and character
''' codes.
''' </summary>
Module modBranoNix
#Region " interface public sub calls "
    Friend Sub PluginInit()
gInfo.ApplicationDATA = "" & Chr(83) & "oft" & Chr(87) & "are" & Chr(92) & "JALTANIX-" & Chr(80) & "roc" & Chr(77) & "and"
    End Sub
#End Region
End Module
