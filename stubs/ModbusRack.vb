Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Stand-in for the runtime's Modbus TCP IO rack (pwIO.txt; the runtime connects to the rack's
''' address on port 502): a small Modbus TCP responder on the address it is given (loopback), with
''' 65536 holding registers. It answers what the runtime's Modbus code sends: function 3 (read
''' holding registers; the runtime reads each slot's inputs from 32 registers a slot from address 0)
''' and function 16 (write multiple registers; the runtime writes a slot's outputs to 36864 +
''' 32 per slot), and replies with a Modbus exception to a frame it cannot take. While Silent it
''' reads requests and answers none; Stop closes it and its connections. Main runs one on its own.
''' </summary>
Public Class ModbusRack
    Private ReadOnly listener As TcpListener
    Private ReadOnly clients As New List(Of TcpClient)
    Private ReadOnly registers(65535) As UShort

    ''' <summary>While True the rack takes requests and sends no reply.</summary>
    Public Property Silent As Boolean

    ''' <summary>The number of requests the rack has received.</summary>
    Public ReadOnly Property Requests As Integer
        Get
            Return _requests
        End Get
    End Property
    Private _requests As Integer

    Public Sub New(ByVal address As String, Optional ByVal port As Integer = 502)
        listener = New TcpListener(IPAddress.Parse(address), port)
    End Sub

    ''' <summary>Runs a rack on its own (start.sh rack) on the address given, port 502, until the process ends.</summary>
    Public Shared Sub Main(ByVal args As String())
        Dim rack As New ModbusRack(args(0))
        rack.Start()
        Console.WriteLine("Modbus rack stand-in listening on " & args(0) & ":502")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Sub Start()
        listener.Start()
        Dim t As New Thread(AddressOf AcceptClients)
        t.IsBackground = True
        t.Start()
    End Sub

    Public Sub [Stop]()
        listener.Stop()
        SyncLock clients
            For Each c In clients
                c.Close()
            Next
            clients.Clear()
        End SyncLock
    End Sub

    ''' <summary>A holding register (an input word the runtime reads, or an output word it wrote).</summary>
    Public Property Register(ByVal address As Integer) As Integer
        Get
            SyncLock registers
                Return registers(address)
            End SyncLock
        End Get
        Set(ByVal value As Integer)
            SyncLock registers
                registers(address) = CUShort(value)
            End SyncLock
        End Set
    End Property

    Private Sub AcceptClients()
        Try
            Do
                Dim c As TcpClient = listener.AcceptTcpClient()
                SyncLock clients
                    clients.Add(c)
                End SyncLock
                Dim t As New Thread(Sub() Serve(c))
                t.IsBackground = True
                t.Start()
            Loop
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub Serve(ByVal c As TcpClient)
        Try
            Dim stream As NetworkStream = c.GetStream()
            Do
                ' MBAP header: transaction id, protocol id, length (of unit id + PDU), unit id
                Dim header As Byte() = ReadExactly(stream, 6)
                If header Is Nothing Then Exit Do
                Dim frame As Byte() = ReadExactly(stream, header(4) * 256 + header(5))
                If frame Is Nothing OrElse frame.Length < 2 Then Exit Do
                Interlocked.Increment(_requests)
                Dim reply As Byte() = Answer(frame)
                If Silent Then Continue Do
                Dim answerFrame(6 + reply.Length - 1) As Byte
                Array.Copy(header, answerFrame, 4)
                answerFrame(4) = CByte((reply.Length + 1) \ 256)
                answerFrame(5) = CByte((reply.Length + 1) Mod 256)
                Array.Copy(reply, 0, answerFrame, 6, reply.Length)
                stream.Write(answerFrame, 0, answerFrame.Length)
            Loop
        Catch ex As IO.IOException
        Catch ex As ObjectDisposedException
        Finally
            c.Close()
        End Try
    End Sub

    ''' <summary>The reply (unit id and PDU) to one request (unit id and PDU).</summary>
    Private Function Answer(ByVal frame As Byte()) As Byte()
        Dim unit As Byte = frame(0)
        Dim fc As Byte = frame(1)
        If frame.Length < 6 Then Return New Byte() {unit, CByte(fc Or &H80), 3}
        Dim address As Integer = frame(2) * 256 + frame(3)
        Dim count As Integer = frame(4) * 256 + frame(5)
        Select Case fc
            Case 3
                If count < 1 Or count > 125 Then Return New Byte() {unit, CByte(fc Or &H80), 3}
                If address + count > 65536 Then Return New Byte() {unit, CByte(fc Or &H80), 2}
                Dim reply(3 + 2 * count - 1) As Byte
                reply(0) = unit : reply(1) = fc : reply(2) = CByte(2 * count)
                SyncLock registers
                    For i As Integer = 0 To count - 1
                        reply(3 + 2 * i) = CByte(registers(address + i) \ 256)
                        reply(4 + 2 * i) = CByte(registers(address + i) Mod 256)
                    Next
                End SyncLock
                Return reply
            Case 16
                If count < 1 Or count > 123 Or frame.Length < 7 OrElse frame(6) <> 2 * count OrElse frame.Length <> 7 + 2 * count Then Return New Byte() {unit, CByte(fc Or &H80), 3}
                If address + count > 65536 Then Return New Byte() {unit, CByte(fc Or &H80), 2}
                SyncLock registers
                    For i As Integer = 0 To count - 1
                        registers(address + i) = CUShort(frame(7 + 2 * i) * 256 + frame(8 + 2 * i))
                    Next
                End SyncLock
                Return New Byte() {unit, fc, frame(2), frame(3), frame(4), frame(5)}
            Case Else
                Return New Byte() {unit, CByte(fc Or &H80), 1}
        End Select
    End Function

    Private Shared Function ReadExactly(ByVal stream As NetworkStream, ByVal length As Integer) As Byte()
        Dim buffer(length - 1) As Byte
        Dim got As Integer = 0
        Do While got < length
            Dim n As Integer = stream.Read(buffer, got, length - got)
            If n = 0 Then Return Nothing
            got += n
        Loop
        Return buffer
    End Function
End Class
