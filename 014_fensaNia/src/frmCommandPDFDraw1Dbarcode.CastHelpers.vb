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
    Friend Shared Function ContainsText(e As Object, o As Object) As Boolean
        ' Both arguments must be strings or DirectCast throws; Nothing for o makes Contains throw,
        ' and an empty o always returns True.
        Return DirectCast(e, String).Contains(DirectCast(o, String))
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetDialogFileName(e As Object, o As Object)
        ' e must be a FileDialog, or DirectCast throws.
        DirectCast(e, System.Windows.Forms.FileDialog).FileName = DirectCast(o, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlEnabled(e As Object, o As Boolean)
        DirectCast(e, System.Windows.Forms.Control).Enabled = o
    End Sub

End Class
