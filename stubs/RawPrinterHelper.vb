' Stand-in for the raw-printing helper over the Windows print spooler (winspool.drv), which is not to
' be had here. The printer is a device, so the text goes to a printer stand-in: a spool folder
' "PrinterSpool\<printer name>" below the working folder, one file per job, written as given.
Public Class RawPrinterHelper
    Private Shared _jobNumber As Integer

    ''' <summary>Hands the text to the named printer as one raw job; False when the job cannot be written.</summary>
    Public Shared Function SendStringToPrinter(szPrinterName As String, szString As String) As Boolean
        Try
            Dim folder As String = IO.Path.Combine("PrinterSpool", String.Join("_", szPrinterName.Split(IO.Path.GetInvalidFileNameChars())))
            IO.Directory.CreateDirectory(folder)
            Dim job As Integer = Threading.Interlocked.Increment(_jobNumber)
            IO.File.WriteAllText(IO.Path.Combine(folder, "job" & Date.Now.ToString("yyyyMMdd-HHmmss") & "-" & job.ToString() & ".prn"), szString)
            Return True
        Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
            Return False
        End Try
    End Function
End Class
