Imports DravoRix

''' <summary>
''' The library's side of the serial protocol (DravoRix.vb) against the device stand-in over a pty.
''' </summary>
Public Class ProtocolTests

    <Fact>
    Public Sub ReadConfigurationFillsTheBufferFromTheDevice()
        Using device As New StandIn("gateway7050.txt"), serial = device.Connect()
            Assert.Equal(1, ReadConfiguration(9))
            Assert.Equal("19.6B2A-10001", Text.Encoding.ASCII.GetString(Enumerable.Range(0, 13).Select(Function(i) de_konfig_buf6(i, 1)).ToArray()))
        End Using
    End Sub

    <Fact>
    Public Sub SendConfigurationStoresPlainAndKeyedBlocksInTheDevice()
        Using device As New StandIn("blegateway2730.txt"), serial = device.Connect()
            de_konfig_buf2(4, 1) = Asc("p")
            de_konfig_radio(5, 255, 1) = &H5A
            de_konfig_radio(5, 767, 1) = &H5B
            device.Device.Blocks(DeviceStandIn.Device.BlockId(174, 5)) = New Byte(511) {}
            Assert.Equal(1, SendConfiguration(2))
            Assert.Equal(1, SendConfiguration(173, 5, 256))
            Assert.Equal(1, SendConfiguration(174, 5, 512))
            Assert.Equal(Asc("p"), CInt(device.Device.Blocks(2)(4)))
            Assert.Equal(&H5A, CInt(device.Device.Blocks(DeviceStandIn.Device.BlockId(173, 5))(255)))
            Assert.Equal(&H5B, CInt(device.Device.Blocks(DeviceStandIn.Device.BlockId(174, 5))(511)))
        End Using
    End Sub

    ''' <summary>A block the device does not hold is answered AF: read and write take it as done and leave the buffer.</summary>
    <Fact>
    Public Sub ABlockAnsweredAFCountsAsDoneAndLeavesTheBuffer()
        Using device As New StandIn("gateway7050.txt"), serial = device.Connect()
            de_konfig_tbus1(0, 1) = 7
            Assert.Equal(1, ReadConfiguration(168))
            Assert.Equal(7, CInt(de_konfig_tbus1(0, 1)))
            Assert.Equal(1, SendConfiguration(168))
            Assert.False(device.Device.Blocks.ContainsKey(168))
            de_konfig_tbus1(0, 1) = 0
        End Using
    End Sub

    ''' <summary>
    ''' A read answered with a wrong checksum is tried again, 3 attempts in all: frames 1 and 3
    ''' damaged around a good frame 2 give the good data, frames 1 to 3 damaged give 0. The test
    ''' plays the device itself over its own pty, damaging the checksum of those data frames.
    ''' </summary>
    <Fact>
    Public Sub AReadWithAWrongChecksumIsRetriedAndThenGivenUp()
        Dim portName As String = If(Environment.GetEnvironmentVariable("STANDIN_PORT"), "/dev/ttyUSB90")
        For Each damaged In {({1, 3}), ({1, 2, 3})}
            Dim frames As Integer = 0
            Dim running As Boolean = True
            Using port As New DeviceStandIn.Pty(portName)
                Dim device As New DeviceStandIn.Device(Sub(b)
                                                           If b.Length > 2 Then frames += 1
                                                           If b.Length > 2 AndAlso damaged.Contains(frames) Then b(b.Length - 1) = b(b.Length - 1) Xor CByte(&HFF)
                                                           port.Write(b)
                                                       End Sub)
                device.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices", "gateway7050.txt"))
                Dim worker As New Threading.Thread(Sub() device.Serve(port, Function() running)) With {.IsBackground = True}
                worker.Start()
                FormMainTemplate.CurrentForm = 1
                Using serial As New IO.Ports.SerialPort(portName, 115200)
                    serial.Open()
                    SerialInterface(1) = serial
                    de_konfig_buf6(0, 1) = 0
                    Dim read = Threading.Tasks.Task.Run(Function() ReadConfiguration(9))
                    Dim ended As Boolean = read.Wait(30000)
                    running = False
                    worker.Join()
                    Assert.True(ended, "ReadConfiguration did not end")
                    Dim good As Boolean = damaged.Length = 2
                    Assert.Equal(If(good, 1, 0), read.Result)
                    Assert.Equal(If(good, Asc("1"), 0), CInt(de_konfig_buf6(0, 1)))
                End Using
            End Using
        Next
    End Sub

    ''' <summary>A device that has fallen silent (no answer to host mode or write enable) makes a read and a write give 0 after their attempts.</summary>
    <Fact>
    Public Sub ASilentDeviceGivesUpReadAndWrite()
        Dim portName As String = If(Environment.GetEnvironmentVariable("STANDIN_PORT"), "/dev/ttyUSB90")
        Using port As New DeviceStandIn.Pty(portName), serial As New IO.Ports.SerialPort(portName, 115200)
            serial.Open()
            FormMainTemplate.CurrentForm = 1
            SerialInterface(1) = serial
            Dim read = Threading.Tasks.Task.Run(Function() ReadConfiguration(9))
            Assert.True(read.Wait(30000), "ReadConfiguration did not end")
            Assert.Equal(0, read.Result)
            Dim write = Threading.Tasks.Task.Run(Function() SendConfiguration(9))
            Assert.True(write.Wait(30000), "SendConfiguration did not end")
            Assert.Equal(0, write.Result)
        End Using
    End Sub
End Class
