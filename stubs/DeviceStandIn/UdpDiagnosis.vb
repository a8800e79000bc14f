' Part of the device stand-in (see Program.vb): the gateway's UDP diagnosis slave, as FormDiagnose
' polls it, on a loopback port. A request is 34 bytes, byte 0 the page (bytes 2..5 a peer's IPv4
' address for page 10); FF resets the counters and is not answered. A reply is 34 bytes: byte 0
' counts the replies, byte 1 echoes the page, the rest is laid out as FormDiagnose decodes it. The
' identity comes from the device's blocks, the rest from the slave's own simulated PROFINET traffic
' with two peers on this machine's loopback addresses.
Imports System.Net
Imports System.Net.Sockets

Public Class UdpDiagnosis
    Implements IDisposable

    Private Const Peers As Integer = 2
    Private ReadOnly Device As Device
    Private ReadOnly Socket As UdpClient
    Private ReadOnly Worker As Thread
    Private ReadOnly Traffic As New Random(3)
    Private Replies, PowerUps, RadioTimeouts, PNInits, PNAnswers As Integer
    Private ReadOnly Requests(7), Responses(7), Inits(7), Retries(7) As Integer

    Public Sub New(device As Device, port As Integer)
        Me.Device = device
        Socket = New UdpClient(New IPEndPoint(IPAddress.Loopback, port))
        PowerUps = 1
        Worker = New Thread(AddressOf Serve) With {.IsBackground = True}
        Worker.Start()
    End Sub

    Private Sub Serve()
        Dim from As New IPEndPoint(IPAddress.Any, 0)
        Try
            While True
                Dim request As Byte() = Socket.Receive(from)
                If request.Length < 34 Then Continue While
                If request(0) = &HFF Then
                    Reset()
                Else
                    Dim reply As Byte() = Answer(request)
                    If reply IsNot Nothing Then Socket.Send(reply, reply.Length, from)
                End If
            End While
        Catch ex As ObjectDisposedException
        Catch ex As SocketException ' closed by Dispose
        End Try
    End Sub

    Private Sub Reset()
        PowerUps = 0 : RadioTimeouts = 0 : PNInits = 0 : PNAnswers = 0
        Array.Clear(Requests, 0, 8) : Array.Clear(Responses, 0, 8) : Array.Clear(Inits, 0, 8) : Array.Clear(Retries, 0, 8)
    End Sub

    ''' <summary>Each poll is one more cycle of PROFINET traffic with the peers, now and then with a retry.</summary>
    Private Sub Cycle()
        For p = 0 To Peers - 1
            If Inits(p) = 0 Then Inits(p) = 1 : PNInits += 1
            Requests(p) += 1
            If Traffic.Next(10) = 0 Then Retries(p) += 1 : RadioTimeouts += 1 Else Responses(p) += 1 : PNAnswers += 1
        Next
    End Sub

    Private Function Answer(request As Byte()) As Byte()
        Dim page As Integer = request(0)
        If page > 10 OrElse page = 6 Then Return Nothing
        Cycle()
        Dim r(33) As Byte
        Replies += 1
        r(0) = CByte(Replies And 255)
        r(1) = CByte(page)
        Select Case page
            Case 0
                r(2) = CByte(If(Device.Blocks(1)(16) = 9, 0, 1)) ' 0: PROFINET (fieldbus 9)
                r(3) = 5 ' filter time 500 ms
                r(4) = CByte(PowerUps And 255)
                r(5) = 0 ' Ethernet errors
                Word(r, 6, RadioTimeouts) : Word(r, 8, PNInits) : Word(r, 10, PNAnswers)
                r(12) = CByte(Traffic.Next(0, 20)) ' ring buffer level %
                Array.Copy(Device.Blocks(1), 6, r, 13, 4) ' type
                Array.Copy(Device.Blocks(9), 0, r, 17, 4) ' software version
                Array.Copy(System.Text.Encoding.ASCII.GetBytes("1.00"), 0, r, 21, 4) ' the bridge's own version
                r(25) = CByte(Traffic.Next(0, 40)) ' radio channel
                r(26) = 3 : r(27) = 10 : r(28) = 1 : r(29) = 2 ' max retries, power, station, partner
                r(30) = Device.Blocks(1)(5) ' 0: master
                r(31) = 4 ' relay timeout 200 ms
                r(32) = 1 : r(33) = 0 ' P1, P2
            Case 1
                For p = 0 To Peers - 1
                    PeerAddress(p).GetAddressBytes().CopyTo(r, 2 + 4 * p)
                Next
            Case 2 To 5, 7
                For p = 0 To Peers - 1
                    r(2 + p) = CByte(PeerValue(page, p) And 255)
                Next
            Case 8, 9
                For p = 0 To 7
                    r(6 + p) = CByte(If(p < Peers, If(page = 8, p + 1, Retries(p) And 255), 0))
                    If page = 8 Then r(14 + p) = CByte(If(p < Peers, 0, &HFF)) ' ON, else OFF
                Next
            Case 10
                Dim asked As New IPAddress(New Byte() {request(2), request(3), request(4), request(5)})
                For p = 0 To Peers - 1
                    If asked.Equals(PeerAddress(p)) Then System.Text.Encoding.ASCII.GetBytes("io-device-" & (p + 1)).CopyTo(r, 6)
                Next
        End Select
        Return r
    End Function

    Private Function PeerValue(page As Integer, p As Integer) As Integer
        Select Case page
            Case 2 : Return 4 ' state machine: data exchange
            Case 3 : Return Requests(p)
            Case 4 : Return Responses(p)
            Case 5 : Return Inits(p)
        End Select
        Return Traffic.Next(2, 6) ' data exchange time, 10 ms units
    End Function

    Private Shared Function PeerAddress(p As Integer) As IPAddress
        Return New IPAddress(New Byte() {127, 0, 0, CByte(11 + p)})
    End Function

    Private Shared Sub Word(r As Byte(), at As Integer, value As Integer)
        r(at) = CByte((value >> 8) And 255)
        r(at + 1) = CByte(value And 255)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Socket.Close()
        Worker.Join()
    End Sub
End Class
