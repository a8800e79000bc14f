' Edits up to eight radio device slots through a DataGridView, one row per slot. Each slot is a
' shared two-dimensional byte buffer, read in the column chosen by FormMainTemplate.CurrentForm.
' Loading decodes each buffer's active flag, ASCII address, name, pairing code and device type
' into a row. It then replays the column 0 handler so the row is locked or unlocked. Later cell
' edits go through the CellValueChanged handler, which encodes the edited column back into the
' buffer for row index plus one. The role combo box stores its index in a shared byte and rebuilds
' the whole view.
Imports System.Net.NetworkInformation

Public Class ControlRadioXIO

    Private Command_List As String() = {"None", "GCWC", "LENC", "Other"}
    ''' <summary>
    ''' The position in this array matters: the load always shows entry 2, and an edit stores the
    ''' matched index minus one in byte 1.
    ''' </summary>
    Private Addr_Type As String() = {"", "Fixed/Global", "Random/Static"}
    ''' <summary>
    ''' A buffer's byte 358 is used directly as an index into this array, and an edit writes the
    ''' matched index back there.
    ''' </summary>
    Private Dev_Type As String() = {"None", "General", "OBDALIX X-treme IO", "Bosch CISS", "OBDALIX Beacon"}
    Private Device_Status_Strings As String() = {
        "None", "Error", "Inactive", "First boot", "Idle", "Test", "Init", "Scan", "Reset", "Data", "Disconnected", "Disconnecting", "Found", "Not found", "Active", "Connecting", "Init pairing", "Pair code", "Preparing", "Configuring", "Startup", "Receiving", "Sending", "Transceiving"
    }
    Private Input_Status_Strings As String() = {"Inactive", "Idle", "Receiving", "Error"}
    Private Output_Status_String As String() = {"Inactive", "Idle", "Active", "No Acknowledge", "Error"}

    Private Funk_Mode As Integer
    Private Device_Status As Integer()

    ''' <summary>
    ''' Also reruns whenever the role changes, so it must rebuild the grid from the buffers instead
    ''' of adding to it.
    ''' </summary>
    Private Sub Bluetooth7000_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadBluetoothAddress()
        TableLayoutPanelBluetoothAddress.Visible = True
        TextBoxBluetoothAddress.Enabled = True
        TextBoxBluetoothAddress.ReadOnly = True
        TableLayoutPanelConnectionMode.Visible = False
        ' Assigning SelectedIndex raises SelectedIndexChanged only when the index differs. That
        ' handler writes the same value back and reruns this method once, and the second
        ' assignment matches and stops.
        ComboBoxRole.SelectedIndex = de_konfig_buf1(5, FormMainTemplate.CurrentForm)

        ' Role 1 hides the device table and skips filling it. Any other role shows the table and
        ' loads all eight slots.
        If de_konfig_buf1(5, FormMainTemplate.CurrentForm) = 1 Then

            DataGridViewBLEDeviceTable.Visible = False
            Return

        Else

            DataGridViewBLEDeviceTable.Visible = True

        End If

        ' Clearing first keeps repeated loads from stacking duplicate rows, so row index plus one
        ' always matches the slot number.
        DataGridViewBLEDeviceTable.Rows.Clear()

        For x As Integer = 1 To 8
            Dim x_konfig_buf As Byte(,) = GetKonfigBuffer(x)

            Dim y_activate As Boolean
            y_activate = False

            ' Only a flag byte of exactly 1 shows as active, so any other value loads as
            ' unchecked.
            If x_konfig_buf(0, FormMainTemplate.CurrentForm) = 1 Then

                y_activate = True

            End If

            Dim y_bt_adr As String
            y_bt_adr = ""

            ' Bytes 16 to 27 hold the address as twelve ASCII characters, one per hex digit, with
            ' no separators.
            For i7 As Integer = 16 To 27

                y_bt_adr += Chr(x_konfig_buf(i7, FormMainTemplate.CurrentForm))

            Next
            ' Unset address bytes fail the hex check and load as an empty cell, as in ControlRadioBLE;
            ' Mono raises CellValueChanged for Rows.Add, which would report them as invalid.
            If Not System.Text.RegularExpressions.Regex.IsMatch(y_bt_adr, "^[a-fA-F0-9]+$") Then y_bt_adr = ""

            Dim y_adr_name As String
            y_adr_name = ""

            ' Bytes 2 to 15 hold a fixed 14-character name. Zero padding is kept as Chr(0)
            ' characters in the cell.
            For i7 As Integer = 2 To 15
                y_adr_name += Chr(x_konfig_buf(i7, FormMainTemplate.CurrentForm))
            Next

            Dim y_adr_type_position As Integer
            y_adr_type_position = 0

            y_adr_type_position = 2

            ' Byte 1 is set to 1 on every load, which matches the Random/Static entry shown in the
            ' row (index 2 minus one).
            x_konfig_buf(1, FormMainTemplate.CurrentForm) = 1

            Dim y_pairing_code As UInteger
            ' The four bytes 28 to 31 are read big-endian. For example 0, 1, 226, 64 builds
            ' 0x0001E240, which is 123456.
            y_pairing_code = x_konfig_buf(28, FormMainTemplate.CurrentForm)
            y_pairing_code = (y_pairing_code << 8) + x_konfig_buf(29, FormMainTemplate.CurrentForm)
            y_pairing_code = (y_pairing_code << 8) + x_konfig_buf(30, FormMainTemplate.CurrentForm)
            y_pairing_code = (y_pairing_code << 8) + x_konfig_buf(31, FormMainTemplate.CurrentForm)

            Dim device_type As Integer
            device_type = x_konfig_buf(358, FormMainTemplate.CurrentForm)

            DataGridViewBLEDeviceTable.Rows.Add(y_activate, y_bt_adr, y_adr_name, Addr_Type(y_adr_type_position), y_pairing_code, Dev_Type(device_type))

            ' Replaying the column 0 handler for this row rewrites bytes 0 and 1 and sets each
            ' cell's read-only state and colour from the checkbox.
            DataGridView1_CellValueChanged(Nothing, New DataGridViewCellEventArgs(0, x - 1))

        Next
        ' Mono begins editing the first check box while the row is added, before its value is set;
        ' cancelling that edit keeps it from writing False over the active flag when the cell is left.
        DataGridViewBLEDeviceTable.CancelEdit()


    End Sub


    ''' <summary>
    ''' Slot numbers 1 to 8 pick their own buffer. Any other number falls back to the first buffer,
    ''' so bad indices still get a valid array.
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
            Case Else
                Return de_konfig_funk1

        End Select

    End Function

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) _
        Handles DataGridViewBLEDeviceTable.CellValueChanged

        ' A negative row index refers to the header row, which has no slot behind it.
        If e.RowIndex < 0 Then
            Return
        End If

        Dim x_konfig_buf As Byte(,) = GetKonfigBuffer(e.RowIndex + 1)


        Select Case e.ColumnIndex

            Case 0

                ' Checking a row sets byte 0 to 1 and unlocks its editable cells. Unchecking sets
                ' byte 0 to 0 and greys out every cell after the checkbox. Byte 1 is set to 1 in
                ' both cases.
                If Convert.ToBoolean(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(0).Value) Then

                    x_konfig_buf(0, FormMainTemplate.CurrentForm) = 1
                    x_konfig_buf(1, FormMainTemplate.CurrentForm) = 1

                    For i As Integer = 1 To DataGridViewBLEDeviceTable.Columns.Count - 1

                        ' Column 3 is skipped, so enabling a row leaves that cell's read-only
                        ' state and colour as they were. Disabling still locks it.
                        If i <> 3 Then

                            DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(i).ReadOnly = False
                            DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(i).Style.BackColor = Color.White

                        End If

                    Next

                Else

                    x_konfig_buf(0, FormMainTemplate.CurrentForm) = 0
                    x_konfig_buf(1, FormMainTemplate.CurrentForm) = 1

                    For i As Integer = 1 To DataGridViewBLEDeviceTable.Columns.Count - 1

                        DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(i).ReadOnly = True
                        DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(i).Style.BackColor = SystemColors.ControlDark

                    Next

                End If

            Case 1

                Try

                    Dim mac_address As String
                    mac_address = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(1).Value)


                    ' A blank or whitespace-only entry leaves the stored address bytes unchanged.
                    If mac_address.Trim() <> String.Empty Then

                        mac_address = mac_address.Trim().Replace(":", "").Replace("-", "")

                        ' Colons and dashes are stripped first, so "AA:BB:CC:DD:EE:FF" becomes 12
                        ' characters. Any other length is rejected before parsing.
                        If mac_address.Length <> 12 Then

                            Throw New FormatException()

                        End If

                        ' Parse raises FormatException for non-hex digits, which leads to the same
                        ' message as a wrong length.
                        Dim mac_phys_address As PhysicalAddress = System.Net.NetworkInformation.PhysicalAddress.Parse(mac_address)
                        Dim mac_address_bytes As Byte() = mac_phys_address.GetAddressBytes()

                        Dim x7 As Integer
                        x7 = 16

                        ' Exactly 12 digits are present here, since other lengths are rejected
                        ' above.
                        For i7 As Integer = 0 To 11

                            ' The ASCII code of each hex character is stored, not the parsed byte
                            ' value, which matches what the load reads back.
                            x_konfig_buf(x7, FormMainTemplate.CurrentForm) = Asc(mac_address(i7))
                            x7 = x7 + 1

                        Next i7

                    End If


                Catch cException As FormatException

                    Dim ErrorText As String = "Invalid MAC Address"
                    ShowMessageBox(ErrorText, MsgBoxStyle.Exclamation, "MAC address error.")

                Catch exDefault As Exception

                    Dim ErrorText As String = "Invalid MAC Address"
                    ShowMessageBox(ErrorText, MsgBoxStyle.Exclamation, "MAC address error.")

                End Try

            Case 2

                Dim adress_name As String
                adress_name = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(2).Value)

                ' The name always occupies exactly 14 bytes. Longer text is cut to 14 characters,
                ' and shorter text is padded with zero characters, so "Pump" writes 4 letters and
                ' then 10 zeros.
                If adress_name.Length > 14 Then

                    adress_name = adress_name.Substring(0, 14)

                End If

                If adress_name.Length < 14 Then

                    Dim j As Integer

                    For j = adress_name.Length + 1 To 14

                        adress_name += Chr(0)

                    Next

                End If

                Dim i7 As Integer

                i7 = 2

                For i As Integer = 0 To adress_name.Length - 1

                    x_konfig_buf(i7, FormMainTemplate.CurrentForm) = Asc(adress_name(i))
                    i7 = i7 + 1

                Next

            Case 3

                Dim addr_type_str As String
                addr_type_str = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(3).Value)


                ' The match is exact and case-sensitive after trimming. Text with no match writes
                ' nothing.
                For i As Integer = 0 To Addr_Type.Length - 1

                    If String.Compare(addr_type_str.Trim, Addr_Type(i)) = 0 Then

                        x_konfig_buf(1, FormMainTemplate.CurrentForm) = i - 1
                        Return

                    End If

                Next


            Case 4

                Try

                    Dim pairing_code_str As String
                    pairing_code_str = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(4).Value)

                    ' An empty pairing code clears all four bytes to zero.
                    If pairing_code_str.Trim() = String.Empty Then

                        x_konfig_buf(28, FormMainTemplate.CurrentForm) = 0
                        x_konfig_buf(29, FormMainTemplate.CurrentForm) = 0
                        x_konfig_buf(30, FormMainTemplate.CurrentForm) = 0
                        x_konfig_buf(31, FormMainTemplate.CurrentForm) = 0

                    Else

                        Dim pairing_code As UInteger

                        ' Only values from 0 to 4294967295 parse. Negative, non-numeric or larger
                        ' values raise an error and show the message without changing the bytes.
                        pairing_code = UInteger.Parse(pairing_code_str.Trim())

                        ' Written big-endian to mirror the load. For example 123456 stores 0, 1,
                        ' 226, 64.
                        x_konfig_buf(28, FormMainTemplate.CurrentForm) = (pairing_code >> 24) And 255
                        x_konfig_buf(29, FormMainTemplate.CurrentForm) = (pairing_code >> 16) And 255
                        x_konfig_buf(30, FormMainTemplate.CurrentForm) = (pairing_code >> 8) And 255
                        x_konfig_buf(31, FormMainTemplate.CurrentForm) = pairing_code And 255

                    End If


                Catch ex As Exception

                    Dim ErrorText As String = "Invalid Pairing Code"
                    ShowMessageBox(ErrorText, MsgBoxStyle.Exclamation, "Invalid Pairing Code")

                End Try

            Case 5

                Dim device_type As String
                device_type = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(5).Value)

                For i As Integer = 0 To Dev_Type.Length - 1

                    If String.Compare(device_type.Trim, Dev_Type(i)) = 0 Then

                        ' Choosing any type except General zeroes bytes 32 to 480 first. Only then
                        ' is the new index written to byte 358, which lies inside that range.
                        If i <> 1 Then
                            For j As Integer = 32 To 480
                                x_konfig_buf(j, FormMainTemplate.CurrentForm) = 0
                            Next
                        End If

                        x_konfig_buf(358, FormMainTemplate.CurrentForm) = i
                        Return

                    End If

                Next

        End Select


    End Sub


    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) _
        Handles DataGridViewBLEDeviceTable.CellContentClick

        If e.RowIndex < 0 Then
            Return
        End If

        ' Committing the checkbox edit right away makes CellValueChanged fire on the click, not
        ' only when the cell is left.
        If e.ColumnIndex = 0 Then
            DataGridViewBLEDeviceTable.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ElseIf e.ColumnIndex = DataGridViewBLEDeviceTable.Columns.Count - 2 Then
        End If

    End Sub

    Private Sub RefreshStatusColumn()

        Dim lastColumnIndex As Integer
        lastColumnIndex = DataGridViewBLEDeviceTable.Columns.Count - 1

        ' Invalidating only repaints the last column. No cell values are changed.
        DataGridViewBLEDeviceTable.InvalidateColumn(lastColumnIndex)

    End Sub


    Private Sub ComboBoxRole_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRole.SelectedIndexChanged
        ' The new role is stored in the shared byte first, so the reload that follows reads it
        ' back and shows or hides the table to match.
        de_konfig_buf1(5, FormMainTemplate.CurrentForm) = ComboBoxRole.SelectedIndex
        Bluetooth7000_Load(Me, EventArgs.Empty)
    End Sub

    Private Sub LoadBluetoothAddress()

        Dim bt_adr As String

        bt_adr = ""
        TextBoxBluetoothAddress.Clear()

        ' Bytes 13 to 24 of this buffer are shown character by character as the read-only address
        ' text.
        For i As Integer = 13 To 24

            bt_adr += Chr(de_konfig_buf6(i, FormMainTemplate.CurrentForm))
            TextBoxBluetoothAddress.AppendText(Chr(de_konfig_buf6(i, FormMainTemplate.CurrentForm)))

        Next

    End Sub

End Class
