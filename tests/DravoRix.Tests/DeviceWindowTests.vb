Imports System.Reflection
Imports DravoRix

''' <summary>
''' The device window's jobs (FormDeviceTemplate with the program's FormDevice, in the program's
''' FormMain) against the device stand-in: port selection, connect and tree, download, reload,
''' disconnect, the .cfg files and the device windows.
''' </summary>
Public Class DeviceWindowTests

    ''' <summary>A device window in slot 1, shown, with nothing connected.</summary>
    Private Shared Function OpenWindow() As DATAEAGLE_Wizard.FormDevice
        GlobalDeviceName = "Dataeagle"
        Gateway = False : XTremeIO = False
        FormMainTemplate.CurrentForm = 1
        Dim window As New DATAEAGLE_Wizard.FormDevice With {.Text = "Test - Dataeagle 1"}
        window.Show()
        Application.DoEvents()
        Return window
    End Function

    ''' <summary>Connects the window to the stand-in with manual port selection, as a user does.</summary>
    Private Shared Sub ConnectManually(window As FormDeviceTemplate, device As StandIn)
        window.CheckBoxAutoCOMPort.Checked = False
        window.ComboBoxSerialPorts.Items.Add(device.PortName)
        window.ComboBoxSerialPorts.SelectedItem = device.PortName
        window.ButtonConnect.PerformClick()
    End Sub

    ''' <summary>The tree as text: node(children,...).</summary>
    Private Shared Function Render(nodes As TreeNodeCollection) As String
        Return String.Join(",", nodes.Cast(Of TreeNode).Select(Function(n) n.Text & If(n.Nodes.Count > 0, "(" & Render(n.Nodes) & ")", "")))
    End Function

    <Theory>
    <InlineData("gateway7050.txt", "Dataeagle 7050 DP Gateway(Classic,Serialnumber: A-10001,Hardwareversion: B2,Softwareversion: 19.6,Radio(Bluetooth LE),Interface(PROFINET IO,Backplane),Other)")>
    <InlineData("xtreme2730.txt", "Dataeagle X-treme IO 2730 Master(Serialnumber: A-20002,Hardwareversion: B1,Softwareversion: 20.5,Radio(Bluetooth LE,Security),Interface(Backplane),Other)")>
    <InlineData("blegateway2730.txt", "Dataeagle 2730 Gateway(Compact,Serialnumber: A-30003,Hardwareversion: C1,Softwareversion: 21.0,Radio(Bluetooth LE,Security),Interface(Modbus TCP,Backplane),Other)")>
    Public Sub ConnectOnAChosenPortReadsTheDeviceAndBuildsItsTree(file As String, tree As String)
        Using device As New StandIn(file), window = OpenWindow()
            device.Device.Blocks(2)(4) = Asc("q")
            ConnectManually(window, device)
            Assert.Equal(tree, Render(window.TreeViewDevice.Nodes))
            Assert.Equal(Asc("q"), CInt(de_konfig_buf2(4, 1)))
            Assert.False(window.ButtonConnect.Enabled)
        End Using
    End Sub

    ''' <summary>With several answering ports, the scan lists each with its type and serial number for the choice.</summary>
    <Fact>
    Public Sub TheScanOfAnsweringPortsFillsThePortChoice()
        Using device As New StandIn("gateway7050.txt"), window = OpenWindow()
            SerialInterface(1) = New IO.Ports.SerialPort With {.BaudRate = 115200}
            COMPorts(0, 1) = device.PortName
            COMPortsCnt(1) = 1
            GetType(FormDeviceTemplate).GetMethod("ScanAllSerialDevices", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(window, Nothing)
            Dim choice = Global.DravoRix.My.MyProject.Forms.FormSerialPortsTemplate.ComboBoxDESelection
            Assert.Equal(device.PortName & " -> Dataeagle: 7050D, Serial Nr.: A-10001", choice.Items.Cast(Of String).Single())
            COMPortsCnt(1) = 0
        End Using
    End Sub

    ''' <summary>Download checks the device, writes every block back and flashes; the device then holds the new values.</summary>
    <Fact>
    Public Sub DownloadWritesEveryBlockBackToTheDevice()
        Using device As New StandIn("blegateway2730.txt"), window = OpenWindow()
            ConnectManually(window, device)
            de_konfig_buf2(4, 1) = Asc("d")
            de_konfig_funk8(479, 1) = &H23
            de_konfig_radio(20, 0, 1) = &H14
            window.ButtonSaveParameter.PerformClick()
            Assert.Equal("Download complete", window.ToolStripStatusLabelConnection.Text)
            Assert.Equal(Asc("d"), CInt(device.Device.Blocks(2)(4)))
            Assert.Equal(&H23, CInt(device.Device.Blocks(223)(239)))
            Assert.Equal(&H14, CInt(device.Device.Blocks(DeviceStandIn.Device.BlockId(173, 20))(0)))
        End Using
    End Sub

    ''' <summary>Reload data reads the device again; Disconnect asks while parameters are unsaved, then empties the window.</summary>
    <Fact>
    Public Sub ReloadRereadsTheDeviceAndDisconnectAsksWhenUnsaved()
        Using device As New StandIn("gateway7050.txt"), window = OpenWindow(), answers As New Dialogs
            ConnectManually(window, device)
            device.Device.Blocks(9)(12) = Asc("9")
            window.ToolStripMenuItemReload.PerformClick()
            Assert.Contains("Serialnumber: A-10009", Render(window.TreeViewDevice.Nodes))
            IsParameterSaved(1) = False
            answers.Answer = DialogResult.Cancel
            window.ButtonDisconnect.PerformClick()
            Assert.Equal({"Parameter not saved. Disconnect?"}, answers.Messages)
            Assert.True(window.ButtonDisconnect.Enabled)
            answers.Answer = DialogResult.OK
            window.ButtonDisconnect.PerformClick()
            Assert.Equal("Please connect Dataeagle to PC", Render(window.TreeViewDevice.Nodes))
            Assert.True(window.ButtonConnect.Enabled)
        End Using
    End Sub

    ''' <summary>Save as, and then Save, write the buffers and their MD5 to a .cfg file; Open reads it into a new window with its tree, and a changed byte gives "File is corrupt".</summary>
    <Fact>
    Public Sub SaveAsAndOpenRoundTripAndACorruptFileIsRefused()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "DeviceWindowTests.cfg")
        IO.File.Delete(path)
        ' Mono's file dialog hangs when the folder it used last is gone: it starts in the file's folder.
        Type.GetType("System.Windows.Forms.MWFConfig, System.Windows.Forms").GetMethod("SetValue").Invoke(Nothing, {"FileDialog", "LastFolder", IO.Path.GetDirectoryName(path)})
        Using main As New DATAEAGLE_Wizard.FormMain, answers As New Dialogs With {.FileName = path}
            main.Show()
            Application.DoEvents()
            FormMainTemplate.CurrentForm = 1
            For i = 0 To 3 : de_konfig_buf1(6 + i, 1) = CByte(Asc("2730"(i))) : Next
            de_konfig_buf1(30, 1) = 5
            de_konfig_funk8(100, 1) = &H42
            de_konfig_tbus5(200, 1) = &H43
            main.SaveAsToolStripMenuItem.PerformClick()
            de_konfig_funk8(100, 1) = &H44
            main.SaveToolStripButton.PerformClick()
            main.OpenToolStripMenuItem.PerformClick()
            Application.DoEvents()
            Assert.Equal(&H44, CInt(de_konfig_funk8(100, 2)))
            Assert.Equal(&H43, CInt(de_konfig_tbus5(200, 2)))
            Dim opened = CType(main.MdiChildren.Single(Function(f) f.Text.StartsWith("DeviceWindowTests.cfg")), FormDeviceTemplate)
            Assert.StartsWith("Dataeagle X-treme IO 2730 Master(", Render(opened.TreeViewDevice.Nodes))

            Dim bytes = IO.File.ReadAllBytes(path)
            bytes(100) = bytes(100) Xor CByte(1)
            IO.File.WriteAllBytes(path, bytes)
            main.OpenToolStripMenuItem.PerformClick()
            Application.DoEvents()
            Assert.Equal({"File is corrupt"}, answers.Messages)
            Assert.Equal(2, main.MdiChildren.Length)
            Assert.False(FormMainTemplate.ChildFormNumber(3))
        End Using
        IO.File.Delete(path)
    End Sub

    ''' <summary>New window adds device windows up to 10; closing one frees its own slot and says so in the main window.</summary>
    <Fact>
    Public Sub NewWindowsUpToTenAndClosingOneFreesItsSlot()
        Using main As New DATAEAGLE_Wizard.FormMain, answers As New Dialogs
            main.Show()
            Application.DoEvents()
            For i = 2 To 11
                main.NewWindowToolStripMenuItem.PerformClick()
                Application.DoEvents()
            Next
            Assert.Equal(10, main.MdiChildren.Length)
            Assert.Equal({"Max. 10 Dataeagle supported"}, answers.Messages)
            Dim third = main.MdiChildren.Single(Function(f) f.Text.EndsWith(" 3"))
            third.Activate()
            Application.DoEvents()
            third.Close()
            Application.DoEvents()
            Assert.Equal({False, True, True, False, True}, FormMainTemplate.ChildFormNumber.Skip(0).Take(5).ToArray())
            Assert.Equal("Dataeagle 3 Closed", main.ToolStripStatusLabel.Text)
            main.CloseAllToolStripMenuItem.PerformClick()
            Application.DoEvents()
            Assert.Empty(main.MdiChildren)
        End Using
    End Sub

    ''' <summary>
    ''' Answers the modal dialogs the jobs open, from a timer on the test's thread: a file dialog
    ''' gets FileName and is accepted, a message box is noted in Messages and closed with Answer.
    ''' </summary>
    Private Class Dialogs
        Implements IDisposable

        Public FileName As String
        Public Answer As DialogResult = DialogResult.OK
        Public ReadOnly Messages As New List(Of String)
        Private WithEvents Ticker As New Timer With {.Interval = 200, .Enabled = True}

        Private Shared Function Field(owner As Object, name As String) As Object
            Dim type As Type = owner.GetType()
            While type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
                type = type.BaseType
            End While
            Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
        End Function

        Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
            For Each form In Application.OpenForms.Cast(Of Form).ToList()
                Select Case form.GetType().Name
                    Case "MessageBoxForm"
                        Messages.Add(CStr(Field(form, "msgbox_text")))
                        form.DialogResult = Answer
                    Case "DialogForm"
                        Dim dialog = Field(form, "owner")
                        CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = FileName
                        CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                End Select
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Ticker.Dispose()
        End Sub
    End Class
End Class
