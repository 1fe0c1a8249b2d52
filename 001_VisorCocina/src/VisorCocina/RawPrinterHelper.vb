Imports System.Runtime.InteropServices
Imports System.IO
Imports Localization
Namespace VisorCocina
''' <summary>
''' Sends bytes to a printer queue through the Windows spooler.
''' </summary>
Public Class RawPrinterHelper

    'Structure And API declarions:
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Structure DOCINFOW

        ''' <summary>
        ''' Field order must stay as it is. StartDocPrinter is called with level 1, so the spooler
        ''' reads this as DOC_INFO_1: three wide-string pointers in this sequence. A pOutputFile of
        ''' Nothing sends the job to the printer's port.
        ''' </summary>
        <MarshalAs(UnmanagedType.LPWStr)>
        Public pDocName As String
        <MarshalAs(UnmanagedType.LPWStr)>
        Public pOutputFile As String
        <MarshalAs(UnmanagedType.LPWStr)>
        Public pDataType As String

    End Structure

    ''' <summary>
    ''' The W entry points with CharSet Unicode match the LPWStr fields. ExactSpelling stops the
    ''' runtime from searching for an A or W suffix. SetLastError keeps the Win32 error code so
    ''' Marshal.GetLastWin32Error can read it.
    ''' </summary>
    <DllImport("winspool.Drv",
                  EntryPoint:="OpenPrinterW",
              SetLastError:=True,
              ExactSpelling:=True,
              CharSet:=CharSet.Unicode,
              CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function OpenPrinter(src As String, ByRef hPrinter As IntPtr, pd As Long) As Boolean
    End Function

    <DllImport("winspool.Drv",
                                          EntryPoint:="ClosePrinter",
                                          SetLastError:=True,
                                          ExactSpelling:=True,
                                          CharSet:=CharSet.Unicode,
                                          CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function ClosePrinter(hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv",
                EntryPoint:="StartDocPrinterW",
                SetLastError:=True,
                ExactSpelling:=True,
                CharSet:=CharSet.Unicode,
                CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function StartDocPrinter(hPrinter As IntPtr, level As Integer, ByRef pDI As DOCINFOW) As Boolean
    End Function

    <DllImport("winspool.Drv",
                EntryPoint:="EndDocPrinter",
                SetLastError:=True,
                ExactSpelling:=True,
                CharSet:=CharSet.Unicode,
                CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function EndDocPrinter(hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv",
                EntryPoint:="StartPagePrinter",
                SetLastError:=True,
                ExactSpelling:=True,
                CharSet:=CharSet.Unicode,
                CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function StartPagePrinter(hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv",
                EntryPoint:="EndPagePrinter",
                SetLastError:=True,
                ExactSpelling:=True,
                CharSet:=CharSet.Unicode,
                CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function EndPagePrinter(hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv",
                EntryPoint:="WritePrinter",
                SetLastError:=True,
                ExactSpelling:=True,
                CharSet:=CharSet.Unicode,
                CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function WritePrinter(hPrinter As IntPtr, pBytes As IntPtr, dwCount As Integer, ByRef dwWritten As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Each spooler stage runs only if the one before it succeeded. Every stage that was opened is
    ''' closed in reverse order: page, then document, then printer. Returns True only when
    ''' WritePrinter reports success. dwCount bytes are read from pBytes, which the caller owns and
    ''' must free.
    ''' </summary>
    Public Shared Function SendBytesToPrinter(szPrinterName As String, pBytes As IntPtr, dwCount As Integer) As Boolean

        Dim hPrinter As IntPtr, dwError As Integer
        Dim di As New DOCINFOW
        Dim dwWritten As Integer
        Dim bSuccess As Boolean

        ' Define the "RAW Document"
        di.pDocName = StringResources.ReadString(19467)
        di.pDataType = StringResources.ReadString(19534)

        ' Open a printer and send document with pBytes 
        bSuccess = False

        If OpenPrinter(szPrinterName, hPrinter, 0) Then

            If StartDocPrinter(hPrinter, 1, di) Then

                If StartPagePrinter(hPrinter) Then

                    bSuccess = WritePrinter(hPrinter, pBytes, dwCount, dwWritten)

                    ' Ends the page even when the write failed, so the job is not left open on the
                    ' queue.
                    EndPagePrinter(hPrinter)

                End If

                ' Ends the document whether or not a page could be started.
                EndDocPrinter(hPrinter)

            End If

            ClosePrinter(hPrinter)

        End If

        If bSuccess = False Then

            dwError = Marshal.GetLastWin32Error()

        End If

        Return bSuccess

    End Function

    ' SendFileToPrinter() -- Open file and send it to the printer's queue

    Public Shared Function SendFileToPrinter(szPrinterName As String, szFileName As String) As Boolean

        ' Open File for binary input 

        Dim fs As New FileStream(szFileName, FileMode.Open, FileAccess.Read)

        ' Create BinaryReader buffer to the file and 
        ' a Byte array to store before send to printer

        Dim br As New BinaryReader(fs)

        ' The whole file is read into memory and copied to a CoTaskMem block. That block is freed
        ' after sending, whatever the result.
        Dim bytes(fs.Length) As Byte, bSuccess As Boolean

        ' Your unmanaged pointer

        Dim pUnmanagedBytes As IntPtr

        ' Read in the file to byte array

        bytes = br.ReadBytes(fs.Length)

        ' Allocate non-managed memory for the file read

        pUnmanagedBytes = Marshal.AllocCoTaskMem(fs.Length)

        ' Copy managed to unmanaged memory

        Marshal.Copy(bytes, 0, pUnmanagedBytes, fs.Length)

        ' Send to printer

        bSuccess = SendBytesToPrinter(szPrinterName, pUnmanagedBytes, fs.Length)

        ' Free-up the unmanaged memory which is no longer used

        Marshal.FreeCoTaskMem(pUnmanagedBytes)

        ' Closing the reader also closes the FileStream underneath it.
        br.Close()

        Return bSuccess

    End Function


    ' When the function is given a string and printer name, send that string
    ' to the printer as RAW Data

    Public Shared Function SendStringToPrinter(szPrinterName As String, szString As String)

        ' The text is converted with the system ANSI code page, so characters outside that page do
        ' not reach the printer as typed.
        Dim pBytes As IntPtr, dwCount As Integer, bSuccess As Boolean

        ' How many characters are in the string?

        dwCount = szString.Length

        ' Assume that the printer is expecting ANSI text, and then convert
        ' the string to ANSI text.

        pBytes = Marshal.StringToCoTaskMemAnsi(szString)

        ' Send the converted ANSI string to the printer

        bSuccess = SendBytesToPrinter(szPrinterName, pBytes, dwCount)

        ' free the memory

        Marshal.FreeCoTaskMem(pBytes)

        Return bSuccess

    End Function

End Class
End Namespace
