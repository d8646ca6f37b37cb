Imports System.Drawing.Imaging
Imports System.Runtime.CompilerServices
Imports fensaNia.basFunctions
Imports fensaNia.ALL_barcode_1D
Imports fensaNia.basPDFTech
Imports PDFTechLib
Imports PDFTechLib.LineCapStyle
Imports PDFTechLib.MatrixElement
Imports PDFTechLib.PDFAnnotationSubtype
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator

Partial Public Class frmCommandPDFDraw1Dbarcode
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Globals"
#End Region

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function ContainsText(text As Object, part As Object) As Boolean
        ' Both arguments must be strings or DirectCast throws; Nothing for part makes Contains throw,
        ' and an empty part always returns True.
        Return DirectCast(text, String).Contains(DirectCast(part, String))
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetDialogFileName(dlg As Object, value As Object)
        ' dlg must be a FileDialog, or DirectCast throws.
        DirectCast(dlg, System.Windows.Forms.FileDialog).FileName = DirectCast(value, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlEnabled(ctl As Object, value As Boolean)
        DirectCast(ctl, System.Windows.Forms.Control).Enabled = value
    End Sub

End Class
