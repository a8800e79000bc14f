' Drives one MDI child window that finds a serial-attached device, reads its configuration blocks,
' shows them as a tree of pages and writes edited blocks back. Every per-device value lives in
' shared arrays indexed by CurrentForm. MDI_check sets CurrentForm from the last character of the
' window title each time the window is activated, so every handler acts on the slot of the active
' window. A session runs Connect (probe ports, open, ReadDataeagle, TreeView_Create, close), then
' tree clicks that swap editor controls into PanelDeviceMain, then Save. Save reopens the port,
' checks that the same device is attached, and sends the blocks followed by a flash command. The
' port is closed between these steps, and each step reopens it itself.
Imports System.IO.Ports.SerialPort
Imports System.Threading
Imports DravoRix.FormMainTemplate

''' <summary>
''' GetDeviceName, FormDevice_Load, ResetPortSettings and TreeView_Create are Overridable, so a
''' derived form can change naming, startup, port reset and tree finishing. The TreeViewAdd helpers
''' read only the buffers filled by ReadDataeagle, so their nodes are meaningful only after a
''' successful read for the current slot.
''' </summary>
Public Class FormDeviceTemplate
    'Variable for COM-Port-Auto-Detection
    Dim ports() As String = IO.Ports.SerialPort.GetPortNames()

    ''' <summary>
    ''' FormDevice_Load puts this same instance back into PanelDeviceMain each time it runs, while
    ''' TreeView_Create adds a fresh ControlDefault instead.
    ''' </summary>
    Private Startscreen As New ControlDefault
    Private Radio As New ControlRadioBluetooth
    Private Other As New ControlOther
    Dim xyz As Boolean = False

    Private Sub ToolStripSplitButton1_ButtonClick(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Runs after auto-detection found more than one answering port. For each entry in COMPorts it
    ''' opens the port, reads blocks 1, 7 and 9, and adds a line "PORT -&gt; name, Serial Nr.: ..."
    ''' to the selection dialog. Every port's reads fill the same CurrentForm buffer slot, so each
    ''' port's strings are built right after its own reads, before the next port overwrites them.
    ''' ButtonConnect_Click later splits on the " -&gt; " separator to recover the port name.
    ''' </summary>
    Private Sub ScanAllSerialDevices()
        ' Indexed by the loop counter i; the bounds 0 to 10 give eleven entries.
        Dim DESerialNumber(10) As String
        Dim DeviceType(10) As String

        FormSerialPortsTemplate.ComboBoxDESelection.Items.Clear()

        ' COMPortsCnt and COMPorts come from the probe loop in ButtonConnect_Click. A SerialPort's
        ' PortName cannot be changed while it is open, which is why every path below closes the
        ' port before the next iteration.
        For i = 0 To COMPortsCnt(CurrentForm) - 1
            SerialInterface(CurrentForm).PortName = COMPorts(i, CurrentForm)

            Try
                ' cnt counts failed reads of the current block and err records whether any block
                ' failed. Example: block 1 answering 1 on the third call leaves cnt at 2 and err
                ' False, while ten non-1 answers set err and exit that loop. cnt is reset before
                ' blocks 7 and 9 but err never is, so one failed block rejects the port while the
                ' later blocks are still tried, each with its own ten attempts.
                Dim cnt As Integer = 0
                Dim err As Boolean = False
                SerialInterface(CurrentForm).Open()

                'Suche Dataeagle am Port
                While ReadConfiguration(1) <> 1

                    cnt = cnt + 1
                    If cnt = 10 Then
                        err = True
                        Exit While
                    End If

                End While

                cnt = 0
                'Lesen Kontrollfunktion (Schalter, Eeprom, Varistor, MAC)
                While ReadConfiguration(7) <> 1

                    cnt = cnt + 1
                    If cnt = 10 Then
                        err = True
                        Exit While
                    End If

                End While

                cnt = 0
                'Lesen Geräteversion und Funktion
                While ReadConfiguration(9) <> 1

                    cnt = cnt + 1
                    If cnt = 10 Then
                        err = True
                        Exit While
                    End If

                End While

                If Not err Then
                    ' The device type is five characters: bytes 6 to 9 of buffer 1 followed by
                    ' byte 9 of buffer 4, each turned into a character with Chr. The serial number
                    ' is bytes 6 to 12 of buffer 6, seven characters, the same bytes that
                    ' TreeViewAddSerialNumber and TreeView_Create use.
                    DeviceType(i) = Chr(de_konfig_buf1(6, CurrentForm)) + Chr(de_konfig_buf1(7, CurrentForm)) + Chr(de_konfig_buf1(8, CurrentForm)) + Chr(de_konfig_buf1(9, CurrentForm)) + Chr(de_konfig_buf4(9, CurrentForm))
                    DESerialNumber(i) = Chr(de_konfig_buf6(6, CurrentForm)) + Chr(de_konfig_buf6(7, CurrentForm)) + Chr(de_konfig_buf6(8, CurrentForm)) + Chr(de_konfig_buf6(9, CurrentForm)) + Chr(de_konfig_buf6(10, CurrentForm)) + Chr(de_konfig_buf6(11, CurrentForm)) + Chr(de_konfig_buf6(12, CurrentForm))
                    FormSerialPortsTemplate.ComboBoxDESelection.Items.Add(COMPorts(i, CurrentForm) + " -> " + GetDeviceName(DeviceType(i), DESerialNumber(i)) + ", Serial Nr.: " + DESerialNumber(i))
                    ' Setting SelectedIndex back to 0 after every add keeps the first listed
                    ' device preselected when the dialog opens.
                    FormSerialPortsTemplate.ComboBoxDESelection.SelectedIndex = 0
                    SerialInterface(CurrentForm).Close()
                Else
                    SerialInterface(CurrentForm).Close()
                    ' The message appears once per failing port, so several bad ports give several
                    ' boxes. A failing port gets no list entry.
                    ShowMessageBox("Error reading target devices", MsgBoxStyle.OkOnly)
                End If

            Catch ex As Exception
                ' Any exception, such as a port that cannot be opened, only closes the port and
                ' moves on, with no message and no list entry.
                SerialInterface(CurrentForm).Close()
            End Try

        Next
    End Sub

    ''' <summary>
    ''' Overridable so a derived form can build its own label. The base ignores SerialNumber and
    ''' only prefixes the five-character type string.
    ''' </summary>
    Public Overridable Function GetDeviceName(DEType As String, SerialNumber As String) As String
        Return "Dataeagle: " + DEType
    End Function

    ''' <summary>
    ''' Adds a node at one of three depths. It goes at the root when nodeIdx is negative, under root
    ''' node nodeIdx otherwise, and one level further under that node's child with key childNode
    ''' when childNode is non-empty. A non-empty nodeKey becomes the node's key, so later code can
    ''' find the node by name. In the nested cases, an index out of range or a child key that
    ''' matches no node (the keyed lookup then gives Nothing) throws, and the empty Catch swallows
    ''' it, so the node is silently not added.
    ''' </summary>
    Public Sub TreeViewAdd(nodeElement As String, nodeKey As String, Optional nodeIdx As Integer = -1, Optional childNode As String = "")
        If nodeIdx < 0 Then
            If nodeKey <> "" Then
                TreeViewDevice.Nodes.Add(nodeKey, nodeElement)
            Else
                TreeViewDevice.Nodes.Add(nodeElement)
            End If
        Else
            Try
                If childNode <> "" Then
                    If nodeKey <> "" Then
                        TreeViewDevice.Nodes(nodeIdx).Nodes(childNode).Nodes.Add(nodeKey, nodeElement)
                    Else
                        TreeViewDevice.Nodes(nodeIdx).Nodes(childNode).Nodes.Add(nodeElement)
                    End If
                Else

                    If nodeKey <> "" Then
                        TreeViewDevice.Nodes(nodeIdx).Nodes.Add(nodeKey, nodeElement)
                    Else
                        TreeViewDevice.Nodes(nodeIdx).Nodes.Add(nodeElement)
                    End If

                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds at most one hardware-class node under root node 0, chosen by byte 30 of buffer 1: 1, 2
    ''' and 3 give Classic, Compact and X-treme. 0 and any other value add nothing. ReadDataeagle
    ''' sets XTremeIO when this byte is 5, a value this Select does not list, so no class node is
    ''' added in that case.
    ''' </summary>
    Public Sub TreeViewAddDeviceHardwareClass()
        If de_konfig_buf1(30, CurrentForm) <> 0 Then

            Select Case de_konfig_buf1(30, CurrentForm)
                Case 1
                    TreeViewAdd("Classic", "", 0, "")

                Case 2
                    TreeViewAdd("Compact", "", 0, "")

                Case 3
                    TreeViewAdd("X-treme", "", 0, "")
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Adds the serial-number line under root node 0 and, for some device types with new enough
    ''' firmware, a Device Information page under that root's second child. Nodes(1) is positional:
    ''' it is the serial-number node only if exactly one child, such as the hardware-class node, was
    ''' added to the root before it. If the root has fewer than two children the lookup throws, and
    ''' nothing in this method catches it.
    ''' </summary>
    Public Sub TreeViewAddSerialNumber()

        TreeViewAdd("Serialnumber: " + Chr(de_konfig_buf6(6, CurrentForm)) + Chr(de_konfig_buf6(7, CurrentForm)) + Chr(de_konfig_buf6(8, CurrentForm)) + Chr(de_konfig_buf6(9, CurrentForm)) + Chr(de_konfig_buf6(10, CurrentForm)) + Chr(de_konfig_buf6(11, CurrentForm)) + Chr(de_konfig_buf6(12, CurrentForm)), "", 0, "")

        ' Byte 9 of buffer 1 is the same byte that becomes x(3), the fourth device character, in
        ' ReadDataeagle.
        If de_konfig_buf1(9, CurrentForm) = 88 Or de_konfig_buf1(9, CurrentForm) = 120 Then

            ' Firmware gate on the first two bytes of buffer 6. With buf6(0) = 49, the second byte
            ' must be at least 9, while any buf6(0) above 49 passes whatever follows. Example: 49
            ' and 9 passes, 49 and 8 fails, 50 and 0 passes.
            If (de_konfig_buf6(0, CurrentForm) = 49 And de_konfig_buf6(1, CurrentForm) >= 9) Or de_konfig_buf6(0, CurrentForm) > 49 Then
                TreeViewDevice.Nodes(0).Nodes(1).Nodes.Add("Device Information")

            End If
        End If

    End Sub

    ''' <summary>
    ''' Hardware version is bytes 4 and 5 of buffer 6 and software version is bytes 0 to 3. Those
    ''' four software bytes drive every firmware comparison in this class, and TreeView_Create
    ''' snapshots them into Version_saved.
    ''' </summary>
    Public Sub TreeViewAddVersionInfo()

        TreeViewAdd("Hardwareversion: " + Chr(de_konfig_buf6(4, CurrentForm)) + Chr(de_konfig_buf6(5, CurrentForm)), "", 0, "")

        TreeViewDevice.Nodes(0).Nodes.Add("Softwareversion: " + Chr(de_konfig_buf6(0, CurrentForm)) + Chr(de_konfig_buf6(1, CurrentForm)) + Chr(de_konfig_buf6(2, CurrentForm)) + Chr(de_konfig_buf6(3, CurrentForm)))

    End Sub

    ''' <summary>
    ''' The key "Radio" is required because TreeViewAddDeviceFunction finds this node by key.
    ''' Without a key, every Nodes("Radio") lookup there would return Nothing.
    ''' </summary>
    Public Sub TreeViewAddRadio()

        TreeViewDevice.Nodes(0).Nodes.Add("Radio", "Radio")

    End Sub

    ''' <summary>
    ''' The key "Interface" is required for the same keyed lookups of the interface pages in
    ''' TreeViewAddDeviceFunction.
    ''' </summary>
    Public Sub TreeViewAddInterface()

        TreeViewDevice.Nodes(0).Nodes.Add("Interface", "Interface")

    End Sub

    ''' <summary>
    ''' Builds the function pages under Radio and Interface from buffer 1 bytes 5 to 8 and 16,
    ''' buffer 4 bytes 1 and 23, and the software version in buffer 6. TreeViewAddRadio and
    ''' TreeViewAddInterface must have run first, because a keyed lookup that finds no node yields
    ''' Nothing and the Add on it throws out of this method. TreeViewClick matches the node texts
    ''' added here literally, so text changed on only one side makes that page fall through to the
    ''' default control.
    ''' </summary>
    Public Sub TreeViewAddDeviceFunction()
        Select Case de_konfig_buf1(6, CurrentForm)

            ' Byte 6 equal to 55 takes this branch. Gateway pages are added only with Intern, the
            ' radio page follows buffer 4 byte 23 (1 or 2; other values add none), the fieldbus
            ' page follows byte 16, and a Backplane page is always added.
            Case 55
                If Intern Then
                    TreeViewDevice.Nodes(0).Nodes.Add("Gateway")
                    TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("Radio Select")
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Fieldbus")
                End If
                If de_konfig_buf4(23, CurrentForm) = 1 Then
                    TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("Bluetooth LE")
                ElseIf de_konfig_buf4(23, CurrentForm) = 2 Then
                    TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("Neomesh")
                End If
                ' Byte 16 selects the fieldbus, and both 9 and 16 give the "PROFINET IO" text. An
                ' unlisted value adds no page in this branch, while the byte-6 = 50 branch below
                ' adds "Interface not supported" instead.
                Select Case de_konfig_buf1(16, CurrentForm)
                    Case 9
                        TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("PROFINET IO")
                    Case 12
                        TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("EtherCAT")
                    Case 13
                        TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Modbus TCP")
                    Case 14
                        TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("EtherNet/IP")
                    Case 15
                        TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("POWERLINK")
                    Case 16
                        TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("PROFINET IO")
                    Case 17
                        TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("CANOpen")
                    Case 18
                        TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("PROFIBUS")
                    Case 19
                        TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Sercos")


                End Select
                TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Backplane")

            ' For any other byte-6 value the radio page comes from byte 7, refined by byte 8 for
            ' 51 and 55. Byte 7 = 50 and unlisted values add no radio page.
            Case Else
                Select Case de_konfig_buf1(7, CurrentForm)

                    Case 48
                        TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("2,4 GHz WLAN")
                    Case 49
                        TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("DECT")
                    Case 51
                        ' Byte 8 of 50 and of 51 both produce "869 MHz". TreeViewClick tells them
                        ' apart again by byte 8 when the page is opened.
                        If de_konfig_buf1(8, CurrentForm) = 50 Then
                            TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("869 MHz")
                        ElseIf de_konfig_buf1(8, CurrentForm) = 51 Then
                            TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("869 MHz")
                        Else : TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("900 MHz")
                        End If
                    Case 52
                        TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("4xx MHz")
                    Case 53
                        TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("GSM")
                    Case 54
                        TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("Modem")
                    Case 55
                        If de_konfig_buf1(8, CurrentForm) = 51 Then
                            TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("Bluetooth LE")

                        Else
                            TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("Bluetooth")
                        End If
                    Case 56
                        TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("5,8 GHz WLAN")

                    Case 57
                        TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("Extern Medium")

                    Case 77
                        TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("Neomesh")
                    Case 85
                        TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("UDP")
                        ' Nodes(0) is the first child of Radio, which is the UDP node just added
                        ' only when Radio had no children before.
                        TreeViewDevice.Nodes(0).Nodes("Radio").Nodes(0).Nodes.Add("Advanced Parameter")

                    Case 50


                End Select
                ' Security page gate on the software version. It passes when buf6(0) is at least
                ' 49 with buf6(1) at least 56 and buf6(3) above 52, or when buf6(0) is above 49.
                ' Example: 49, 56, _, 53 passes; 49, 56, _, 52 fails; 50 passes whatever follows.
                If (de_konfig_buf6(0, CurrentForm) >= 49 And de_konfig_buf6(1, CurrentForm) >= 56 And de_konfig_buf6(3, CurrentForm) > 52) Or de_konfig_buf6(0, CurrentForm) > 49 Then
                    TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("Security")
                End If

        End Select

        ' Runs after the Select for every device type, so with byte 6 = 85 this UDP node follows
        ' any radio page the byte-7 Select added. Nodes(1) is the second child of Radio, so
        ' Advanced Parameter lands under this UDP node only when exactly one radio page precedes
        ' it.
        If de_konfig_buf1(6, CurrentForm) = 85 Then
            TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("UDP")
            TreeViewDevice.Nodes(0).Nodes("Radio").Nodes(1).Nodes.Add("Advanced Parameter")
        End If


        ' Interface pages by byte 6: 50 gives gateway and fieldbus pages from byte 16, 49 a serial
        ' page, 51 a DP page chosen by byte 5 (0 or 1), 52 and 85 an Ethernet page, and 54 a CAN
        ' page. Any other value adds no interface page here.
        If de_konfig_buf1(6, CurrentForm) = 50 Then
            If Intern Then
                TreeViewDevice.Nodes(0).Nodes.Add("Gateway")
                TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Add("Radio Select")
                TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Fieldbus")
            End If

            Select Case de_konfig_buf1(16, CurrentForm)

                Case 1
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("MPI")
                Case 7
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("DP-Bridge")
                Case 8
                    ' The internal IO port page is left out when ReadDataeagle has set XTremeIO.
                    If Not XTremeIO Then TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Int. IO Port")
                Case 9
                    ' When bytes 7 and 8 are 55 and 51, byte 16 = 9 gets the "PROFINET IO" text,
                    ' otherwise "Profinet". TreeViewClick opens the same control for both.
                    If de_konfig_buf1(7, CurrentForm) = 55 And de_konfig_buf1(8, CurrentForm) = 51 Then
                        TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("PROFINET IO")
                    Else : TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Profinet")
                    End If
                Case 12
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("EtherCAT")
                Case 13
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Modbus TCP")
                Case 14
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("EtherNet/IP")
                Case 15
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("POWERLINK")
                Case 16
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("PROFINET IO")
                Case 17
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("CANOpen")
                Case 18
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("PROFIBUS")
                Case 19
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Sercos")
                Case Else
                    TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Interface not supported")

            End Select
            ' The byte-7/byte-8 pair that selects the PROFINET text above also adds a Backplane
            ' page.
            If de_konfig_buf1(7, CurrentForm) = 55 And de_konfig_buf1(8, CurrentForm) = 51 Then
                TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Backplane")

            End If
            If XTremeIO And Intern Then
                TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("IO Module")
            End If
        ElseIf de_konfig_buf1(6, CurrentForm) = 49 Then
            TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Serial Parameter")

        ElseIf de_konfig_buf1(6, CurrentForm) = 51 And de_konfig_buf1(5, CurrentForm) = 0 Then
            TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("DP Parameter")
            ' Nodes(0) of Interface is the DP Parameter node only when Interface had no children
            ' before. The same holds for Advanced under Ethernet in the byte-6 = 52 case.
            TreeViewDevice.Nodes(0).Nodes("Interface").Nodes(0).Nodes.Add("Advanced DP Parameter")

        ElseIf de_konfig_buf1(6, CurrentForm) = 51 And de_konfig_buf1(5, CurrentForm) = 1 Then
            TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Advanced DP Parameter")

        ElseIf de_konfig_buf1(6, CurrentForm) = 52 Then
            TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Ethernet")
            TreeViewDevice.Nodes(0).Nodes("Interface").Nodes(0).Nodes.Add("Advanced")

        ElseIf de_konfig_buf1(6, CurrentForm) = 85 Then
            TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("Ethernet")

        ElseIf de_konfig_buf1(6, CurrentForm) = 54 Then
            TreeViewDevice.Nodes(0).Nodes("Interface").Nodes.Add("CAN Parameter")
        End If

        ' Buffer 4 byte 1 = 1 adds Input Channels, whose page in TreeViewClick is an empty panel.
        If de_konfig_buf4(1, CurrentForm) = 1 Then
            TreeViewDevice.Nodes(0).Nodes.Add("Input Channels")
        End If

        ' superadmin is set by clicking the connection status label and cleared on disconnect.
        ' Special therefore appears only in a tree built while it is set, or whenever Intern is
        ' on.
        If superadmin(CurrentForm) = True Or Intern Then

            TreeViewDevice.Nodes(0).Nodes.Add("Special")

        End If

    End Sub

    Public Sub ToolStripStatusLabelConnection_Set(statusString As String)

        ToolStripStatusLabelConnection.Text = statusString


    End Sub

    Public Sub TreeViewClear()
        TreeViewDevice.Nodes.Clear()
    End Sub

    ''' <summary>
    ''' This clears the buffers of slot CurrentForm, the value last set by MDI_check. The loop
    ''' bounds must not exceed the arrays' upper bounds, or the exception ends the handler before
    ''' the forms are closed and the slot is freed. It runs on FormClosing: under Mono the next
    ''' window is activated (and takes CurrentForm) before FormClosed.
    ''' </summary>
    Private Sub FormDeviceTemplate_Close(sender As Object, e As EventArgs) Handles Me.FormClosing
        For i = 0 To 40
            de_konfig_buf1(i, CurrentForm) = 0
            de_konfig_buf2(i, CurrentForm) = 0
            de_konfig_buf3(i, CurrentForm) = 0
            de_konfig_buf4(i, CurrentForm) = 0
            de_konfig_buf5(i, CurrentForm) = 0
            de_konfig_buf6(i, CurrentForm) = 0
            de_konfig_buf7(i, CurrentForm) = 0
            de_konfig_temp(i, CurrentForm) = 0
        Next

        For i = 0 To 163
            de_konfig_buf8(i, CurrentForm) = 0
            de_konfig_buf9(i, CurrentForm) = 0
            de_konfig_buf10(i, CurrentForm) = 0
        Next

        For i = 0 To 480
            de_konfig_funk1(i, CurrentForm) = 0
            de_konfig_funk2(i, CurrentForm) = 0
            de_konfig_funk3(i, CurrentForm) = 0
            de_konfig_funk4(i, CurrentForm) = 0
            de_konfig_funk5(i, CurrentForm) = 0
            de_konfig_funk6(i, CurrentForm) = 0
            de_konfig_funk7(i, CurrentForm) = 0
            de_konfig_funk8(i, CurrentForm) = 0

        Next

        For i = 0 To 240
            de_konfig_tbus1(i, CurrentForm) = 0
            de_konfig_tbus2(i, CurrentForm) = 0
            de_konfig_tbus3(i, CurrentForm) = 0
            de_konfig_tbus4(i, CurrentForm) = 0
            de_konfig_tbus5(i, CurrentForm) = 0
        Next

        ' Clearing testPort makes a window that later reuses this slot start without a remembered
        ' port, so its FormDevice_Load disables Connect.
        testPort(CurrentForm) = Nothing
        de_konfig_canid(CurrentForm) = Nothing
        de_konfig_canrange(CurrentForm) = Nothing
        de_konfig_canidoption(CurrentForm) = 0

        FormFirmwareUpdate.Close()
        FormTerminal.Close()
        FormSeriennummer.Close()

        ' Freeing this slot is what lets the scan below see whether any other device window is
        ' still open.
        ChildFormNumber(CurrentForm) = False
        CType(MdiParent, FormMainTemplate).ToolStripStatusLabel.Text = GlobalDeviceName + " " + CurrentForm.ToString + " Closed"

        ' Scans slots 0 to 10 and leaves at the first one still in use. The Save menu items are
        ' disabled only when the scan reaches slot 10 with every slot free. Example: with slot 3
        ' still open, closing slot 7 exits at i = 3 and Save stays enabled.
        For i = 0 To 10
            If ChildFormNumber(i) Then
                Exit Sub
            Else
                If i = 10 Then
                    CType(MdiParent, FormMainTemplate).SaveToolStripMenuItem.Enabled = False
                    CType(MdiParent, FormMainTemplate).SaveAsToolStripMenuItem.Enabled = False
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Derives the slot number from the window title. The title is formatted with the product name
    ''' and version, everything but its last character is removed, and that character is converted
    ''' to Integer. Example: a title ending in "3" gives CurrentForm = 3. A last character that is
    ''' not a digit makes the conversion throw InvalidCastException. Running on every activation
    ''' keeps CurrentForm on the window the user is working in.
    ''' </summary>
    Private Sub MDI_check(sender As Object, e As EventArgs) Handles Me.Activated

        Dim check_MDI As String = String.Format(Me.Text, My.Application.Info.ProductName, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        check_MDI = check_MDI.Remove(0, check_MDI.Length - 1)
        Dim x As Integer = check_MDI
        CurrentForm = check_MDI

    End Sub
    ''' <summary>
    ''' Puts the window into its disconnected state. It fills the port list from the snapshot, sets
    ''' Connect and the status text from the auto-detect box and the remembered port, shows the
    ''' start page and one placeholder tree node, and enables File &gt; Save. ButtonDisconnect_Click
    ''' calls it again after clearing the tree, so every step here must tolerate running more than
    ''' once on the same form. An exception skips all remaining steps silently.
    ''' </summary>
    Public Overridable Sub FormDevice_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Intern Then
            ButtonNETXDiag.Visible = True
        Else
            ButtonNETXDiag.Visible = False
        End If

        Try

            ' String.Format fills the title placeholders. On a repeated call, a title with no
            ' placeholders left comes back unchanged, so the trailing slot digit that MDI_check
            ' reads survives.
            Me.Text = String.Format(Me.Text, My.Application.Info.Title, My.Application.Info.Version.Major, _
            My.Application.Info.Version.Minor)
            ComboBoxSerialPorts.Items.Clear()
            For Each port As String In ports
                ComboBoxSerialPorts.Items.Add(port)

            Next port

            ' For strings, <> Nothing treats Nothing and "" alike, so Connect is enabled only when
            ' a non-empty port name is remembered for this slot.
            If testPort(CurrentForm) <> Nothing Then
                ButtonConnect.Enabled = True
            Else : ButtonConnect.Enabled = False

            End If

            ' Auto-detect takes precedence over the remembered port: Connect is enabled and the
            ' manual list disabled, because ButtonConnect_Click probes all ports itself in this
            ' mode.
            If CheckBoxAutoCOMPort.Checked Then
                ButtonConnect.Enabled = True

                ComboBoxSerialPorts.Enabled = False
                ToolStripStatusLabelConnection.Text = "Please connect " & GlobalDeviceName & " to PC and press <Connect>"
            Else
                If ComboBoxSerialPorts.Text = Nothing Then
                    ToolStripStatusLabelConnection.Text = "Please select COM Port"

                Else : ToolStripStatusLabelConnection.Text = "Please connect " & GlobalDeviceName & " to PC and press <Connect>"
                End If

            End If

            ToolStripProgressBarReadWriteProgress.Maximum = 100
            PanelDeviceMain.Controls.Clear()
            PanelDeviceMain.Controls.Add(Startscreen)

            ' This placeholder contains "Please", which ComboBox1_SelectedIndexChanged uses to
            ' tell it apart from a device tree.
            TreeViewDevice.Nodes.Add("Please connect " & GlobalDeviceName & " to PC")
            ButtonDisconnect.Enabled = False
            ButtonSaveParameter.Enabled = False
            ButtonRefreshPorts.Enabled = True
            If Intern Then
                ' Timer2 polls the shared perform_disconnect flag, and it is started only when
                ' Intern is set.
                Timer2.Start()
            End If
            ' Closing the last device window disables File > Save and Save as; a new one enables them.
            CType(MdiParent, FormMainTemplate).SaveToolStripMenuItem.Enabled = True
            CType(MdiParent, FormMainTemplate).SaveAsToolStripMenuItem.Enabled = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Overridable reset used on disconnect. It leaves auto-detect enabled but unticked and the
    ''' manual port list enabled.
    ''' </summary>
    Public Overridable Sub ResetPortSettings()
        SetPortProperties(True, False, True)
    End Sub

    ''' <summary>
    ''' Each argument is nullable, and Nothing leaves that property as it is. Example:
    ''' SetPortProperties(Nothing, True, Nothing) only ticks the auto-detect box. That also runs
    ''' CB_Auto_CheckedChanged when the state actually changes.
    ''' </summary>
    Public Sub SetPortProperties(autoEnabled As Boolean?, checked As Boolean?, portsEnabled As Boolean?)
        If autoEnabled.HasValue Then CheckBoxAutoCOMPort.Enabled = autoEnabled.Value
        If checked.HasValue Then CheckBoxAutoCOMPort.Checked = checked.Value
        If portsEnabled.HasValue Then ComboBoxSerialPorts.Enabled = portsEnabled.Value
    End Sub

    ''' <summary>
    ''' Remembers the chosen port for this slot. When a device tree is already shown (root text
    ''' holds GlobalDeviceName and not "Please"), it also enables Save and moves the existing
    ''' SerialInterface to the new port. That move works only while the port is closed, as it is
    ''' between operations. Otherwise the assignment throws and the empty Catch also skips the
    ''' status text below.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxSerialPorts.SelectedIndexChanged
        Try
            testPort(CurrentForm) = ComboBoxSerialPorts.SelectedItem

            If testPort(CurrentForm) <> Nothing Then
                ButtonConnect.Enabled = True

                If TreeViewDevice.Nodes(0).Text.Contains(GlobalDeviceName) And Not TreeViewDevice.Nodes(0).Text.Contains("Please") Then
                    ButtonSaveParameter.Enabled = True
                    SerialInterface(CurrentForm).PortName = ComboBoxSerialPorts.SelectedItem

                End If
            ElseIf Not CheckBoxAutoCOMPort.Checked Then
                ButtonConnect.Enabled = False
            End If
            ToolStripStatusLabelConnection.Text = "Please connect " & GlobalDeviceName & " to PC and press <Connect>"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Creates a fresh 115200-baud SerialPort for the slot and picks the port: all ports are probed
    ''' in auto mode, otherwise the remembered testPort is used. It then opens the port, reads the
    ''' device with ReadDataeagle, builds the tree through TreeView_Create and closes the port
    ''' again. fehler stays True unless a port was opened, and the device is read only when it is
    ''' False. The body sits in a Try with an empty Catch, so an unexpected exception leaves the
    ''' buttons as they were at that moment.
    ''' </summary>
    Private Sub ButtonConnect_Click(sender As Object, e As EventArgs) Handles ButtonConnect.Click

        Dim fehler As Boolean = True
        Try
            SerialInterface(CurrentForm) = New System.IO.Ports.SerialPort()
            ' COMPortsCnt restarts at 0 so the probe loop refills COMPorts from index 0 for this
            ' slot.
            COMPortsCnt(CurrentForm) = 0
            SerialInterface(CurrentForm).BaudRate = 115200

            If CheckBoxAutoCOMPort.Checked Then
                ComboBoxSerialPorts.ResetText()
                ComboBoxSerialPorts.Items.Clear()
                ports = Nothing
                ports = IO.Ports.SerialPort.GetPortNames()

                For Each port As String In ports
                    ComboBoxSerialPorts.Items.Add(port)
                Next

                ' Here the bar counts probed ports: with four ports, each probe adds one step of
                ' four. Maximum is set back to 100 after the loop.
                ToolStripProgressBarReadWriteProgress.Maximum = ports.Length
                ToolStripProgressBarReadWriteProgress.Value = 0

                For i As Integer = 0 To ports.Length - 1
                    SerialInterface(CurrentForm).PortName = ports(i)
                    ToolStripStatusLabelConnection.Text = "Searching " + GlobalDeviceName + " on: " + SerialInterface(CurrentForm).PortName
                    ToolStripProgressBarReadWriteProgress.Value += 1
                    Me.Update()

                    Try
                        ' A port counts as found when EnableHostMode succeeds on it. Its name is
                        ' appended to COMPorts at index COMPortsCnt and the port is closed again,
                        ' so the next PortName assignment is allowed.
                        SerialInterface(CurrentForm).Open()

                        If EnableHostMode() Then
                            testPort(CurrentForm) = ports(i)

                            COMPorts(COMPortsCnt(CurrentForm), CurrentForm) = testPort(CurrentForm)
                            COMPortsCnt(CurrentForm) += 1

                            Try
                                SerialInterface(CurrentForm).Close()

                            Catch ex As Exception
                            End Try


                        Else

                            Try
                                SerialInterface(CurrentForm).Close()
                                ' A port that opens but does not answer clears testPort and the
                                ' port name. A port that fails to open goes straight to the outer
                                ' Catch and changes neither.
                                testPort(CurrentForm) = Nothing
                                SerialInterface(CurrentForm).PortName = Nothing
                            Catch ex As Exception
                            End Try

                        End If

                    Catch ex As Exception

                    End Try

                Next

                ToolStripProgressBarReadWriteProgress.Maximum = 100

                ' A single found port is used directly. Several ports are identified by
                ' ScanAllSerialDevices and the user picks one in FormSerialPortsTemplate.
                ' Cancelling or picking nothing clears testPort, which leads to the no-device
                ' message below.
                If COMPortsCnt(CurrentForm) = 1 Then
                    testPort(CurrentForm) = COMPorts(0, CurrentForm)
                    ComboBoxSerialPorts.SelectedText = COMPorts(0, CurrentForm)
                    ShowMessageBox(GlobalDeviceName & " detected on: " + testPort(CurrentForm).ToString, MsgBoxStyle.OkOnly)
                ElseIf COMPortsCnt(CurrentForm) > 1 Then
                    ToolStripStatusLabelConnection.Text = "Scanning... "
                    Me.Update()
                    ScanAllSerialDevices()
                    ' The port name is taken from the start of the selected entry, before the
                    ' " -> " separator that ScanAllSerialDevices writes.
                    If FormSerialPortsTemplate.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        If FormSerialPortsTemplate.ComboBoxDESelection.SelectedIndex >= 0 Then
                            Dim selectedEntry As String = FormSerialPortsTemplate.ComboBoxDESelection.SelectedItem.ToString()
                            testPort(CurrentForm) = selectedEntry.Substring(0, selectedEntry.IndexOf(" -> "))
                            ComboBoxSerialPorts.SelectedText = testPort(CurrentForm)
                        Else
                            testPort(CurrentForm) = Nothing
                        End If
                    Else
                        testPort(CurrentForm) = Nothing
                    End If
                End If

                ' Closing first makes sure PortName can be changed before the final open; the Try
                ' absorbs a Close on a port in any state.
                Try
                    SerialInterface(CurrentForm).Close()

                Catch ex As Exception
                End Try

                ' After a successful open, the auto-detect box is unticked and both port controls
                ' stay locked until disconnect. IsParameterSaved is set True so that disconnecting
                ' right after a read does not ask about unsaved changes.
                If testPort(CurrentForm) <> Nothing Then
                    Try
                        SerialInterface(CurrentForm).PortName = testPort(CurrentForm)

                        SerialInterface(CurrentForm).Open()

                        fehler = False
                        ' Unticking runs CB_Auto_CheckedChanged, which re-enables the port list.
                        ' That is why the list is disabled again on the line after next.
                        CheckBoxAutoCOMPort.Checked = False
                        CheckBoxAutoCOMPort.Enabled = False
                        ComboBoxSerialPorts.Enabled = False
                        IsParameterSaved(CurrentForm) = True

                    Catch ex As Exception
                        Beep()
                        ShowMessageBox("Error opening COM Port" + vbNewLine + ex.Message, MsgBoxStyle.OkOnly)
                        fehler = True
                    End Try
                Else
                    ' No device chosen: the bar and status are reset and fehler stays True, so the
                    ' device read below is skipped.
                    ToolStripProgressBarReadWriteProgress.Value = 0
                    ToolStripStatusLabelConnection.Text = "Please connect " & GlobalDeviceName & " to PC and press <Connect>"
                    Me.Update()
                    ShowMessageBox("No " & GlobalDeviceName & " detected", MsgBoxStyle.OkOnly)
                End If

            Else

                SerialInterface(CurrentForm).PortName = testPort(CurrentForm)

                Try
                    SerialInterface(CurrentForm).Open()

                    CheckBoxAutoCOMPort.Enabled = False
                    ComboBoxSerialPorts.Enabled = False
                    IsParameterSaved(CurrentForm) = True


                    fehler = False
                Catch ex As Exception
                    Beep()
                    ShowMessageBox("Error opening COM Port" + vbNewLine + ex.Message, MsgBoxStyle.OkOnly)
                    fehler = True
                End Try
            End If

            If fehler = False Then
                ButtonConnect.Enabled = False
                ButtonDisconnect.Enabled = True
                ButtonSaveParameter.Enabled = True
                ButtonRefreshPorts.Enabled = False
                ToolStripStatusLabelConnection.Text = "Searching device ..."
                ToolStripProgressBarReadWriteProgress.Value = 0
                Me.Refresh()

                ' ReadDataeagle needs the port open. On success the tree is finished and the port
                ' closed, so Save and the diagnostics button reopen it themselves. On failure the
                ' controls return to the unconnected layout with the port list and auto-detect box
                ' enabled.
                Dim resultReadDataeagle As Boolean = ReadDataeagle()

                If resultReadDataeagle = False Then

                    SerialInterface(CurrentForm).Close()

                    ToolStripProgressBarReadWriteProgress.Value = 0
                    ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                    ButtonConnect.Enabled = True
                    ButtonDisconnect.Enabled = False
                    ButtonRefreshPorts.Enabled = True
                    ToolStripStatusLabelConnection.Text = "Please connect " & GlobalDeviceName & " to PC and press <Connect>"
                    CheckBoxAutoCOMPort.Enabled = True
                    ComboBoxSerialPorts.Enabled = True
                ElseIf resultReadDataeagle = True Then
                    TreeView_Create()

                    SerialInterface(CurrentForm).Close()

                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns the window to its start state: it closes the port, clears the tree, resets port
    ''' settings and the Gateway and XTremeIO flags, and reruns FormDevice_Load. When
    ''' IsParameterSaved is False, which any tree click sets, the user must confirm first, and
    ''' cancelling keeps the current state. superadmin is cleared in both cases, even after a
    ''' cancel.
    ''' </summary>
    Public Sub ButtonDisconnect_Click(sender As Object, e As EventArgs) Handles ButtonDisconnect.Click
        Try
            If IsParameterSaved(CurrentForm) = True Then
                Try
                    SerialInterface(CurrentForm).Close()
                Catch ex As Exception
                End Try


                ButtonConnect.Enabled = True
                ButtonDisconnect.Enabled = False
                ButtonRefreshPorts.Enabled = True

                ToolStripStatusLabelConnection.Text = "Please connect " & GlobalDeviceName & " to PC and press <Connect>"
                ToolStripProgressBarReadWriteProgress.Value = 0
                TreeViewDevice.Nodes.Clear()
                ResetPortSettings()

                Gateway = False
                XTremeIO = False

                ' FormDevice_Load re-adds the placeholder node to the tree just cleared and
                ' re-enables File > Save.
                FormDevice_Load(Me, EventArgs.Empty)

            Else
                If Windows.Forms.DialogResult.OK = ShowMessageBox("Parameter not saved. Disconnect?", MsgBoxStyle.OkCancel) Then
                    Try
                        SerialInterface(CurrentForm).Close()
                    Catch ex As Exception
                    End Try


                    ButtonConnect.Enabled = True
                    ButtonDisconnect.Enabled = False
                    ButtonRefreshPorts.Enabled = True
                    ToolStripStatusLabelConnection.Text = "Please connect " & GlobalDeviceName & " to PC and press <Connect>"
                    ToolStripProgressBarReadWriteProgress.Value = 0
                    TreeViewDevice.Nodes.Clear()
                    ResetPortSettings()
                    Gateway = False
                    XTremeIO = False

                    FormDevice_Load(Me, EventArgs.Empty)

                End If

            End If
            superadmin(CurrentForm) = False
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Reads the configuration into this slot's shared buffers and returns True only when every
    ''' required block was read. It first wakes the device with up to four EnableHostMode attempts
    ''' 500 ms apart. It then reads a fixed chain of blocks, then device-specific blocks chosen by
    ''' the device string and software version, moving the progress bar one step per block. Any
    ''' exception returns False.
    ''' </summary>
    Private Function ReadDataeagle() As Boolean
        Dim cnt As Integer = 0
        Dim data As Byte

        Dim only_basicParameter As Boolean = False
        Dim only_basicParameter_DE7050 As Boolean = False
        Dim only_basicParameter_DE7050_ten_bytes As Boolean = False
        Try

            ' cnt ends up as the index of the last failed attempt. Example: success on the first
            ' try leaves cnt at 0. Failures on attempts 0, 1 and 2 followed by success on attempt
            ' 3 leave cnt at 2. Four failures leave cnt at 3 and the read is abandoned.
            cnt = 0
            'Schleife für max.3 Versuche zum Connecten mit Dataeagle
            For i = 0 To 3
                If EnableHostMode() Then Exit For
                cnt = i
                Thread.Sleep(500)
            Next

            If cnt = 3 Then
                'Fehler
                Return False
            End If


            ToolStripStatusLabelConnection.Text = "Reading configuration..."
            ToolStripProgressBarReadWriteProgress.Value = 0

            Me.Refresh()

            ' Blocks are read in a fixed order and each step needs the previous one to return 1.
            ' only_basicParameter is set True here only when the whole chain passes, but the
            ' device-specific part below can still set it False.
            If ReadConfiguration(1) = 1 Then
                ToolStripProgressBarReadWriteProgress.Value = 1

                If ReadConfiguration(7) = 1 Then
                    ToolStripProgressBarReadWriteProgress.Value = 2

                    If ReadConfiguration(9) = 1 Then
                        ToolStripProgressBarReadWriteProgress.Value = 3

                        If ReadConfiguration(3) = 1 Then
                            ToolStripProgressBarReadWriteProgress.Value = 4

                            If ReadConfiguration(8) = 1 Then
                                ToolStripProgressBarReadWriteProgress.Value = 5

                                If ReadConfiguration(4) = 1 Then
                                    ToolStripProgressBarReadWriteProgress.Value = 6

                                    If ReadConfiguration(2) = 1 Then
                                        ToolStripProgressBarReadWriteProgress.Value = 7

                                        If ReadConfiguration(11) = 1 Then
                                            ToolStripProgressBarReadWriteProgress.Value = 8

                                            ' Each of blocks 64 to 66 is excused by a
                                            ' software-version clause. VB's Or evaluates both
                                            ' sides, though, so the block is always requested and
                                            ' the version clause only lets the chain continue when
                                            ' that read fails. Example: buf6(0) = 49 with buf6(1)
                                            ' = 52 passes these three blocks whatever the device
                                            ' answers, while buf6(1) = 53 requires them.
                                            If (de_konfig_buf6(0, CurrentForm) <= 49 And de_konfig_buf6(1, CurrentForm) <= 52) Or ReadConfiguration(64) = 1 Then
                                                ToolStripProgressBarReadWriteProgress.Value = 9


                                                If (de_konfig_buf6(0, CurrentForm) <= 49 And de_konfig_buf6(1, CurrentForm) <= 52) Or ReadConfiguration(65) = 1 Then
                                                    ToolStripProgressBarReadWriteProgress.Value = 10

                                                    If (de_konfig_buf6(0, CurrentForm) <= 49 And de_konfig_buf6(1, CurrentForm) <= 52) Or ReadConfiguration(66) = 1 Then
                                                        ToolStripProgressBarReadWriteProgress.Value = 11


                                                        ' Blocks 67 and 68 have their own thresholds, which
                                                        ' also look at buf6(3). With 49, 53, _, 55 both are
                                                        ' excused; with 49, 53, _, 56 only block 68 is; with
                                                        ' 49, 53, _, 57 neither is.
                                                        If (de_konfig_buf6(0, CurrentForm) <= 49 And de_konfig_buf6(1, CurrentForm) <= 53 And de_konfig_buf6(3, CurrentForm) <= 55) Or ReadConfiguration(67) = 1 Then
                                                            ToolStripProgressBarReadWriteProgress.Value = 12


                                                            'mpi
                                                            If (de_konfig_buf6(0, CurrentForm) <= 49 And de_konfig_buf6(1, CurrentForm) <= 53 And de_konfig_buf6(3, CurrentForm) <= 56) Or ReadConfiguration(68) = 1 Then
                                                                ToolStripProgressBarReadWriteProgress.Value = 13
                                                                only_basicParameter = True
                                                            End If

                                                        End If

                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If


            ' The four device-type bytes of buffer 1 become characters and are compared as text.
            ' Both "7050" and any string whose second and third characters are "7" and "3" take
            ' the branch below.
            Dim x(3) As Char
            Dim DeviceString As String = String.Empty
            x(0) = Chr(de_konfig_buf1(6, CurrentForm))
            x(1) = Chr(de_konfig_buf1(7, CurrentForm))
            x(2) = Chr(de_konfig_buf1(8, CurrentForm))
            x(3) = Chr(de_konfig_buf1(9, CurrentForm))
            DeviceString = x(0) & x(1) & x(2) & x(3)

            If DeviceString = "7050" Or (x(1) = "7" And x(2) = "3") Then
                'DE 7050 / 7273 / 8523 / 1273-4 / 7533

                'RF-Config
                If de_konfig_buf1(30, CurrentForm) = 2 And x(0) = "2" Then
                    If only_basicParameter Then    ' Compact load RF-Parameter
                        ' RF blocks 168 to 172 are read only when the basic chain succeeded. A
                        ' failure ends the loop but, unlike the gateway blocks, leaves
                        ' only_basicParameter True.
                        For j = 168 To 172
                            If ReadConfiguration(j) = 1 Then
                                ToolStripProgressBarReadWriteProgress.Value += 1
                            Else : Exit For
                            End If
                        Next
                    End If
                End If

                'further configuration reads for -2 & -X
                If x(0) = "2" Then
                    ' Byte 30 of buffer 1 equal to 5 takes the X-treme path and sets XTremeIO,
                    ' which TreeViewAddDeviceFunction and TreeViewClick test. That path reads only
                    ' the eight gateway blocks 208 to 215, while every other value reads the
                    ' sixteen blocks 208 to 223.
                    If Not (de_konfig_buf1(30, CurrentForm) = 5) Then

                        'compact and classic
                        If Not de_konfig_buf4(23, CurrentForm) = 0 Then
                            ' Gateway is set as soon as buffer 4 byte 23 is non-zero, before the
                            ' gateway blocks are read, so it stays True even if one of them fails.
                            Gateway = True
                            For j = 208 To 223

                                If ReadConfiguration(j) = 1 Then
                                    ToolStripProgressBarReadWriteProgress.Value += 1
                                Else
                                    only_basicParameter = False
                                    Exit For
                                End If
                            Next
                            ' Radio-select reads need buf6(0) at least 49 with buf6(2) at least 49
                            ' and buf6(3) above 49, or buf6(0) above 49. Each of the 20 reads
                            ' passes j and 256 as further arguments, and any failure fails the
                            ' whole read.
                            If (de_konfig_buf6(0, CurrentForm) >= 49 And de_konfig_buf6(2, CurrentForm) >= 49 And de_konfig_buf6(3, CurrentForm) > 49) Or de_konfig_buf6(0, CurrentForm) > 49 Then
                                'Radioselect
                                For j = 1 To 20
                                    If ReadConfiguration(173, j, 256) = 1 Then
                                        ToolStripProgressBarReadWriteProgress.Value += 1
                                    Else
                                        only_basicParameter = False

                                        Exit For
                                    End If
                                Next
                            End If


                        End If
                    Else : XTremeIO = True

                        'Gateway for x-treme

                        If Not de_konfig_buf4(23, CurrentForm) = 0 Then
                            For j = 208 To 215

                                If ReadConfiguration(j) = 1 Then
                                    ToolStripProgressBarReadWriteProgress.Value += 1

                                Else
                                    only_basicParameter = False
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                Else
                    ' For these devices block 70 is read only with Intern, or when the fourth
                    ' character is X in either case. The version must also match one of three
                    ' alternatives, since And binds tighter than Or: buf6(0) = 49 with buf6(1) =
                    ' 56 and buf6(3) above 53, or buf6(0) = 49 with buf6(1) above 56, or buf6(0)
                    ' above 49. Any non-zero answer counts as success here, unlike other blocks,
                    ' which must return 1.
                    If Intern Or x(3) = "X" Or x(3) = "x" Then
                        If de_konfig_buf6(0, CurrentForm) = 49 And de_konfig_buf6(1, CurrentForm) = 56 And de_konfig_buf6(3, CurrentForm) > 53 _
                    Or de_konfig_buf6(0, CurrentForm) = 49 And de_konfig_buf6(1, CurrentForm) > 56 Or de_konfig_buf6(0, CurrentForm) > 49 Then
                            'READ BT-Name
                            If ReadConfiguration(70) <> 0 Then
                                ToolStripProgressBarReadWriteProgress.Value += 1
                            Else : only_basicParameter = False
                            End If
                        End If
                    End If
                End If

            Else
                ' The same block-70 rule applies to device strings outside the "7050" and 7x3
                ' family.
                If Intern Or x(3) = "X" Or x(3) = "x" Then
                    If de_konfig_buf6(0, CurrentForm) = 49 And de_konfig_buf6(1, CurrentForm) = 56 And de_konfig_buf6(3, CurrentForm) > 53 _
                    Or de_konfig_buf6(0, CurrentForm) = 49 And de_konfig_buf6(1, CurrentForm) > 56 Or de_konfig_buf6(0, CurrentForm) > 49 Then
                        'READ BT-Name
                        If ReadConfiguration(70) <> 0 Then
                            ToolStripProgressBarReadWriteProgress.Value += 1
                        Else : only_basicParameter = False
                        End If
                    End If
                End If
            End If

            If only_basicParameter Then
                ToolStripProgressBarReadWriteProgress.Value = ToolStripProgressBarReadWriteProgress.Maximum
                Return True
            Else
                ' Reading until BytesToRead reaches 0 discards leftover reply bytes, so the next
                ' exchange starts on an empty receive buffer.
                While SerialInterface(CurrentForm).BytesToRead > 0
                    data = SerialInterface(CurrentForm).ReadByte
                End While
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Asks the device for a flash checksum and shows it. After EnableHostMode it sets HostMode to
    ''' 2, sends a break and writes the three-byte command. It then polls up to 11 times at 100 ms,
    ''' about 1.1 s, for at least two reply bytes, which ProcessSerial(2) copies into de_rec. The
    ''' first reply byte must equal the command's first byte and the second, shown in hex, must be
    ''' non-zero. Every failure path shows the same Error box, and exceptions are swallowed.
    ''' </summary>
    Private Sub Get_Checksum()

        Dim cmd_array(2) As Byte


        cmd_array(0) = &HAA
        cmd_array(1) = &H21
        cmd_array(2) = 2

        Try
            If EnableHostMode() Then
                HostMode(CurrentForm) = 2
                Send_Break()
                SerialInterface(CurrentForm).Write(cmd_array, 0, cmd_array.Length)

                ' Busy-waits without sleeping until BytesToWrite reaches 0, so reply polling
                ' starts only after the command has left the output buffer.
                While SerialInterface(CurrentForm).BytesToWrite > 0
                    'warten auf senden
                End While

                For i = 0 To 10
                    If SerialInterface(CurrentForm).BytesToRead >= 2 Then
                        Exit For
                    Else
                        Thread.Sleep(100)
                    End If
                Next

                If SerialInterface(CurrentForm).BytesToRead >= 2 Then
                    ProcessSerial(2)

                Else
                    ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If


                ' The reply is checked only after ProcessSerial has filled de_rec.
                If de_rec(0, CurrentForm) = &HAA And de_rec(1, CurrentForm) > 0 Then
                    ShowMessageBox("Flash Checksum: " & Hex(de_rec(1, CurrentForm)), MsgBoxStyle.OkOnly)

                Else
                    ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                End If

            Else
                ShowMessageBox("Error", MsgBoxStyle.OkOnly)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ticking auto-detect disables the manual list and always enables Connect. Unticking
    ''' re-enables the list and enables Connect only when a non-empty port is remembered for this
    ''' slot. The handler also runs when code sets Checked, as ButtonConnect_Click and
    ''' ResetPortSettings do.
    ''' </summary>
    Private Sub CB_Auto_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAutoCOMPort.CheckedChanged

        If CheckBoxAutoCOMPort.Checked Then
            ComboBoxSerialPorts.Enabled = False
            ButtonConnect.Enabled = True
            ToolStripStatusLabelConnection.Text = "Please connect " & GlobalDeviceName & " to PC and press <Connect>"

        ElseIf CheckBoxAutoCOMPort.Checked = False Then
            ComboBoxSerialPorts.Enabled = True
            ButtonConnect.Enabled = False
            If testPort(CurrentForm) <> Nothing Then
                ButtonConnect.Enabled = True
            Else
                ButtonConnect.Enabled = False
                ToolStripStatusLabelConnection.Text = "Please select COM Port"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Swaps the editor page. The clicked node's text, not its key, selects which new control
    ''' replaces the contents of PanelDeviceMain, and several pages further depend on device-type
    ''' bytes, software version or XTremeIO. Any click, even on an informational node, sets
    ''' IsParameterSaved False, so the next disconnect asks for confirmation.
    ''' </summary>
    Private Sub TreeViewClick(sender As Object, e As TreeNodeMouseClickEventArgs)

        Try

            Dim node As String = e.Node.Text

            Select Case node
                Case "Device Information"
                    PanelDeviceMain.Controls.Clear()
                    Dim DeviceInfo As New ControlDeviceInfo
                    PanelDeviceMain.Controls.Add(DeviceInfo)
                Case "Gateway"
                    PanelDeviceMain.Controls.Clear()
                    Dim DE2000Gateway As New ControlGateway
                    PanelDeviceMain.Controls.Add(DE2000Gateway)
                Case "Profinet"
                    PanelDeviceMain.Controls.Clear()
                    Dim Profinet As New ControlProfinet
                    PanelDeviceMain.Controls.Add(Profinet)
                Case "PROFINET IO"
                    PanelDeviceMain.Controls.Clear()
                    Dim Profinet As New ControlProfinet
                    PanelDeviceMain.Controls.Add(Profinet)

                Case "EtherCAT"
                    PanelDeviceMain.Controls.Clear()
                    Dim Ethercat As New ControlEtherCAT
                    PanelDeviceMain.Controls.Add(Ethercat)

                Case "CANOpen"
                    PanelDeviceMain.Controls.Clear()
                    Dim CAN As New ControlCANOpen
                    PanelDeviceMain.Controls.Add(CAN)

                Case "Modbus TCP"
                    PanelDeviceMain.Controls.Clear()
                    Dim Modbus As New ControlModbusTCP
                    PanelDeviceMain.Controls.Add(Modbus)
                Case "EtherNet/IP"
                    PanelDeviceMain.Controls.Clear()
                    Dim Ethernet_IP As New ControlEthernetIP
                    PanelDeviceMain.Controls.Add(Ethernet_IP)
                Case "PROFIBUS"
                    PanelDeviceMain.Controls.Clear()
                    Dim Profibus As New ControlProfibusDP
                    PanelDeviceMain.Controls.Add(Profibus)
                Case "Fieldbus"
                    PanelDeviceMain.Controls.Clear()
                    Dim Fieldbus As New Fieldbus
                    PanelDeviceMain.Controls.Add(Fieldbus)
                Case "Backplane"
                    PanelDeviceMain.Controls.Clear()
                    Dim Backplane As New ControlBackplaneBus
                    PanelDeviceMain.Controls.Add(Backplane)
                Case "Input Channels"
                    PanelDeviceMain.Controls.Clear()
                Case "DP Parameter"
                    PanelDeviceMain.Controls.Clear()
                    Dim DP As New ControlDE3000
                    PanelDeviceMain.Controls.Add(DP)
                Case "Advanced DP Parameter"
                    PanelDeviceMain.Controls.Clear()
                    Dim DP As New ControlAdvancedDP
                    PanelDeviceMain.Controls.Add(DP)
                Case "Advanced"
                    PanelDeviceMain.Controls.Clear()
                    Dim advanced As New ControlAdvancedPN
                    PanelDeviceMain.Controls.Add(advanced)
                ' The Radio node shows nothing when XTremeIO is set. It shows a BLE root page only
                ' with buf6(0) at least 50, and only for byte 6 = 55, or for byte 7 = 55 with byte
                ' 6 = 50 and byte 8 = 51. Otherwise it shows the older ControlRadio page or leaves
                ' the panel empty.
                Case "Radio"
                    PanelDeviceMain.Controls.Clear()
                    If XTremeIO Then
                    ElseIf de_konfig_buf1(7, CurrentForm) = 55 Then
                        If de_konfig_buf1(6, CurrentForm) = 50 And de_konfig_buf1(8, CurrentForm) = 51 Then
                            If de_konfig_buf6(0, CurrentForm) >= 50 Then
                                Dim Bluetoothxx As New ControlRadioBLERoot
                                PanelDeviceMain.Controls.Add(Bluetoothxx)
                            End If
                        Else
                            ' The Not(...) is the negation of the firmware test that adds the
                            ' Security page in TreeViewAddDeviceFunction, so ControlRadio appears
                            ' only for firmware below that threshold.
                            If Not ((de_konfig_buf6(0, CurrentForm) >= 49 And de_konfig_buf6(1, CurrentForm) >= 56 And de_konfig_buf6(3, CurrentForm) > 52) _
                               Or de_konfig_buf6(0, CurrentForm) > 49) Then
                                Dim radio1 As New ControlRadio
                                PanelDeviceMain.Controls.Add(radio1)

                            End If
                        End If

                    ElseIf de_konfig_buf1(6, CurrentForm) = 55 Then
                        If de_konfig_buf6(0, CurrentForm) >= 50 Then
                            Dim Bluetoothxx As New ControlRadioBLERoot
                            PanelDeviceMain.Controls.Add(Bluetoothxx)
                        End If
                    Else
                        If Not ((de_konfig_buf6(0, CurrentForm) >= 49 And de_konfig_buf6(1, CurrentForm) >= 56 And de_konfig_buf6(3, CurrentForm) > 52) _
                                Or de_konfig_buf6(0, CurrentForm) > 49) Then
                            Dim Radio3 As New ControlRadio
                            PanelDeviceMain.Controls.Add(Radio3)
                        End If

                    End If
                Case "Security"
                    PanelDeviceMain.Controls.Clear()
                    Dim Security As New ControlRadioSecurity
                    PanelDeviceMain.Controls.Add(Security)

                Case "IO Module"
                    PanelDeviceMain.Controls.Clear()
                    ' IO Module shows a page only with XTremeIO, and TreeViewAddDeviceFunction
                    ' adds this node only when XTremeIO and Intern are both set.
                    If XTremeIO Then
                        Dim IO As New ControlIOModule
                        PanelDeviceMain.Controls.Add(IO)
                    End If

                    'DE 2000
                Case "Radio Select"
                    PanelDeviceMain.Controls.Clear()
                    Dim Radioselect As New ControlRadioSelect
                    PanelDeviceMain.Controls.Add(Radioselect)
                ' Chooses among four controls. ControlRadioXIO is used for X-treme. For byte 6 =
                ' 55, or byte 6 = 50 with bytes 7 and 8 of 55 and 51, it uses the BLE app page
                ' when buf6(0) is at least 50 and the older BLE page otherwise. For every other
                ' device, ControlRadioSettings is used from the version threshold onwards and
                ' ControlRadioBluetooth below it.
                Case "Bluetooth LE"
                    If XTremeIO Then
                        PanelDeviceMain.Controls.Clear()
                        Dim Radio As New ControlRadioXIO
                        PanelDeviceMain.Controls.Add(Radio)

                    Else
                        PanelDeviceMain.Controls.Clear()
                        If Not (de_konfig_buf1(6, CurrentForm) = 50) And Not (de_konfig_buf1(6, CurrentForm) = 55) Then
                            ' Settings-page threshold: buf6(0) at least 49 with buf6(1) exactly 56
                            ' and buf6(3) above 52, or buf6(0) above 49, or buf6(0) = 49 with
                            ' buf6(1) above 56. Example: 49, 56, _, 53 and 49, 57, _, 0 both get
                            ' ControlRadioSettings, while 49, 56, _, 52 gets
                            ' ControlRadioBluetooth. The 869 MHz and 900 MHz cases apply the same
                            ' test.
                            If (de_konfig_buf6(0, CurrentForm) >= 49 And de_konfig_buf6(1, CurrentForm) = 56 And de_konfig_buf6(3, CurrentForm) > 52) _
                         Or de_konfig_buf6(0, CurrentForm) > 49 Or (de_konfig_buf6(0, CurrentForm) = 49 And de_konfig_buf6(1, CurrentForm) > 56) Then
                                Dim Radio As New ControlRadioSettings
                                PanelDeviceMain.Controls.Add(Radio)
                            Else
                                Dim Radio As New ControlRadioBluetooth
                                PanelDeviceMain.Controls.Add(Radio)
                            End If


                        ElseIf de_konfig_buf1(6, CurrentForm) = 55 Or (de_konfig_buf1(6, CurrentForm) = 50 And de_konfig_buf1(7, CurrentForm) = 55 And de_konfig_buf1(8, CurrentForm) = 51) Then

                            If de_konfig_buf6(0, CurrentForm) >= 50 Then
                                Dim Bluetoothxx As New ControlRadioBLEApp
                                PanelDeviceMain.Controls.Add(Bluetoothxx)
                            Else
                                Dim Radio As New ControlRadioBLE
                                PanelDeviceMain.Controls.Add(Radio)
                            End If
                        Else
                            If (de_konfig_buf6(0, CurrentForm) >= 49 And de_konfig_buf6(1, CurrentForm) = 56 And de_konfig_buf6(3, CurrentForm) > 52) _
                            Or de_konfig_buf6(0, CurrentForm) > 49 Or (de_konfig_buf6(0, CurrentForm) = 49 And de_konfig_buf6(1, CurrentForm) > 56) Then
                                Dim Radio As New ControlRadioSettings
                                PanelDeviceMain.Controls.Add(Radio)
                            Else
                                Dim Radio As New ControlRadioBluetooth
                                PanelDeviceMain.Controls.Add(Radio)
                            End If
                        End If
                    End If

                Case "Bluetooth"
                    PanelDeviceMain.Controls.Clear()
                    Dim Radio As New ControlRadioBluetooth
                    PanelDeviceMain.Controls.Add(Radio)

                Case "Interface"
                    PanelDeviceMain.Controls.Clear()
                    Dim BlankPage As New ControlDefault
                    PanelDeviceMain.Controls.Add(BlankPage)

                Case "Other"
                    PanelDeviceMain.Controls.Clear()
                    Dim Other As New ControlOther
                    PanelDeviceMain.Controls.Add(Other)

                Case "MPI"
                    PanelDeviceMain.Controls.Clear()
                    Dim MPI As New ControlMPI
                    PanelDeviceMain.Controls.Add(MPI)
                Case "DP-Bridge"
                    PanelDeviceMain.Controls.Clear()
                    Dim DP As New ControlDE2000DP
                    PanelDeviceMain.Controls.Add(DP)

                Case "869 MHz"
                    PanelDeviceMain.Controls.Clear()
                    ' Byte 8 = 50 is one of the two values TreeViewAddDeviceFunction maps to this
                    ' node text, and it gets its own control regardless of firmware.
                    If de_konfig_buf1(8, CurrentForm) = 50 Then
                        Dim Amber As New ControlYLynx
                        PanelDeviceMain.Controls.Add(Amber)
                    Else
                        If (de_konfig_buf6(0, CurrentForm) >= 49 And de_konfig_buf6(1, CurrentForm) = 56 And de_konfig_buf6(3, CurrentForm) > 52) _
                     Or de_konfig_buf6(0, CurrentForm) > 49 Or (de_konfig_buf6(0, CurrentForm) = 49 And de_konfig_buf6(1, CurrentForm) > 56) Then
                            Dim Radio As New ControlRadioSettings
                            PanelDeviceMain.Controls.Add(Radio)
                        Else
                            Dim Radio As New ControlAmberWireless
                            PanelDeviceMain.Controls.Add(Radio)
                        End If
                    End If

                Case "900 MHz"
                    PanelDeviceMain.Controls.Clear()
                    If (de_konfig_buf6(0, CurrentForm) >= 49 And de_konfig_buf6(1, CurrentForm) = 56 And de_konfig_buf6(3, CurrentForm) > 52) _
                    Or de_konfig_buf6(0, CurrentForm) > 49 Or (de_konfig_buf6(0, CurrentForm) = 49 And de_konfig_buf6(1, CurrentForm) > 56) Then
                        Dim Radio As New ControlRadioSettings
                        PanelDeviceMain.Controls.Add(Radio)
                    Else
                        Dim Radio As New ControlAmberWireless
                        PanelDeviceMain.Controls.Add(Radio)
                    End If

                Case "2,4 GHz WLAN"
                    PanelDeviceMain.Controls.Clear()
                    Dim SDS As New ControlSDS
                    PanelDeviceMain.Controls.Add(SDS)


                Case "Special"
                    PanelDeviceMain.Controls.Clear()
                    Dim special As New SONDERMENUE
                    PanelDeviceMain.Controls.Add(special)
                Case "Int. IO Port"
                    PanelDeviceMain.Controls.Clear()
                    Dim special As New ControlINTIO
                    PanelDeviceMain.Controls.Add(special)

                Case "Ethernet"
                    PanelDeviceMain.Controls.Clear()
                    Dim special As New ControlPNParameter
                    PanelDeviceMain.Controls.Add(special)

                Case "CAN Parameter"
                    PanelDeviceMain.Controls.Clear()
                    Dim can As New ControlCAN
                    PanelDeviceMain.Controls.Add(can)

                Case "Serial Parameter"
                    PanelDeviceMain.Controls.Clear()
                    Dim serial As New ControlSerial
                    PanelDeviceMain.Controls.Add(serial)

                Case "UDP"
                    PanelDeviceMain.Controls.Clear()
                    Dim ethernet_udp As New ControlEthernet
                    PanelDeviceMain.Controls.Add(ethernet_udp)

                Case "Advanced Parameter"
                    PanelDeviceMain.Controls.Clear()
                    Dim advanced_Parameter As New ControlAdvancedEthernet
                    PanelDeviceMain.Controls.Add(advanced_Parameter)


                ' Every text without a case, including the serial-number, version and
                ' hardware-class lines, lands here and shows the blank start control.
                Case Else
                    PanelDeviceMain.Controls.Clear()
                    Dim Default1 As New ControlDefault
                    PanelDeviceMain.Controls.Add(Default1)

            End Select
            ' Reached only when the page was created without an exception, because the Catch skips
            ' it.
            IsParameterSaved(CurrentForm) = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the edited buffers back to the device. It reopens the port; an Open on an already
    ''' open port throws, and the Catch ignores it. It reads block 99 and compares de_konfig_temp
    ''' bytes 6 to 12 and 0 to 3 with the serial number and version saved by TreeView_Create,
    ''' refusing a different device or firmware. The blocks then go out in a chain where each step
    ''' needs the previous one to return 1, followed by device-specific blocks and SendFlashCommand.
    ''' The port is closed at the end in every case.
    ''' </summary>
    Private Sub ButtonSaveParameter_Click(sender As Object, e As EventArgs) Handles ButtonSaveParameter.Click
        Dim serial_ok_SerialNumber As Boolean = True
        Dim serial_ok_VersionInfo As Boolean = True

        Try
            SerialInterface(CurrentForm).Open()

        Catch ex As Exception

        End Try

        If ReadConfiguration(99) = 1 Then
            'seriennummer vergleichen
            For i = 6 To 12
                ' Byte i of the fresh read is compared with saved index i - 6, so bytes 6 to 12
                ' map to Seriennummer_saved 0 to 6. One mismatch is enough to refuse the write.
                If de_konfig_temp(i, CurrentForm) = Seriennummer_saved(i - 6, CurrentForm) Then
                Else : serial_ok_SerialNumber = False
                End If
            Next

            For i = 0 To 3
                If de_konfig_temp(i, CurrentForm) = Version_saved(i, CurrentForm) Then
                Else : serial_ok_VersionInfo = False
                End If
            Next


            If serial_ok_SerialNumber And serial_ok_VersionInfo Then

                ' An enabled Connect button means the window is in its unconnected layout, so the
                ' controls are switched to the connected layout for the write.
                If ButtonConnect.Enabled = True Then
                    ButtonConnect.Enabled = False
                    ButtonDisconnect.Enabled = True
                    ButtonRefreshPorts.Enabled = False
                    ComboBoxSerialPorts.Enabled = False
                End If

                ToolStripStatusLabelConnection.Text = "Writing configuration..."
                ToolStripProgressBarReadWriteProgress.Value = 0
                Me.Refresh()


                ' Write order is 1, 2, 4, 7, 8, 9, 3, then 11 and 64 to 68, which differs from the
                ' read order in ReadDataeagle. Here block 11 is also excused by the version
                ' clause, and block 67 uses buf6(3) up to 54 rather than 55. As in the read, Or
                ' evaluates both sides, so every block is sent and old firmware only excuses a
                ' failed answer.
                If SendConfiguration(1) = 1 Then
                    ToolStripProgressBarReadWriteProgress.Value = 1

                    If SendConfiguration(2) = 1 Then
                        ToolStripProgressBarReadWriteProgress.Value = 2

                        If SendConfiguration(4) = 1 Then
                            ToolStripProgressBarReadWriteProgress.Value = 3

                            If SendConfiguration(7) = 1 Then
                                ToolStripProgressBarReadWriteProgress.Value = 4

                                If SendConfiguration(8) = 1 Then
                                    ToolStripProgressBarReadWriteProgress.Value = 5

                                    If SendConfiguration(9) = 1 Then
                                        ToolStripProgressBarReadWriteProgress.Value = 6

                                        If SendConfiguration(3) = 1 Then
                                            ToolStripProgressBarReadWriteProgress.Value = 7

                                            If (de_konfig_buf6(0, CurrentForm) <= 49 And de_konfig_buf6(1, CurrentForm) <= 52) Or SendConfiguration(11) = 1 Then
                                                ToolStripProgressBarReadWriteProgress.Value = 8

                                                If (de_konfig_buf6(0, CurrentForm) <= 49 And de_konfig_buf6(1, CurrentForm) <= 52) Or SendConfiguration(64) = 1 Then
                                                    ToolStripProgressBarReadWriteProgress.Value = 9


                                                    If (de_konfig_buf6(0, CurrentForm) <= 49 And de_konfig_buf6(1, CurrentForm) <= 52) Or SendConfiguration(65) = 1 Then
                                                        ToolStripProgressBarReadWriteProgress.Value = 10

                                                        If (de_konfig_buf6(0, CurrentForm) <= 49 And de_konfig_buf6(1, CurrentForm) <= 52) Or SendConfiguration(66) = 1 Then
                                                            ToolStripProgressBarReadWriteProgress.Value = 11


                                                            If (de_konfig_buf6(0, CurrentForm) <= 49 And de_konfig_buf6(1, CurrentForm) <= 53 And de_konfig_buf6(3, CurrentForm) <= 54) Or SendConfiguration(67) = 1 Then
                                                                ToolStripProgressBarReadWriteProgress.Value = 12


                                                                If (de_konfig_buf6(0, CurrentForm) <= 49 And de_konfig_buf6(1, CurrentForm) <= 53 And de_konfig_buf6(3, CurrentForm) <= 55) Or SendConfiguration(68) = 1 Then
                                                                    ToolStripProgressBarReadWriteProgress.Value = 13


                                                                    Dim writeStatus As Boolean = True

                                                                    Dim x(3) As Char
                                                                    Dim DeviceString As String = String.Empty
                                                                    x(0) = Chr(de_konfig_buf1(6, CurrentForm))
                                                                    x(1) = Chr(de_konfig_buf1(7, CurrentForm))
                                                                    x(2) = Chr(de_konfig_buf1(8, CurrentForm))
                                                                    x(3) = Chr(de_konfig_buf1(9, CurrentForm))
                                                                    DeviceString = x(0) & x(1) & x(2) & x(3)


                                                                    ' This branch needs the first character to be "2"
                                                                    ' for the 7x3 family, whereas the read branch in
                                                                    ' ReadDataeagle accepts any first character. Devices
                                                                    ' outside it go to the IsUpdateSecurity path below.
                                                                    If DeviceString = "7050" Or (x(0) = "2" And x(1) = "7" And x(2) = "3") Then
                                                                        'DE 7050 / 7273 / 8523 / 1273-4 / 7533

                                                                        'Only 2xxx devices
                                                                        If de_konfig_buf1(30, CurrentForm) = 2 Then
                                                                            'classic & compact: radio-configuration
                                                                            For j = 168 To 172
                                                                                ' Radio blocks 168 to 172 are sent only when byte 30
                                                                                ' = 2. A failure ends the loop without changing
                                                                                ' writeStatus.
                                                                                If SendConfiguration(j) = 1 Then
                                                                                    ToolStripProgressBarReadWriteProgress.Value += 1
                                                                                Else : Exit For
                                                                                End If
                                                                            Next

                                                                        End If

                                                                        'conifguration for classic
                                                                        If Not (de_konfig_buf1(30, CurrentForm) = 5) Then

                                                                            'classic: gateway function
                                                                            If Not de_konfig_buf4(23, CurrentForm) = 0 Then
                                                                                For j = 208 To 223

                                                                                    If SendConfiguration(j) = 1 Then
                                                                                        ToolStripProgressBarReadWriteProgress.Value += 1
                                                                                    Else
                                                                                        writeStatus = False
                                                                                        ShowMessageBox("Error", MsgBoxStyle.OkOnly)

                                                                                        ToolStripStatusLabelConnection.Text = "Error"
                                                                                        ToolStripProgressBarReadWriteProgress.Value = 0
                                                                                        Exit For
                                                                                    End If
                                                                                Next
                                                                                If (de_konfig_buf6(0, CurrentForm) >= 49 And de_konfig_buf6(2, CurrentForm) >= 49 And de_konfig_buf6(3, CurrentForm) > 49) Or de_konfig_buf6(0, CurrentForm) > 49 Then

                                                                                    writeStatus = True

                                                                                    For j = 1 To 20
                                                                                        If SendConfiguration(173, j, 256) = 1 Then
                                                                                            ToolStripProgressBarReadWriteProgress.Value += 1
                                                                                        Else
                                                                                            writeStatus = False
                                                                                            Exit For
                                                                                        End If
                                                                                    Next
                                                                                End If

                                                                            End If

                                                                        ElseIf de_konfig_buf1(30, CurrentForm) = 5 Then
                                                                            'x-treme Gateway

                                                                            If Not de_konfig_buf4(23, CurrentForm) = 0 Then
                                                                                For j = 208 To 215

                                                                                    If SendConfiguration(j) = 1 Then
                                                                                        ToolStripProgressBarReadWriteProgress.Value += 1
                                                                                    Else
                                                                                        writeStatus = False
                                                                                        Exit For
                                                                                    End If
                                                                                Next
                                                                            End If

                                                                        End If

                                                                    Else

                                                                        ' IsUpdateSecurity is a shared flag. When it is set
                                                                        ' and the version reaches the Security threshold,
                                                                        ' block 70 is sent and any non-zero answer clears
                                                                        ' the flag. Below the threshold nothing is sent and
                                                                        ' writeStatus keeps its initial True.
                                                                        If IsUpdateSecurity Then
                                                                            If (de_konfig_buf6(0, CurrentForm) >= 49 And de_konfig_buf6(1, CurrentForm) >= 56 And de_konfig_buf6(3, CurrentForm) > 52) Or de_konfig_buf6(0, CurrentForm) > 49 Then

                                                                                If SendConfiguration(70) <> 0 Then
                                                                                    writeStatus = True
                                                                                    IsUpdateSecurity = False
                                                                                Else : writeStatus = False
                                                                                End If
                                                                            End If
                                                                        Else : writeStatus = True
                                                                        End If
                                                                    End If
                                                                    If writeStatus Then
                                                                        ' SendFlashCommand runs only after every block
                                                                        ' succeeded. IsParameterSaved is set True and the
                                                                        ' port closed only when it returns 1.
                                                                        If SendFlashCommand() = 1 Then
                                                                            ToolStripProgressBarReadWriteProgress.Value = ToolStripProgressBarReadWriteProgress.Maximum
                                                                            ToolStripStatusLabelConnection.Text = "Download complete"
                                                                            IsParameterSaved(CurrentForm) = True
                                                                            SerialInterface(CurrentForm).Close()
                                                                            Me.Refresh()
                                                                        Else
                                                                            ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                                                            ToolStripStatusLabelConnection.Text = "Error"
                                                                            ToolStripProgressBarReadWriteProgress.Value = 0
                                                                        End If
                                                                    Else
                                                                        ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                                                        ToolStripStatusLabelConnection.Text = "Error"
                                                                        ToolStripProgressBarReadWriteProgress.Value = 0
                                                                    End If
                                                                Else
                                                                    ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                                                    ToolStripStatusLabelConnection.Text = "Error"
                                                                    ToolStripProgressBarReadWriteProgress.Value = 0
                                                                End If
                                                            Else
                                                                ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                                                ToolStripStatusLabelConnection.Text = "Error"
                                                                ToolStripProgressBarReadWriteProgress.Value = 0
                                                            End If
                                                        Else
                                                            ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                                            ToolStripStatusLabelConnection.Text = "Error"
                                                            ToolStripProgressBarReadWriteProgress.Value = 0
                                                        End If
                                                    Else
                                                        ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                                        ToolStripStatusLabelConnection.Text = "Error"
                                                        ToolStripProgressBarReadWriteProgress.Value = 0
                                                    End If
                                                Else
                                                    ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                                    ToolStripStatusLabelConnection.Text = "Error"
                                                    ToolStripProgressBarReadWriteProgress.Value = 0
                                                End If
                                            Else
                                                ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                                ToolStripStatusLabelConnection.Text = "Error"
                                                ToolStripProgressBarReadWriteProgress.Value = 0
                                            End If
                                        Else
                                            ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                            ToolStripStatusLabelConnection.Text = "Error"
                                            ToolStripProgressBarReadWriteProgress.Value = 0
                                        End If
                                    Else
                                        ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                        ToolStripStatusLabelConnection.Text = "Error"
                                        ToolStripProgressBarReadWriteProgress.Value = 0
                                    End If
                                Else
                                    ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                    ToolStripStatusLabelConnection.Text = "Error"
                                    ToolStripProgressBarReadWriteProgress.Value = 0
                                End If
                            Else
                                ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                                ToolStripStatusLabelConnection.Text = "Error"
                                ToolStripProgressBarReadWriteProgress.Value = 0
                            End If
                        Else
                            ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                            ToolStripStatusLabelConnection.Text = "Error"
                            ToolStripProgressBarReadWriteProgress.Value = 0
                        End If
                    Else
                        ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                        ToolStripStatusLabelConnection.Text = "Error"
                        ToolStripProgressBarReadWriteProgress.Value = 0
                    End If
                Else
                    ShowMessageBox("Error", MsgBoxStyle.OkOnly)
                    ToolStripStatusLabelConnection.Text = "Error"
                    ToolStripProgressBarReadWriteProgress.Value = 0
                End If
            ElseIf Not serial_ok_SerialNumber Then
                ' The expected serial number is rebuilt from the seven saved bytes so the user
                ' sees which device to attach. A serial mismatch is reported in preference to a
                ' version mismatch.
                ShowMessageBox("Wrong Device. Please connect " & GlobalDeviceName & " with Serialnumber " & Chr(Seriennummer_saved(0, CurrentForm)) & Chr(Seriennummer_saved(1, CurrentForm)) & Chr(Seriennummer_saved(2, CurrentForm)) & Chr(Seriennummer_saved(3, CurrentForm)) & Chr(Seriennummer_saved(4, CurrentForm)) & Chr(Seriennummer_saved(5, CurrentForm)) & Chr(Seriennummer_saved(6, CurrentForm)), MsgBoxStyle.OkOnly)
            ElseIf Not (serial_ok_VersionInfo) Then
                ShowMessageBox(GlobalDeviceName & " Version not compatible", MsgBoxStyle.OkOnly)
            End If

        Else
            ShowMessageBox("Error reading " & GlobalDeviceName, MsgBoxStyle.OkOnly)
        End If

        Try
            SerialInterface(CurrentForm).Close()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sends the two-byte flash command and returns 1 only when the device echoes both bytes back.
    ''' It waits for pending output, calls EnableDeviceWrite, sets HostMode to 2 and sends a break
    ''' before the command. It then polls up to 41 times at 100 ms, about 4.1 s, for two reply
    ''' bytes, which ProcessSerial(2) copies into de_rec. A missing or different reply, a refused
    ''' EnableDeviceWrite or an exception returns 0.
    ''' </summary>
    Private Function SendFlashCommand() As Integer

        Dim flash_cmd_array() As Byte = New Byte() {&HAA, &H20}
        Dim data As Byte = 0

        Try

            While SerialInterface(CurrentForm).BytesToWrite > 0
                'warten auf senden
            End While

            If EnableDeviceWrite() Then
                HostMode(CurrentForm) = 2
                Send_Break()
                SerialInterface(CurrentForm).Write(flash_cmd_array, 0, flash_cmd_array.Length)

                While SerialInterface(CurrentForm).BytesToWrite > 0
                    'warten auf senden
                End While

                For i = 0 To 40
                    If SerialInterface(CurrentForm).BytesToRead >= 2 Then
                        Exit For
                    Else
                        Thread.Sleep(100)
                    End If
                Next

                If SerialInterface(CurrentForm).BytesToRead >= 2 Then
                    ProcessSerial(2)

                Else
                    Return 0
                End If


                If de_rec(0, CurrentForm) = &HAA And de_rec(1, CurrentForm) = &H20 Then
                    Return 1

                Else
                    Return 0
                End If

            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try


    End Function
    ''' <summary>
    ''' A serial port can be held open by only one handle, so this slot's port is closed before the
    ''' terminal form is shown. That form is modeless, so this window stays usable alongside it.
    ''' </summary>
    Private Sub ToolStripMenuItemTerminalMode_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemTerminalMode.Click
        Try
            SerialInterface(CurrentForm).Close()
            Dim terminal_form As New FormTerminal

            terminal_form.Show()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The port is released in the same way before the firmware update form is shown.
    ''' </summary>
    Private Sub ToolStripMenuItemFirmwareUpdate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemFirmwareUpdate.Click

        Try
            SerialInterface(CurrentForm).Close()
            Dim update_form As New FormFirmwareUpdate
            update_form.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reload reruns the full connect, including auto-detection when it is ticked.
    ''' ButtonConnect_Click creates a new SerialPort, replacing the previous one for this slot.
    ''' </summary>
    Private Sub ToolStripMenuItemReload_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemReload.Click
        Me.ButtonConnect_Click(Me, EventArgs.Empty)


    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Try
            Dim seriennummer_form As New FormSeriennummer


            seriennummer_form.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clicking the connection status text sets superadmin for this slot, which adds the Special
    ''' page the next time the tree is built. Timer1 is started, and its first tick only stops it
    ''' again.
    ''' </summary>
    Private Sub ToolStripStatusLabel2_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabelConnection.Click
        Try
            superadmin(CurrentForm) = True
            Timer1.Start()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Timer1.Stop()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Finishes the tree after a successful read. It attaches the root context menus and snapshots
    ''' the serial number (buffer 6 bytes 6 to 12) and software version (bytes 0 to 3) for the
    ''' identity check in Save and NETX diagnostics. It then wires node clicks and shows the start
    ''' page. An exception, for example when the tree has no root node, ends the method through the
    ''' empty Catch and leaves the snapshot and click handler unset.
    ''' </summary>
    Public Overridable Sub TreeView_Create()
        Try
            TreeViewDevice.Nodes(0).ContextMenuStrip = ContextMenuStripDeviceRoot

            Seriennummer_saved(0, CurrentForm) = de_konfig_buf6(6, CurrentForm)
            Seriennummer_saved(1, CurrentForm) = de_konfig_buf6(7, CurrentForm)
            Seriennummer_saved(2, CurrentForm) = de_konfig_buf6(8, CurrentForm)
            Seriennummer_saved(3, CurrentForm) = de_konfig_buf6(9, CurrentForm)
            Seriennummer_saved(4, CurrentForm) = de_konfig_buf6(10, CurrentForm)
            Seriennummer_saved(5, CurrentForm) = de_konfig_buf6(11, CurrentForm)
            Seriennummer_saved(6, CurrentForm) = de_konfig_buf6(12, CurrentForm)

            'Login
            If user(CurrentForm) Then
                ' The first child of the root gets its own context menu when user is set for this
                ' slot. That child must already exist, otherwise the exception ends the method
                ' here.
                TreeViewDevice.Nodes(0).Nodes(0).ContextMenuStrip = ContextMenuStrip2
            End If

            Version_saved(0, CurrentForm) = de_konfig_buf6(0, CurrentForm)
            Version_saved(1, CurrentForm) = de_konfig_buf6(1, CurrentForm)
            Version_saved(2, CurrentForm) = de_konfig_buf6(2, CurrentForm)
            Version_saved(3, CurrentForm) = de_konfig_buf6(3, CurrentForm)

            ' This runs on every connect, and a second AddHandler alone would make TreeViewClick
            ' fire twice per click. Removing first keeps exactly one subscription, and
            ' RemoveHandler on a handler that is not attached does nothing.
            RemoveHandler TreeViewDevice.NodeMouseClick, AddressOf TreeViewClick
            AddHandler TreeViewDevice.NodeMouseClick, AddressOf TreeViewClick

            'Startseite
            PanelDeviceMain.Controls.Clear()
            Dim Startsreen As New ControlDefault
            PanelDeviceMain.Controls.Add(Startsreen)

            If TreeViewDevice.Nodes(0).Nodes.Count > 0 Then
                TreeViewDevice.Nodes(0).Expand()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Repeats the first steps of ButtonConnect_Click without probing: a new 115200-baud SerialPort
    ''' for the slot, the found-port count reset and, in auto mode, a fresh port list.
    ''' </summary>
    Public Sub InitialiseSerialInterface()
        Try
            SerialInterface(CurrentForm) = New System.IO.Ports.SerialPort()

            COMPortsCnt(CurrentForm) = 0
            SerialInterface(CurrentForm).BaudRate = 115200

            If CheckBoxAutoCOMPort.Checked Then
                ComboBoxSerialPorts.ResetText()
                ComboBoxSerialPorts.Items.Clear()
                ports = Nothing
                ports = IO.Ports.SerialPort.GetPortNames()

                For Each port As String In ports
                    ComboBoxSerialPorts.Items.Add(port)
                Next
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Checks perform_disconnect on each tick and clicks Disconnect when it is set, clearing the
    ''' flag after the click returns. Calling Start on the running timer keeps it ticking.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If perform_disconnect = True Then

            ButtonDisconnect.PerformClick()
            perform_disconnect = False
        End If
        Timer2.Start()
    End Sub

    ''' <summary>
    ''' After the user confirms, performs the same identity check as ButtonSaveParameter_Click
    ''' (block 99 against the saved serial number and version) and then calls SendNetxDiag. On
    ''' success ButtonDisconnect_Click resets the window, and it asks for confirmation if parameters
    ''' are unsaved. A failed block-99 read or an identity mismatch ends without any message, unlike
    ''' Save.
    ''' </summary>
    Private Sub ButtonNetxDiag_Click(sender As Object, e As EventArgs) Handles ButtonNETXDiag.Click
        Dim serial_ok_SerialNumber As Boolean = True
        Dim serial_ok_VersionInfo As Boolean = True
        Dim message = MessageBox.Show("You are activating NETX Diagnostics mode. DATAEAGLE will switch to idle mode. To Reconnect, Restart the DATAEAGLE", "Activate NETX Diag", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
        If message = DialogResult.OK Then

            Try
                SerialInterface(CurrentForm).Open()

            Catch ex As Exception

            End Try

            If ReadConfiguration(99) = 1 Then
                'seriennummer vergleichen
                For i = 6 To 12
                    If de_konfig_temp(i, CurrentForm) = Seriennummer_saved(i - 6, CurrentForm) Then
                    Else : serial_ok_SerialNumber = False
                    End If
                Next

                For i = 0 To 3
                    If de_konfig_temp(i, CurrentForm) = Version_saved(i, CurrentForm) Then
                    Else : serial_ok_VersionInfo = False
                    End If
                Next

                If serial_ok_SerialNumber And serial_ok_VersionInfo Then

                    If ButtonConnect.Enabled = True Then
                        ButtonConnect.Enabled = False
                        ButtonDisconnect.Enabled = True
                        ComboBoxSerialPorts.Enabled = False
                        ButtonRefreshPorts.Enabled = False
                    End If
                    If SendNetxDiag() Then
                        ButtonDisconnect_Click(Me, EventArgs.Empty)
                    Else
                        MessageBox.Show("Error when switching to NETX Diagnostics", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If

            Try
                SerialInterface(CurrentForm).Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Re-enumerates ports and keeps the remembered port selected if it is still present. Assigning
    ''' SelectedItem raises SelectedIndexChanged, which stores the port again and resets the status
    ''' text. A remembered port that has disappeared is forgotten and the combo box cleared.
    ''' </summary>
    Private Sub ButtonRefreshPorts_Click(sender As Object, e As EventArgs) Handles ButtonRefreshPorts.Click
        ComboBoxSerialPorts.Items.Clear()

        ports = IO.Ports.SerialPort.GetPortNames()
        For Each port As String In ports
            ComboBoxSerialPorts.Items.Add(port)
        Next

        If testPort(CurrentForm) <> Nothing Then
            ButtonConnect.Enabled = True
        Else : ButtonConnect.Enabled = False
        End If
        If testPort(CurrentForm) <> Nothing Then
            If ComboBoxSerialPorts.Items.Contains(testPort(CurrentForm)) Then
                ComboBoxSerialPorts.SelectedItem = testPort(CurrentForm)
            Else
                testPort(CurrentForm) = Nothing
                ComboBoxSerialPorts.ResetText()
                ComboBoxSerialPorts.SelectedIndex = -1
            End If
        Else
            ComboBoxSerialPorts.ResetText()
            ComboBoxSerialPorts.SelectedIndex = -1
        End If
    End Sub
End Class
