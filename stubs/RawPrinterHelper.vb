' Stand-in for the raw-printing helper over the Windows print spooler (winspool.drv), which is not to
' be had here. The printer is a device, so the text or file goes to a printer stand-in: a spool folder
' "PrinterSpool\<printer name>" below the working folder, one file per job, written as given.
Public Class RawPrinterHelper
    Private Shared _jobNumber As Integer

    ''' <summary>Hands the text to the named printer as one raw job; False when the job cannot be written.</summary>
    Public Shared Function SendStringToPrinter(szPrinterName As String, szString As String) As Boolean
        Return SendBytesToPrinter(szPrinterName, Text.Encoding.UTF8.GetBytes(szString))
    End Function

    ''' <summary>Hands the file's bytes, as they are, to the named printer as one raw job; a missing file throws.</summary>
    Public Shared Function SendFileToPrinter(szPrinterName As String, szFileName As String) As Boolean
        Return SendBytesToPrinter(szPrinterName, IO.File.ReadAllBytes(szFileName))
    End Function

    Private Shared Function SendBytesToPrinter(szPrinterName As String, bytes As Byte()) As Boolean
        Try
            Dim folder As String = IO.Path.Combine("PrinterSpool", String.Join("_", szPrinterName.Split(IO.Path.GetInvalidFileNameChars())))
            IO.Directory.CreateDirectory(folder)
            Dim job As Integer = Threading.Interlocked.Increment(_jobNumber)
            IO.File.WriteAllBytes(IO.Path.Combine(folder, "job" & Date.Now.ToString("yyyyMMdd-HHmmss") & "-" & job.ToString() & ".prn"), bytes)
            Return True
        Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
            Return False
        End Try
    End Function
End Class
