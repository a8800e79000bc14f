Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports DeviceStandIn
Imports DravoRix

''' <summary>
''' The tools of the Tools menu (terminal, radio diagnostics, UDP diagnosis, serial number change)
''' against the device stand-in, through the forms' own handlers.
''' </summary>
Public Class ToolTests

    ''' <summary>The stand-in's UDP diagnosis slave listens on 127.0.0.1 at this port.</summary>
    Private Const UdpPort As Integer = 47079

    ''' <summary>Runs the message loop (the forms' timers) until done() holds; False after seconds.</summary>
    Private Shared Function WaitFor(done As Func(Of Boolean), seconds As Integer) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        While Not done()
            If Date.Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return True
    End Function

    ''' <summary>Calls a form's private handler, as its event would.</summary>
    Private Shared Sub Raise(form As Object, handler As String, ParamArray args As Object())
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
    End Sub

    Private Shared Function Field(form As Object, name As String) As FieldInfo
        Return form.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    <Fact>
    Public Sub TerminalShowsTheDevicesTextAndSendsTypedKeys()
        Using device As New StandIn("gateway7050.txt"), form As New FormTerminal
            FormMainTemplate.CurrentForm = 1
            testPort(1) = device.PortName
            form.Show()
            form.Button1.PerformClick() ' Connect: break and AA 55 AA 66
            Dim shown = Function() form.RichTextBox1.Text.Replace(vbNullChar, "")
            ' The menu comes after ESC[H, which clears "Waiting for keypress".
            Assert.True(WaitFor(Function() shown().Contains("F1: this menu"), 5), shown())
            Assert.StartsWith("Terminal mode - 7050" & vbLf, shown())

            Raise(form, "Eingabe", form.RichTextBox1, New KeyPressEventArgs("2"c))
            Assert.True(WaitFor(Function() shown().Contains("hardware B2"), 5), shown())
            Assert.Contains("> 2" & vbLf & "Serial number A-10001, hardware B2" & vbLf & "> ", shown())

            Raise(form, "Eingabe_pfeil", form.RichTextBox1, New KeyEventArgs(Keys.F1)) ' ESC O P: the menu again
            Assert.True(WaitFor(Function() Not shown().Contains("Serial number A-10001"), 5), shown())
            Assert.StartsWith("Terminal mode - 7050", shown())
            form.Button2.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' A log that cannot be opened stops Connect after its message; a log that opens holds the shown
    ''' text once the window is closed.
    ''' </summary>
    <Fact>
    Public Sub TerminalLogKeepsTheTextAndALogThatCannotOpenStopsConnect()
        Dim log As String = Path.GetTempFileName()
        Using device As New StandIn("gateway7050.txt"), form As New FormTerminal
            FormMainTemplate.CurrentForm = 1
            testPort(1) = device.PortName
            form.Show()
            form.CheckBox1.Checked = True
            Field(form, "Filename").SetValue(form, Path.Combine(log, "missing", "log.txt"))
            ClosingMessageBoxes(form, Sub() form.Button1.PerformClick())
            Assert.True(form.Button1.Enabled)
            Assert.False(form.SerialPort1.IsOpen)

            Field(form, "Filename").SetValue(form, log)
            form.Button1.PerformClick()
            Assert.True(WaitFor(Function() form.RichTextBox1.Text.Contains("F1: this menu"), 5), form.RichTextBox1.Text)
            form.Close()
        End Using
        Assert.Contains("F1: this menu", File.ReadAllText(log))
        File.Delete(log)
    End Sub

    <Fact>
    Public Sub RadioTestFillsLabelsChartAndLogThatTheViewerReadsBack()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "radiotest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        FormMainTemplate.CurrentForm = 1
        SerialInterface(1) = Nothing
        Using device As New StandIn("gateway7050.txt"), form As New FormRadioDiagnostics
            form.Show()
            form.ComboBoxCOMPort.SelectedItem = device.PortName ' host mode and blocks 1, 7, 9
            Assert.EndsWith("7050 Master A-10001", form.LabelDeviceTypeValue.Text)
            form.ComboBoxLoggingMode.SelectedIndex = 2 ' live and file
            form.TextBoxFolderPath.Text = folder
            form.ButtonToggleLogging.PerformClick()
            form.ButtonStartRadioTest.PerformClick()
            Assert.True(form.ButtonStopRadioTest.Enabled)
            Assert.True(WaitFor(Function() form.ChartModel.ChartValues(form.ChartModel.ChartValues.Count - 1).counter > 0, 20))
            Assert.True(Integer.Parse(form.LabelPacketCounterValue.Text) > 0)
            Assert.True(Integer.Parse(form.LabelQValue.Text) < 0)
            form.ButtonStopRadioTest.PerformClick()
            Assert.True(form.ButtonStartRadioTest.Enabled)
            form.ButtonToggleLogging.PerformClick()

            Dim logs As String() = Directory.GetFiles(Path.Combine(folder, "A-10001"), "RadioTest_*.rdd")
            Assert.Single(logs)
            Dim last As String() = File.ReadAllLines(logs(0)).Last().Split(";"c)

            form.ComboBoxLoggingMode.SelectedIndex = 3 ' log viewer
            form.TextBoxFolderPath.Text = Path.Combine(folder, "A-10001")
            form.ButtonRefreshLogBrowser.PerformClick()
            Assert.Equal(2, form.ComboBoxLogBrowser.Items.Count)
            form.ComboBoxLogBrowser.SelectedIndex = 1
            Dim shown As DiagDataSet = form.ChartModel.ChartValues(form.ChartModel.ChartValues.Count - 1)
            Assert.Equal(Integer.Parse(last(1)), shown.qValue)
            Assert.Equal(Integer.Parse(last(2)), shown.loss)
            Assert.Equal(New DateTime(1970, 1, 1).AddSeconds(Double.Parse(last(0))), shown.time)
            form.Close()
        End Using
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' The parser splits each ESC-led frame at non-digits: five numbers carry the channel, four do
    ''' not, and a frame with a trailing CR LF splits into one part more, which yields the
    ''' placeholder sample (counter -1, Q -120); the frames after it are parsed as before.
    ''' </summary>
    <Fact>
    Public Sub RadioFrameParserTakesBothFormatsAndMarksAFrameWithTrailingCrLf()
        FormMainTemplate.CurrentForm = 1
        SerialInterface(1) = Nothing
        Dim link As String = If(Environment.GetEnvironmentVariable("STANDIN_PORT"), "/dev/ttyUSB90")
        Using form As New FormRadioDiagnostics, device As New Pty(link), serial As New IO.Ports.SerialPort(link, 115200)
            form.Show()
            serial.Open()
            Field(form, "RadioTestStatus").SetValue(form, True)
            Dim frames As String = ChrW(27) & "7;10;61;70;3" & ChrW(27) & "11;62;70;4" & ChrW(27) & "8;12;63;70;5" & vbCrLf & ChrW(27) & "13;64;70;6" & ChrW(27)
            device.Write(Text.Encoding.ASCII.GetBytes(frames))
            Assert.True(WaitFor(Function() serial.BytesToRead = frames.Length, 5))
            Raise(form, "SerialDataHandler", serial, EventArgs.Empty)
            Field(form, "RadioTestStatus").SetValue(form, False)

            Dim parsed = CType(Field(form, "DiagDataBuffer").GetValue(form), ConcurrentQueue(Of DiagDataSet)).ToArray()
            Assert.Equal(4, parsed.Length)
            Assert.Equal({7, 10, -61, 70, 3}, {parsed(0).kanal, parsed(0).counter, parsed(0).qValue, parsed(0).min, parsed(0).loss})
            Assert.Equal({-1, 11, -62, 70, 4}, {parsed(1).kanal, parsed(1).counter, parsed(1).qValue, parsed(1).min, parsed(1).loss})
            Assert.Equal({-1, -1, -120, -1, -1}, {parsed(2).kanal, parsed(2).counter, parsed(2).qValue, parsed(2).min, parsed(2).loss})
            Assert.Equal({-1, 13, -64, 70, 6}, {parsed(3).kanal, parsed(3).counter, parsed(3).qValue, parsed(3).min, parsed(3).loss})
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UdpDiagnosisDecodesEveryPageAndResetsTheCounters()
        Using device As New StandIn("gateway7050.txt"), slave As New UdpDiagnosis(device.Device, UdpPort), form As New FormDiagnose
            form.Show()
            form.TextBox1.Text = "127.0.0.1"
            form.TextBox2.Text = UdpPort.ToString()
            form.Button1.PerformClick() ' Start, which enables Reset counters
            form.Timer1.Stop() ' ticked by hand below
            ' Pages 0 to 5 and 7 to 9 take one tick each, page 10 one per peer address (eight).
            For i = 1 To 17
                Raise(form, "Timer1_Tick", form, EventArgs.Empty)
            Next
            Assert.Equal("Run", form.Label24.Text)
            Assert.Equal({"PROFINET", "500 ms", "1", "7050", "19.6", "Master", "200 ms"},
                         {form.TB_Protocol.Text, form.TB_Filtertime.Text, form.TB_powerup_cnt.Text, form.TB_DE_type.Text, form.TB_sw_vers.Text, form.TB_master_slave.Text, form.TB_relais_timeout.Text})
            Assert.Equal({"127.0.0.11", "127.0.0.12", "0.0.0.0"}, {form.TB_IP1.Text, form.TB_IP2.Text, form.TB_IP3.Text})
            Assert.Equal({"4", "4", "1"}, {form.TB_SM1.Text, form.TB_REQ1.Text, form.TB_INITS1.Text})
            Assert.EndsWith(" ms", form.TB_DX1.Text)
            Assert.Equal({"1 ON", "2 ON", "0 OFF"}, {form.TB_RP1.Text, form.TB_RP2.Text, form.TB_RP3.Text})
            Assert.StartsWith("io-device-1", form.TB_NAME1.Text)
            Assert.StartsWith("io-device-2", form.TB_NAME2.Text)

            ' The reset (FF) goes out with the next page 0 request; pages 1 to 3 then count from zero.
            form.Button3.PerformClick()
            For i = 1 To 4
                Raise(form, "Timer1_Tick", form, EventArgs.Empty)
            Next
            Assert.Equal("3", form.TB_REQ1.Text)
        End Using
    End Sub

    ''' <summary>A slave that does not answer: each tick times out, and the fourth in a row stops polling.</summary>
    <Fact>
    Public Sub UdpDiagnosisStopsAfterFourTimedOutReplies()
        Using silent As New UdpClient(New IPEndPoint(IPAddress.Loopback, UdpPort)), form As New FormDiagnose
            form.Show()
            form.TextBox1.Text = "127.0.0.1"
            form.TextBox2.Text = UdpPort.ToString()
            form.Button1.PerformClick()
            form.Timer1.Stop() ' ticked by hand below
            For i = 1 To 3
                Raise(form, "Timer1_Tick", form, EventArgs.Empty)
            Next
            Assert.Equal("Trying to connect", form.Label24.Text)
            Raise(form, "Timer1_Tick", form, EventArgs.Empty)
            Assert.Equal("Error connecting to DATAEAGLE", form.Label24.Text)
            Assert.True(form.Button1.Enabled)
            Assert.False(form.TextBox1.ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub SerialNumberChangeWritesBlock9AndTheNextConnectReadsIt()
        Using device As New StandIn("gateway7050.txt"), serial = device.Connect()
            Assert.Equal(1, ReadConfiguration(9))
            serial.Close() ' as the device window leaves it; the dialog opens it itself
            Using form As New FormSeriennummer, closer As New Timer With {.Interval = 200}
                form.Show()
                Assert.Equal("A-10001", form.TB_Seriennummer.Text)
                Assert.Equal("B2", form.TB_Hardwarestand.Text)
                form.TB_Seriennummer.Text = "C-54321"
                form.TB_Hardwarestand.Text = "D4"
                ' Closes the "Succesfully changed" box, which waits for a click.
                AddHandler closer.Tick, Sub()
                                            For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToList()
                                                box.Close()
                                            Next
                                        End Sub
                closer.Start()
                form.B_Übernehmen.PerformClick()
            End Using
            perform_disconnect = False
            Assert.Equal("19.6D4C-54321", Text.Encoding.ASCII.GetString(device.Device.Blocks(9), 0, 13))

            If Not serial.IsOpen Then serial.Open()
            Assert.Equal(1, ReadConfiguration(9))
            Assert.Equal("D4C-54321", Text.Encoding.ASCII.GetString(Enumerable.Range(4, 9).Select(Function(i) de_konfig_buf6(i, 1)).ToArray()))
        End Using
    End Sub

    ''' <summary>
    ''' A serial number is a letter of either case, a hyphen and five digits; a hardware version an
    ''' upper-case letter and a digit. Send is enabled only when both hold.
    ''' </summary>
    <Fact>
    Public Sub SerialNumberRulesRejectMalformedInput()
        Using form As New FormSeriennummer
            form.Show()
            form.TB_Hardwarestand.Text = "B2"
            form.TB_Seriennummer.Text = "A-1234x"
            Assert.Equal({"False", "Okay"}, {form.L_Ser_okay.Text, form.L_HW_okay.Text})
            Assert.False(form.B_Übernehmen.Enabled)
            form.TB_Seriennummer.Text = "A-1234"
            Assert.Equal("False", form.L_Ser_okay.Text)
            form.TB_Seriennummer.Text = "a-12345"
            Assert.Equal("Okay", form.L_Ser_okay.Text)
            Assert.True(form.B_Übernehmen.Enabled)
            form.TB_Hardwarestand.Text = "b2"
            Assert.Equal("False", form.L_HW_okay.Text)
            Assert.False(form.B_Übernehmen.Enabled)
        End Using
    End Sub
End Class
