' Sends a file's bytes straight to a Windows printer queue through the winspool API, with no
' rendering by the printer driver. SendFileToPrinter reads the whole file into memory, copies it
' into an unmanaged block and passes the pointer to SendBytesToPrinter. SendBytesToPrinter opens
' the printer, starts a RAW document and a single page, writes the block, and then closes each
' level in reverse order. Both functions return False instead of throwing.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing


Public Class RawPrinterHelper

#Region "Declare P/Invoke strucures and API functions"
    ' Structure and API declarions:
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)> _
     Structure DOCINFOW
        ''' <summary>
        ''' The three strings together match the Win32 DOC_INFO_1 layout that StartDocPrinter
        ''' expects at level 1, so their order must not change.
        ''' </summary>
        <MarshalAs(UnmanagedType.LPWStr)> Public pDocName As String
        ''' <summary>
        ''' This field is left as Nothing, so a null pointer is passed and the job goes to the
        ''' printer's port rather than to a file.
        ''' </summary>
        <MarshalAs(UnmanagedType.LPWStr)> Public pOutputFile As String
        <MarshalAs(UnmanagedType.LPWStr)> Public pDataType As String
    End Structure
    'winspool
    <DllImport("winspool.Drv", EntryPoint:="OpenPrinterW", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function OpenPrinter(ByVal src As String, ByRef hPrinter As IntPtr, _
            ByVal pd As IntPtr) As Boolean
    End Function
    'winspool
    <DllImport("winspool.Drv", EntryPoint:="ClosePrinter", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function ClosePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    'winspool
    <DllImport("winspool.Drv", EntryPoint:="StartDocPrinterW", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function StartDocPrinter(ByVal hPrinter As IntPtr, ByVal level As Int32, _
             ByRef pDI As DOCINFOW) As Boolean
    End Function
    'winspool
    <DllImport("winspool.Drv", EntryPoint:="EndDocPrinter", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function EndDocPrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    'winspool
    <DllImport("winspool.Drv", EntryPoint:="StartPagePrinter", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function StartPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    'winspool
    <DllImport("winspool.Drv", EntryPoint:="EndPagePrinter", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function EndPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    'winspool
    <DllImport("winspool.Drv", EntryPoint:="WritePrinter", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function WritePrinter(ByVal hPrinter As IntPtr, ByVal pBytes As IntPtr, _
         ByVal dwCount As Int32, ByRef dwWritten As Int32) As Boolean
    End Function
#End Region


    'SendBytesToPrinter() 
    Public Shared Function SendBytesToPrinter(ByVal szPrinterName As String, ByVal pBytes As IntPtr, _
                ByVal dwCount As Int32, ByVal svDocname As String) As Boolean
        Dim hPrinter As IntPtr
        Dim dwWritten As Int32
        Dim bSuccess As Boolean
        Dim pi As New DOCINFOW

        Try

            pi.pDocName = svDocname
            ' RAW tells the spooler to pass the bytes to the printer unchanged, so the data must
            ' already be in the printer's own language.
            pi.pDataType = "RAW"

            ' The result stays False unless the printer, the document and the page all start and
            ' WritePrinter itself reports success.
            bSuccess = False
            If OpenPrinter(szPrinterName, hPrinter, IntPtr.Zero) = True Then
                If (StartDocPrinter(hPrinter, 1, pi) = True) Then
                    If StartPagePrinter(hPrinter) = True Then
                        bSuccess = WritePrinter(hPrinter, pBytes, dwCount, dwWritten)
                        ' Each End or Close call sits inside the If of its matching start call.
                        ' Only the levels that were opened successfully get closed, innermost
                        ' first.
                        EndPagePrinter(hPrinter)
                    End If
                    EndDocPrinter(hPrinter)
                End If
                ClosePrinter(hPrinter)
            End If

            If bSuccess = False Then
                Dim serror As Integer = Marshal.GetLastWin32Error
            End If

            Return bSuccess
        Catch ex As Exception
            ' An exception with a blank message is swallowed without logging, and in either case
            ' the caller gets False.
            If ex.Message.Trim = "" Then
            Else
                LogMessage("SendBytesToPrinter Error - " & ex.Message, LogMessageEnum.eError, True, False)
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Prints the file as raw bytes. The spooled job is named after the file name without its
    ''' directory.
    ''' </summary>
    Public Shared Function SendFileToPrinter(ByVal szPrinterName As String, ByVal szFileName As String) As Boolean

        Dim bSuccess As Boolean
        Try
            ' FileShare.ReadWrite lets the file be read even while another process still has it
            ' open for writing.
            Dim fs As New FileStream(szFileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim br As New BinaryReader(fs)
            Dim bytes(fs.Length) As Byte
            Dim pseg As IntPtr

            ' fs.Length is a Long that is narrowed to Int32 here and in the calls below. A file
            ' larger than Int32.MaxValue bytes raises OverflowException, which ends in the Catch
            ' with a False result.
            bytes = br.ReadBytes(fs.Length)
            ' WritePrinter needs an unmanaged pointer, so the bytes are copied into a CoTaskMem
            ' block of the same size. For example, a 2,048-byte file gives a 2,048-byte block and
            ' a dwCount of 2048.
            pseg = Marshal.AllocCoTaskMem(fs.Length)

            Marshal.Copy(bytes, 0, pseg, fs.Length)

            bSuccess = SendBytesToPrinter(szPrinterName, pseg, fs.Length, IO.Path.GetFileName(szFileName))

            ' The block is freed only after SendBytesToPrinter returns, because WritePrinter reads
            ' from it.
            Marshal.FreeCoTaskMem(pseg)
            br.Close()
            Return bSuccess
        Catch ex As Exception
            If ex.Message.Trim = "" Then
            Else
                LogMessage("SendFileToPrinter Error - " & ex.Message, LogMessageEnum.eError, True, False)
            End If
            Return False
        End Try
    End Function
End Class
