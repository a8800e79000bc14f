' Device stand-in: a plain stand-in for the gateway/radio device, which is not attached to these
' machines. It links a pseudo-terminal under a serial port name (e.g. /dev/ttyUSB0), loads one
' sample device's configuration blocks from a file in devices/, and answers the program over it
' as the device does: reads are served from its blocks, writes are checked and stored.
' Usage: mono DeviceStandIn.exe <port link> <device file> [loader part: M16C, M32C, R32C, RX63N, RX65N] [UDP diagnosis port on 127.0.0.1]
Module Program

    Function Main(args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: DeviceStandIn <port link, e.g. /dev/ttyUSB0> <device file> [loader part] [UDP diagnosis port]")
            Return 2
        End If
        Using port As New Pty(args(0))
            Dim device As New Device(AddressOf port.Write)
            device.Load(args(1))
            Dim udp As UdpDiagnosis = Nothing
            For Each arg In args.Skip(2)
                If IsNumeric(arg) Then udp = New UdpDiagnosis(device, CInt(arg)) Else device.Part = arg
            Next
            Console.WriteLine("Device stand-in " & Path.GetFileName(args(1)) & " on " & port.LinkPath)
            device.Serve(port, Function() True)
        End Using
    End Function
End Module
