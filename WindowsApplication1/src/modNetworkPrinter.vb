' Sends files to a named printer: PostScript and PDF files go raw through RawPrinterHelper, while
' a text file is read into a module-level string and drawn by the PrintPage handler, which cuts
' away what each page drew until nothing remains.
#Region "Option Settings"
Option Explicit On
#End Region

Imports System.Drawing.Printing

Module modNetworkPrinter
    Private strToPrint As String
    Private pd As PrintDocument = New PrintDocument()

    Public Sub PrintPostScriptFileDirectlyToPrinter(PrinterName, FileName)
        Call LogRecord("Trace", "modNetworkPrinter- PrintPostScriptFileDirectlyToPrinter, ", PrinterName + ", " + FileName)
        RawPrinterHelper.SendFileToPrinter(PrinterName, FileName)
    End Sub

    Public Sub PrintPDFFileDirectlyToPrinter(PrinterName, FileName)
        RawPrinterHelper.SendFileToPrinter(PrinterName, FileName)
        Call LogRecord("Trace", "modNetworkPrinter- PrintPDFFileDirectlyToPrinter, ", PrinterName + ", " + FileName)
    End Sub

    Public Sub PrintTxtFileDirectlyToPrinter(PrinterName, FileName)
        ' Removing before adding keeps exactly one handler on the shared PrintDocument across
        ' repeated calls, so pages are not drawn twice.
        RemoveHandler pd.PrintPage, AddressOf PrintPageEvent
        AddHandler pd.PrintPage, AddressOf PrintPageEvent
        pd.PrinterSettings.PrinterName = PrinterName
        pd.DocumentName = FileName
        strToPrint = IO.File.ReadAllText(FileName)
        pd.Print()
        Call LogRecord("Trace", "modNetworkPrinter- PrintTxtFileDirectlyToPrinter, ", PrinterName + ", " + FileName)
    End Sub

    Private Sub PrintPageEvent(sender As Object, e As PrintPageEventArgs)
        Dim nLinesPrinted As Integer = 0
        Dim nTotalLinesToBePrinted As Integer = 0
        Dim printFont As Drawing.Font = SystemFonts.MessageBoxFont
        ' MeasureString counts the characters that fit in the margin box, and the text after them
        ' becomes the next page.
        e.Graphics.MeasureString(strToPrint, printFont, e.MarginBounds.Size, StringFormat.GenericTypographic, nLinesPrinted, nTotalLinesToBePrinted)
        e.Graphics.DrawString(strToPrint, printFont, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        strToPrint = strToPrint.Substring(nLinesPrinted)
        e.HasMorePages = strToPrint.Length > 0
    End Sub
End Module
