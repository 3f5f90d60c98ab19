Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Printing in the running program (RuntimeStartApp): the chart PrintLabel, as a screen button
''' runs it, prints a ZPL label to the barcode printer of pwBCPrinter.txt (a loopback listener
''' stands for it) and sends a PostScript file to the network printer of pwNetworkPrinter.txt
''' (RawPrinterHelper's stand-in spools it below the working folder).
''' </summary>
<Collection("Runtime globals")>
Public Class ScreensPrintingTests

    <Fact>
    Public Sub PrintCellsSendTheLabelAndTheFileToTheirPrinters()
        If MainForm Is Nothing Then Begin()
        Dim printer As New TcpListener(IPAddress.Loopback, 0)
        printer.Start()
        Try
            Dim cfg As String = SampleConfig.UseSampleConfig()
            Dim port As String = CType(printer.LocalEndpoint, IPEndPoint).Port.ToString
            File.WriteAllLines(Path.Combine(cfg, "pwBCPrinter.txt"), {"1", "Zebra1", "label printer", "Network", "", "", "", "", "", "127.0.0.1", port, "No"})
            File.WriteAllLines(Path.Combine(cfg, "pwNetworkPrinter.txt"), {"1", "Office", "office printer", "OfficePrinter", "No"})
            File.WriteAllText(Path.Combine(cfg, "label.ps"), "%!PS label")
            Dim chart As New List(Of String) From {"PrintLabel", "prints the lot", "Station1", "", "False", "", "",
                "Cell1", "Label", "", "PrintBarcode", "Zebra1", "1", "Lot", "Text", "50", "100", "Device", "", "0", "Normal", "30", "30",
                "Cell2", "Sheet", "", "NetworkPrint", "Office", "Constant", "c:\plantwatchconfig\label.ps"}
            For i As Integer = 3 To 30
                chart.AddRange({"Cell" & i.ToString, "", "", ""})
            Next
            File.AppendAllLines(Path.Combine(cfg, "pwLogic.txt"), chart)

            Ui(Sub()
                   MainForm.tmrMainLoop.Enabled = False
                   intCurrentNumberOfPLCDevices = 0   ' ReadInConfig adds the file's PLCs to those read before
                   strRemoteClientEnabled = "no"      ' the UDP listener of the first start keeps running
                   ReadInConfig()
                   InitializeAll()
                   LogicExecute(GetLogicIndex("PrintLabel", 1, 1), 0, "LOT42")
               End Sub)

            Using zebra As TcpClient = printer.AcceptTcpClient()
                zebra.ReceiveTimeout = 5000
                Dim label(99) As Byte
                Dim n As Integer = zebra.GetStream().Read(label, 0, label.Length)
                Assert.Equal("^XA^FO50,100^A0N,30,30^FDLOT42^FS^XZ", Text.Encoding.ASCII.GetString(label, 0, n))
            End Using
            Dim spooled = Directory.GetFiles(Path.Combine("PrinterSpool", "OfficePrinter"))
            Assert.Equal(Text.Encoding.ASCII.GetBytes("%!PS label"), File.ReadAllBytes(spooled.Single()))
        Finally
            printer.Stop()
            Ui(Sub() intLastGUIIndex = 0)   ' the next refresh builds the screen of the configuration read then
        End Try
    End Sub

    ''' <summary>A PDF file (binary after its header line, as PDF files are) reaches the printer byte for byte.</summary>
    <Fact>
    Public Sub PdfFileReachesThePrinterByteForByte()
        If MainForm Is Nothing Then Begin()
        Dim pdf As Byte() = {&H25, &H50, &H44, &H46, &H2D, &H31, &H2E, &H34, &HA, &H25, &HE2, &HE3, &HCF, &HD3, &HA}   ' %PDF-1.4, then a comment of bytes above 127
        File.WriteAllBytes("sheet.pdf", pdf)
        Ui(Sub() PrintPDFFileDirectlyToPrinter("PdfPrinter", "sheet.pdf"))
        Assert.Equal(pdf, File.ReadAllBytes(Directory.GetFiles(Path.Combine("PrinterSpool", "PdfPrinter")).Single()))
    End Sub

End Class
