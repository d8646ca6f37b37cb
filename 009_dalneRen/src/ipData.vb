Namespace Global.fstp.Entity

    ''' <summary>
    ''' Page orientation values the ExportDOC2PDF form stores in gData(8) and clsWordDoc reads back
    ''' from Data(9).
    ''' </summary>
    Friend Class ipData
        Friend Const PortraitOrientation As String = "PORTRAIT"
        Friend Const LandscapeOrientation As String = "LANDSCAPE"
    End Class

End Namespace
