Imports System.Threading
Imports DeviceStandIn

''' <summary>
''' Runs the device stand-in inside the test process, on its own pty linked as a serial port, with
''' one of the sample devices in stubs/DeviceStandIn/devices.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Public ReadOnly Device As Device
    Public ReadOnly PortName As String
    Private ReadOnly Port As Pty
    Private ReadOnly Worker As Thread
    Private Running As Boolean = True

    ''' <summary>The link is STANDIN_PORT, or /dev/ttyUSB90 when that is not set.</summary>
    Public Sub New(deviceFile As String)
        PortName = If(Environment.GetEnvironmentVariable("STANDIN_PORT"), "/dev/ttyUSB90")
        Port = New Pty(portName)
        Device = New Device(AddressOf Port.Write)
        Device.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices", deviceFile))
        Worker = New Thread(Sub() Device.Serve(Port, Function() Running)) With {.IsBackground = True}
        Worker.Start()
    End Sub

    ''' <summary>Opens the program's serial interface of device window 1 on the stand-in, as Connect does.</summary>
    Public Function Connect() As IO.Ports.SerialPort
        Global.DravoRix.FormMainTemplate.CurrentForm = 1
        Dim serial As New IO.Ports.SerialPort(PortName, 115200)
        serial.Open()
        Global.DravoRix.SerialInterface(1) = serial
        Return serial
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Running = False
        Worker.Join()
        Port.Dispose()
    End Sub
End Class
