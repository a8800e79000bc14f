' Shows and edits the BLE radio settings of the current device, reading every value from shared
' configuration byte arrays indexed by FormMainTemplate.CurrentForm and writing each edit straight
' back into them. On Load it decides whether application types are available, takes the
' application type and base mode from bytes 32 and 33 of de_konfig_buf9, and then fills either the
' scan-mode or the connection-mode panel; each of these rebuilds the partner device table. The
' change and Leave handlers store values as soon as they change, so values assigned in code while
' loading are written through as well. The device table uses one of two byte layouts: with
' application type 0 each row maps to its own array returned by GetKonfigBuffer, otherwise to slot
' row+1 of de_konfig_radio. The status button reads a live status block over the serial interface
' into the last table column.
Imports System.ComponentModel
Imports System.Net.NetworkInformation
Imports System.Text.RegularExpressions

Public Class ControlRadioBLE
    ''' <summary>
    ''' Pairs a label with a numeric code for data binding. Every combo box and the device-type grid
    ''' column bind DisplayMember to "Display" and ValueMember to "Value" by name, so renaming
    ''' either property silently breaks all of these bindings.
    ''' </summary>
    Structure DisplayValue
        Public Property Display As String
        Public Property Value As Integer

        Public Sub New(ByVal disp As String, ByVal val As Integer)
            Display = disp
            Value = val
        End Sub
    End Structure
    ''' <summary>
    ''' Decided once in Load from bytes of de_konfig_buf6. When it stays False, Load ignores bytes
    ''' 32 and 33 and forces application type 0 with base mode 1.
    ''' </summary>
    Private FeatureApplicationTypes As Boolean = False
    ''' <summary>
    ''' Holds a code from ListApplicationTypes, not a list position. A value of 0 makes the device
    ''' table read and write the per-device arrays from GetKonfigBuffer; any other value makes it
    ''' use de_konfig_radio.
    ''' </summary>
    Private applicationType As Integer 'Selected application type
    ''' <summary>
    ''' 0 selects the scan-mode panel and 1 the connection-mode panel; the value is mirrored in byte
    ''' 33 of de_konfig_buf9.
    ''' </summary>
    Private applicationBaseMode As Integer 'Selected application base mode
    Private partnerTableColumnHeaderHeight As Integer = 40 'Height of the header row
    Private partnerTableRowHeight As Integer = 30 'Height one row
    Private partnerTableMaxVisibleRows As Integer = 8 'Maximum visible rows before a scroll bar will be used
    ''' <summary>
    ''' Field initializers run in declaration order, so the three fields above are already set here:
    ''' 40 + 30 * 8 + 3 = 283 pixels. The loaders recompute this value for their own row counts.
    ''' </summary>
    Private partnerTableMaxHeight = (partnerTableColumnHeaderHeight + partnerTableRowHeight * (partnerTableMaxVisibleRows) + 3) 'Maximum height of the table. 3 extra pixel for the horizontal scrollbar

    Private Command_List As String() = New String(3) {"None", "GCWC", "LENC", "Other"}
    ''' <summary>
    ''' The stored address-type byte n is shown as entry n + 1, so a stored 0 shows "Fixed/Global"
    ''' and a stored 1 shows "Random/Static". Entry 0 is the blank used for inactive devices or
    ''' out-of-range bytes, and choosing it in the grid writes nothing back.
    ''' </summary>
    Private Addr_Type As String() = New String(2) {"", "Fixed/Global", "Random/Static"}
    Private Dev_Type As String() = New String(6) {"None", "General", "OBDALIX X-treme IO", "Bosch CISS", "OBDALIX Beacon", "Sensry Kallisto", "IMS SmartMod"}

    Private Funk_Mode As Integer

    Private Device_Status As Integer()
    ''' <summary>
    ''' Indexed directly by raw status bytes in ButtonGetStatus_Click. A byte past the last entry
    ''' throws there, and that handler's catch only closes the port.
    ''' </summary>
    Private Device_Status_Strings As String() = {"None", "Error", "Inactive", "First boot", "Idle", "Test", "Init", "Scan", "Reset", "Data", "Disconnected", "Disconnecting", "Found", "Not found", "Active", "Connecting",
        "Init pairing", "Pair code", "Preparing", "Configuring", "Startup", "Receiving", "Sending", "Transceiving"}
    Private Input_Status_Strings As String() = {"Inactive", "Idle", "Receiving", "Error"}
    Private Output_Status_String As String() = {"Inactive", "Idle", "Active", "No Acknowledge", "Error"}

    ''' <summary>
    ''' Shared by all instances. The codes are not contiguous (0, 1, 2, 129, 130, 131, 193, 255), so
    ''' the combo box must be driven through SelectedValue rather than SelectedIndex.
    ''' </summary>
    Public Shared ListApplicationTypes As BindingList(Of DisplayValue) = New BindingList(Of DisplayValue) From {
        New DisplayValue("Default", 0),
        New DisplayValue("Presence detector", 1),
        New DisplayValue("Scan data", 2),
        New DisplayValue("BLE Central", 129),
        New DisplayValue("Master - Slave(s)", 130),
        New DisplayValue("OBDALIX CMS", 131),
        New DisplayValue("BLE Relay", 193),
        New DisplayValue("User defined", 255)}

    ''' <summary>
    ''' The codes equal their list positions, so the base-mode handler can treat SelectedIndex as
    ''' the mode itself.
    ''' </summary>
    Public Shared ListApplicationBaseModes As BindingList(Of DisplayValue) = New BindingList(Of DisplayValue) From {
        New DisplayValue("Scan mode", 0),
        New DisplayValue("Connect mode", 1)}

    ''' <summary>
    ''' The codes 0 to 7 equal their list positions, which is why the scan-mode combo stores
    ''' SelectedIndex as the type code. The loaders map stored bytes of Count (8) or more to 0
    ''' before showing them.
    ''' </summary>
    Public Shared ListDeviceTypes As BindingList(Of DisplayValue) = New BindingList(Of DisplayValue) From {
        New DisplayValue("None", 0),
        New DisplayValue("General", 1),
        New DisplayValue("OBDALIX X-treme IO", 2),
        New DisplayValue("Bosch CISS", 3),
        New DisplayValue("OBDALIX Beacon", 4),
        New DisplayValue("Reserved", 5),
        New DisplayValue("IMS SmartMod", 6),
        New DisplayValue("Lapp Cabledrum", 7)}

    ''' <summary>
    ''' InitializeComponent creates every designer control, so it must run before any handler or
    ''' loader in this class touches them.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    '##############################################################################################################################
    ' Name  :  LoadScanModeSettings
    ' Descr :  Loads all parameters for SCAN MODE and displays them in InputOutput form
    ' Input :  none
    ' Output:  none
    '##############################################################################################################################
    Private Sub LoadScanModeSettings()
        ' tempNum collects multi-byte fields most significant byte first. Each step shifts the
        ' value left by 8 bits and adds the next byte.
        Dim tempNum As Integer
        Dim x As Integer
        Dim y As Integer

        'Set visibility of groupfields and dropdowns
        GroupBoxScanMode.Visible = True
        GroupBoxConnectionMode.Visible = False

        ' With base mode 0 the scan fields become editable. Otherwise the filter mode and MAC
        ' filter type are forced to index 1 and the fields are locked. Their change handlers write
        ' those indices into bytes 34 and 65.
        If Me.applicationBaseMode = 0 Then
            'Enable all fields
            Me.ComboBoxScanDeviceFilterMode.Enabled = True
            Me.ComboBoxMACFilterType.Enabled = True
            Me.ComboBoxScanDeviceFilterMode.Enabled = True
            Me.ComboBoxConnectionMode.Enabled = True
            Me.ComboBoxScanDeviceType.Enabled = True
            Me.TableLayoutPanelScanConnection.Enabled = True
            Me.TableLayoutPanelIntervalConnection.Enabled = True
            Me.TableLayoutPanelScanDevice.Enabled = True
        Else
            'Scan device filter mode
            Me.ComboBoxScanDeviceFilterMode.SelectedIndex = 1
            'MAC filter type
            Me.ComboBoxMACFilterType.SelectedIndex = 1
            Me.ComboBoxMACFilterType.Enabled = False
            'Disable all fields
            Me.ComboBoxScanDeviceFilterMode.Enabled = False
            Me.ComboBoxConnectionMode.Enabled = False
            Me.ComboBoxScanDeviceType.Enabled = False
            Me.TableLayoutPanelScanConnection.Enabled = False
            Me.TableLayoutPanelIntervalConnection.Enabled = False
            Me.TableLayoutPanelScanDevice.Enabled = False
        End If

        ' Scan device filter mode
        Me.ComboBoxScanDeviceFilterMode.SelectedIndex = de_konfig_buf9(34, FormMainTemplate.CurrentForm)

        'Connection mode
        Me.ComboBoxConnectionMode.SelectedIndex = de_konfig_buf9(78, FormMainTemplate.CurrentForm)

        'Connection frequency (min), 4 Bytes
        Try
            ' Bytes 79 to 82 form one big-endian value. For example, bytes 0, 0, 1, 44 give ((0 *
            ' 256 + 0) * 256 + 1) * 256 + 44 = 300.
            tempNum = de_konfig_buf9(79, FormMainTemplate.CurrentForm)
            tempNum = (tempNum << 8) + de_konfig_buf9(80, FormMainTemplate.CurrentForm)
            tempNum = (tempNum << 8) + de_konfig_buf9(81, FormMainTemplate.CurrentForm)
            tempNum = (tempNum << 8) + de_konfig_buf9(82, FormMainTemplate.CurrentForm)
            ' A value outside the control's Minimum to Maximum range throws, and the catch shows
            ' Minimum instead. Whenever the shown value changes, the ValueChanged handler stores
            ' it back into bytes 79 to 82, so the buffer then holds that minimum.
            Me.NumericUpDownConnectionFrequency.Value = tempNum
        Catch ex As Exception
            Me.NumericUpDownConnectionFrequency.Value = Me.NumericUpDownConnectionFrequency.Minimum
        End Try

        'Connection duration (sec)
        Try
            tempNum = de_konfig_buf9(83, FormMainTemplate.CurrentForm)
            tempNum = (tempNum << 8) + de_konfig_buf9(84, FormMainTemplate.CurrentForm)
            tempNum = (tempNum << 8) + de_konfig_buf9(85, FormMainTemplate.CurrentForm)
            tempNum = (tempNum << 8) + de_konfig_buf9(86, FormMainTemplate.CurrentForm)
            Me.NumericUpDownConnectionDuration.Value = tempNum
        Catch ex As Exception
            Me.NumericUpDownConnectionDuration.Value = Me.NumericUpDownConnectionDuration.Minimum
        End Try

        ' While the handler is detached, binding the data source (which selects the first entry)
        ' cannot overwrite byte 87 before the stored type is applied below.
        RemoveHandler Me.ComboBoxScanDeviceType.SelectedIndexChanged, AddressOf ComboBoxScanDeviceType_SelectedIndexChanged
        'Device type
        Me.ComboBoxScanDeviceType.DataSource = ListDeviceTypes
        Me.ComboBoxScanDeviceType.DisplayMember = "Display"
        Me.ComboBoxScanDeviceType.ValueMember = "Value"
        AddHandler Me.ComboBoxScanDeviceType.SelectedIndexChanged, AddressOf ComboBoxScanDeviceType_SelectedIndexChanged

        Try
            ' The stored byte is used directly as the list position, which is valid because
            ' device-type codes equal their positions. An index outside the list throws, and the
            ' catch falls back to "None".
            Me.ComboBoxScanDeviceType.SelectedIndex = de_konfig_buf9(87, FormMainTemplate.CurrentForm)
        Catch ex As Exception
            Me.ComboBoxScanDeviceType.SelectedIndex = 0
        End Try

        'Device count (MAX)
        Try
            ' Byte 88 is a single-byte count. A value outside the control's range falls back to
            ' Minimum through the catch.
            Me.NumericUpDownDeviceCountMAX.Value = de_konfig_buf9(88, FormMainTemplate.CurrentForm)
        Catch ex As Exception
            Me.NumericUpDownDeviceCountMAX.Value = Me.NumericUpDownDeviceCountMAX.Minimum
        End Try

        'Record counter (MAX)
        Try
            ' Bytes 89 and 90 form a 16-bit big-endian value. For example, bytes 3 and 232 give 3
            ' * 256 + 232 = 1000.
            tempNum = de_konfig_buf9(89, FormMainTemplate.CurrentForm)
            tempNum = (tempNum << 8) + de_konfig_buf9(90, FormMainTemplate.CurrentForm)
            Me.NumericUpDownRecordCounter.Value = tempNum
        Catch ex As Exception
            Me.NumericUpDownRecordCounter.Value = Me.NumericUpDownRecordCounter.Minimum
        End Try

        'Record characteristic
        Try
            ' Bytes 91 and 92 use the same two-byte big-endian layout as the record counter.
            tempNum = de_konfig_buf9(91, FormMainTemplate.CurrentForm)
            tempNum = (tempNum << 8) + de_konfig_buf9(92, FormMainTemplate.CurrentForm)
            Me.NumericUpDownRecordCharacteristic.Value = tempNum
        Catch ex As Exception
            Me.NumericUpDownRecordCharacteristic.Value = Me.NumericUpDownRecordCharacteristic.Minimum
        End Try


        'Scan device name pattern
        Me.TextBoxDeviceNamePattern.Text = String.Empty
        ' The name pattern occupies bytes 35 to 64. All 30 bytes are turned into characters,
        ' including zero bytes after a shorter pattern, so the text box may hold trailing NUL
        ' characters.
        For x = 0 To 29
            Me.TextBoxDeviceNamePattern.Text += Chr(de_konfig_buf9(35 + x, FormMainTemplate.CurrentForm))
        Next

        'MAC filter type
        Me.ComboBoxMACFilterType.SelectedIndex = de_konfig_buf9(65, FormMainTemplate.CurrentForm)

        'Scan device pattern
        Me.TextBoxAddressPattern.Text = String.Empty
        ' The address pattern occupies bytes 66 to 77, 12 characters read the same way as the name
        ' pattern.
        For y = 0 To 11
            Me.TextBoxAddressPattern.Text += Chr(de_konfig_buf9(66 + y, FormMainTemplate.CurrentForm))
        Next

        'ColumnActivate check box column visible
        Me.ColumnActivate.Visible = True
        'ColumnBLEMACAddress textbox column visible
        Me.ColumnBLEMACAddress.Visible = True
        'ColumnDeviceName textbox column visible
        Me.ColumnDeviceName.Visible = True
        'ColumnAddrType combobox column invisible
        Me.ColumnAddrType.Visible = False
        'ColumnPairingCode textbox column invisible
        Me.ColumnPairingCode.Visible = False
        'ColumnBLEDeviceType combobox column visible
        Me.ColumnBLEDeviceType.Visible = True
        'ColumnAdvancedSettings button invisible
        Me.ColumnAdvancedSettings.Visible = False
        'ColumnStatus column visible
        Me.ColumnStatus.Visible = True

        ' Clearing the data source first makes the column rebind even though the same shared list
        ' is assigned again.
        Me.ColumnBLEDeviceType.DataSource = Nothing
        Me.ColumnBLEDeviceType.DataSource = ListDeviceTypes
        Me.ColumnBLEDeviceType.DisplayMember = "Display"
        Me.ColumnBLEDeviceType.ValueMember = "Value"

        ' Scan mode shows 20 slots, which gives a maximum height of 40 + 30 * 20 + 3 = 643 pixels.
        Me.partnerTableMaxVisibleRows = 20
        Me.partnerTableMaxHeight = (Me.partnerTableColumnHeaderHeight + Me.partnerTableRowHeight * Me.partnerTableMaxVisibleRows + 3) 'Maximum height of the table. 3 extra pixel for the horizontal scrollbar

        'Populate the table
        Me.DataGridViewBLEDeviceTable.Rows.Clear()
        ' The height starts at the header height and grows by one row height per added row, so the
        ' final height follows the row count.
        Me.DataGridViewBLEDeviceTable.Height = Me.partnerTableColumnHeaderHeight

        'Loop over all configurations and add textbox
        Dim count As Integer
        ' Scan mode lists slots 1 to 20 of de_konfig_radio, and grid row r shows slot r + 1.
        For count = 1 To 20
            'Add textbox
            Try
                Dim DevActive As Boolean = False
                ' Only a byte of exactly 1 counts as active. Any other value shows an unchecked
                ' box.
                If (de_konfig_radio(count, 0, FormMainTemplate.CurrentForm)) = 1 Then DevActive = True
                Dim Addr_Val As Integer = 0
                Addr_Val = de_konfig_radio(count, 1, FormMainTemplate.CurrentForm) + 1
                If (Addr_Type.Length <= Addr_Val) Then Addr_Val = 0


                Dim DevName As String = ""
                For AddrByte As Integer = 2 To 15
                    DevName = DevName + Chr(de_konfig_radio(count, AddrByte, FormMainTemplate.CurrentForm))

                Next

                Dim BTMacAddr As String = String.Empty

                For MACbyte As Integer = 32 To 43
                    BTMacAddr += Chr(de_konfig_radio(count, MACbyte, FormMainTemplate.CurrentForm))
                Next

                ' Unset MAC bytes become NUL or other non-hex characters, which fail the hex-only
                ' pattern, so such slots show an empty address instead of raw characters.
                If (Not Regex.IsMatch(BTMacAddr, "^[a-fA-F0-9]+$")) Then
                    BTMacAddr = ""
                End If

                ' Bytes 44 to 47 hold the pairing code, most significant byte first. For example,
                ' bytes 0, 1, 226, 64 give 65536 + 57856 + 64 = 123456.
                Dim PairCode As UInteger = de_konfig_radio(count, 44, FormMainTemplate.CurrentForm)
                PairCode = (PairCode << 8) + de_konfig_radio(count, 45, FormMainTemplate.CurrentForm)
                PairCode = (PairCode << 8) + de_konfig_radio(count, 46, FormMainTemplate.CurrentForm)
                PairCode = (PairCode << 8) + de_konfig_radio(count, 47, FormMainTemplate.CurrentForm)

                Dim DevType As Integer = de_konfig_radio(count, 48, FormMainTemplate.CurrentForm)
                ' A stored type the list cannot show becomes 0 ("None"), so the combo-box cell
                ' never receives an unknown value.
                If (DevType >= ListDeviceTypes.Count) Then DevType = 0

                Dim CustName As String = String.Empty
                For ListIdx As Integer = 61 To 132
                    CustName += Chr(de_konfig_radio(count, ListIdx, FormMainTemplate.CurrentForm))
                Next

                ' Cell order is active, MAC, name, address type, pairing code, device type.
                ' CellValueChanged relies on this order through its column indices 0 to 5.
                Me.DataGridViewBLEDeviceTable.Rows.Add(DevActive, BTMacAddr, "", Addr_Type(0), PairCode, DevType)
                ' Running the handler for column 0 sets the row's read-only state and colours to
                ' match the active flag. It also rewrites byte 0 as 1 or 0, so any stored value
                ' other than 1 becomes 0.
                Me.DataGridViewBLEDeviceTable_CellValueChanged(Nothing, New System.Windows.Forms.DataGridViewCellEventArgs(0, (count - 1)))
            Catch ex As Exception
                ' A slot whose bytes cannot be turned into a row still gets an inactive blank row,
                ' so row indices stay aligned with slot numbers.
                Me.DataGridViewBLEDeviceTable.Rows.Add(False, "", "", Addr_Type(0), 0, 0, "")
            End Try
            Me.DataGridViewBLEDeviceTable.Height += Me.partnerTableRowHeight
        Next

        ' The extra 3 pixels leave room for the horizontal scrollbar, matching the 3 already
        ' included in partnerTableMaxHeight.
        Me.DataGridViewBLEDeviceTable.Height += 3
        ' Mono begins editing the first check box while the row is added, before its value is set;
        ' cancelling that edit keeps it from writing False over the active flag when the cell is left.
        Me.DataGridViewBLEDeviceTable.CancelEdit()

        ' With all 20 rows the height is exactly 643 and equals the maximum, so no scrollbar
        ' appears. A vertical scrollbar is used only when the rows exceed the maximum.
        If Me.DataGridViewBLEDeviceTable.Height > Me.partnerTableMaxHeight Then
            Me.DataGridViewBLEDeviceTable.Height = Me.partnerTableMaxHeight
            Me.DataGridViewBLEDeviceTable.ScrollBars = ScrollBars.Vertical
        Else
            Me.DataGridViewBLEDeviceTable.ScrollBars = ScrollBars.None
        End If
    End Sub

    '##############################################################################################################################
    ' Name  :  LoadConnectionModeSettings
    ' Descr :  Loads all parameters for CONNECTION MODE and displays them in InputOutput form
    ' Input :  none
    ' Output:  none
    '##############################################################################################################################
    Private Sub LoadConnectionModeSettings()

        'Set visibility of groupfields and dropdowns
        GroupBoxScanMode.Visible = False
        ' Connection mode shows only the connection group box. The scan group box is hidden so the
        ' two panels never show at once.
        GroupBoxConnectionMode.Visible = True

        'Connection mode
        If Me.applicationType <> 0 Then
            ' Each assignment fires its change handler when the value differs, and the handler
            ' writes the value back into bytes 78, 94 or 95. If anything throws, the defaults are
            ' written the same way, while byte 96 is only stored when the scan-time box loses
            ' focus.
            Try
                Me.ComboBoxConnectionModeConnect.SelectedIndex = de_konfig_buf9(78, FormMainTemplate.CurrentForm)

                ' Convert.ToBoolean treats any nonzero byte as True. When the box changes state,
                ' the CheckedChanged handler stores 1 or 0 and enables or disables the two
                ' dependent controls.
                Me.CheckBoxStartupScanActive.Checked = Convert.ToBoolean(de_konfig_buf9(94, FormMainTemplate.CurrentForm))

                'Connect found devices only
                Me.CheckBoxConnectOnlyFoundDevices.Checked = Convert.ToBoolean(de_konfig_buf9(95, FormMainTemplate.CurrentForm))

                'Startup scan time (s)
                Me.NumericUpDownStartupScanTime.Value = de_konfig_buf9(96, FormMainTemplate.CurrentForm)
            Catch ex As Exception
                Me.ComboBoxConnectionModeConnect.SelectedIndex = 0
                Me.CheckBoxStartupScanActive.Checked = False
                Me.CheckBoxConnectOnlyFoundDevices.Checked = False
                Me.NumericUpDownStartupScanTime.Value = 0
            End Try
        Else
            'Application type not set, full configuration readout
            Me.ComboBoxConnectionModeConnect.SelectedIndex = 0
            ' With application type 0 the connection mode is fixed at the first entry and locked.
            ' Its change handler stores 0 in byte 78 when the index changes.
            Me.ComboBoxConnectionModeConnect.Enabled = False

            Me.CheckBoxStartupScanActive.Checked = Convert.ToBoolean(de_konfig_buf9(94, FormMainTemplate.CurrentForm))

            'Connect found devices only
            Me.CheckBoxConnectOnlyFoundDevices.Checked = Convert.ToBoolean(de_konfig_buf9(95, FormMainTemplate.CurrentForm))

            'Startup scan time (s)
            Me.NumericUpDownStartupScanTime.Value = de_konfig_buf9(96, FormMainTemplate.CurrentForm)

        End If

        'ColumnActivate check box column visible
        Me.ColumnActivate.Visible = True
        'ColumnBLEMACAddress textbox column visible
        Me.ColumnBLEMACAddress.Visible = True
        'ColumnDeviceName textbox column visible
        Me.ColumnDeviceName.Visible = True
        'ColumnAddrType combobox column visible
        Me.ColumnAddrType.Visible = True
        'ColumnPairingCode textbox column invisible
        Me.ColumnPairingCode.Visible = False
        'ColumnBLEDeviceType combobox column visible
        Me.ColumnBLEDeviceType.Visible = True
        'ColumnAdvancedSettings button visible
        Me.ColumnAdvancedSettings.Visible = True
        'ColumnStatus column visible
        Me.ColumnStatus.Visible = True

        ' Clearing the data source first makes the column rebind even though the same shared list
        ' is assigned again.
        Me.ColumnBLEDeviceType.DataSource = Nothing
        Me.ColumnBLEDeviceType.DataSource = ListDeviceTypes
        Me.ColumnBLEDeviceType.DisplayMember = "Display"
        Me.ColumnBLEDeviceType.ValueMember = "Value"

        ' Connection mode shows 8 slots, which gives a maximum height of 40 + 30 * 8 + 3 = 283
        ' pixels.
        Me.partnerTableMaxVisibleRows = 8
        Me.partnerTableMaxHeight = (Me.partnerTableColumnHeaderHeight + Me.partnerTableRowHeight * Me.partnerTableMaxVisibleRows + 3) 'Maximum height of the table. 3 extra pixel for the horizontal scrollbar

        'Populate the table
        Me.DataGridViewBLEDeviceTable.Rows.Clear()
        Me.DataGridViewBLEDeviceTable.Height = Me.partnerTableColumnHeaderHeight

        'Loop over all configurations and add textbox
        Dim Count As Integer
        ' Eight device slots are shown, and grid row r always corresponds to device r + 1 in both
        ' byte layouts.
        For Count = 1 To 8
            ' The two branches read different layouts. With type 0 each device has its own array
            ' from GetKonfigBuffer; otherwise the data comes from de_konfig_radio slot Count.
            If applicationType = 0 Then
                Try
                    'Application type not set, full configuration readout

                    Dim konfig_buf = GetKonfigBuffer(Count)

                    'Read Device Active
                    Dim DevActive As Boolean = False
                    ' Per-device array layout: byte 0 active, 1 address type, 2 to 15 name, 16 to
                    ' 27 MAC as hex text, 28 to 31 pairing code, 358 device type. CellValueChanged
                    ' writes back to the same offsets.
                    If (konfig_buf(0, FormMainTemplate.CurrentForm)) = 1 Then DevActive = True
                    'Read Device MAC Address
                    Dim DevMAC As String = ""
                    For MACbyte As Integer = 16 To 27
                        DevMAC += Chr(konfig_buf(MACbyte, FormMainTemplate.CurrentForm))
                    Next

                    If (Not Regex.IsMatch(DevMAC, "^[a-fA-F0-9]+$")) Then
                        DevMAC = ""
                    End If

                    'Read Device Name
                    Dim DevName As String = ""
                    For AddrByte As Integer = 2 To 15
                        DevName += Chr(konfig_buf(AddrByte, FormMainTemplate.CurrentForm))
                    Next

                    Dim Addr_Val As Integer = 0
                    ' The address type is shown only for active devices; inactive rows keep index
                    ' 0, the blank entry. Adding 1 maps stored 0 to "Fixed/Global" and stored 1 to
                    ' "Random/Static".
                    If (DevActive) Then Addr_Val = konfig_buf(1, FormMainTemplate.CurrentForm) + 1

                    Dim PairCode As UInteger = konfig_buf(28, FormMainTemplate.CurrentForm)
                    PairCode = (PairCode << 8) + konfig_buf(29, FormMainTemplate.CurrentForm)
                    PairCode = (PairCode << 8) + konfig_buf(30, FormMainTemplate.CurrentForm)
                    PairCode = (PairCode << 8) + konfig_buf(31, FormMainTemplate.CurrentForm)

                    Dim DevType As Integer = konfig_buf(358, FormMainTemplate.CurrentForm)

                    ' Both indices are clamped before use, so out-of-range bytes show a blank
                    ' address type or "None" instead of throwing.
                    If Addr_Type.Length <= Addr_Val Then Addr_Val = 0
                    If DevType < 0 Or DevType >= ListDeviceTypes.Count Then DevType = 0
                    Me.DataGridViewBLEDeviceTable.Rows.Add(DevActive, DevMAC, DevName, Addr_Type(Addr_Val), PairCode, DevType)
                    Me.DataGridViewBLEDeviceTable_CellValueChanged(Nothing, New System.Windows.Forms.DataGridViewCellEventArgs(0, (Count - 1)))
                Catch ex As Exception
                    ' A failing slot still gets an inactive blank row so that row indices keep
                    ' matching device numbers.
                    Me.DataGridViewBLEDeviceTable.Rows.Add(False, "", "", Addr_Type(0), 0, 0)
                End Try
            Else
                'Application type set, read sbyte values that are relevant
                Try
                    'Read Device Active
                    Dim DevActive As Boolean = False
                    ' de_konfig_radio slot layout: byte 0 active, 1 address type, 2 to 15 name, 32
                    ' to 43 MAC as hex text, 44 to 47 pairing code, 48 device type.
                    If (de_konfig_radio(Count, 0, FormMainTemplate.CurrentForm)) = 1 Then DevActive = True

                    Dim Addr_Val As Integer = 0
                    If (DevActive) Then Addr_Val = de_konfig_radio(Count, 1, FormMainTemplate.CurrentForm) + 1

                    'Read Device Name
                    Dim DevName As String = ""
                    For AddrByte As Integer = 2 To 15
                        DevName += Chr(de_konfig_radio(Count, AddrByte, FormMainTemplate.CurrentForm))
                    Next

                    'Read Device MAC Address
                    Dim DevMAC As String = ""
                    For MACbyte As Integer = 32 To 43
                        DevMAC += Chr(de_konfig_radio(Count, MACbyte, FormMainTemplate.CurrentForm))
                    Next

                    If (Not Regex.IsMatch(DevMAC, "^[a-fA-F0-9]+$")) Then
                        DevMAC = ""
                    End If


                    Dim PairCode As UInteger = de_konfig_radio(Count, 44, FormMainTemplate.CurrentForm)
                    PairCode = (PairCode << 8) + de_konfig_radio(Count, 45, FormMainTemplate.CurrentForm)
                    PairCode = (PairCode << 8) + de_konfig_radio(Count, 46, FormMainTemplate.CurrentForm)
                    PairCode = (PairCode << 8) + de_konfig_radio(Count, 47, FormMainTemplate.CurrentForm)

                    Dim DevType As Integer = de_konfig_radio(Count, 48, FormMainTemplate.CurrentForm)

                    ' Addr_Val is not clamped in this branch. A stored address type of 2 or more
                    ' makes the Addr_Type lookup throw, and the catch adds an inactive blank row
                    ' instead.
                    Me.DataGridViewBLEDeviceTable.Rows.Add(DevActive, DevMAC, DevName, Addr_Type(Addr_Val), PairCode, DevType)
                    Me.DataGridViewBLEDeviceTable_CellValueChanged(Nothing, New System.Windows.Forms.DataGridViewCellEventArgs(0, (Count - 1)))
                Catch ex As Exception
                    Me.DataGridViewBLEDeviceTable.Rows.Add(False, "", "", Addr_Type(0), 0, 0)
                End Try
            End If

            ' Each slot adds one row height whether it was read or replaced by a blank row, so the
            ' height always matches eight rows.
            Me.DataGridViewBLEDeviceTable.Height += Me.partnerTableRowHeight
        Next

        Me.DataGridViewBLEDeviceTable.Height += 3
        ' Mono begins editing the first check box while the row is added, before its value is set;
        ' cancelling that edit keeps it from writing False over the active flag when the cell is left.
        Me.DataGridViewBLEDeviceTable.CancelEdit()

        ' Eight rows give 40 + 240 + 3 = 283 pixels, exactly the maximum, so the table is shown
        ' without a scrollbar.
        If Me.DataGridViewBLEDeviceTable.Height > Me.partnerTableMaxHeight Then
            Me.DataGridViewBLEDeviceTable.Height = Me.partnerTableMaxHeight
            Me.DataGridViewBLEDeviceTable.ScrollBars = ScrollBars.Vertical
        Else
            Me.DataGridViewBLEDeviceTable.ScrollBars = ScrollBars.None
        End If
    End Sub

    ''' <summary>
    ''' Maps a 1-based device number to its configuration array. Arrays are reference types, so
    ''' writes through the returned array change the shared buffer itself.
    ''' </summary>
    Private Function GetKonfigBuffer(idx As Integer) As Byte(,)
        Select Case idx
            Case 1
                Return de_konfig_funk1
            Case 2
                Return de_konfig_funk2
            Case 3
                Return de_konfig_funk3
            Case 4
                Return de_konfig_funk4
            Case 5
                Return de_konfig_funk5
            Case 6
                Return de_konfig_funk6
            Case 7
                Return de_konfig_funk7
            Case 8
                Return de_konfig_funk8
            ' Any number outside 1 to 8 falls back to the first device's array instead of failing.
            Case Else
                Return de_konfig_funk1
        End Select
    End Function

    Private Sub ControlRadioBLE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only intern or superadmin users see the diagnostics button and the interface status
        ' field, and only these users can choose the application type further down.
        If (Intern Or superadmin(FormMainTemplate.CurrentForm)) Then
            Me.ButtonSettingsDiagnostics.Visible = True
            Me.TextBoxInterfaceStatus.Visible = True
            Me.LabelInterfaceStatus.Visible = True
        Else
            Me.ButtonSettingsDiagnostics.Visible = False
            Me.TextBoxInterfaceStatus.Visible = False
            Me.LabelInterfaceStatus.Visible = False
        End If
        '##############################################################################################################################
        ' OperationMode
        '##############################################################################################################################
        Me.ComboBoxOperationMode.Enabled = True
        ' The combo box is enabled only long enough to show the operation mode from status byte 0,
        ' then locked again, so it displays the mode without letting the user change it.
        Me.ComboBoxOperationMode.SelectedIndex = de_funk_status(0, FormMainTemplate.CurrentForm)
        Me.ComboBoxOperationMode.Enabled = False

        '##############################################################################################################################
        ' Application Type and Base Mode
        '##############################################################################################################################

        If ((de_konfig_buf6(0, FormMainTemplate.CurrentForm) >= 49) And (de_konfig_buf6(2, FormMainTemplate.CurrentForm) >= 49) And (de_konfig_buf6(3, FormMainTemplate.CurrentForm) > 49)) Or (de_konfig_buf6(0, FormMainTemplate.CurrentForm) > 49) Then
            Me.FeatureApplicationTypes = True
        Else
            If (Not (Intern Or superadmin(FormMainTemplate.CurrentForm))) Then
                Me.FeatureApplicationTypes = False
            End If

        End If

        ' With the feature enabled, the stored type and base mode come from bytes 32 and 33.
        ' Without it, type 0 with connection mode is assumed.
        If (Me.FeatureApplicationTypes) Then
            'Read bytes
            Me.applicationType = de_konfig_buf9(32, FormMainTemplate.CurrentForm)
            Me.applicationBaseMode = de_konfig_buf9(33, FormMainTemplate.CurrentForm)
        Else
            Me.applicationType = 0
            Me.applicationBaseMode = 1
        End If

        ' Type 0 always uses connection mode, whatever byte 33 holds.
        If Me.applicationType = 0 Then
            Me.applicationBaseMode = 1
        End If

        ' While the handler is detached, binding and the initial selection cannot write byte 32 or
        ' switch panels before the stored settings are loaded.
        RemoveHandler Me.ComboBoxBLEApplicationType.SelectedIndexChanged, AddressOf ComboBoxBLEApplicationType_SelectedIndexChanged

        'Application type
        Me.ComboBoxBLEApplicationType.DataSource = ListApplicationTypes
        Me.ComboBoxBLEApplicationType.DisplayMember = "Display"
        Me.ComboBoxBLEApplicationType.ValueMember = "Value"
        ' The selection is made by code, not position. For example, a stored 129 selects "BLE
        ' Central", the fourth entry.
        Me.ComboBoxBLEApplicationType.SelectedValue = Me.applicationType

        'Disable application type selection dropdown
        If (Intern Or superadmin(FormMainTemplate.CurrentForm)) Then
            Me.ComboBoxBLEApplicationType.Enabled = True
        Else
            Me.ComboBoxBLEApplicationType.Enabled = False
        End If

        AddHandler Me.ComboBoxBLEApplicationType.SelectedIndexChanged, AddressOf ComboBoxBLEApplicationType_SelectedIndexChanged


        RemoveHandler Me.ComboBoxBLEApplicationBaseMode.SelectedIndexChanged, AddressOf ComboBoxBLEApplicationBaseMode_SelectedIndexChanged

        'dropdown list for application base mode
        Me.ComboBoxBLEApplicationBaseMode.DataSource = ListApplicationBaseModes
        Me.ComboBoxBLEApplicationBaseMode.DisplayMember = "Display"
        Me.ComboBoxBLEApplicationBaseMode.ValueMember = "Value"
        ' The base mode is selected while its handler is detached, so this assignment neither
        ' writes byte 33 nor loads a panel. The loader below is chosen explicitly instead.
        Me.ComboBoxBLEApplicationBaseMode.SelectedValue = Me.applicationBaseMode
        AddHandler Me.ComboBoxBLEApplicationBaseMode.SelectedIndexChanged, AddressOf ComboBoxBLEApplicationBaseMode_SelectedIndexChanged

        ' A nonzero type chooses the panel from the base mode. Type 0 always gets the connection
        ' panel.
        If Me.applicationType <> 0 Then
            'Load base mode specific settings
            If Me.applicationBaseMode = 0 Then
                LoadScanModeSettings()
            ElseIf applicationBaseMode = 1 Then
                LoadConnectionModeSettings()
            End If
        Else
            ' For users who are neither intern nor superadmin, type 0 hides the whole application
            ' settings group after it has been loaded.
            LoadConnectionModeSettings()
            'If user not intern, hide all application settings
            If (Not (Intern Or superadmin(FormMainTemplate.CurrentForm))) Then
                Me.GroupBoxBLEApplicationSettings.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes each edited grid cell back into the configuration buffer that matches the current
    ''' application type and base mode. Load routines also call it directly for column 0 to sync a
    ''' row's read-only state.
    ''' </summary>
    Private Sub DataGridViewBLEDeviceTable_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBLEDeviceTable.CellValueChanged
        ' A negative row index means the header row, which carries no device data.
        If e.RowIndex >= 0 Then
            If Me.applicationType = 0 Then
                ' Row r maps to device r + 1. Because the returned array is the shared buffer, the
                ' assignments below change the stored configuration immediately.
                Dim konfig_buf As Byte(,) = GetKonfigBuffer(e.RowIndex + 1)
                Select Case e.ColumnIndex
                    Case 0
                        If Convert.ToBoolean(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(0).Value) Then
                            'Setting Device Active to Yes TRUE)
                            'Set sbyte 0 to 1, then skip
                            konfig_buf(0, FormMainTemplate.CurrentForm) = 1
                            'Make all textbox columns editable
                            For WriteColIdx As Integer = 1 To DataGridViewBLEDeviceTable.Columns.Count - 1
                                ' The loop starts at column 1, so the checkbox stays editable and
                                ' a device can always be turned on again. Active rows are white
                                ' and editable; inactive rows are dark and read-only.
                                DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).ReadOnly = False
                                DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).Style.BackColor = Color.White
                            Next
                        Else
                            'Setting Device Active to No (FALSE)
                            'Set sbyte 0 to 0
                            konfig_buf(0, FormMainTemplate.CurrentForm) = 0
                            'Make all textbox columns readonly
                            For WriteColIdx As Integer = 1 To DataGridViewBLEDeviceTable.Columns.Count - 1
                                DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).ReadOnly = True
                                DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).Style.BackColor = SystemColors.ControlDark
                            Next
                        End If
                    Case 1
                        'Setting the Bluetooth MAC address
                        Try
                            ' PhysicalAddress.Parse checks that the separator-free text is
                            ' hexadecimal and throws FormatException if it is not. The buffer
                            ' keeps the address as text. For example, "AA:BB:CC:DD:EE:FF" becomes
                            ' "AABBCCDDEEFF", and its 12 character codes go into bytes 16 to 27.
                            Dim tempVal As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(1).Value)

                            If tempVal.Trim <> String.Empty Then
                                tempVal = tempVal.Trim.Replace(":", "").Replace("-", "")
                                Dim addr As PhysicalAddress = PhysicalAddress.Parse(tempVal)
                                Dim arr As Byte() = addr.GetAddressBytes()
                                For ByteIdx As Integer = 16 To 27
                                    konfig_buf(ByteIdx, FormMainTemplate.CurrentForm) = Asc(tempVal(ByteIdx - 16))
                                Next
                            Else
                                'Clear value
                                For ByteIdx As Integer = 16 To 27
                                    ' An empty or all-blank cell clears the whole 12-byte MAC
                                    ' field to zeros.
                                    konfig_buf(ByteIdx, FormMainTemplate.CurrentForm) = 0
                                Next
                            End If
                        Catch fex As FormatException
                            ' Parse fails before any byte is written, so an invalid address leaves
                            ' the stored MAC unchanged and only shows a warning. Any other
                            ' exception shows the same message.
                            Dim tempString = "Invalid MAC Address"
                            ShowMessageBox(tempString, MsgBoxStyle.Exclamation, "MAC address error.")
                        Catch ex As Exception
                            Dim tempString = "Invalid MAC Address"
                            ShowMessageBox(tempString, MsgBoxStyle.Exclamation, "MAC address error.")
                        End Try
                    Case 2
                        'Setting the device name
                        Dim tempString As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(2).Value)
                        ' Names are fixed at 14 characters: longer text is cut and shorter text is
                        ' padded with NUL characters. For example, "Sensor" gets 8 NULs.
                        If tempString.Length > 14 Then tempString = tempString.Substring(0, 14)
                        If tempString.Length < 14 Then
                            For i As Integer = tempString.Length + 1 To 14
                                tempString += Chr(0)
                            Next
                        End If

                        ' The 14 character codes go into bytes 2 to 15, the same range the loaders
                        ' read back.
                        Dim MacBytIdx As Integer = 2
                        For x As Integer = 0 To tempString.Length - 1
                            konfig_buf(MacBytIdx, FormMainTemplate.CurrentForm) = Asc(tempString(x))
                            MacBytIdx = MacBytIdx + 1
                        Next
                    Case 3
                        'Setting the BLE Device Address Type
                        Dim tempSel As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(3).Value)

                        ' The selected text is matched against Addr_Type. The blank entry at index
                        ' 0 writes nothing, so the stored byte keeps its previous value.
                        For i As Integer = 0 To Addr_Type.Length - 1
                            If (String.Compare(tempSel.Trim, Addr_Type(i)) = 0) Then
                                'Set addr buffer
                                If i <> 0 Then
                                    ' Index 1 is stored as 0 and index 2 as 1, the reverse of the
                                    ' +1 applied by the loaders.
                                    konfig_buf(1, FormMainTemplate.CurrentForm) = (i - 1)
                                    Exit For
                                End If
                            End If
                        Next
                    Case 4
                        'Setting the BLE Device Pairing Code
                        Try
                            Dim tempVal As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(4).Value)
                            ' An empty pairing code stores 0 in all four bytes.
                            If tempVal.Trim = String.Empty Then
                                'Set pair pin to 0000
                                konfig_buf(28, FormMainTemplate.CurrentForm) = 0
                                konfig_buf(29, FormMainTemplate.CurrentForm) = 0
                                konfig_buf(30, FormMainTemplate.CurrentForm) = 0
                                konfig_buf(31, FormMainTemplate.CurrentForm) = 0
                            Else
                                ' UInt32.Parse accepts only digits from 0 to 4294967295 and throws
                                ' before any byte is written. For example, 123456 is split into 0,
                                ' 1, 226, 64 for bytes 28 to 31.
                                Dim temppin As UInt32 = UInt32.Parse(tempVal.Trim)
                                konfig_buf(28, FormMainTemplate.CurrentForm) = (temppin >> 24) And &HFF
                                konfig_buf(29, FormMainTemplate.CurrentForm) = (temppin >> 16) And &HFF
                                konfig_buf(30, FormMainTemplate.CurrentForm) = (temppin >> 8) And &HFF
                                konfig_buf(31, FormMainTemplate.CurrentForm) = temppin And &HFF
                            End If
                        Catch ex As Exception
                            Dim tempString = "Invalid Pairing Code"
                            ShowMessageBox(tempString, MsgBoxStyle.Exclamation, "Invalid Pairing Code")
                        End Try
                    Case 5
                        'Setting the OBDALIX Device Type
                        Dim tempSel As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(5).Value)
                        ' The cell holds the device-type code. Any type other than 1 wipes the
                        ' device-specific settings area, while choosing 1 keeps it intact.
                        If tempSel <> 1 Then
                            'Set everything to 0 except for the device type
                            For i As Integer = 32 To 480
                                ' The cleared range 32 to 480 also covers byte 358, which is why
                                ' the type is written only after the loop.
                                konfig_buf(i, FormMainTemplate.CurrentForm) = 0
                            Next
                            'Set this value to the selected type
                            konfig_buf(358, FormMainTemplate.CurrentForm) = tempSel
                        End If
                End Select
            Else

                ' Scan mode handles only the active flag, MAC address and device type. The other
                ' columns are hidden by LoadScanModeSettings, so edits to them are ignored here.
                If (Me.applicationBaseMode = 0) Then 'SCAN mode
                    Select Case e.ColumnIndex
                        Case 0
                            If Convert.ToBoolean(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(0).Value) Then
                                'Setting Device Active to Yes TRUE)
                                'Set sbyte 0 to 1, then skip
                                de_konfig_radio((e.RowIndex + 1), 0, FormMainTemplate.CurrentForm) = 1
                                'Make all textbox columns editable
                                For WriteColIdx As Integer = 1 To DataGridViewBLEDeviceTable.Columns.Count - 1
                                    ' The column loop is the same as for type 0 but changes the
                                    ' de_konfig_radio slot. Column 0 stays editable so the device
                                    ' can be reactivated.
                                    DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).ReadOnly = False
                                    DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).Style.BackColor = Color.White
                                Next
                            Else
                                'Setting Device Active to No (FALSE)
                                'Set sbyte 0 to 0
                                de_konfig_radio((e.RowIndex + 1), 0, FormMainTemplate.CurrentForm) = 0
                                'Make all textbox columns readonly
                                For WriteColIdx As Integer = 1 To DataGridViewBLEDeviceTable.Columns.Count - 1
                                    DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).ReadOnly = True
                                    DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).Style.BackColor = SystemColors.ControlDark
                                Next
                            End If
                        Case 1
                            'Setting the Bluetooth MAC address
                            Try
                                Dim tempVal As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(1).Value)

                                If tempVal.Trim <> String.Empty Then
                                    tempVal = tempVal.Trim.Replace(":", "").Replace("-", "")
                                    Dim addr As PhysicalAddress = PhysicalAddress.Parse(tempVal)
                                    Dim arr As Byte() = addr.GetAddressBytes()
                                    ' In de_konfig_radio the MAC text occupies bytes 32 to 43. The
                                    ' characters are written one by one from the separator-free
                                    ' string.
                                    For ByteIdx As Integer = 32 To 43
                                        de_konfig_radio((e.RowIndex + 1), ByteIdx, FormMainTemplate.CurrentForm) = Asc(tempVal(ByteIdx - 32))
                                    Next
                                Else
                                    'Clear value
                                    For ByteIdx As Integer = 32 To 43
                                        de_konfig_radio((e.RowIndex + 1), ByteIdx, FormMainTemplate.CurrentForm) = 0
                                    Next
                                End If
                            Catch fex As FormatException
                                Dim tempString = "Invalid MAC Address"
                                ShowMessageBox(tempString, MsgBoxStyle.Exclamation, "MAC address error.")
                            Catch ex As Exception
                                Dim tempString = "Invalid MAC Address"
                                ShowMessageBox(tempString, MsgBoxStyle.Exclamation, "MAC address error.")
                            End Try
                        Case 5
                            'Setting the OBDALIX Device Type
                            Dim tempSel As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(5).Value)
                            ' For any type other than 1, bytes 49 to 1023 of the slot are cleared.
                            ' Bytes 0 to 48 keep the flag, name, address type, MAC and pairing
                            ' code, and byte 48 then receives the new type.
                            If tempSel <> 1 Then
                                'Set everything to 0 except for the device type
                                For i As Integer = 49 To 1023
                                    de_konfig_radio((e.RowIndex + 1), i, FormMainTemplate.CurrentForm) = 0
                                Next
                                'Set this value to the selected type
                                de_konfig_radio((e.RowIndex + 1), 48, FormMainTemplate.CurrentForm) = tempSel
                            End If
                    End Select
                ElseIf (Me.applicationBaseMode = 1) Then 'CONNECTION mode
                    ' Connection mode writes all six editable columns into the de_konfig_radio
                    ' slot for row + 1, using the same layout the connection loader reads.
                    Select Case e.ColumnIndex
                        Case 0
                            If Convert.ToBoolean(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(0).Value) Then
                                'Setting Device Active to Yes TRUE)
                                'Set sbyte 0 to 1, then skip
                                de_konfig_radio((e.RowIndex + 1), 0, FormMainTemplate.CurrentForm) = 1
                                'Make all textbox columns editable
                                For WriteColIdx As Integer = 1 To DataGridViewBLEDeviceTable.Columns.Count - 1
                                    DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).ReadOnly = False
                                    DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).Style.BackColor = Color.White
                                Next
                            Else
                                'Setting Device Active to No (FALSE)
                                'Set sbyte 0 to 0
                                de_konfig_radio((e.RowIndex + 1), 0, FormMainTemplate.CurrentForm) = 0
                                'Make all textbox columns readonly
                                For WriteColIdx As Integer = 1 To DataGridViewBLEDeviceTable.Columns.Count - 1
                                    DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).ReadOnly = True
                                    DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(WriteColIdx).Style.BackColor = SystemColors.ControlDark
                                Next
                            End If
                        Case 1
                            'Setting the Bluetooth MAC address
                            Try
                                Dim tempVal As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(1).Value)

                                If tempVal.Trim <> String.Empty Then
                                    tempVal = tempVal.Trim.Replace(":", "").Replace("-", "")
                                    Dim addr As PhysicalAddress = PhysicalAddress.Parse(tempVal)
                                    Dim arr As Byte() = addr.GetAddressBytes()
                                    For ByteIdx As Integer = 32 To 43
                                        de_konfig_radio((e.RowIndex + 1), ByteIdx, FormMainTemplate.CurrentForm) = Asc(tempVal(ByteIdx - 32))
                                    Next
                                Else
                                    'Clear value
                                    For ByteIdx As Integer = 32 To 43
                                        de_konfig_radio((e.RowIndex + 1), ByteIdx, FormMainTemplate.CurrentForm) = 0
                                    Next
                                End If
                            Catch fex As FormatException
                                Dim tempString = "Invalid MAC Address"
                                ShowMessageBox(tempString, MsgBoxStyle.Exclamation, "MAC address error.")
                            Catch ex As Exception
                                Dim tempString = "Invalid MAC Address"
                                ShowMessageBox(tempString, MsgBoxStyle.Exclamation, "MAC address error.")
                            End Try
                        Case 2
                            'Setting the device name
                            Dim tempString As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(2).Value)
                            If tempString.Length > 14 Then tempString = tempString.Substring(0, 14)
                            If tempString.Length < 14 Then
                                For i As Integer = tempString.Length + 1 To 14
                                    tempString += Chr(0)
                                Next
                            End If

                            Dim MacBytIdx As Integer = 2
                            For x As Integer = 0 To tempString.Length - 1
                                ' The padded 14-character name fills bytes 2 to 15 of the slot.
                                de_konfig_radio((e.RowIndex + 1), MacBytIdx, FormMainTemplate.CurrentForm) = Asc(tempString(x))
                                MacBytIdx = MacBytIdx + 1
                            Next
                        Case 3
                            'Setting the BLE Device Address Type
                            Dim tempSel As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(3).Value)

                            For i As Integer = 0 To Addr_Type.Length - 1
                                If (String.Compare(tempSel.Trim, Addr_Type(i)) = 0) Then
                                    'Set addr buffer
                                    If i <> 0 Then
                                        ' As with type 0, the blank entry writes nothing, and the
                                        ' other entries store their index minus 1 in byte 1.
                                        de_konfig_radio((e.RowIndex + 1), 1, FormMainTemplate.CurrentForm) = (i - 1)
                                        Exit For
                                    End If
                                End If
                            Next
                        Case 4
                            'Setting the BLE Device Pairing Code
                            Try
                                Dim tempVal As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(4).Value)
                                If tempVal.Trim = String.Empty Then
                                    'Set pair pin to 0000
                                    de_konfig_radio((e.RowIndex + 1), 44, FormMainTemplate.CurrentForm) = 0
                                    de_konfig_radio((e.RowIndex + 1), 45, FormMainTemplate.CurrentForm) = 0
                                    de_konfig_radio((e.RowIndex + 1), 46, FormMainTemplate.CurrentForm) = 0
                                    de_konfig_radio((e.RowIndex + 1), 47, FormMainTemplate.CurrentForm) = 0
                                Else
                                    ' The pairing code is split most significant byte first into
                                    ' bytes 44 to 47. An unparsable value throws before any write
                                    ' and only shows the warning.
                                    Dim temppin As UInt32 = UInt32.Parse(tempVal.Trim)
                                    de_konfig_radio((e.RowIndex + 1), 44, FormMainTemplate.CurrentForm) = (temppin >> 24) And &HFF
                                    de_konfig_radio((e.RowIndex + 1), 45, FormMainTemplate.CurrentForm) = (temppin >> 16) And &HFF
                                    de_konfig_radio((e.RowIndex + 1), 46, FormMainTemplate.CurrentForm) = (temppin >> 8) And &HFF
                                    de_konfig_radio((e.RowIndex + 1), 47, FormMainTemplate.CurrentForm) = temppin And &HFF
                                End If
                            Catch ex As Exception
                                Dim tempString = "Invalid Pairing Code"
                                ShowMessageBox(tempString, MsgBoxStyle.Exclamation, "Invalid Pairing Code")
                            End Try
                        Case 5
                            'Setting the OBDALIX Device Type
                            Dim tempSel As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(5).Value)
                            ' The same reset rule as in scan mode: choosing a type other than 1
                            ' clears bytes 49 to 1023 of the slot before the type is stored in
                            ' byte 48.
                            If tempSel <> 1 Then
                                'Set everything to 0 except for the device type
                                For i As Integer = 49 To 1023
                                    de_konfig_radio((e.RowIndex + 1), i, FormMainTemplate.CurrentForm) = 0
                                Next
                                'Set this value to the selected type
                                de_konfig_radio((e.RowIndex + 1), 48, FormMainTemplate.CurrentForm) = tempSel
                            End If
                    End Select

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A checkbox edit is normally committed only when the cell is left. Committing on click makes
    ''' CellValueChanged run at once, so the row's read-only state follows the click immediately.
    ''' </summary>
    Private Sub DataGridViewBLEDeviceTable_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBLEDeviceTable.CellContentClick
        If e.RowIndex < 0 Then Return
        If e.ColumnIndex = 0 Then 'Commit checkbox immediately
            DataGridViewBLEDeviceTable.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ElseIf e.ColumnIndex = DataGridViewBLEDeviceTable.Columns.Count - 2 Then
            DataGridViewBLEDeviceTable_AdvancedSettingsClick(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Opens the configuration dialog that matches the row's device type. Only application type 0
    ''' opens a dialog.
    ''' </summary>
    Private Sub DataGridViewBLEDeviceTable_AdvancedSettingsClick(ByVal rowIdx As Integer)
        If Me.applicationType = 0 Then
            ' The cell's device-type code decides the dialog: 1 and 2 each open their own form,
            ' and other codes do nothing. DeviceIdx is row + 1, matching the 1-based numbering of
            ' GetKonfigBuffer.
            Dim i As Integer = Convert.ToString(DataGridViewBLEDeviceTable.Rows(rowIdx).Cells(5).Value)
            If i = 1 Then
                'Open Radio BLE Device Configuration
                Dim Config = New FormRadioBLEDeviceConfiguration
                Config.DeviceIdx = rowIdx + 1
                Config.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
                Dim finish As DialogResult = Config.ShowDialog()
            ElseIf i = 2 Then
                'Open DE Extreme IO Configuration
                Dim Config = New FormBLEDEXtreme
                Config.DeviceIdx = rowIdx + 1
                Config.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
                Dim finish As DialogResult = Config.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Invalidating the last column repaints the status cells after their values were set.
    ''' </summary>
    Private Sub RefreshStatusColumn()
        Dim StatusColumnIdx As Integer = (DataGridViewBLEDeviceTable.Columns.Count - 1)
        DataGridViewBLEDeviceTable.InvalidateColumn(StatusColumnIdx)
    End Sub

    ''' <summary>
    ''' The serial port is closed and FunkUpdateTimer stopped before the modal diagnostics dialog
    ''' opens. Nothing in this handler reopens the port or restarts the timer after the dialog
    ''' closes.
    ''' </summary>
    Private Sub ButtonSettingsDiagnostics_Click(sender As Object, e As EventArgs) Handles ButtonSettingsDiagnostics.Click
        SerialInterface(FormMainTemplate.CurrentForm).Close()
        FunkUpdateTimer.Stop()
        Dim BLEDiagnosis = New FormBLEDiagnosisvb()

        BLEDiagnosis.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reads a live status block over the serial interface and shows one status text per device in
    ''' the last table column. The port is closed on every path.
    ''' </summary>
    Private Sub ButtonGetStatus_Click(sender As Object, e As EventArgs) Handles ButtonGetStatus.Click

        Try
            SerialInterface(FormMainTemplate.CurrentForm).Open()

            ' The request passes 243, 0, 0, and the table is updated only when ReadConfiguration
            ' returns 1.
            If ReadConfiguration(243, 0, 0) = 1 Then
                ' The status texts are filled only when status byte 0 is 0.
                If de_funk_status(0, FormMainTemplate.CurrentForm) = 0 Then
                    'Set the status strings for each device
                    Dim ColumnIdx As Integer = DataGridViewBLEDeviceTable.Columns.Count - 1
                    For i = 0 To 7
                        Dim tmpDevStatus As Integer = 0
                        ' Device status bytes sit 17 bytes apart starting at offset 3: device 1 at
                        ' 3, device 2 at 20, device 8 at 122.
                        tmpDevStatus = de_funk_status((i * 17) + 3, FormMainTemplate.CurrentForm)
                        ' Only rows 0 to 7 are written, which both table layouts provide, because
                        ' they build 8 or 20 rows.
                        DataGridViewBLEDeviceTable.Rows(i).Cells(ColumnIdx).Value = Device_Status_Strings(tmpDevStatus)
                    Next
                    ' BeginInvoke defers the repaint until this handler has returned, so the
                    ' status column is redrawn once after all eight values are set.
                    DataGridViewBLEDeviceTable.BeginInvoke(Sub()
                                                               RefreshStatusColumn()
                                                           End Sub)
                    ' Status byte 2 holds the interface state, shown through the same status text
                    ' table.
                    Me.TextBoxInterfaceStatus.Text = Device_Status_Strings(de_funk_status(2, FormMainTemplate.CurrentForm))
                End If
                SerialInterface(FormMainTemplate.CurrentForm).Close()
            Else
                SerialInterface(FormMainTemplate.CurrentForm).Close()
            End If
        Catch ex As Exception
            ' Any failure, including a status byte with no matching text, ends with the port
            ' closed and the table partly or not updated.
            SerialInterface(FormMainTemplate.CurrentForm).Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stores the chosen application type and selects the base mode that belongs to it. Only "User
    ''' defined" lets the user choose the base mode freely.
    ''' </summary>
    Private Sub ComboBoxBLEApplicationType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBLEApplicationType.SelectedIndexChanged
        If Me.ComboBoxBLEApplicationType.SelectedIndex <> -1 Then
            ' SelectedValue gives the type code, such as 131, not the list position.
            Me.applicationType = CInt(Me.ComboBoxBLEApplicationType.SelectedValue)

            ' Types 1 and 2 select scan mode; every other listed code selects connection mode.
            ' Setting SelectedIndex runs the base-mode handler, and with it a panel reload, only
            ' when the index actually changes.
            Select Case applicationType
                Case 0
                    'Select connection mode automatically
                    Me.ComboBoxBLEApplicationBaseMode.SelectedIndex = 1
                Case 1
                    'Select scan mode automatically
                    Me.ComboBoxBLEApplicationBaseMode.SelectedIndex = 0
                Case 2
                    'Select scan mode automatically
                    Me.ComboBoxBLEApplicationBaseMode.SelectedIndex = 0
                Case 129
                    'Select connection mode automatically
                    Me.ComboBoxBLEApplicationBaseMode.SelectedIndex = 1
                Case 130
                    'Select connection mode automatically
                    Me.ComboBoxBLEApplicationBaseMode.SelectedIndex = 1
                Case 131
                    'Select connection mode automatically
                    Me.ComboBoxBLEApplicationBaseMode.SelectedIndex = 1
                Case 193
                    'Select connection mode automatically
                    Me.ComboBoxBLEApplicationBaseMode.SelectedIndex = 1
                Case 255
                    'Select connection mode automatically
                    Me.ComboBoxBLEApplicationBaseMode.SelectedIndex = 1
                Case Else
            End Select
        End If

        ' Byte 32 is written even when nothing is selected; in that case it keeps the previously
        ' stored type.
        de_konfig_buf9(32, FormMainTemplate.CurrentForm) = Me.applicationType

        ' Only type 255 leaves the base-mode combo box enabled; every other type keeps the mode
        ' chosen above.
        If applicationType = 255 Then
            'Enable application base mode for user defined application types
            Me.ComboBoxBLEApplicationBaseMode.Enabled = True
        Else
            'Disable application base mode since all other settings are fix
            Me.ComboBoxBLEApplicationBaseMode.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Base-mode codes equal their list positions, so SelectedIndex is stored in byte 33 as the
    ''' mode and then picks which panel to load.
    ''' </summary>
    Private Sub ComboBoxBLEApplicationBaseMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBLEApplicationBaseMode.SelectedIndexChanged
        'Sbyte 'ApplicatioBaseMode'
        applicationBaseMode = Me.ComboBoxBLEApplicationBaseMode.SelectedIndex
        de_konfig_buf9(33, FormMainTemplate.CurrentForm) = Me.applicationBaseMode
        Select Case applicationBaseMode
            Case 0
                'Load settings for scan mode
                LoadScanModeSettings()
            Case 1
                'Load settings for connection mode
                LoadConnectionModeSettings()
            Case Else
        End Select
    End Sub

    '##############################################################################################################################
    ' Name  :  ComboBoxScanDeviceFilterMode_SelectedIndexChanged
    ' Descr :  Sets filter mode for scanning in SCAN MODE
    ' Input :  none
    ' Output:  none
    '##############################################################################################################################
    Private Sub ComboBoxScanDeviceFilterMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxScanDeviceFilterMode.SelectedIndexChanged
        ' Byte 34 stores the filter mode. Index 0 shows the name-pattern filter; any other index
        ' shows the MAC filter. The device table stays hidden until the MAC filter type asks for
        ' it.
        de_konfig_buf9(34, FormMainTemplate.CurrentForm) = Me.ComboBoxScanDeviceFilterMode.SelectedIndex
        If Me.ComboBoxScanDeviceFilterMode.SelectedIndex = 0 Then
            'Scan name filter
            GroupBoxScanNameFilter.Visible = True
            'MAC address filter
            GroupBoxMACAddressFilter.Visible = False
            GroupBoxBLEDeviceTable.Visible = False

        Else
            'Scan name filter
            GroupBoxScanNameFilter.Visible = False
            'MAC address filter
            GroupBoxMACAddressFilter.Visible = True
            GroupBoxBLEDeviceTable.Visible = False
            'Trigger selectedindex change on ComboBoxMACFilterType to toggle table invisible if necessary
            If Me.ComboBoxMACFilterType.SelectedIndex <> -1 Then
                ' Running the MAC filter handler directly decides whether the address pattern or
                ' the device table is shown for the current MAC filter type.
                ComboBoxMACFilterType_SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End If
    End Sub

    '##############################################################################################################################
    ' Name  :  TextBoxDeviceNamePattern_Leave
    ' Descr :  Sets pattern for names, which should be scanned (excluded from or added to the whitelist)
    ' Input :  none
    ' Output:  none
    '##############################################################################################################################
    Private Sub TextBoxDeviceNamePattern_Leave(sender As Object, e As EventArgs) Handles TextBoxDeviceNamePattern.Leave
        ' The pattern is limited to the 30 bytes from 35 to 64. Longer text is cut after a
        ' message.
        If TextBoxDeviceNamePattern.Text.Length > 30 Then
            MessageBox.Show("Scan name pattern cannot be more than 30 Characters")
            TextBoxDeviceNamePattern.Text = TextBoxDeviceNamePattern.Text.Substring(0, 30)
        End If

        ' Characters go into bytes 35 onward, and a shorter pattern ends with a single 0 byte. For
        ' example, "ABC" writes bytes 35 to 37 and a 0 at 38, leaving bytes 39 to 64 untouched.
        For i As Integer = 0 To 29
            If (i < TextBoxDeviceNamePattern.Text.Length) Then
                de_konfig_buf9((35 + i), FormMainTemplate.CurrentForm) = Asc(TextBoxDeviceNamePattern.Text(i))
            Else
                Exit For
            End If
        Next
        If TextBoxDeviceNamePattern.Text.Length < 30 Then
            de_konfig_buf9((35 + TextBoxDeviceNamePattern.Text.Length), FormMainTemplate.CurrentForm) = 0
        End If
    End Sub

    '##############################################################################################################################
    ' Name  :  ComboBoxMACFilterType_SelectedIndexChanged
    ' Descr :  Sets MAC filter type  "Address pattern (0)" or "Identify by address list (1)"  which should be scanned (excluded from or added to the whitelist)
    ' Input :  none
    ' Output:  none
    '##############################################################################################################################
    Private Sub ComboBoxMACFilterType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMACFilterType.SelectedIndexChanged
        ' Byte 65 stores the MAC filter type. The visibility below changes only while the MAC
        ' filter mode (index 1) is selected.
        de_konfig_buf9(65, FormMainTemplate.CurrentForm) = Me.ComboBoxMACFilterType.SelectedIndex
        If Me.ComboBoxScanDeviceFilterMode.SelectedIndex = 1 Then
            ' Index 0 uses a single address pattern. Any other index hides the pattern and shows
            ' the device table for an address list.
            If Me.ComboBoxMACFilterType.SelectedIndex = 0 Then
                Me.TableLayoutPanelMACAddressPattern.Visible = True
                Me.TextBoxAddressPattern.Enabled = True
                GroupBoxBLEDeviceTable.Visible = False
            Else
                Me.TableLayoutPanelMACAddressPattern.Visible = False
                Me.TextBoxAddressPattern.Enabled = False
                GroupBoxBLEDeviceTable.Visible = True
                ' With application type 0 the device-type column is hidden in the address list.
                ' Otherwise it is shown.
                If Me.applicationType = 0 Then
                    'Unselect application type -> configure as connection mode
                    ColumnBLEDeviceType.Visible = False
                Else
                    Me.ColumnBLEDeviceType.Visible = True
                End If
            End If

        End If
    End Sub

    '##############################################################################################################################
    ' Name  :  TextBoxAddressPattern_Leave
    ' Descr :  Sets pattern for addresses, which should be scanned (excluded from or added to the whitelist)
    ' Input :  none
    ' Output:  none
    '##############################################################################################################################
    Private Sub TextBoxAddressPattern_Leave(sender As Object, e As EventArgs) Handles TextBoxAddressPattern.Leave
        ' A mismatch, including an empty box, warns and moves focus back; the steps below
        ' still run only for an empty box, which clears the pattern.
        If Not Regex.IsMatch(TextBoxAddressPattern.Text, "^[a-fA-F0-9]+$") Then
            MessageBox.Show("BLE MAC Address can only have characters from A-F and 0-9", "Address format", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBoxAddressPattern.Focus()
            If TextBoxAddressPattern.Text <> String.Empty Then Return
        End If
        ' The pattern is limited to the 12 bytes from 66 to 77, cut after a message and converted
        ' to upper case before it is stored.
        If TextBoxAddressPattern.Text.Length > 12 Then
            MessageBox.Show("Address pattern cannot be more than 12 Characters")
            TextBoxAddressPattern.Text = TextBoxAddressPattern.Text.Substring(0, 12)
        End If
        TextBoxAddressPattern.Text = TextBoxAddressPattern.Text.ToUpper
        ' The character codes go into bytes 66 onward, and a shorter pattern ends with a single 0
        ' byte. For example, "A1B2" writes bytes 66 to 69 and a 0 at 70.
        For i As Integer = 0 To 11
            If (i < TextBoxAddressPattern.Text.Length) Then
                de_konfig_buf9((66 + i), FormMainTemplate.CurrentForm) = Asc(TextBoxAddressPattern.Text(i))
            Else
                Exit For
            End If
        Next
        If TextBoxAddressPattern.Text.Length < 12 Then
            de_konfig_buf9((66 + TextBoxAddressPattern.Text.Length), FormMainTemplate.CurrentForm) = 0
        End If
    End Sub

    ''' <summary>
    ''' Byte 78 stores the connection mode. Any mode other than index 0 shows the scan-device panel,
    ''' and selecting index 0 does not hide it again. Only index 3 shows the interval and
    ''' scan-connection panels.
    ''' </summary>
    Private Sub ComboBoxConnectionMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxConnectionMode.SelectedIndexChanged
        de_konfig_buf9(78, FormMainTemplate.CurrentForm) = Me.ComboBoxConnectionMode.SelectedIndex
        If Me.ComboBoxConnectionMode.SelectedIndex <> 0 Then 'Mode any other than "OFF"
            Me.TableLayoutPanelScanDevice.Visible = True
        End If
        If Me.ComboBoxConnectionMode.SelectedIndex = 3 Then 'Interval connection mode selected
            Me.TableLayoutPanelIntervalConnection.Visible = True
            Me.TableLayoutPanelScanConnection.Visible = True
        Else
            Me.TableLayoutPanelIntervalConnection.Visible = False
            Me.TableLayoutPanelScanConnection.Visible = False
        End If
    End Sub

    Private Sub NumericUpDownConnectionFrequency_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownConnectionFrequency.ValueChanged
        Try
            ' Convert.ToUInt32 rounds a fractional value to the nearest integer and throws for
            ' negative values. On any failure all four bytes are set to 0.
            Dim tempVal As UInt32 = Convert.ToUInt32(Me.NumericUpDownConnectionFrequency.Value)
            ' The value is stored most significant byte first. For example, 300 becomes 0, 0, 1,
            ' 44 in bytes 79 to 82, the order LoadScanModeSettings reads back.
            de_konfig_buf9(79, FormMainTemplate.CurrentForm) = (tempVal >> 24) And &HFF
            de_konfig_buf9(80, FormMainTemplate.CurrentForm) = (tempVal >> 16) And &HFF
            de_konfig_buf9(81, FormMainTemplate.CurrentForm) = (tempVal >> 8) And &HFF
            de_konfig_buf9(82, FormMainTemplate.CurrentForm) = tempVal And &HFF
        Catch ex As Exception
            de_konfig_buf9(79, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(80, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(81, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(82, FormMainTemplate.CurrentForm) = 0
        End Try

    End Sub

    Private Sub NumericUpDownConnectionDuration_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownConnectionDuration.ValueChanged
        Try
            ' The duration uses the same four-byte big-endian layout, in bytes 83 to 86.
            Dim tempVal As UInt32 = Convert.ToUInt32(Me.NumericUpDownConnectionDuration.Value)
            de_konfig_buf9(83, FormMainTemplate.CurrentForm) = (tempVal >> 24) And &HFF
            de_konfig_buf9(84, FormMainTemplate.CurrentForm) = (tempVal >> 16) And &HFF
            de_konfig_buf9(85, FormMainTemplate.CurrentForm) = (tempVal >> 8) And &HFF
            de_konfig_buf9(86, FormMainTemplate.CurrentForm) = tempVal And &HFF
        Catch ex As Exception
            de_konfig_buf9(83, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(84, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(85, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(86, FormMainTemplate.CurrentForm) = 0
        End Try
    End Sub

    Private Sub ComboBoxScanDeviceType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxScanDeviceType.SelectedIndexChanged
        ' The list position is stored as the device type, which works because device-type codes
        ' equal their positions.
        de_konfig_buf9(87, FormMainTemplate.CurrentForm) = Me.ComboBoxScanDeviceType.SelectedIndex
    End Sub

    Private Sub NumericUpDownDeviceCountMAX_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownDeviceCountMAX.ValueChanged
        ' The count is stored as a single byte in byte 88.
        de_konfig_buf9(88, FormMainTemplate.CurrentForm) = Convert.ToByte(Me.NumericUpDownDeviceCountMAX.Value)
    End Sub

    Private Sub NumericUpDownRecordCounter_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRecordCounter.ValueChanged
        Try
            ' The counter is stored most significant byte first. For example, 1000 becomes 3 and
            ' 232 in bytes 89 and 90. A value outside 0 to 65535 stores zeros.
            Dim tempVal As UShort = Convert.ToUInt16(Me.NumericUpDownRecordCounter.Value)
            de_konfig_buf9(89, FormMainTemplate.CurrentForm) = (tempVal >> 8) And &HFF
            de_konfig_buf9(90, FormMainTemplate.CurrentForm) = tempVal And &HFF
        Catch ex As Exception
            de_konfig_buf9(89, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(90, FormMainTemplate.CurrentForm) = 0
        End Try

    End Sub

    Private Sub NumericUpDownRecordCharacteristic_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRecordCharacteristic.ValueChanged
        Try
            ' Bytes 91 and 92 use the same two-byte layout as the record counter.
            Dim tempVal As UShort = Convert.ToUInt16(Me.NumericUpDownRecordCharacteristic.Value)
            de_konfig_buf9(91, FormMainTemplate.CurrentForm) = (tempVal >> 8) And &HFF
            de_konfig_buf9(92, FormMainTemplate.CurrentForm) = tempVal And &HFF
        Catch ex As Exception
            de_konfig_buf9(91, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(92, FormMainTemplate.CurrentForm) = 0
        End Try
    End Sub

    Private Sub ComboBoxConnectionModeConnect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxConnectionModeConnect.SelectedIndexChanged
        ' This combo box shares byte 78 with the scan-mode connection mode, so whichever panel
        ' changed last decides the stored value.
        de_konfig_buf9(78, FormMainTemplate.CurrentForm) = Me.ComboBoxConnectionModeConnect.SelectedIndex
    End Sub

    Private Sub CheckBoxStartupScanActive_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxStartupScanActive.CheckedChanged
        ' The two dependent controls are enabled only while the startup scan is active, and byte
        ' 94 stores 1 or 0.
        If Me.CheckBoxStartupScanActive.Checked Then
            de_konfig_buf9(94, FormMainTemplate.CurrentForm) = 1
            Me.CheckBoxConnectOnlyFoundDevices.Enabled = True
            Me.NumericUpDownStartupScanTime.Enabled = True
        Else
            de_konfig_buf9(94, FormMainTemplate.CurrentForm) = 0
            Me.CheckBoxConnectOnlyFoundDevices.Enabled = False
            Me.NumericUpDownStartupScanTime.Enabled = False
        End If
    End Sub

    Private Sub CheckBoxConnectOnlyFoundDevices_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxConnectOnlyFoundDevices.CheckedChanged
        ' Byte 95 stores 1 when only found devices should be connected and 0 otherwise.
        If Me.CheckBoxConnectOnlyFoundDevices.Checked Then
            de_konfig_buf9(95, FormMainTemplate.CurrentForm) = 1
        Else
            de_konfig_buf9(95, FormMainTemplate.CurrentForm) = 0
        End If
    End Sub

    Private Sub NumericUpDownStartupScanTime_Leave(sender As Object, e As EventArgs) Handles NumericUpDownStartupScanTime.Leave
        ' The scan time is stored only when the control loses focus, so a change made with the
        ' arrows is not written to byte 96 until focus moves away.
        de_konfig_buf9(96, FormMainTemplate.CurrentForm) = Convert.ToByte(Me.NumericUpDownStartupScanTime.Value)
    End Sub

End Class
