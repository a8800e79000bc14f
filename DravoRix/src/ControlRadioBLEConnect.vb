' Shows 20 BLE device slots in a grid and edits them in place, loading each row from the per-slot
' byte array de_konfig_radio and the general scan options from de_konfig_buf9. Load fills every
' row and then calls the CellValueChanged handler for column 0, so that handler is the one path
' that turns cell edits back into bytes, with one case per column. Cell clicks commit check boxes
' or open per-type advanced dialogs. The status button opens the serial interface, reads a status
' block into the last column and closes the port again whether or not the read succeeds.
Imports System.Runtime.CompilerServices
Imports System.Net.NetworkInformation

Public Class ControlRadioBLEConnect
    ''' <summary>
    ''' The index into this array is the stored address type plus one, so stored 0 shows
    ''' "Fixed/Global" and 1 shows "Random/Static"; index 0, the empty string, marks an inactive
    ''' slot or an unknown value.
    ''' </summary>
    Dim Addr_Type() As String = {"", "Fixed/Global", "Random/Static"}
    ''' <summary>
    ''' Indexed directly by the status byte read in ButtonGetStatus_Click, so a byte above 23 throws
    ''' there.
    ''' </summary>
    Dim Device_Status_Strings() As String = New String() {"None", "Error", "Inactive", "First boot", "Idle", "Test", "Init", "Scan", "Reset", "Data", "Disconnected", "Disconnecting", "Found", "Not found", "Active", "Connecting", "Init pairing", "Pair code", "Preparing", "Configuring", "Startup", "Receiving", "Sending", "Transceiving"}
    Dim Command_List() As String = New String() {"None", "GCWC", "LENC", "Other"}
    Dim Funk_Mode As Integer
    Dim Device_Status() As Integer
    Dim Input_Status_Strings() As String = New String() {"Inactive", "Idle", "Receiving", "Error"}
    Dim Output_Status_String() As String = New String() {"Inactive", "Idle", "Active", "No Acknowledge", "Error"}

    Public ApplicationType As Byte
    Private Sub ControlRadioBLE_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The two Try blocks are separate, so an exception in the general options, such as a
        ' stored scan time outside the NumericUpDown range, still lets the device table load.
        Try
            ' Bytes 78, 94, 95 and 96 of de_konfig_buf9 hold the connection mode index, the
            ' startup scan flag, the only-found-devices flag and the scan time; the change
            ' handlers at the end write the same bytes.
            ComboBoxConnectionMode.SelectedIndex = de_konfig_buf9(78, CurrentForm)
            CheckBoxStartupScanActive.Checked = Convert.ToBoolean(de_konfig_buf9(94, CurrentForm))
            CheckBoxConnectOnlyFoundDevices.Checked = Convert.ToBoolean(de_konfig_buf9(95, CurrentForm))
            NumericUpDownStartupScanTime.Value = de_konfig_buf9(96, CurrentForm)
        Catch ex As Exception

        End Try
        Try
            ' Slots in de_konfig_radio are numbered from 1, and slot i fills grid row i - 1.
            For i = 1 To 20


                Dim item_active As Boolean = False
                ' Only a byte 0 of exactly 1 counts as active.
                If de_konfig_radio(i, 0, CurrentForm) = 1 Then
                    item_active = True
                End If

                Dim addr_typ As Integer = 0
                If item_active Then
                    ' Inactive slots keep addr_typ at 0 and so show the empty address type.
                    addr_typ = de_konfig_radio(i, 1, CurrentForm) + 1
                End If
                Dim devName As String = ""
                ' The name is always 14 characters, one per byte, so the Chr(0) padding written by
                ' case 2 stays in the loaded string.
                For mc = 2 To 15
                    devName &= Chr(de_konfig_radio(i, mc, CurrentForm))
                Next
                Dim mac As String = ""

                ' mac holds bytes 32 to 43 and fills column 1, the Bluetooth address. devName holds
                ' bytes 2 to 15 and fills the device name column. Cases 1 and 2 below write the
                ' same ranges.
                For mc = 32 To 43
                    mac &= Chr(de_konfig_radio(i, mc, CurrentForm))
                Next
                ' Unset address bytes fail the hex check and load as an empty cell, as in ControlRadioBLE;
                ' Mono raises CellValueChanged for Rows.Add, which would report them as invalid.
                If Not System.Text.RegularExpressions.Regex.IsMatch(mac, "^[a-fA-F0-9]+$") Then mac = ""

                ' Bytes 44 to 47 are a big-endian pairing code; bytes 0, 0, 4, 210 give 4 * 256 +
                ' 210 = 1234.
                Dim pairing As UInteger
                pairing = de_konfig_radio(i, 44, CurrentForm)
                pairing = (pairing << 8) + de_konfig_radio(i, 45, CurrentForm)
                pairing = (pairing << 8) + de_konfig_radio(i, 46, CurrentForm)
                pairing = (pairing << 8) + de_konfig_radio(i, 47, CurrentForm)
                Dim devtyp As Integer

                ' A type byte past the end of Dev_Types_New leaves the type cell empty instead of
                ' throwing.
                devtyp = de_konfig_radio(i, 48, CurrentForm)
                ' The column order here, active, address, name, address type, pairing and device
                ' type, must match the case numbers in DataGridView1_CellValueChanged.
                DataGridViewBLEDeviceTable.Rows.Add(item_active, mac, devName, If(addr_typ < Addr_Type.Length, Addr_Type(addr_typ), Addr_Type(0)), pairing, If(devtyp < Dev_Types_New.Length, Dev_Types_New(devtyp), Nothing))


                ' Running the column 0 case sets the row's read-only state and shading and writes
                ' the active byte back unchanged.
                DataGridView1_CellValueChanged(Nothing, New DataGridViewCellEventArgs(0, i - 1))

            Next
            ' Mono begins editing the first check box while the row is added, before its value is set;
            ' cancelling that edit keeps it from writing False over the active flag when the cell is left.
            DataGridViewBLEDeviceTable.CancelEdit()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' e.RowIndex + 1 is the slot number, and each case writes the byte range that the Load handler
    ''' reads for its column.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBLEDeviceTable.CellValueChanged
        ' Header cells report row -1 and have no slot.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Select Case e.ColumnIndex
            Case 0

                ' The loops run to the last column, so the status column is unlocked and shaded
                ' with the rest.
                If Convert.ToBoolean(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(0).Value) Then
                    de_konfig_radio(e.RowIndex + 1, 0, CurrentForm) = 1
                    Dim column_cnt As Integer = DataGridViewBLEDeviceTable.Columns.Count - 1

                    For column_idx = 1 To column_cnt

                        DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(column_idx).ReadOnly = False
                        DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(column_idx).Style.BackColor = Color.White
                    Next
                Else
                    de_konfig_radio(e.RowIndex + 1, 0, CurrentForm) = 0
                    Dim column_cnt As Integer = DataGridViewBLEDeviceTable.Columns.Count - 1

                    For column_idx = 1 To column_cnt
                        DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(column_idx).ReadOnly = True
                        DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(column_idx).Style.BackColor = SystemColors.ControlDark

                    Next
                End If
            Case 1

                Try
                    ' The 12 hex digits are stored as ASCII text in bytes 32 to 43, not as the
                    ' parsed bytes; "AA:BB:CC:DD:EE:FF" becomes "AABBCCDDEEFF" and byte 32 holds
                    ' 65.
                    Dim mac_new As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(1).Value)

                    If Not mac_new.Trim() = String.Empty Then


                        mac_new = mac_new.Trim().Replace(":", "").Replace("-", "")

                        Dim parsedAddress As System.Net.NetworkInformation.PhysicalAddress = Net.NetworkInformation.PhysicalAddress.Parse(mac_new)

                        Dim macbytes = parsedAddress.GetAddressBytes()

                        Dim macaddr_Cnt = 32

                        ' The length check rejects anything but 12 digits even when
                        ' PhysicalAddress.Parse accepted it.
                        If mac_new.Length <> 12 Then Throw New FormatException()
                        For mac_idx = 0 To 11

                            de_konfig_radio(e.RowIndex + 1, macaddr_Cnt, CurrentForm) = Asc(mac_new(mac_idx))

                            macaddr_Cnt += 1
                        Next

                    Else

                        ' A blank cell zeroes the address, which the Load handler then rejects at
                        ' its hex check and shows as empty.
                        Dim macaddr_Cnt = 32
                        For mac_idx = 0 To 11

                            de_konfig_radio(e.RowIndex + 1, macaddr_Cnt, CurrentForm) = 0
                            macaddr_Cnt += 1
                        Next

                    End If

                Catch x As System.FormatException
                    ' On a bad address the stored bytes keep their earlier value while the cell
                    ' keeps the rejected text.
                    Dim text As String = "Invalid MAC Address"
                    DravoRix.ShowMessageBox(text, MsgBoxStyle.Exclamation, "MAC address error.")
                    Return

                Catch ex As Exception
                    Dim text As String = "Invalid MAC Address"
                    DravoRix.ShowMessageBox(text, MsgBoxStyle.Exclamation, "MAC address error.")
                    Return
                End Try
            Case 2

                Dim dev_new As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(2).Value)

                ' Truncating to 14 and padding with Chr(0) always rewrites all of bytes 2 to 15,
                ' so a shorter name clears the end of an old one.
                If dev_new.Length > 14 Then
                    dev_new = dev_new.Substring(0, 14)

                End If

                If dev_new.Length < 14 Then
                    For i = dev_new.Length + 1 To 14

                        dev_new &= Chr(0)
                    Next
                End If

                Dim macaddr_Cnt = 2

                For dev_idx = 0 To dev_new.Length - 1
                    de_konfig_radio(e.RowIndex + 1, macaddr_Cnt, CurrentForm) = Asc(dev_new(dev_idx))

                    macaddr_Cnt += 1
                Next

            Case 3
                Dim addr_new As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(3).Value)

                ' Index 0, the empty string, is never stored, so blank or unmatched text leaves
                ' byte 1 unchanged; a match at index i stores i - 1.
                For i = 0 To Addr_Type.Length - 1
                    If String.Compare(addr_new.Trim(), Addr_Type(i)) = 0 Then
                        If i <> 0 Then
                            Dim addrtype As Integer

                            addrtype = i - 1


                            de_konfig_radio(e.RowIndex + 1, 1, CurrentForm) = addrtype
                            Exit For
                        End If
                    End If
                Next
            Case 4
                Try
                    Dim pair_new As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(4).Value)

                    ' A blank cell stores code 0; otherwise UInteger.Parse allows 0 to 4294967295,
                    ' and 1234 is split into bytes 0, 0, 4, 210, the reverse of the Load handler.
                    If pair_new.Trim() = String.Empty Then
                        de_konfig_radio(e.RowIndex + 1, 44, CurrentForm) = 0
                        de_konfig_radio(e.RowIndex + 1, 45, CurrentForm) = 0
                        de_konfig_radio(e.RowIndex + 1, 46, CurrentForm) = 0
                        de_konfig_radio(e.RowIndex + 1, 47, CurrentForm) = 0

                    Else

                        Dim pair As UInteger = UInteger.Parse(pair_new.Trim())

                        de_konfig_radio(e.RowIndex + 1, 44, CurrentForm) = (pair >> 24) And &HFF
                        de_konfig_radio(e.RowIndex + 1, 45, CurrentForm) = (pair >> 16) And &HFF
                        de_konfig_radio(e.RowIndex + 1, 46, CurrentForm) = (pair >> 8) And &HFF
                        de_konfig_radio(e.RowIndex + 1, 47, CurrentForm) = pair And &HFF
                    End If
                    Return
                Catch ex As Exception
                    Dim text As String = "Invalid Pairing Code"

                    DravoRix.ShowMessageBox(text, MsgBoxStyle.Exclamation, "Invalid Pairing Code")
                    Return
                End Try

            Case 5
                Dim typ_new As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(e.RowIndex).Cells(5).Value)

                ' Choosing any type but index 1 clears bytes 49 to 1023 of the slot before byte 48
                ' gets the new index; text matching no type changes nothing.
                For i = 0 To Dev_Types_New.Length - 1
                    If String.Compare(typ_new.Trim(), Dev_Types_New(i)) = 0 Then
                        If i <> 1 Then
                            For apar = 49 To 1023
                                de_konfig_radio(e.RowIndex + 1, apar, CurrentForm) = 0

                            Next
                        End If
                        de_konfig_radio(e.RowIndex + 1, 48, CurrentForm) = i
                        Exit For
                    End If
                Next

        End Select

    End Sub



    ''' <summary>
    ''' Committing the check box at once makes CellValueChanged run on the click instead of when the
    ''' cell is left.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBLEDeviceTable.CellContentClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If e.ColumnIndex = 0 Then
            DataGridViewBLEDeviceTable.CommitEdit(DataGridViewDataErrorContexts.Commit)

        ElseIf e.ColumnIndex = DataGridViewBLEDeviceTable.Columns.Count - 2 Then
            DataGridView1_AdvancedSettingsClick(e.RowIndex)

            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Type index 1 opens FormRadioBLEDeviceConfiguration and index 3 opens FormBLEDEXtreme, each
    ''' given slot rowIdx + 1; other types open nothing, and the dialog result changes nothing here.
    ''' </summary>
    Private Sub DataGridView1_AdvancedSettingsClick(ByVal rowIdx As Integer)



        Dim typ_new As String = Convert.ToString(DataGridViewBLEDeviceTable.Rows(rowIdx).Cells(5).Value)

        For i = 0 To Dev_Types_New.Length - 1
            If String.Compare(typ_new.Trim(), Dev_Types_New(i)) = 0 Then

                If i = 1 Then

                    Using frm As New FormRadioBLEDeviceConfiguration With {
                        .DeviceIdx = rowIdx + 1,
                        .StartPosition = FormStartPosition.CenterParent
                    }
                        Dim res As DialogResult = frm.ShowDialog()

                        If res = Windows.Forms.DialogResult.OK Then

                        Else

                        End If
                    End Using

                    Exit For
                ElseIf i = 3 Then  'DataEagleXTreme
                    Using frm As New FormBLEDEXtreme With {
                        .DeviceIdx = rowIdx + 1,
                        .StartPosition = FormStartPosition.CenterParent
                    }
                        Dim res As DialogResult = frm.ShowDialog()

                        If res = Windows.Forms.DialogResult.OK Then

                        Else

                        End If
                    End Using

                End If



            End If
        Next


    End Sub


    ''' <summary>
    ''' Invalidating the last column makes the grid repaint the status texts just written.
    ''' </summary>
    Private Sub RefreshStatusColumn()
        Dim columnidx As Integer = DataGridViewBLEDeviceTable.Columns.Count - 1
        Me.DataGridViewBLEDeviceTable.InvalidateColumn(columnidx)
    End Sub

    Private Sub ButtonRunDeviceScan_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The serial interface is closed and FunkUpdateTimer stopped before the modal diagnosis dialog
    ''' opens, and neither is restarted here.
    ''' </summary>
    Private Sub ButtonSettingsDiagnostics_Click(sender As Object, e As EventArgs)

        Dim _frmBLEDiag As FormBLEDiagnosisvb
        SerialInterface(CurrentForm).Close()
        FunkUpdateTimer.Stop()
        _frmBLEDiag = New FormBLEDiagnosisvb
        _frmBLEDiag.ShowDialog()
    End Sub

    Private Sub ButtonGetStatus_Click(sender As Object, e As EventArgs) Handles ButtonGetStatus.Click
        Try
            SerialInterface(CurrentForm).Open()

            ' Only a result of 1 and a leading status byte of 0 lead to the status column being
            ' filled.
            Dim res As Integer = ReadConfiguration(243, 0, 0)
            If res = 1 Then

                If de_funk_status(0, CurrentForm) = &H0 Then

                    Dim statusColumn As Integer = DataGridViewBLEDeviceTable.Columns.Count - 1

                    For i = 0 To 7

                        ' Each device has a 17-byte block with its status at offset 3; device 2
                        ' reads index 37. Only the first 8 rows get a status.
                        Dim status_idx As Integer = de_funk_status(i * 17 + 3, CurrentForm)

                        DataGridViewBLEDeviceTable.Rows(i).Cells(statusColumn).Value = Device_Status_Strings(status_idx)
                    Next
                    ' BeginInvoke runs the repaint after this handler has returned.
                    DataGridViewBLEDeviceTable.BeginInvoke(Sub()
                                                               RefreshStatusColumn()

                                                           End Sub)
                End If

                SerialInterface(CurrentForm).Close()

            Else
                SerialInterface(CurrentForm).Close()


            End If
        Catch ex As Exception
            ' An exception, such as a status byte past the end of Device_Status_Strings, still
            ' closes the port.
            SerialInterface(CurrentForm).Close()

        End Try

    End Sub

    Private Sub ComboBoxConnectionMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxConnectionMode.SelectedIndexChanged
        ' Setting SelectedIndex in the Load handler raises this handler too, writing the same
        ' value back.
        de_konfig_buf9(78, CurrentForm) = ComboBoxConnectionMode.SelectedIndex
    End Sub


    Private Sub CheckBoxStartupScanActive_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxStartupScanActive.CheckedChanged

        ' Unchecking only disables the dependent controls; bytes 95 and 96 keep their values.
        If CheckBoxStartupScanActive.Checked Then
            de_konfig_buf9(94, CurrentForm) = 1
            CheckBoxConnectOnlyFoundDevices.Enabled = True
            NumericUpDownStartupScanTime.Enabled = True
        Else
            de_konfig_buf9(94, CurrentForm) = 0

            CheckBoxConnectOnlyFoundDevices.Enabled = False
            NumericUpDownStartupScanTime.Enabled = False
        End If

    End Sub

    Private Sub CheckBoxConnectOnlyFoundDevices_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxConnectOnlyFoundDevices.CheckedChanged
        If CheckBoxConnectOnlyFoundDevices.Checked Then
            de_konfig_buf9(95, CurrentForm) = 1
        Else
            de_konfig_buf9(95, CurrentForm) = 0
        End If

    End Sub

    Private Sub NumericUpDownStartupScanTime_Leave(sender As Object, e As EventArgs) Handles NumericUpDownStartupScanTime.Leave
        ' The value is stored only when focus leaves the control; Convert.ToByte rounds a
        ' fractional value to a whole number.
        de_konfig_buf9(96, CurrentForm) = Convert.ToByte(NumericUpDownStartupScanTime.Value)
    End Sub


End Class
