' Exposes only the page orientation and the paper size of Word's PageSetup object, bound to Word
' through the GUID and through DispIds 107 and 120.
Imports dalneRen
Namespace Global.Microsoft.Office.Interop.Word

    <System.Runtime.InteropServices.ComImport(), System.Runtime.InteropServices.Guid("00020971-0000-0000-C000-000000000046"), System.Runtime.InteropServices.TypeIdentifier()> _
    Public Interface PageSetup
        <System.Runtime.InteropServices.DispId(107)> _
        Property Orientation() As Microsoft.Office.Interop.Word.WdOrientation

        <System.Runtime.InteropServices.DispId(120)> _
        Property PaperSize() As Microsoft.Office.Interop.Word.WdPaperSize

    End Interface

End Namespace
