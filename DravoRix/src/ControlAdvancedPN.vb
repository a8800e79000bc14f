''' <summary>
''' Shows and edits device settings held as raw bytes in de_konfig_buf4, in the column chosen by
''' FormMainTemplate.CurrentForm. On load it builds the timeout list and decodes bytes 6, 10 to 13,
''' 24, 25 and 26 into the controls. It enables the three group boxes only when superadmin for the
''' current form or Intern is true. After that each control writes its own value straight back to
''' the same bytes: the combo box and check boxes on every change, the text boxes and the numeric
''' field only when focus leaves them. The two 16-bit values are stored high byte first, and bytes
''' 25 and 26 each pack eight independent flags, one per check box. The UDP port editor also reads
''' de_konfig_buf2 to refuse a port equal to the one stored there.
''' </summary>
Public Class ControlAdvancedPN

    Private Sub ControlAdvancedPN_Load(sender As Object, e As EventArgs) Handles Me.Load

        ToolTipAdvancedPNParameter.SetToolTip(CheckBoxP1B4, "Comp. Mode" & vbCrLf & "No startup check")

        ''Add the values for the ComboBox
        ComboBoxInternalTimeout.Items.Add("0 - Default")
        ' The list is built so that each item's index equals the stored byte: item 0 is the
        ' default and item n stands for n × 20 ms, up to item 250 for 5000 ms, giving 251 items in
        ' all.
        Dim timeout As Integer = 20
        Dim i As Integer = 1
        Dim ms As String
        While timeout <= 5000
            ' From 1000 ms on the text switches to seconds, so 1000 shows as 1s and 1020 as 1.02s,
            ' with the decimal separator taken from the current culture because the Double is
            ' converted to text by the & operator.
            If timeout >= 1000 Then
                ms = Convert.ToDouble(timeout) / 1000 & "s"
            Else
                ms = timeout & "ms"
            End If
            ' SelectedIndex is later set straight from byte 24, so the stored value must lie in 0
            ' to 250 to match an existing item.
            ComboBoxInternalTimeout.Items.Add(i & " - " & ms)
            timeout = timeout + 20
            i += 1
        End While


        '' read from the config

        ComboBoxInternalTimeout.SelectedIndex = de_konfig_buf4(24, FormMainTemplate.CurrentForm)

        ' Bytes 10 and 11 hold the UDP port high byte first; for example 0x22 and 0xB8 give 0x22 ×
        ' 256 + 0xB8 = 8888. The high byte is first held in a UInt16 so the shift by 8 keeps its
        ' bits.
        Dim us16 As UInt16
        us16 = de_konfig_buf4(10, FormMainTemplate.CurrentForm)
        us16 = CType(us16 << 8, UInt16) + CType(de_konfig_buf4(11, FormMainTemplate.CurrentForm), UInt16) 'UDP port
        TextBoxUDPPort.Text = us16.ToString

        ' Response delay uses the same high-byte-first layout in bytes 12 and 13, so 0x01 and 0xF4
        ' read as 500.
        us16 = CType(de_konfig_buf4(12, FormMainTemplate.CurrentForm), UInt16)
        us16 = (us16 << 8) + CType(de_konfig_buf4(13, FormMainTemplate.CurrentForm), UInt16) ' Response delay
        TextBoxResponseDelay.Text = us16.ToString

        Dim us8 As Byte
        ' NumericUpDown.Value throws for a value outside the control's Minimum and Maximum, so
        ' byte 6 must fall within that range.
        us8 = de_konfig_buf4(6, FormMainTemplate.CurrentForm) ' Cyclic Output Rate
        NumericUpDownCyclicOutputRate.Value = CType(us8, Decimal)


        ' Byte 25 maps bit n to CheckBoxP1Bn, from &H1 for bit 0 up to &H80 for bit 7. Setting
        ' Checked here raises the matching CheckedChanged handler when the state changes, and that
        ' handler writes back the same bit, so the byte stays as read.
        CheckBoxP1B0.Checked = (de_konfig_buf4(25, FormMainTemplate.CurrentForm) And &H1) <> 0  ' already read from the config
        CheckBoxP1B1.Checked = (de_konfig_buf4(25, FormMainTemplate.CurrentForm) And &H2) <> 0
        CheckBoxP1B2.Checked = (de_konfig_buf4(25, FormMainTemplate.CurrentForm) And &H4) <> 0                            ' 25 Byte
        CheckBoxP1B3.Checked = (de_konfig_buf4(25, FormMainTemplate.CurrentForm) And &H8) <> 0
        CheckBoxP1B4.Checked = (de_konfig_buf4(25, FormMainTemplate.CurrentForm) And &H10) <> 0
        CheckBoxP1B5.Checked = (de_konfig_buf4(25, FormMainTemplate.CurrentForm) And &H20) <> 0
        CheckBoxP1B6FixPNCycleTime.Checked = (de_konfig_buf4(25, FormMainTemplate.CurrentForm) And &H40) <> 0
        CheckBoxP1B7FullDuplexMode.Checked = (de_konfig_buf4(25, FormMainTemplate.CurrentForm) And &H80) <> 0

        ' Byte 26 runs opposite to the order of the lines: CheckBoxDROP is bit 7 (&H80) and
        ' CheckBoxPTCP is bit 0 (&H1).
        CheckBoxDROP.Checked = (de_konfig_buf4(26, FormMainTemplate.CurrentForm) And &H80) <> 0
        CheckBoxNETBIOS.Checked = (de_konfig_buf4(26, FormMainTemplate.CurrentForm) And &H40) <> 0                        '26 Byte
        CheckBoxIPV6.Checked = (de_konfig_buf4(26, FormMainTemplate.CurrentForm) And &H20) <> 0
        CheckBoxMDNS.Checked = (de_konfig_buf4(26, FormMainTemplate.CurrentForm) And &H10) <> 0
        CheckBoxSSDP.Checked = (de_konfig_buf4(26, FormMainTemplate.CurrentForm) And &H8) <> 0
        CheckBoxIPX.Checked = (de_konfig_buf4(26, FormMainTemplate.CurrentForm) And &H4) <> 0
        CheckBoxLLDP.Checked = (de_konfig_buf4(26, FormMainTemplate.CurrentForm) And &H2) <> 0
        CheckBoxPTCP.Checked = (de_konfig_buf4(26, FormMainTemplate.CurrentForm) And &H1) <> 0

        ' All three group boxes share one rule: they are editable when either superadmin for the
        ' current form or Intern is true, and disabled otherwise.
        If superadmin(FormMainTemplate.CurrentForm) Or Intern Then ' if superadmin make editable
            GroupBoxOptimizationOption.Enabled = True
            GroupBoxAdvancedSettings.Enabled = True
            GroupBoxProtocolFilter.Enabled = True
        Else
            GroupBoxAdvancedSettings.Enabled = False
            GroupBoxOptimizationOption.Enabled = False
            GroupBoxProtocolFilter.Enabled = False
        End If
    End Sub

    Private Sub ComboBoxInternalTimeout_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxInternalTimeout.SelectedIndexChanged
        ' The index itself is the stored code, because index n means n × 20 ms and 0 means
        ' default. The Load handler's SelectedIndex assignment also lands here and writes the same
        ' value back.
        de_konfig_buf4(24, FormMainTemplate.CurrentForm) = CType(ComboBoxInternalTimeout.SelectedIndex, Byte)
    End Sub

    ''' <summary>
    ''' Each check box handler sets its one bit with Or when checked and clears it with And Not when
    ''' unchecked, leaving the other seven bits untouched; for example clearing &amp;H10 from
    ''' &amp;H5A gives &amp;H4A.
    ''' </summary>
    Private Sub CheckBoxP1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxP1B0.CheckedChanged
        If CheckBoxP1B0.Checked = True Then
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) Or CByte(&H1)
        Else
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) And Not CByte(&H1)
        End If
    End Sub

    Private Sub CheckBoxP1B1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxP1B1.CheckedChanged
        If CheckBoxP1B1.Checked = True Then
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) Or CByte(&H2)
        Else
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) And Not CByte(&H2)
        End If
    End Sub

    Private Sub CheckBoxP1B2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxP1B2.CheckedChanged
        If CheckBoxP1B2.Checked = True Then
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) Or CByte(&H4)
        Else
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) And Not CByte(&H4)
        End If
    End Sub

    Private Sub CheckBoxP1B3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxP1B3.CheckedChanged
        If CheckBoxP1B3.Checked = True Then
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) Or CByte(&H8)
        Else
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) And Not CByte(&H8)
        End If
    End Sub

    Private Sub CheckBoxP1B4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxP1B4.CheckedChanged
        If CheckBoxP1B4.Checked = True Then
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) Or CByte(&H10)
        Else
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) And Not CByte(&H10)
        End If
    End Sub

    Private Sub CheckBoxP1B5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxP1B5.CheckedChanged
        If CheckBoxP1B5.Checked = True Then
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) Or CByte(&H20)
        Else
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) And Not CByte(&H20)
        End If
    End Sub

    Private Sub CheckBoxP1B6FixPNCycleTime_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxP1B6FixPNCycleTime.CheckedChanged
        If CheckBoxP1B6FixPNCycleTime.Checked = True Then
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) Or CByte(&H40)
        Else
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) And Not CByte(&H40)
        End If
    End Sub

    Private Sub CheckBoxP1B7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxP1B7FullDuplexMode.CheckedChanged
        If CheckBoxP1B7FullDuplexMode.Checked = True Then
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) Or CByte(&H80)
        Else
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = de_konfig_buf4(25, FormMainTemplate.CurrentForm) And Not CByte(&H80)
        End If
    End Sub

    ''' <summary>
    ''' The byte 26 handlers follow the same set-or-clear pattern, with masks from &amp;H80 for
    ''' CheckBoxDROP down to &amp;H1 for CheckBoxPTCP.
    ''' </summary>
    Private Sub CheckBoxDROP_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxDROP.CheckedChanged
        If CheckBoxDROP.Checked = True Then
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) Or &H80
        Else
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) And Not CByte(&H80)
        End If
    End Sub

    Private Sub CheckBoxNETBIOS_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxNETBIOS.CheckedChanged
        If CheckBoxNETBIOS.Checked = True Then
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) Or &H40
        Else
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) And Not CByte(&H40)
        End If
    End Sub

    Private Sub CheckBoxIPV6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxIPV6.CheckedChanged
        If CheckBoxIPV6.Checked = True Then
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) Or &H20
        Else
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) And Not CByte(&H20)
        End If
    End Sub

    Private Sub CheckBoxMDNS_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxMDNS.CheckedChanged
        If CheckBoxMDNS.Checked = True Then
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) Or &H10
        Else
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) And Not CByte(&H10)
        End If
    End Sub

    Private Sub CheckBoxSSDP_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxSSDP.CheckedChanged
        If CheckBoxSSDP.Checked = True Then
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) Or &H8
        Else
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) And Not CByte(&H8)
        End If
    End Sub

    Private Sub CheckBoxIPX_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxIPX.CheckedChanged
        If CheckBoxIPX.Checked = True Then
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) Or &H4
        Else
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) And Not CByte(&H4)
        End If
    End Sub

    Private Sub CheckBoxLLDP_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxLLDP.CheckedChanged
        If CheckBoxLLDP.Checked = True Then
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) Or &H2
        Else
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) And Not CByte(&H2)
        End If
    End Sub

    Private Sub CheckBoxPTCP_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxPTCP.CheckedChanged
        If CheckBoxPTCP.Checked = True Then
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) Or &H1
        Else
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = de_konfig_buf4(26, FormMainTemplate.CurrentForm) And Not CByte(&H1)
        End If
    End Sub


    ''' <summary>
    ''' Validates the typed port and commits it to bytes 10 and 11 only when focus leaves the box. A
    ''' rejected input shows a message and leaves the stored bytes unchanged, while the text box
    ''' keeps what was typed.
    ''' </summary>
    Private Sub TextBoxUDPPort_Leave(sender As Object, e As EventArgs) Handles TextBoxUDPPort.Leave
        Dim us16 As UInt16
        Try
            ' Convert.ToUInt16 raises FormatException for empty or non-numeric text and
            ' OverflowException for negative values or values above 65535. The OverflowException
            ' is caught by the general handler, which shows the generic message.
            us16 = Convert.ToUInt16(TextBoxUDPPort.Text)
            If us16 > 65535 Then ' out of range
                MessageBox.Show("The port number must be between 0 and 65535", "Input error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim index As Byte
            index = de_konfig_buf2(0, FormMainTemplate.CurrentForm)
            ' Only when byte 0 of de_konfig_buf2 for the current form is 0 is the new port
            ' compared with the port stored high byte first in bytes 5 and 6 of de_konfig_buf2. An
            ' equal value is refused and nothing is written.
            If index = 0 Then
                Dim us16_loc As UInt16
                us16_loc = de_konfig_buf2(5, FormMainTemplate.CurrentForm)
                us16_loc = (us16_loc << 8) + CType(de_konfig_buf2(6, FormMainTemplate.CurrentForm), UInt16)
                If us16 = us16_loc Then
                    MessageBox.Show("The port is already in use, please enter a different port", "Port Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' Splits the port into high byte then low byte, the same order the Load handler reads;
            ' for example 8888 (0x22B8) writes 0x22 to byte 10 and 0xB8 to byte 11.
            de_konfig_buf4(10, FormMainTemplate.CurrentForm) = CByte(us16 >> 8 And &HFF)
            de_konfig_buf4(11, FormMainTemplate.CurrentForm) = CByte(us16 And &HFF)

        Catch ex1 As FormatException
            MessageBox.Show("The input must be an integer", "Format error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception 'default
            MessageBox.Show("Invalid input", "Input error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Same parse and high-byte-first write as the port, into bytes 12 and 13, but with no conflict
    ''' check. Any value from 0 to 65535 is accepted, and a parse failure leaves both bytes
    ''' unchanged.
    ''' </summary>
    Private Sub TextBoxResponseDelay_Leave(sender As Object, e As EventArgs) Handles TextBoxResponseDelay.Leave
        Dim us16 As UInt16
        Try
            us16 = Convert.ToUInt16(TextBoxResponseDelay.Text)
            de_konfig_buf4(12, FormMainTemplate.CurrentForm) = CByte(us16 >> 8 And &HFF)
            de_konfig_buf4(13, FormMainTemplate.CurrentForm) = CByte(us16 And &HFF)
        Catch ex1 As FormatException
            MessageBox.Show("The input must be an integer", "Format error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception 'default
            MessageBox.Show("Invalid input", "Input error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Byte 6 is written only when focus leaves the control, not on each value change.
    ''' Convert.ToByte rounds a fractional Decimal to the nearest whole number and raises
    ''' OverflowException for values outside 0 to 255.
    ''' </summary>
    Private Sub NumericUpDownCyclicOutputRate_Leave(sender As Object, e As EventArgs) Handles NumericUpDownCyclicOutputRate.Leave
        de_konfig_buf4(6, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDownCyclicOutputRate.Value)
    End Sub

End Class
