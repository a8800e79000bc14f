''' <summary>
''' Settings dialog for one X-treme IO device slot of the BLE device table, the counterpart of
''' FormRadioBLEDeviceConfiguration for that device type; written from its callers and from that
''' form. An X-treme IO slot keeps only the common part of the slot buffer (every type but "General"
''' clears the rest), in column FormMainTemplate.CurrentForm: 0 active, 1 address type, 2-15 name,
''' 16-27 MAC text, 28-31 pairing code. Edits go straight into the buffer.
''' </summary>
Public Class FormBLEDEXtreme

    ''' <summary>
    ''' Must be 1 to 8 before the form loads. Any other value closes the form on load.
    ''' </summary>
    Public DeviceIdx As Integer

    Private Sub FormBLEDEXtreme_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Icon = My.Resources.ProductIcon

        If DeviceIdx < 1 Or DeviceIdx > 8 Then
            Me.Close()
            Return
        End If

        Dim Buff(,) As Byte = FormRadioBLEDeviceConfiguration.GetKonfigBuffer(DeviceIdx)

        ' Any value other than 1 is shown as inactive.
        CheckBoxActive.Checked = Buff(0, FormMainTemplate.CurrentForm) = 1
        CheckBoxActive_CheckedChanged(Me, EventArgs.Empty)

        ' The name's padding zeros and MAC bytes that are not hex (never set) are not shown.
        Dim name As String = ""
        For ix As Integer = 2 To 15
            name += Chr(Buff(ix, FormMainTemplate.CurrentForm))
        Next
        TextBoxName.Text = name.TrimEnd(Chr(0))

        Dim mac As String = ""
        For ix As Integer = 16 To 27
            mac += Chr(Buff(ix, FormMainTemplate.CurrentForm))
        Next
        If Not System.Text.RegularExpressions.Regex.IsMatch(mac, "^[a-fA-F0-9]+$") Then mac = ""
        TextBoxMac.Text = mac

        ' A stored 0 selects "Fixed/Global" and 1 "Random/Static"; index 0 is the blank entry.
        If Buff(1, FormMainTemplate.CurrentForm) < 2 Then ComboBoxAddrType.SelectedIndex = Buff(1, FormMainTemplate.CurrentForm) + 1

        ' Big-endian, so bytes 00 01 E2 40 give 123456.
        Dim pin As UInteger = Buff(28, FormMainTemplate.CurrentForm)
        pin = (pin << 8) + Buff(29, FormMainTemplate.CurrentForm)
        pin = (pin << 8) + Buff(30, FormMainTemplate.CurrentForm)
        pin = (pin << 8) + Buff(31, FormMainTemplate.CurrentForm)
        TextBoxPCode.Text = pin.ToString()

        Me.Text = String.Format(Me.Text, If(TextBoxName.Text.Trim = "", "<noname>", TextBoxName.Text) & " - " & If(mac = "", "<nomac>", mac))

    End Sub

    ''' <summary>
    ''' Writes byte 0 as well as enabling the controls.
    ''' </summary>
    Private Sub CheckBoxActive_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxActive.CheckedChanged
        Dim Buff(,) As Byte = FormRadioBLEDeviceConfiguration.GetKonfigBuffer(DeviceIdx)
        Buff(0, FormMainTemplate.CurrentForm) = If(CheckBoxActive.Checked, 1, 0)
        TextBoxMac.Enabled = CheckBoxActive.Checked
        TextBoxName.Enabled = CheckBoxActive.Checked
        TextBoxPCode.Enabled = CheckBoxActive.Checked
        ComboBoxAddrType.Enabled = CheckBoxActive.Checked
    End Sub

    ''' <summary>
    ''' Longer names are cut to 14 characters, and shorter ones are padded with Chr(0), so all 14
    ''' bytes are rewritten.
    ''' </summary>
    Private Sub TextBoxName_Leave(sender As Object, e As EventArgs) Handles TextBoxName.Leave
        Dim Buff(,) As Byte = FormRadioBLEDeviceConfiguration.GetKonfigBuffer(DeviceIdx)
        Dim str As String = TextBoxName.Text.Trim().PadRight(14, Chr(0)).Substring(0, 14)
        For i As Integer = 0 To 13
            Buff(2 + i, FormMainTemplate.CurrentForm) = Asc(str(i))
        Next
    End Sub

    ''' <summary>
    ''' An empty box leaves the stored MAC unchanged. The 12 characters, not the parsed bytes, are
    ''' stored as ASCII, so "AA:BB:CC:DD:EE:FF" is stored as "AABBCCDDEEFF".
    ''' </summary>
    Private Sub TextBoxMac_Leave(sender As Object, e As EventArgs) Handles TextBoxMac.Leave
        Dim Buff(,) As Byte = FormRadioBLEDeviceConfiguration.GetKonfigBuffer(DeviceIdx)
        Try
            If Not TextBoxMac.Text.Trim().Equals(String.Empty) Then
                Dim str As String = TextBoxMac.Text.Trim().Replace(":", "").Replace("-", "")
                System.Net.NetworkInformation.PhysicalAddress.Parse(str)
                For i As Integer = 0 To 11
                    Buff(16 + i, FormMainTemplate.CurrentForm) = Asc(str(i))
                Next
            End If
        Catch ex As Exception
            ShowMessageBox("Invalid MAC Address", MsgBoxStyle.Exclamation, "MAC address error.")
        End Try
    End Sub

    ''' <summary>
    ''' Empty text stores pairing code 0; text that is not a UInt32 is reported and leaves the code
    ''' as it was.
    ''' </summary>
    Private Sub TextBoxPCode_Leave(sender As Object, e As EventArgs) Handles TextBoxPCode.Leave
        Dim Buff(,) As Byte = FormRadioBLEDeviceConfiguration.GetKonfigBuffer(DeviceIdx)
        Try
            Dim n As UInteger = 0
            If Not TextBoxPCode.Text.Trim().Equals(String.Empty) Then n = UInt32.Parse(TextBoxPCode.Text.Trim())
            Buff(28, FormMainTemplate.CurrentForm) = (n >> 24) And &HFF
            Buff(29, FormMainTemplate.CurrentForm) = (n >> 16) And &HFF
            Buff(30, FormMainTemplate.CurrentForm) = (n >> 8) And &HFF
            Buff(31, FormMainTemplate.CurrentForm) = n And &HFF
        Catch ex As Exception
            ShowMessageBox("Invalid Pairing Code", MsgBoxStyle.Exclamation, "Invalid Pairing Code")
        End Try
    End Sub
End Class
