Imports System.Runtime.InteropServices

''' <summary>
''' PROCESS_BASIC_INFORMATION as ntdll's NtQueryInformationProcess (class 0) fills it; rsFunction
''' GetPIDs reads the parent process id from it.
''' </summary>
<StructLayout(LayoutKind.Sequential)>
Public Structure Process_Basic_Information
    Public ExitStatus As IntPtr
    Public PebBaseAddress As IntPtr
    Public AffinityMask As IntPtr
    Public BasePriority As IntPtr
    Public UniqueProcessId As IntPtr
    Public InheritedFromUniqueProcessId As IntPtr
End Structure
