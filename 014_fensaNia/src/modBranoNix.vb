' Plugin initialization stores "pdftools" in gInfo.ApplicationDATA.
Option Strict On
Module modBranoNix
	Friend Sub PluginInit()
		gInfo.ApplicationDATA = "pdftools"
	End Sub
End Module
