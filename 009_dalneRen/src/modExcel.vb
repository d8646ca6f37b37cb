''' <summary>
''' The registry names, switches and log texts the linked clsExcel (016, the fullest copy) reads.
''' Excel's path is the ExcelPath value under HKLM\Software\Company\Product.
''' </summary>
Module modExcel
    Friend Const APPINFOKEY As String = "HKEY_LOCAL_MACHINE\Software\"
    Friend Const ACCESSPATH As String = "ExcelPath"
    Friend Const APPARGS As String = "/Automation -Embedding"
    ' Excel is started only when one of these is set.
    Friend Const FILE_ALWAYS_OVERWRITE As Boolean = True
    Friend Const FILE_OVERWRITE_OK As Boolean = True
    ' The format (file extension) that saves split sheets in the old binary format.
    Friend Const sExcelB As String = "xls"
    ' Name of the placeholder sheet a new workbook keeps while a sheet is copied in.
    Friend Const sExportSheet As String = "ExportSheet"

    Friend Const sMissingApp As String = ">>> ERROR: Excel not found: "
    Friend Const sErrOpenApp As String = ">>> ERROR starting Excel: "
    Friend Const sErrOpenDoc As String = ">>> ERROR opening workbook: "
    Friend Const sSheetMissing As String = ">>> ERROR: sheet not found: "
    Friend Const sErrGetCell As String = ">>> WARNING: could not read cell "
    Friend Const sErrExtractSheet As String = ">>> ERROR extracting sheet: "
    Friend Const sErrExtractSheets As String = ">>> ERROR splitting sheets: "
    Friend Const sErrPDFExport As String = ">>> ERROR exporting PDF: "
    Friend Const sErrCSVExport As String = ">>> ERROR exporting CSV: "
    Friend Const sErrDOSExport As String = ">>> ERROR exporting text: "
End Module
