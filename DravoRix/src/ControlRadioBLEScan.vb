''' <summary>
''' Shows and edits one device's scan settings, kept in the shared byte arrays de_konfig_buf9 and
''' de_konfig_radio and indexed by FormMainTemplate.CurrentForm. On Load each control is filled from
''' fixed byte positions, with multi-byte numbers read high byte first, and each change handler
''' writes its control back to the same positions, so both directions use the arrays as their only
''' store. Setting a control during Load raises its change handler, so loading also writes values
''' back, and a stored value a combo box or number box cannot take is replaced by its first entry or
''' minimum. The grid lists 20 filter entries, grid row r standing for de_konfig_radio row r + 1,
''' and its CellValueChanged handler both stores edits and greys out inactive rows. A status button
''' reads a device count over the serial interface and shows it in a label.
''' </summary>
Public Class ControlRadioBLEScan

    Dim Addr_Type() As String = {"", "Fixed/Global", "Random/Static"}
    ''' <summary>
    ''' Set before Load: 0 or 255 leaves the filter and connection controls editable, and any other
    ''' value locks scan filtering to the MAC list and disables them. In the MAC list view, 0 also
    ''' hides grid columns 2 and 3.
    ''' </summary>
    Public ApplicationType As Byte

    ''' <summary>
    ''' Order matters here: the device type items must exist before their index is set, and every
    ''' SelectedIndex or Value set below raises that control's change handler, which writes the
    ''' value straight back to the buffer. A stored value the control rejects therefore leaves the
    ''' fallback, not the raw byte, in the buffer.
    ''' </summary>
    Private Sub ControlRadioScanMode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ComboBoxScanDeviceType.Items.AddRange(Dev_Types_New)

            ' Outside 0 and 255, filter mode and MAC filter type are first forced to index 1;
            ' their change handlers store 1 in bytes 34 and 65, so the buffer reads further down
            ' load 1 again and the forced choice sticks.
            If ApplicationType = 0 Or ApplicationType = 255 Then
                ComboBoxScanDeviceFilterMode.Enabled = True
                ComboBoxMACFilterType.Enabled = True
                ComboBoxScanDeviceFilterMode.Enabled = True
                ComboBoxConnectionMode.Enabled = True
                ComboBoxScanDeviceType.Enabled = True
                TableLayoutPanelScanConnection.Enabled = True
                TableLayoutPanelIntervalConnection.Enabled = True
                TableLayoutPanelScanDevice.Enabled = True
            Else
                ComboBoxScanDeviceFilterMode.SelectedIndex = 1
                ComboBoxMACFilterType.SelectedIndex = 1

                ComboBoxMACFilterType.Enabled = False
                ComboBoxScanDeviceFilterMode.Enabled = False
                ComboBoxConnectionMode.Enabled = False
                ComboBoxScanDeviceType.Enabled = False
                TableLayoutPanelScanConnection.Enabled = False
                TableLayoutPanelIntervalConnection.Enabled = False
                TableLayoutPanelScanDevice.Enabled = False


            End If
            ' A stored index the list does not hold (FF on an unset device) falls back to the first
            ' entry, as the device type below does.
            Try
                ComboBoxScanDeviceFilterMode.SelectedIndex = de_konfig_buf9(34, FormMainTemplate.CurrentForm)
            Catch ex As Exception
                ' Selecting 0 raises the handler, which stores 0 in byte 34, so the buffer matches
                ' the screen.
                ComboBoxScanDeviceFilterMode.SelectedIndex = 0
            End Try
            Try
                ComboBoxConnectionMode.SelectedIndex = de_konfig_buf9(78, FormMainTemplate.CurrentForm)
            Catch ex As Exception
                ComboBoxConnectionMode.SelectedIndex = 0
            End Try

            Dim temp_uint As Integer

            Try
                ' Bytes 79–82 form one number, high byte first: 00 00 01 F4 gives 500. A value
                ' outside the control's range throws and the minimum is loaded instead.
                temp_uint = de_konfig_buf9(79, FormMainTemplate.CurrentForm)
                temp_uint = (temp_uint << 8) + de_konfig_buf9(80, FormMainTemplate.CurrentForm)
                temp_uint = (temp_uint << 8) + de_konfig_buf9(81, FormMainTemplate.CurrentForm)
                temp_uint = (temp_uint << 8) + de_konfig_buf9(82, FormMainTemplate.CurrentForm)
                NumericUpDownConnectionFrequency.Value = temp_uint
            Catch ex As Exception
                NumericUpDownConnectionFrequency.Value = NumericUpDownConnectionFrequency.Minimum
            End Try


            Try
                ' Same four-byte, high-first layout for the connection duration in bytes 83–86.
                temp_uint = de_konfig_buf9(83, FormMainTemplate.CurrentForm)
                temp_uint = (temp_uint << 8) + de_konfig_buf9(84, FormMainTemplate.CurrentForm)
                temp_uint = (temp_uint << 8) + de_konfig_buf9(85, FormMainTemplate.CurrentForm)
                temp_uint = (temp_uint << 8) + de_konfig_buf9(86, FormMainTemplate.CurrentForm)
                NumericUpDownConnectionDuration.Value = temp_uint
            Catch ex As Exception
                NumericUpDownConnectionDuration.Value = NumericUpDownConnectionDuration.Minimum
            End Try

            Try


                temp_uint = de_konfig_buf9(87, FormMainTemplate.CurrentForm)
                ' Byte 87 is a position in Dev_Types_New, matching the items added at the start.
                ComboBoxScanDeviceType.SelectedIndex = temp_uint

            Catch ex As Exception
                ComboBoxScanDeviceType.SelectedIndex = 0
            End Try

            Try
                ' A single byte, so only 0–255 can be loaded.
                NumericUpDownDeviceCountMAX.Value = de_konfig_buf9(88, FormMainTemplate.CurrentForm)
            Catch ex As Exception
                NumericUpDownDeviceCountMAX.Value = NumericUpDownDeviceCountMAX.Minimum
            End Try

            Try
                ' Two bytes, high first: 01 2C loads 300.
                temp_uint = de_konfig_buf9(89, FormMainTemplate.CurrentForm)
                temp_uint = (temp_uint << 8) + de_konfig_buf9(90, FormMainTemplate.CurrentForm)
                NumericUpDownRecordCounter.Value = temp_uint

            Catch ex As Exception
                NumericUpDownRecordCounter.Value = NumericUpDownRecordCounter.Minimum
            End Try

            Try
                ' Same two-byte layout in bytes 91–92.
                temp_uint = de_konfig_buf9(91, FormMainTemplate.CurrentForm)
                temp_uint = (temp_uint << 8) + de_konfig_buf9(92, FormMainTemplate.CurrentForm)
                NumericUpDownRecordCharacteristic.Value = temp_uint

            Catch ex As Exception
                NumericUpDownRecordCharacteristic.Value = NumericUpDownRecordCharacteristic.Minimum
            End Try

            TextBoxDeviceNamePattern.Text = String.Empty

            ' All 30 bytes 35–64 are copied, so after load the text holds 30 characters, the zero
            ' terminator and any bytes after it included.
            For i = 0 To 29
                TextBoxDeviceNamePattern.Text = TextBoxDeviceNamePattern.Text + Chr(de_konfig_buf9(35 + i, FormMainTemplate.CurrentForm))
            Next

            Try
                ComboBoxMACFilterType.SelectedIndex = de_konfig_buf9(65, FormMainTemplate.CurrentForm)
            Catch ex As Exception
                ComboBoxMACFilterType.SelectedIndex = 0
            End Try

            TextBoxAddressPattern.Text = String.Empty

            ' Likewise bytes 66–77 give a 12-character text.
            For i = 0 To 11
                TextBoxAddressPattern.Text = TextBoxAddressPattern.Text + Chr(de_konfig_buf9(66 + i, FormMainTemplate.CurrentForm))
            Next

            'population of scan list
            For i = 1 To 20

                Dim activated As Boolean = False
                ' Only a byte of exactly 1 means active; any other value loads an inactive row.
                If de_konfig_radio(i, 0, FormMainTemplate.CurrentForm) = 1 Then
                    activated = True
                End If
                Dim address_type As Integer = 0
                If activated = True Then
                    address_type = de_konfig_radio(i, 1, FormMainTemplate.CurrentForm) + 1
                End If

                Dim DeviceName As String = ""
                For j = 2 To 31
                    DeviceName = DeviceName + Chr(de_konfig_radio(i, j, FormMainTemplate.CurrentForm))
                Next

                Dim BLEAddr As String = ""
                ' Bytes 32–43 hold the address as 12 ASCII characters.
                For j = 32 To 43
                    BLEAddr = BLEAddr + Chr(de_konfig_radio(i, j, FormMainTemplate.CurrentForm))
                Next
                ' Unset address bytes fail the hex check and load as an empty cell, as in ControlRadioBLE;
                ' Mono raises CellValueChanged for Rows.Add, which would report them as invalid.
                If Not System.Text.RegularExpressions.Regex.IsMatch(BLEAddr, "^[a-fA-F0-9]+$") Then BLEAddr = ""

                Dim subBLEDeviceStatus As Integer = de_konfig_radio(i, 44, FormMainTemplate.CurrentForm)
                subBLEDeviceStatus = (subBLEDeviceStatus << 8) + de_konfig_radio(i, 45, FormMainTemplate.CurrentForm)
                subBLEDeviceStatus = (subBLEDeviceStatus << 8) + de_konfig_radio(i, 46, FormMainTemplate.CurrentForm)
                subBLEDeviceStatus = (subBLEDeviceStatus << 8) + de_konfig_radio(i, 47, FormMainTemplate.CurrentForm)

                ' Byte 48 indexes Dev_Types_New. An index past its end leaves the type cell empty.
                Dim DeviceType As Integer = de_konfig_radio(i, 48, FormMainTemplate.CurrentForm)
                Dim Status As String = String.Empty
                ' Bytes 61–132 give a 72-character status text for the last column.
                For j = 61 To 132
                    Status = Status + Chr(de_konfig_radio(i, j, FormMainTemplate.CurrentForm))
                Next

                ' Cells in order: active flag, address, device type name, an empty cell, status.
                DataGridViewBLEDeviceFilterTable.Rows.Add(activated, BLEAddr, If(DeviceType < Dev_Types_New.Length, Dev_Types_New(DeviceType), Nothing), Nothing, Status)
                ' Raised by hand so the row's cells get their read-only and colour state; it also
                ' rewrites byte 0 as 1 or 0, so a stored 2 becomes 0. The arguments are column 0,
                ' row i - 1.
                DataGridViewBLEDeviceFilterTable_CellValueChanged(Nothing, New DataGridViewCellEventArgs(0, i - 1))

            Next
            ' Mono begins editing the first check box while the row is added, before its value is set;
            ' cancelling that edit keeps it from writing False over the active flag when the cell is left.
            DataGridViewBLEDeviceFilterTable.CancelEdit()


            ' de_funk_status(2) is the found-device count: 0 shows "0 devices found", 1 shows "1
            ' device found", 3 shows "3 devices found".
            If de_funk_status(2, FormMainTemplate.CurrentForm) = 0 Or de_funk_status(2, FormMainTemplate.CurrentForm) > 1 Then

                LabelScanStatus.Text = de_funk_status(2, FormMainTemplate.CurrentForm).ToString + " devices found"
            ElseIf de_funk_status(2, FormMainTemplate.CurrentForm) = 1 Then
                LabelScanStatus.Text = de_funk_status(2, FormMainTemplate.CurrentForm).ToString + " device found"
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the mode in byte 34. Index 0 shows only the name filter; any other index shows the
    ''' MAC address filter and hides the list, then re-runs the MAC type handler so the list
    ''' reappears when that type asks for it.
    ''' </summary>
    Private Sub ComboBoxScanDeviceFilterMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxScanDeviceFilterMode.SelectedIndexChanged
        de_konfig_buf9(34, FormMainTemplate.CurrentForm) = ComboBoxScanDeviceFilterMode.SelectedIndex
        If ComboBoxScanDeviceFilterMode.SelectedIndex = 0 Then
            GroupBoxScanNameFilter.Visible = True
            GroupBoxMACAddressFilter.Visible = False
            GroupBoxScanMACFilterList.Visible = False
        Else

            GroupBoxScanNameFilter.Visible = False
            GroupBoxMACAddressFilter.Visible = True
            GroupBoxScanMACFilterList.Visible = False
            ' Skipped while no MAC type is selected, since that handler would store -1 in byte 65.
            If ComboBoxMACFilterType.SelectedIndex <> -1 Then
                ComboBoxMACFilterType_SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores only up to the text's length, plus a 0 after it when shorter than 30: "ABC" writes
    ''' 65, 66, 67 to bytes 35–37 and 0 to byte 38, leaving bytes 39–64 as they were.
    ''' </summary>
    Private Sub TextBoxDeviceNamePattern_Leave(sender As Object, e As EventArgs) Handles TextBoxDeviceNamePattern.Leave
        If TextBoxDeviceNamePattern.Text.Length > 30 Then
            MessageBox.Show("Scan name pattern cannot be more than 30 Characters")
            TextBoxDeviceNamePattern.Text = TextBoxDeviceNamePattern.Text.Substring(0, 30)

        End If
        For i = 0 To 29
            If i < TextBoxDeviceNamePattern.Text.Length Then
                de_konfig_buf9(35 + i, FormMainTemplate.CurrentForm) = Asc(TextBoxDeviceNamePattern.Text(i))
            Else
                Exit For
            End If
        Next
        If TextBoxDeviceNamePattern.Text.Length < 30 Then
            de_konfig_buf9(35 + TextBoxDeviceNamePattern.Text.Length, FormMainTemplate.CurrentForm) = 0
        End If
    End Sub

    ''' <summary>
    ''' Stores the type in byte 65 but changes the display only in MAC mode, filter index 1. Type 0
    ''' enables the single address pattern; any other type disables it and shows the list.
    ''' </summary>
    Private Sub ComboBoxMACFilterType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMACFilterType.SelectedIndexChanged
        de_konfig_buf9(65, FormMainTemplate.CurrentForm) = ComboBoxMACFilterType.SelectedIndex
        If ComboBoxScanDeviceFilterMode.SelectedIndex = 1 Then
            If ComboBoxMACFilterType.SelectedIndex = 0 Then
                TextBoxAddressPattern.Enabled = True
                GroupBoxScanMACFilterList.Visible = False
            Else
                TextBoxAddressPattern.Enabled = False
                GroupBoxScanMACFilterList.Visible = True
                If ApplicationType = 0 Then
                    DataGridViewBLEDeviceFilterTable.Columns(2).Visible = False
                    DataGridViewBLEDeviceFilterTable.Columns(3).Visible = False
                Else
                    DataGridViewBLEDeviceFilterTable.Columns(2).Visible = True
                    DataGridViewBLEDeviceFilterTable.Columns(3).Visible = True
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' This runs on Leave. The text is cut to 12 characters and upper-cased, then stored as ASCII
    ''' in bytes 66–77. It is zero-terminated when shorter than 12. Empty text fails the pattern,
    ''' because "+" needs at least one character, but is still stored and clears the pattern; other
    ''' text that fails is not stored.
    ''' </summary>
    Private Sub TextBoxAddressPattern_Leave(sender As Object, e As EventArgs) Handles TextBoxAddressPattern.Leave

        If Not System.Text.RegularExpressions.Regex.IsMatch(TextBoxAddressPattern.Text, "^[a-fA-F0-9]+$") Then
            MessageBox.Show("BLE MAC Address can only have characters from A-F and 0-9", "Address format", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBoxAddressPattern.Focus()
            If TextBoxAddressPattern.Text <> String.Empty Then Return
        End If
        If TextBoxAddressPattern.Text.Length > 12 Then
            MessageBox.Show("Address pattern cannot be more than 12 Characters")
            TextBoxAddressPattern.Text = TextBoxAddressPattern.Text.Substring(0, 12)
        End If

        ' Example: "ab12" becomes "AB12", stored as 65, 66, 49, 50 in bytes 66–69 with 0 in byte
        ' 70.
        TextBoxAddressPattern.Text = TextBoxAddressPattern.Text.ToUpper
        For i = 0 To 11
            If i < TextBoxAddressPattern.Text.Length Then
                de_konfig_buf9(66 + i, FormMainTemplate.CurrentForm) = Asc(TextBoxAddressPattern.Text(i))
            Else
                Exit For
            End If
        Next
        If TextBoxAddressPattern.Text.Length < 12 Then
            de_konfig_buf9(66 + TextBoxAddressPattern.Text.Length, FormMainTemplate.CurrentForm) = 0
        End If
    End Sub

    ''' <summary>
    ''' Grid row r is de_konfig_radio row r + 1; the RowIndex check skips header events. Load also
    ''' calls this with column 0 to set up each row.
    ''' </summary>
    Private Sub DataGridViewBLEDeviceFilterTable_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBLEDeviceFilterTable.CellValueChanged

        If e.RowIndex >= 0 Then
            Select Case e.ColumnIndex
                Case 0
                    ' An empty cell converts to False. Active rows make every other cell editable
                    ' and white, inactive ones make them read-only and dark, and byte 0 is set to
                    ' 1 or 0 to match.
                    If Convert.ToBoolean(DataGridViewBLEDeviceFilterTable.Rows(e.RowIndex).Cells(0).Value) Then

                        de_konfig_radio(e.RowIndex + 1, 0, FormMainTemplate.CurrentForm) = 1
                        For j = 1 To DataGridViewBLEDeviceFilterTable.Columns.Count - 1
                            DataGridViewBLEDeviceFilterTable.Rows(e.RowIndex).Cells(j).ReadOnly = False
                            DataGridViewBLEDeviceFilterTable.Rows(e.RowIndex).Cells(j).Style.BackColor = Color.White
                        Next
                    Else
                        de_konfig_radio(e.RowIndex + 1, 0, FormMainTemplate.CurrentForm) = 0
                        For j = 1 To DataGridViewBLEDeviceFilterTable.Columns.Count - 1
                            DataGridViewBLEDeviceFilterTable.Rows(e.RowIndex).Cells(j).ReadOnly = True
                            DataGridViewBLEDeviceFilterTable.Rows(e.RowIndex).Cells(j).Style.BackColor = SystemColors.ControlDark
                        Next
                    End If
                Case 1
                    Try
                        Dim MACAddress As String = Convert.ToString(DataGridViewBLEDeviceFilterTable.Rows(e.RowIndex).Cells(1).Value)
                        If Not MACAddress.Trim = String.Empty Then

                            ' Colons and dashes are removed, so "AA:BB:CC:DD:EE:FF" becomes
                            ' "AABBCCDDEEFF"; PhysicalAddress.Parse throws FormatException on
                            ' non-hex text, which the first Catch reports.
                            MACAddress = MACAddress.Trim.Replace(":", "").Replace("-", "")
                            Dim physicalAddress As System.Net.NetworkInformation.PhysicalAddress = System.Net.NetworkInformation.PhysicalAddress.Parse(MACAddress)
                            Dim Str As Byte() = physicalAddress.GetAddressBytes

                            Dim ctr As Integer = 32
                            ' Characters are stored as typed, not upper-cased, in bytes 32–43;
                            ' only the first 12 are kept, and an address of fewer than 12
                            ' characters ends in the general Catch below.
                            For j = 0 To 11

                                de_konfig_radio(e.RowIndex + 1, ctr, FormMainTemplate.CurrentForm) = Asc(MACAddress(j))
                                ctr = ctr + 1
                            Next
                        Else
                            ' A blank cell clears the address to twelve zero bytes.
                            Dim ctr As Integer = 32
                            For j = 0 To 11

                                de_konfig_radio(e.RowIndex + 1, ctr, FormMainTemplate.CurrentForm) = 0

                                ctr = ctr + 1
                            Next
                        End If

                    Catch ex As System.FormatException

                        Dim MSG As String = "Invalid MAC Address"
                        ShowMessageBox(MSG, MsgBoxStyle.Exclamation, "MAC address error.")
                    Catch ex As Exception
                        Dim MSG As String = "Invalid MAC Address"
                        ShowMessageBox(MSG, MsgBoxStyle.Exclamation, "MAC address error.")
                    End Try

                Case 2

                    ' The cell text, trimmed, is matched exactly against Dev_Types_New; when
                    ' nothing matches, nothing is stored.
                    Dim Devicetype As String = Convert.ToString(DataGridViewBLEDeviceFilterTable.Rows(e.RowIndex).Cells(2).Value)
                    For i = 0 To Dev_Types_New.Length - 1

                        If String.Compare(Devicetype.Trim, Dev_Types_New(i)) = 0 Then

                            ' Every type but index 1 zeroes bytes 49–1023 of the row, status text
                            ' included, before the type index goes into byte 48; index 1 keeps
                            ' those bytes.
                            If i <> 1 Then
                                For j = 49 To 1023
                                    de_konfig_radio(e.RowIndex + 1, j, FormMainTemplate.CurrentForm) = 0
                                Next
                            End If

                            de_konfig_radio(e.RowIndex + 1, 48, FormMainTemplate.CurrentForm) = i
                            Return

                        End If
                    Next
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Opens the port, runs ReadConfiguration(243, 0, 0) and closes the port on each path, the
    ''' Catch included. The label is refreshed from de_funk_status(2) only when the call returns 1.
    ''' </summary>
    Private Sub ButtonGetStatus_Click(sender As Object, e As EventArgs) Handles ButtonGetStatus.Click
        Try
            SerialInterface(FormMainTemplate.CurrentForm).Open()
            If ReadConfiguration(243, 0, 0) = 1 Then
                SerialInterface(FormMainTemplate.CurrentForm).Close()
                If de_funk_status(2, FormMainTemplate.CurrentForm) = 0 Or de_funk_status(2, FormMainTemplate.CurrentForm) > 1 Then

                    LabelScanStatus.Text = de_funk_status(2, FormMainTemplate.CurrentForm).ToString + " devices found"
                ElseIf de_funk_status(2, FormMainTemplate.CurrentForm) = 1 Then
                    LabelScanStatus.Text = de_funk_status(2, FormMainTemplate.CurrentForm).ToString + " device found"
                End If

            Else
                SerialInterface(FormMainTemplate.CurrentForm).Close()

            End If

        Catch ex As Exception
            SerialInterface(FormMainTemplate.CurrentForm).Close()
        End Try
    End Sub

    Private Sub DataGridViewBLEDeviceFilterTable_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBLEDeviceFilterTable.CellContentClick

        If e.RowIndex < 0 Then
            Return
        End If
        If e.ColumnIndex = 0 Then
            ' Commits the check box at once so CellValueChanged runs on the click, not only when
            ' the cell is left.
            DataGridViewBLEDeviceFilterTable.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ElseIf e.ColumnIndex = DataGridViewBLEDeviceFilterTable.Columns.Count - 2 Then
            ' The column before the last leads to the per-row advanced configuration for the row's
            ' device type.
            DataGridViewBLEDeviceFilterTable_AdvancedConfigurationClick(e.RowIndex)
        End If

    End Sub

    ''' <summary>
    ''' Finds the row's device type by its position in Dev_Types_New, using the same trimmed exact
    ''' match as the type column.
    ''' </summary>
    Private Sub DataGridViewBLEDeviceFilterTable_AdvancedConfigurationClick(rowIdx As Integer)

        Dim Devicetype As String = Convert.ToString(DataGridViewBLEDeviceFilterTable.Rows(rowIdx).Cells(2).Value)
        For i = 0 To Dev_Types_New.Length - 1

            If String.Compare(Devicetype.Trim, Dev_Types_New(i)) = 0 Then

                Select Case i
                    Case 0 'None

                    Case 1 'General

                    Case 2 'OBDALIX 2730 Slave

                    Case 3 'OBDALIX X-treme IO

                    Case 4 'Bosch CISS

                    Case 5 'Bosch XDK Acc Sensor

                    Case 6 'Bosch SCD

                    Case 7 'Bosch SCD Shock counter

                    Case 8 'TE U5600

                    Case 9 'Kallisto

                    Case 10 'OBDALIX Beacon

                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stores the mode in byte 78. Any non-zero index shows the device panel, while index 0 leaves
    ''' it as it is; only index 3 shows the interval and scan panels.
    ''' </summary>
    Private Sub ComboBoxConnectionMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxConnectionMode.SelectedIndexChanged
        de_konfig_buf9(78, FormMainTemplate.CurrentForm) = ComboBoxConnectionMode.SelectedIndex
        If ComboBoxConnectionMode.SelectedIndex <> 0 Then

            TableLayoutPanelScanDevice.Visible = True

        End If

        If ComboBoxConnectionMode.SelectedIndex = 3 Then
            TableLayoutPanelIntervalConnection.Visible = True
            TableLayoutPanelScanConnection.Visible = True

        Else
            TableLayoutPanelIntervalConnection.Visible = False
            TableLayoutPanelScanConnection.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Splits the value high byte first into bytes 79–82: 500 gives 0, 0, 1, 244. Convert.ToUInt32
    ''' throws on values it cannot fit, such as -1, and then four zeros are stored.
    ''' </summary>
    Private Sub NumericUpDownConnectionFrequency_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownConnectionFrequency.ValueChanged
        Try
            Dim temp_uint_32 As UInteger = Convert.ToUInt32(NumericUpDownConnectionFrequency.Value)

            de_konfig_buf9(79, FormMainTemplate.CurrentForm) = (temp_uint_32 >> 24) And &HFF
            de_konfig_buf9(80, FormMainTemplate.CurrentForm) = (temp_uint_32 >> 16) And &HFF
            de_konfig_buf9(81, FormMainTemplate.CurrentForm) = (temp_uint_32 >> 8) And &HFF
            de_konfig_buf9(82, FormMainTemplate.CurrentForm) = (temp_uint_32) And &HFF

        Catch ex As Exception
            de_konfig_buf9(79, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(80, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(81, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(82, FormMainTemplate.CurrentForm) = 0
        End Try
    End Sub

    ''' <summary>
    ''' Same four-byte split into bytes 83–86 for the duration.
    ''' </summary>
    Private Sub NumericUpDownConnectionDuration_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownConnectionDuration.ValueChanged
        Try
            Dim temp_uint_32 As UInteger = Convert.ToUInt32(NumericUpDownConnectionDuration.Value)

            de_konfig_buf9(83, FormMainTemplate.CurrentForm) = (temp_uint_32 >> 24) And &HFF
            de_konfig_buf9(84, FormMainTemplate.CurrentForm) = (temp_uint_32 >> 16) And &HFF
            de_konfig_buf9(85, FormMainTemplate.CurrentForm) = (temp_uint_32 >> 8) And &HFF
            de_konfig_buf9(86, FormMainTemplate.CurrentForm) = (temp_uint_32) And &HFF

        Catch ex As Exception
            de_konfig_buf9(83, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(84, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(85, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(86, FormMainTemplate.CurrentForm) = 0
        End Try
    End Sub

    ''' <summary>
    ''' Byte 87 keeps the index, which Load reads back as a position in Dev_Types_New.
    ''' </summary>
    Private Sub ComboBoxScanDeviceType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxScanDeviceType.SelectedIndexChanged
        de_konfig_buf9(87, FormMainTemplate.CurrentForm) = ComboBoxScanDeviceType.SelectedIndex
    End Sub

    Private Sub NumericUpDownDeviceCountMAX_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownDeviceCountMAX.ValueChanged
        ' Stored as one byte, so the value must lie in 0–255 for Convert.ToByte to succeed.
        de_konfig_buf9(88, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDownDeviceCountMAX.Value)
    End Sub

    ''' <summary>
    ''' High byte first into bytes 89–90: 300 gives 1, 44; a value outside 0–65535 stores two zeros.
    ''' </summary>
    Private Sub NumericUpDownRecordCounter_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRecordCounter.ValueChanged
        Try
            Dim temp_ushort As UInt16 = Convert.ToUInt16(NumericUpDownRecordCounter.Value)
            de_konfig_buf9(89, FormMainTemplate.CurrentForm) = (temp_ushort >> 8) And &HFF
            de_konfig_buf9(90, FormMainTemplate.CurrentForm) = (temp_ushort) And &HFF
        Catch ex As Exception
            de_konfig_buf9(89, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(90, FormMainTemplate.CurrentForm) = 0
        End Try
    End Sub

    ''' <summary>
    ''' Same two-byte layout in bytes 91–92.
    ''' </summary>
    Private Sub NumericUpDownRecordCharacteristic_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRecordCharacteristic.ValueChanged
        Try
            Dim temp_ushort As UInt16 = Convert.ToUInt16(NumericUpDownRecordCharacteristic.Value)
            de_konfig_buf9(91, FormMainTemplate.CurrentForm) = (temp_ushort >> 8) And &HFF
            de_konfig_buf9(92, FormMainTemplate.CurrentForm) = (temp_ushort) And &HFF
        Catch ex As Exception
            de_konfig_buf9(91, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf9(92, FormMainTemplate.CurrentForm) = 0
        End Try
    End Sub


End Class
