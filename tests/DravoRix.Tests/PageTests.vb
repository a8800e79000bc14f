Imports System.Reflection
Imports DravoRix

''' <summary>
''' The device tree's pages: each page's Load shows the configuration bytes of device window 1, and
''' an edit made through the page's own handlers lands in the right bytes.
''' </summary>
Public Class PageTests

    ''' <summary>Device window 1 with empty buffers, no superadmin and no host-program flags.</summary>
    Private Shared Sub Blank()
        FormMainTemplate.CurrentForm = 1
        Intern = False : XTremeIO = False : Gateway = False
        superadmin(1) = False
        ' Only column 1, device window 1's slot, of each listed buffer is cleared; other columns,
        ' and buffers not listed here such as de_konfig_tbus2, de_konfig_funk8 or de_konfig_radio,
        ' keep whatever earlier tests wrote.
        For Each buffer In {de_konfig_buf1, de_konfig_buf2, de_konfig_buf3, de_konfig_buf4, de_konfig_buf5, de_konfig_buf6, de_konfig_buf7, de_konfig_buf8, de_konfig_buf9, de_konfig_buf10, de_konfig_tbus1}
            For i = 0 To buffer.GetUpperBound(0) : buffer(i, 1) = 0 : Next
        Next
        ' The CAN whitelist arrays are set to Nothing rather than emptied, so a page that uses
        ' them has to create window 1's arrays itself.
        de_konfig_canid(1) = Nothing : de_konfig_canrange(1) = Nothing : de_konfig_canidoption(1) = 0
    End Sub

    Private Shared Sub Bytes(buffer As Byte(,), offset As Integer, ParamArray values As Byte())
        ' Writes consecutive bytes into window 1's column starting at offset; values running past
        ' the buffer's upper bound throw IndexOutOfRangeException.
        For i = 0 To values.Length - 1 : buffer(offset + i, 1) = values(i) : Next
    End Sub

    ''' <summary>Shows the page on a form, as the device window's panel does, which raises its Load.</summary>
    Private Shared Function Open(Of T As {Control, New})(host As Form) As T
        Dim page As New T
        ' The page is added before the host is shown, so showing the host runs its Load before the
        ' test reads any control.
        host.Controls.Add(page)
        host.Show()
        Return page
    End Function

    ''' <summary>Raises Leave on a control, as moving the focus away does.</summary>
    Private Shared Sub Leave(control As Control)
        ' OnLeave is Protected, so it is called through reflection; this runs the page's Leave
        ' handlers without any real focus change.
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ProfinetShowsAndStoresTheDeviceName()
        Blank()
        Bytes(de_konfig_buf2, 4, 103, 119, 32) ' "gw "
        Using host As New Form
            Dim page = Open(Of ControlProfinet)(host)
            ' The stored name has a trailing space byte, and the box shows it without that space.
            Assert.Equal("gw", page.TextBoxProfinetName.Text)
            page.TextBoxProfinetName.Text = "line-2"
            Leave(page.TextBoxProfinetName)
        End Using
        ' Bytes 4 to 9 hold the six ASCII characters of "line-2".
        Assert.Equal("line-2", Text.Encoding.ASCII.GetString(Enumerable.Range(4, 6).Select(Function(i) de_konfig_buf2(i, 1)).ToArray()))
        ' Byte 10, right after the name, stays 0.
        Assert.Equal(0, de_konfig_buf2(10, 1))
    End Sub

    <Fact>
    Public Sub CANOpenShowsAndStoresNodeIDAndBaudRate()
        Blank()
        ' Bytes 0 to 7 of buf8: the node ID 5 sits in byte 3 and the baud-rate index 3 in byte 7.
        Bytes(de_konfig_buf8, 0, 0, 0, 0, 5, 0, 0, 0, 3)
        Using host As New Form
            Dim page = Open(Of ControlCANOpen)(host)
            Assert.Equal(5D, page.NumericUpDownCANOpenNodeID.Value)
            Assert.Equal(3, page.ComboBoxCANOpenBaudrate.SelectedIndex)
            page.NumericUpDownCANOpenNodeID.Value = 100
            Leave(page.NumericUpDownCANOpenNodeID)
            ' The combo box gets no Leave, so its choice is stored as soon as the index changes.
            page.ComboBoxCANOpenBaudrate.SelectedIndex = 2
        End Using
        Assert.Equal(100, de_konfig_buf8(3, 1))
        Assert.Equal(2, de_konfig_buf8(7, 1))
    End Sub

    <Fact>
    Public Sub ModbusTCPShowsTheAddressModeAndStoresTheInputSize()
        Blank()
        ' buf8(18) = &H30 is the only address-mode byte set, and the page shows DHCP for it.
        de_konfig_buf8(18, 1) = &H30
        Using host As New Form
            Dim page = Open(Of ControlModbusTCP)(host)
            Assert.True(page.RadioButtonUseDHCP.Checked)
            page.NumericUpDownMBUSInputSize.Value = 300
            Leave(page.NumericUpDownMBUSInputSize)
        End Using
        ' The input size is stored high byte first: 300 = 1 * 256 + 44, so bytes 0 and 1 are 1 and
        ' 44.
        Assert.Equal({CByte(1), CByte(44)}, {de_konfig_buf2(0, 1), de_konfig_buf2(1, 1)})
    End Sub

    ''' <summary>
    ''' The assembly instances are four bytes each; a blank one (0) is below the controls' Minimum
    ''' and must not stop Load before the address mode is shown.
    ''' </summary>
    <Fact>
    Public Sub EthernetIPShowsFourByteInstancesAndGoesOnPastABlankOne()
        Blank()
        ' Input instance, big-endian in bytes 4 to 7: &H00011170 = 65536 + 4464 = 70000; bytes 8
        ' to 11 stay 0, the blank output instance.
        Bytes(de_konfig_buf2, 4, 0, 1, &H11, &H70)
        ' buf8 bytes 12 and 13 carry the address mode that must still show as DHCP after the blank
        ' instance.
        Bytes(de_konfig_buf8, 12, &H80, &H10)
        Using host As New Form
            Dim page = Open(Of ControlEthernetIP)(host)
            Assert.Equal(70000D, page.NumericUpDownInputAssemblyInstance.Value)
            Assert.True(page.RadioButtonUseDHCP.Checked)
            page.NumericUpDownOutputAssemblyInstance.Value = 70001
            Leave(page.NumericUpDownOutputAssemblyInstance)
        End Using
        ' 70001 is &H00011171, so only the lowest byte of the output instance changes, from &H70
        ' to &H71.
        Assert.Equal({CByte(0), CByte(1), CByte(&H11), CByte(&H71)}, Enumerable.Range(8, 4).Select(Function(i) de_konfig_buf2(i, 1)).ToArray())
    End Sub

    <Fact>
    Public Sub ProfibusDPShowsTheBaudCodeAndStoresTheAddress()
        Blank()
        Bytes(de_konfig_buf8, 0, 3, 5)
        Using host As New Form
            Dim page = Open(Of ControlProfibusDP)(host)
            ' buf8(0) = 3 shows as 187.5 kBit/s, and buf8(1) = 5 is the station address.
            Assert.Equal("187.5 kBit/s", page.ComboBoxBaudrate.Text)
            Assert.Equal(5D, page.NumericUpDownProfibusAddress.Value)
            page.NumericUpDownProfibusAddress.Value = 9
            Leave(page.NumericUpDownProfibusAddress)
        End Using
        Assert.Equal(9, de_konfig_buf8(1, 1))
    End Sub

    <Fact>
    Public Sub EtherCATShowsAndStoresTheDataSizes()
        Blank()
        Bytes(de_konfig_buf2, 0, 1, 0, 0, 32)
        Using host As New Form
            Dim page = Open(Of ControlEtherCAT)(host)
            ' Sizes are two bytes each, high byte first: bytes 0 and 1 = 1, 0 give 256, and bytes
            ' 2 and 3 = 0, 32 give 32.
            Assert.Equal(256D, page.NumericUpDownECATInputSize.Value)
            Assert.Equal(32D, page.NumericUpDownECATOutputSize.Value)
            page.NumericUpDownECATOutputSize.Value = 1024
            Leave(page.NumericUpDownECATOutputSize)
        End Using
        ' 1024 = 4 * 256 + 0 lands in bytes 2 and 3.
        Assert.Equal({CByte(4), CByte(0)}, {de_konfig_buf2(2, 1), de_konfig_buf2(3, 1)})
    End Sub

    ''' <summary>Intern only: the chooser shows buf1(16) through FB_Type and stores the tree's codes.</summary>
    <Fact>
    Public Sub FieldbusChooserShowsAndStoresTheFieldbusCode()
        Blank()
        de_konfig_buf1(16, 1) = 13
        Using host As New Form
            Dim page = Open(Of Fieldbus)(host)
            Assert.Equal("Open Modbus TCP", page.ComboBoxFieldbusSelect.Text)
            page.ComboBoxFieldbusSelect.SelectedIndex = 6
        End Using
        ' The combo index is not the stored code: index 6 stores 17, while code 13 showed as "Open
        ' Modbus TCP".
        Assert.Equal(17, de_konfig_buf1(16, 1))
    End Sub

    ''' <summary>Intern only (the "Gateway" node).</summary>
    <Fact>
    Public Sub GatewayShowsTheFieldbusAndRoutingAndStoresABackplaneSlot()
        Blank()
        de_konfig_buf1(16, 1) = 14
        de_konfig_buf4(1, 1) = &H83 ' mode &H80 with the targets FB and TBUS 1
        Using host As New Form
            Dim page = Open(Of ControlGateway)(host)
            ' Code 14 in buf1(16) shows as index 3, and &H83 in buf4(1) gives mapping index 1 with
            ' both radio targets checked.
            Assert.Equal(3, page.ComboBoxFieldbusType.SelectedIndex)
            Assert.Equal(1, page.ComboBoxDataMappingMode.SelectedIndex)
            Assert.True(page.CheckBoxRadio2FB.Checked And page.CheckBoxRadio2TBUS1.Checked)
            page.ComboBoxBackplaneSlot5.SelectedIndex = 4
        End Using
        Assert.Equal(4, de_konfig_buf4(21, 1))
        ' Choosing a backplane slot writes buf4(21) and leaves the routing byte at &H83.
        Assert.Equal(&H83, de_konfig_buf4(1, 1))
    End Sub

    <Fact>
    Public Sub DeviceInformationShowsTheDeviceBytes()
        Blank()
        Bytes(de_konfig_buf1, 6, AscW("2"c), AscW("7"c), AscW("3"c), AscW("0"c))
        de_konfig_buf1(16, 1) = 14
        de_konfig_buf1(30, 1) = 2
        de_konfig_buf4(23, 1) = 1
        ' Split by position: "21.0" is the software version, "C1" the hardware version and
        ' "A-30003" the serial number.
        Dim version = Text.Encoding.ASCII.GetBytes("21.0C1A-30003")
        Bytes(de_konfig_buf6, 0, version)
        Using host As New Form
            Dim page = Open(Of ControlDeviceInfo)(host)
            Assert.EndsWith(" 2730", page.GroupBoxDeviceInformation.Text)
            Assert.Equal({"Compact", "A-30003", "C1", "21.0", "EtherNet/IP", "Bluetooth LE"}, {page.LabelDETypeValue.Text, page.LabelSerialNrValue.Text, page.LabelHardwareVersionValue.Text, page.LabelSoftwareVersionValue.Text, page.LabelFieldbusValue.Text, page.Label4.Text})
        End Using
    End Sub

    <Fact>
    Public Sub BackplaneListsTheSlotsAndAddsAModule()
        Blank()
        de_konfig_buf4(21, 1) = 4
        Using host As New Form
            Dim page = Open(Of ControlBackplaneBus)(host)
            Assert.Equal("IO Module", page.TreeViewBPBModules.Nodes(0).Nodes(4).Text)
            page.TreeViewBPBModules.SelectedNode = page.TreeViewBPBModules.Nodes(0).Nodes(1)
            page.ComboBoxModuleType.SelectedIndex = 3
            page.ButtonAdd.PerformClick()
            Assert.Equal("Option Pi", page.TreeViewBPBModules.Nodes(0).Nodes(1).Text)
        End Using
        ' Adding a module to slot 1 also changes buf1(11) and de_konfig_tbus2(5), which Blank does
        ' not clear.
        Assert.Equal(3, de_konfig_buf1(11, 1))
        Assert.Equal(2, de_konfig_tbus2(5, 1))
    End Sub

    ''' <summary>
    ''' The module dialog edits the slot's tbus buffer, which Download sends as block 168 on a
    ''' Compact gateway.
    ''' </summary>
    <Fact>
    Public Sub BackplaneModuleSizeReachesTheDevice()
        Blank()
        Using device As New StandIn("blegateway2730.txt"), serial = device.Connect()
            Using form As New FormBackplaneConfigurevb With {.ModuleType = 3, .ModuleIdx = 0}
                form.Show()
                form.NumericUpDownInputDataSize.Value = 600
                Leave(form.NumericUpDownInputDataSize)
            End Using
            ' The dialog is already closed here, so the size must have reached the buffer when
            ' Leave ran.
            Assert.Equal(1, SendConfiguration(168))
            ' 600 = 2 * 256 + 88 arrives high byte first in bytes 1 and 2 of block 168.
            Assert.Equal({CByte(2), CByte(88)}, {device.Device.Blocks(168)(1), device.Device.Blocks(168)(2)})
        End Using
    End Sub

    <Fact>
    Public Sub DPParameterListsTheSlavesAndRemovesOne()
        Blank()
        ' Every slave entry is filled with 127; then entry 0 gets address 5, which becomes the
        ' tree's only slave.
        For i = 0 To 31 : de_konfig_buf2(i, 1) = 127 : Next
        de_konfig_buf2(0, 1) = 5 : de_konfig_buf3(0, 1) = 2
        de_konfig_buf1(12, 1) = 127 : de_konfig_buf1(17, 1) = 20
        Using host As New Form
            Dim page = Open(Of ControlDE3000)(host)
            Assert.Equal("DP Slave Addr.5", page.TreeView1.Nodes(0).Nodes(0).Text)
            page.TreeView1.SelectedNode = page.TreeView1.Nodes(0).Nodes(0)
            page.Button2.PerformClick()
            page.NumericUpDown1.Value = 3.5D
        End Using
        ' Removing the slave writes 127 back into entry 0, the same value as the other unused
        ' entries.
        Assert.Equal(127, de_konfig_buf2(0, 1))
        ' The numeric value is stored times ten: 3.5 becomes 35, and the preset 20 stood for 2.0.
        Assert.Equal(35, de_konfig_buf1(17, 1))
    End Sub

    <Fact>
    Public Sub AdvancedDPShowsMPITimingAndStoresYLink()
        Blank()
        Bytes(de_konfig_buf3, 16, 1, 159, 25, 15)
        Using host As New Form
            Dim page = Open(Of ControlAdvancedDP)(host)
            Assert.True(page.RB_MPI.Checked)
            page.RB_YLink.Checked = True
        End Using
        Assert.Equal(8, de_konfig_buf4(25, 1))
    End Sub

    <Fact>
    Public Sub AdvancedPNShowsAndStoresTheUDPPort()
        Blank()
        ' The UDP port is big-endian in bytes 10 and 11: &H1F90 = 8080.
        Bytes(de_konfig_buf4, 10, &H1F, &H90)
        superadmin(1) = True
        Using host As New Form
            Dim page = Open(Of ControlAdvancedPN)(host)
            Assert.Equal("8080", page.TextBoxUDPPort.Text)
            page.TextBoxUDPPort.Text = "8081"
            Leave(page.TextBoxUDPPort)
        End Using
        ' 8081 = &H1F91, so only the low byte changes.
        Assert.Equal(&H91, de_konfig_buf4(11, 1))
    End Sub

    <Fact>
    Public Sub EthernetShowsTheDiagnosticSlaveAndStoresItsPort()
        Blank()
        ' The Modbus port is big-endian in bytes 5 and 6: &H01F6 = 502, and 503 will give &H01F7.
        Bytes(de_konfig_buf2, 5, 1, &HF6)
        Bytes(de_konfig_buf2, 7, Enumerable.Repeat(CByte(127), 25).ToArray())
        Bytes(de_konfig_buf6, 0, AscW("1"c), AscW("9"c))
        de_konfig_buf1(12, 1) = 127
        de_konfig_buf1(17, 1) = 20
        Using host As New Form
            Dim page = Open(Of ControlPNParameter)(host)
            Assert.True(page.CB_Diagslave.Checked)
            Assert.Equal("No DP-Slave configured", page.TreeView1.Nodes(0).Text) ' switch, IP and port are no slaves
            Assert.Equal("502", page.TB_Port.Text)
            page.TB_Port.Text = "503"
            Leave(page.TB_Port)
        End Using
        Assert.Equal(&HF7, de_konfig_buf2(6, 1))
    End Sub

    <Fact>
    Public Sub AdvancedEthernetShowsTheVLANAndStoresTheRepeatTime()
        Blank()
        ' Bytes 17 and 18 form &HA345: its top three bits give priority 5, and its low twelve bits
        ' &H345 give VLAN ID 837.
        Bytes(de_konfig_buf10, 15, &H81, 0, &HA3, &H45)
        Using host As New Form
            Dim page = Open(Of ControlAdvancedEthernet)(host)
            Assert.True(page.CB_VLAN.Checked)
            Assert.Equal({5, 837}, {CInt(page.CB_Prio.SelectedItem), CInt(page.CB_VLAN_ID.SelectedItem)})
            page.NumericUpDownUDPRepeatTime.Value = 60
            Leave(page.NumericUpDownUDPRepeatTime)
        End Using
        ' The repeat time is stored as a plain byte in buf1(4).
        Assert.Equal(60, de_konfig_buf1(4, 1))
    End Sub

    <Fact>
    Public Sub IntIOPortListsTheCardsAndAddsOne()
        Blank()
        de_konfig_buf4(21, 1) = 1
        Using host As New Form
            Dim page = Open(Of ControlINTIO)(host)
            ' buf4(21) = 1 lists one card at address 1; adding another puts it at address 2 and
            ' changes buf1(10).
            Assert.Equal("Adress 1: 6IO/2AI/2AO (0-10V)", page.TreeView1.Nodes(0).Text)
            page.ComboBox2.SelectedIndex = 2
            page.Button1.PerformClick()
            Assert.Equal("Adress 2: 8IO Relais", page.TreeView1.Nodes(1).Text)
        End Using
        Assert.Equal(3, de_konfig_buf1(10, 1))
    End Sub

    ''' <summary>Intern only (the X-treme's "IO Module" node).</summary>
    <Fact>
    Public Sub IOModuleShowsAndStoresTheModuleType()
        Blank()
        de_konfig_buf4(21, 1) = 25
        Using host As New Form
            Dim page = Open(Of ControlIOModule)(host)
            Assert.Equal(5, page.ComboBoxModuleType.SelectedIndex)
            page.ComboBoxModuleType.SelectedIndex = 10
        End Using
        ' For these two cases the stored value is the index plus 20: 25 shows as index 5, and
        ' index 10 stores 30.
        Assert.Equal(30, de_konfig_buf4(21, 1))
    End Sub

    <Fact>
    Public Sub SpecialShowsTheRS232SettingsAndEditsARawByte()
        Blank()
        de_konfig_buf1(21, 1) = 3
        Using host As New Form
            Dim page = Open(Of SONDERMENUE)(host)
            Assert.Equal("9600 Bit/s", page.ComboBox4.Text)
            page.ComboBox1.SelectedIndex = 7
            page.ComboBox2.SelectedIndex = 3
            page.ComboBox3.SelectedIndex = 9
            Leave(page.ComboBox3)
        End Using
        ' After the three choices and Leave on ComboBox3, buf8(3) holds 9, ComboBox3's index.
        Assert.Equal(9, de_konfig_buf8(3, 1))
    End Sub

    ''' <summary>
    ''' The whitelist is kept per device window; a range goes in through FormCANWhitelistAdd, which
    ''' the page fills with this window's arrays, and Remove frees its slot again.
    ''' </summary>
    <Fact>
    Public Sub CANWhitelistAddsARangeThroughTheDialogAndRemovesIt()
        Blank()
        ' ButtonAddRange opens the dialog modally, so the timer's Tick, which runs inside that
        ' dialog's message loop, fills and accepts it.
        Using host As New Form, answer As New Timer With {.Interval = 200}
            Dim page = Open(Of ControlCAN)(host)
            AddHandler answer.Tick, Sub()
                                        For Each dialog In Application.OpenForms.OfType(Of FormCANWhitelistAdd)().ToList()
                                            ' The timer is stopped before the dialog is filled, so
                                            ' the next tick cannot try to answer it a second time.
                                            answer.Stop()
                                            dialog.TextBoxCANIDMin.Text = "0x200"
                                            dialog.TextBoxCANIDMax.Text = "0x2FF"
                                            dialog.ButtonAdd.PerformClick()
                                        Next
                                    End Sub
            answer.Start()
            page.ButtonAddRange.PerformClick()
            ' The range is listed with four hex digits per bound.
            Assert.Equal("0x0200 - 0x02FF", page.ListBoxWhitelist.Items(0))
            Assert.Equal(&H2FFUI, de_konfig_canrange(1)(0).IDMax)
            page.ListBoxWhitelist.SelectedIndex = 0
            page.ButtonRemove.PerformClick()
            Assert.Equal(0, page.ListBoxWhitelist.Items.Count)
        End Using
        ' Remove clears the range's slot, so IDMin of entry 0 is back to 0.
        Assert.Equal(0UI, de_konfig_canrange(1)(0).IDMin)
    End Sub

    ''' <summary>With 29-bit IDs an ID stored with its send-on-change flag (bit 15) is still found as a duplicate.</summary>
    <Fact>
    Public Sub CANWhitelistRefusesAnExtendedIDStoredWithItsSendOnChangeFlag()
        ' Option 1 selects 29-bit IDs; entry 0 already holds &H123 with bit 15 set.
        Using dialog As New FormCANWhitelistAdd With {.CANIDOption = 1, .CANIDListMax = 63}
            dialog.WhiteListCANIDs(0) = &H8123UI
            dialog.Show()
            dialog.TextBoxCANID.Text = "0x123"
            ClosingMessageBoxes(dialog, Sub() dialog.ButtonAdd.PerformClick())
            ' Entry 1 stays 0: the dialog matched 0x123 against the stored &H8123 and added
            ' nothing.
            Assert.Equal(0UI, dialog.WhiteListCANIDs(1))
        End Using
    End Sub
End Class
