''' <summary>
''' Shows and edits a device's radio settings held in the shared byte buffers de_konfig_buf1,
''' de_konfig_buf6 and de_konfig_buf9, each indexed by a byte position and by
''' FormMainTemplate.CurrentForm. Load decodes the bytes into labels, combo boxes, check boxes and
''' numeric boxes, and uses fixed values when a stored value does not fit a control. Edits go back
''' through control events: combo boxes and check boxes write as soon as their selection or state
''' changes, while numeric boxes write only when focus leaves them. Word values are two bytes, high
''' byte first, and some are counted in 0.625 or 1.25 units that the numeric boxes show multiplied
''' out. Setting a combo box or check box in Load raises its change handler, so loading can itself
''' rewrite buffer bytes.
''' </summary>
Public Class ControlRadioBLERoot

    Private Sub ControlRadioBLERoot_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim SerialNumberHex As UInt16

        LabelRadioDeviceNameValue.Text = String.Empty

        ' The name label is a fixed prefix, then four characters from de_konfig_buf1 bytes 6 to 9,
        ' then the seven characters in de_konfig_buf6 bytes 6 to 12.
        LabelRadioDeviceNameValue.Text = "OBDALIX " & Chr(de_konfig_buf1(6, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf1(7, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf1(8, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf1(9, FormMainTemplate.CurrentForm))
        LabelRadioDeviceNameValue.Text = LabelRadioDeviceNameValue.Text & " - SN:"

        For I = 6 To 12
            LabelRadioDeviceNameValue.Text = LabelRadioDeviceNameValue.Text & Chr(de_konfig_buf6(I, FormMainTemplate.CurrentForm))
        Next

        LabelBluetoothAddressValue.Text = String.Empty

        ' Bytes 13 to 24 of de_konfig_buf6 give 12 characters, shown as the address with no
        ' separators added.
        For I = 13 To 24
            LabelBluetoothAddressValue.Text = LabelBluetoothAddressValue.Text & Chr(de_konfig_buf6(I, FormMainTemplate.CurrentForm))
        Next

        Try
            ' Assigning SelectedIndex raises ComboBoxHFPower_SelectedIndexChanged. A byte past the
            ' last list entry throws, index 12 is chosen instead, and if that changes the
            ' selection the handler writes 12 back into byte 0.
            ComboBoxBLEHFPower.SelectedIndex = de_konfig_buf9(0, FormMainTemplate.CurrentForm)
        Catch ex As Exception
            ComboBoxBLEHFPower.SelectedIndex = 12
        End Try

        Try
            ' Bytes 1 and 2 form a word in 0.625 units, so 0x06, 0x40 gives 1600 and shows 1000. A
            ' result outside the box's Minimum to Maximum throws and the fallback is shown. No
            ' numeric handler runs here, so a fallback reaches the buffer only after the user
            ' leaves the box.
            NumericUpDownAdvertisingIntervalMin.Value = Convert.ToUInt16((CUShort(Convert.ToUInt16(de_konfig_buf9(1, FormMainTemplate.CurrentForm)) << 8)) Or de_konfig_buf9(2, FormMainTemplate.CurrentForm)) * 0.625
        Catch ex As Exception
            NumericUpDownAdvertisingIntervalMin.Value = 1000
        End Try

        Try
            ' Same decoding from bytes 3 and 4; the fallback 1250 matches a stored word of 2000
            ' (0x07D0).
            NumericUpDownAdvertisingIntervalMax.Value = Convert.ToUInt16((CUShort(Convert.ToUInt16(de_konfig_buf9(3, FormMainTemplate.CurrentForm)) << 8)) Or de_konfig_buf9(4, FormMainTemplate.CurrentForm)) * 0.625
        Catch ex As Exception
            NumericUpDownAdvertisingIntervalMax.Value = 1250
        End Try

        ' The mask word takes bytes 5 and 6, but only its low three bits, which come from byte 6,
        ' are tested. For example, byte 5 = 0 and byte 6 = 5 checks channels 37 and 39 and clears
        ' 38.
        SerialNumberHex = (CUShort(Convert.ToUInt16(de_konfig_buf9(5, FormMainTemplate.CurrentForm)) << 8)) Or de_konfig_buf9(6, FormMainTemplate.CurrentForm)

        ' A zero word enables all three channels, and any box this changes runs its CheckedChanged
        ' handler, which sets its bit in byte 6. A non-zero word whose low three bits are zero
        ' (only byte 5 set) leaves all three unchecked.
        If SerialNumberHex <> 0 Then
            CheckBoxChannel37.Checked = (SerialNumberHex And 1) <> 0
            CheckBoxChannel38.Checked = ((SerialNumberHex And 2) >> 1) <> 0
            CheckBoxChannel39.Checked = ((SerialNumberHex And 4) >> 2) <> 0
        Else
            CheckBoxChannel37.Checked = True
            CheckBoxChannel38.Checked = True
            CheckBoxChannel39.Checked = True
        End If

        Try
            ' Connection intervals use 1.25 units: bytes 7 and 8 holding 0x00, 0x18 make 24, which
            ' shows as 30, the fallback value.
            NumericUpDownConnectionIntervalMin.Value = Convert.ToUInt16((CUShort(Convert.ToUInt16(de_konfig_buf9(7, FormMainTemplate.CurrentForm)) << 8)) Or de_konfig_buf9(8, FormMainTemplate.CurrentForm)) * 1.25
        Catch ex As Exception
            NumericUpDownConnectionIntervalMin.Value = 30
        End Try


        Try
            NumericUpDownConnectionIntervalMax.Value = Convert.ToUInt16((CUShort(Convert.ToUInt16(de_konfig_buf9(9, FormMainTemplate.CurrentForm)) << 8)) Or de_konfig_buf9(10, FormMainTemplate.CurrentForm)) * 1.25
        Catch ex As Exception
            NumericUpDownConnectionIntervalMax.Value = 50
        End Try

        Try
            ' Latency and the two timeouts in bytes 11 to 16 are stored unscaled, so each box
            ' shows the word itself.
            NumericUpDownConnectionLatency.Value = CUShort(Convert.ToUInt16(de_konfig_buf9(11, FormMainTemplate.CurrentForm)) << 8) Or de_konfig_buf9(12, FormMainTemplate.CurrentForm)
        Catch ex As Exception
            NumericUpDownConnectionLatency.Value = 0
        End Try

        Try
            NumericUpDownConnectionLinkLossTimeout.Value = CUShort(Convert.ToUInt16(de_konfig_buf9(13, FormMainTemplate.CurrentForm)) << 8) Or de_konfig_buf9(14, FormMainTemplate.CurrentForm)
        Catch ex As Exception
            NumericUpDownConnectionLinkLossTimeout.Value = 2000
        End Try

        Try
            NumericUpDownCreateConnectionTimeout.Value = CUShort(Convert.ToUInt16(de_konfig_buf9(15, FormMainTemplate.CurrentForm)) << 8) Or de_konfig_buf9(16, FormMainTemplate.CurrentForm)
        Catch ex As Exception
            NumericUpDownCreateConnectionTimeout.Value = 5000
        End Try

        Try
            ' Scan interval and window in bytes 17 to 20 use the same 0.625 scaling as
            ' advertising; the fallback 30 matches a stored 48.
            NumericUpDownConnectionScanInterval.Value = Convert.ToUInt16((CUShort(Convert.ToUInt16(de_konfig_buf9(17, FormMainTemplate.CurrentForm)) << 8)) Or de_konfig_buf9(18, FormMainTemplate.CurrentForm)) * 0.625
        Catch ex As Exception
            NumericUpDownConnectionScanInterval.Value = 30
        End Try

        Try
            NumericUpDownConnectionScanWindow.Value = Convert.ToUInt16((CUShort(Convert.ToUInt16(de_konfig_buf9(19, FormMainTemplate.CurrentForm)) << 8)) Or de_konfig_buf9(20, FormMainTemplate.CurrentForm)) * 0.625
        Catch ex As Exception
            NumericUpDownConnectionScanWindow.Value = 30
        End Try

        ' For these three, a byte past the last list index leaves the box as it was and nothing is
        ' written back.
        Try
            ComboBoxBLERangeMode.SelectedIndex = de_konfig_buf9(21, FormMainTemplate.CurrentForm)
        Catch ex As Exception
        End Try

        Try
            ComboBoxLLPDUType.SelectedIndex = de_konfig_buf9(22, FormMainTemplate.CurrentForm)
        Catch ex As Exception
        End Try

        Try
            ComboBoxBLEInterfaceMode.SelectedIndex = de_konfig_buf9(23, FormMainTemplate.CurrentForm)
        Catch ex As Exception
        End Try

        ' The role comes from de_konfig_buf1 byte 5, not de_konfig_buf9, and the variable is
        ' reused to hold it.
        SerialNumberHex = de_konfig_buf1(5, FormMainTemplate.CurrentForm)

        ' A stored 0 or 2 selects entry 0 and any other value entry 1. If the selection changes,
        ' the role handler writes the index back, so a stored 2 becomes 0.
        If SerialNumberHex = 0 Or SerialNumberHex = 2 Then

            ComboBoxBLEDeviceRole.SelectedIndex = 0

        Else

            ComboBoxBLEDeviceRole.SelectedIndex = 1

        End If

        ' Unless the current form's superadmin flag or Intern is set, the advanced panel and
        ' diagnostics button are hidden and power, range mode, role and interface mode are locked.
        ' These lines write no buffer byte.
        If superadmin(FormMainTemplate.CurrentForm) = False And Intern = False Then

            TableLayoutPanelBLEInterfaceAdvanced.Visible = False
            ButtonShowDiagnosticFunctions.Visible = False
            ComboBoxBLEHFPower.Enabled = False
            ComboBoxBLERangeMode.Enabled = False
            ComboBoxBLEDeviceRole.Enabled = False
            ComboBoxBLEInterfaceMode.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Each combo handler stores the raw list index as the byte value, which is exactly what Load
    ''' reads back. They also run during Load whenever it changes a selection.
    ''' </summary>
    Private Sub ComboBoxBLEInterfaceMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBLEInterfaceMode.SelectedIndexChanged

        de_konfig_buf9(23, FormMainTemplate.CurrentForm) = ComboBoxBLEInterfaceMode.SelectedIndex

    End Sub

    Private Sub ComboBoxBLERangeMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBLERangeMode.SelectedIndexChanged

        de_konfig_buf9(21, FormMainTemplate.CurrentForm) = ComboBoxBLERangeMode.SelectedIndex

    End Sub

    Private Sub ComboBoxLLPDUType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxLLPDUType.SelectedIndexChanged

        de_konfig_buf9(22, FormMainTemplate.CurrentForm) = ComboBoxLLPDUType.SelectedIndex

    End Sub

    ''' <summary>
    ''' Writes 0 or 1 into de_konfig_buf1 byte 5, so a loaded value of 2 is not kept once the
    ''' selection changes.
    ''' </summary>
    Private Sub ComboBoxBLEDeviceRole_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBLEDeviceRole.SelectedIndexChanged

        de_konfig_buf1(5, FormMainTemplate.CurrentForm) = ComboBoxBLEDeviceRole.SelectedIndex

    End Sub

    Private Sub ComboBoxHFPower_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBLEHFPower.SelectedIndexChanged

        de_konfig_buf9(0, FormMainTemplate.CurrentForm) = ComboBoxBLEHFPower.SelectedIndex

    End Sub

    ''' <summary>
    ''' Runs only on Leave, so a typed or spun value stays unsaved until focus moves off the box.
    ''' </summary>
    Private Sub NumericUpDownAdvertisingIntervalMin_Leave(sender As Object, e As EventArgs) Handles NumericUpDownAdvertisingIntervalMin.Leave

        Dim Interval As UInt16

        ' Convert.ToUInt16 rounds the quotient to the nearest integer, ties to even: 1000 / 0.625
        ' = 1600, and 1000.3 gives 1600.48, which also rounds to 1600.
        Interval = Convert.ToUInt16(Convert.ToDouble(NumericUpDownAdvertisingIntervalMin.Value) / 0.625)

        ' High byte first, matching Load, which shifts byte 1 left by 8 before OR-ing byte 2; 1600
        ' is stored as 0x06 and 0x40.
        de_konfig_buf9(1, FormMainTemplate.CurrentForm) = Convert.ToByte((Interval >> 8) And &HFF)
        de_konfig_buf9(2, FormMainTemplate.CurrentForm) = Convert.ToByte(Interval And &HFF)

    End Sub

    Private Sub NumericUpDownAdvertisingIntervalMax_Leave(sender As Object, e As EventArgs) Handles NumericUpDownAdvertisingIntervalMax.Leave

        Dim Interval As UInt16

        ' 1250 / 0.625 = 2000, stored as 0x07, 0xD0 in bytes 3 and 4.
        Interval = Convert.ToUInt16(Convert.ToDouble(NumericUpDownAdvertisingIntervalMax.Value) / 0.625)

        de_konfig_buf9(3, FormMainTemplate.CurrentForm) = Convert.ToByte((Interval >> 8) And &HFF)
        de_konfig_buf9(4, FormMainTemplate.CurrentForm) = Convert.ToByte(Interval And &HFF)

    End Sub

    ''' <summary>
    ''' Each channel box owns one bit of byte 6 (37 is bit 0, 38 bit 1, 39 bit 2) and changes only
    ''' that bit, leaving byte 5 and the other bits as they are.
    ''' </summary>
    Private Sub CheckBoxChannel37_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxChannel37.CheckedChanged

        If CheckBoxChannel37.Checked = True Then

            de_konfig_buf9(6, FormMainTemplate.CurrentForm) = de_konfig_buf9(6, FormMainTemplate.CurrentForm) Or &H1

        Else

            ' &HFE clears bit 0 only; channels 38 and 39 use &HFD and &HFB in the same way.
            de_konfig_buf9(6, FormMainTemplate.CurrentForm) = de_konfig_buf9(6, FormMainTemplate.CurrentForm) And &HFE

        End If

    End Sub

    Private Sub CheckBoxChannel38_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxChannel38.CheckedChanged

        If CheckBoxChannel38.Checked = True Then

            de_konfig_buf9(6, FormMainTemplate.CurrentForm) = de_konfig_buf9(6, FormMainTemplate.CurrentForm) Or &H2

        Else

            de_konfig_buf9(6, FormMainTemplate.CurrentForm) = de_konfig_buf9(6, FormMainTemplate.CurrentForm) And &HFD

        End If

    End Sub

    Private Sub CheckBoxChannel39_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxChannel39.CheckedChanged

        If CheckBoxChannel39.Checked = True Then

            de_konfig_buf9(6, FormMainTemplate.CurrentForm) = de_konfig_buf9(6, FormMainTemplate.CurrentForm) Or &H4

        Else

            de_konfig_buf9(6, FormMainTemplate.CurrentForm) = de_konfig_buf9(6, FormMainTemplate.CurrentForm) And &HFB

        End If


    End Sub

    Private Sub NumericUpDownConnectionIntervalMin_Leave(sender As Object, e As EventArgs) Handles NumericUpDownConnectionIntervalMin.Leave

        Dim Interval As UInt16

        ' Dividing by 1.25 undoes Load's multiplication: 30 becomes 24, stored as 0x00, 0x18 in
        ' bytes 7 and 8.
        Interval = Convert.ToUInt16(Convert.ToDouble(NumericUpDownConnectionIntervalMin.Value) / 1.25)

        de_konfig_buf9(7, FormMainTemplate.CurrentForm) = Convert.ToByte((Interval >> 8) And &HFF)
        de_konfig_buf9(8, FormMainTemplate.CurrentForm) = Convert.ToByte(Interval And &HFF)

    End Sub

    Private Sub NumericUpDownConnectionIntervalMax_Leave(sender As Object, e As EventArgs) Handles NumericUpDownConnectionIntervalMax.Leave

        Dim Interval As UInt16

        ' 50 / 1.25 = 40, stored as 0x00, 0x28 in bytes 9 and 10.
        Interval = Convert.ToUInt16(Convert.ToDouble(NumericUpDownConnectionIntervalMax.Value) / 1.25)

        de_konfig_buf9(9, FormMainTemplate.CurrentForm) = Convert.ToByte((Interval >> 8) And &HFF)
        de_konfig_buf9(10, FormMainTemplate.CurrentForm) = Convert.ToByte(Interval And &HFF)

    End Sub

    Private Sub NumericUpDownConnectionLatency_Leave(sender As Object, e As EventArgs) Handles NumericUpDownConnectionLatency.Leave

        Dim Interval As UInt16

        ' Not scaled, matching Load, which reads bytes 11 and 12 without a factor; the box value
        ' is only rounded to a whole word.
        Interval = Convert.ToUInt16(NumericUpDownConnectionLatency.Value)

        de_konfig_buf9(11, FormMainTemplate.CurrentForm) = Convert.ToByte((Interval >> 8) And &HFF)
        de_konfig_buf9(12, FormMainTemplate.CurrentForm) = Convert.ToByte(Interval And &HFF)

    End Sub

    Private Sub NumericUpDownConnectionLinkLossTimeout_Leave(sender As Object, e As EventArgs) Handles NumericUpDownConnectionLinkLossTimeout.Leave

        Dim Interval As UInt16

        ' The fallback 2000 is stored as 0x07, 0xD0 in bytes 13 and 14.
        Interval = Convert.ToUInt16(NumericUpDownConnectionLinkLossTimeout.Value)

        de_konfig_buf9(13, FormMainTemplate.CurrentForm) = Convert.ToByte((Interval >> 8) And &HFF)
        de_konfig_buf9(14, FormMainTemplate.CurrentForm) = Convert.ToByte(Interval And &HFF)

    End Sub

    Private Sub NumericUpDownCreateConnectionTimeout_Leave(sender As Object, e As EventArgs) Handles NumericUpDownCreateConnectionTimeout.Leave

        Dim Interval As UInt16

        ' The fallback 5000 is stored as 0x13, 0x88 in bytes 15 and 16.
        Interval = Convert.ToUInt16(NumericUpDownCreateConnectionTimeout.Value)

        de_konfig_buf9(15, FormMainTemplate.CurrentForm) = Convert.ToByte((Interval >> 8) And &HFF)
        de_konfig_buf9(16, FormMainTemplate.CurrentForm) = Convert.ToByte(Interval And &HFF)

    End Sub

    Private Sub NumericUpDownConnectionScanInterval_Leave(sender As Object, e As EventArgs) Handles NumericUpDownConnectionScanInterval.Leave

        Dim Interval As UInt16

        ' 30 / 0.625 = 48, stored as 0x00, 0x30 in bytes 17 and 18.
        Interval = Convert.ToUInt16(Convert.ToDouble(NumericUpDownConnectionScanInterval.Value) / 0.625)

        de_konfig_buf9(17, FormMainTemplate.CurrentForm) = Convert.ToByte((Interval >> 8) And &HFF)
        de_konfig_buf9(18, FormMainTemplate.CurrentForm) = Convert.ToByte(Interval And &HFF)

    End Sub

    Private Sub NumericUpDownConnectionScanWindow_Leave(sender As Object, e As EventArgs) Handles NumericUpDownConnectionScanWindow.Leave

        Dim Interval As UInt16

        ' Same conversion as the scan interval, written into bytes 19 and 20.
        Interval = Convert.ToUInt16(Convert.ToDouble(NumericUpDownConnectionScanWindow.Value) / 0.625)

        de_konfig_buf9(19, FormMainTemplate.CurrentForm) = Convert.ToByte((Interval >> 8) And &HFF)
        de_konfig_buf9(20, FormMainTemplate.CurrentForm) = Convert.ToByte(Interval And &HFF)

    End Sub

End Class
