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
End Class
