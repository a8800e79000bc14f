''' <summary>
''' A settings panel for Profibus DP parameters, kept in the shared arrays DravoRix.de_konfig_buf2
''' and DravoRix.de_konfig_buf8 at the column FormMainTemplate.CurrentForm. On Load it fills the
''' combo boxes, the address field and the checkboxes from those bytes. Each change handler then
''' writes its value straight back. Setting a control during Load also fires its handler, so the
''' buffers are rewritten while loading. The eight option checkboxes share one packed 16-bit flag
''' word, stored high byte first, which SetConfigFlags always rebuilds in full.
''' </summary>
Public Class ControlProfibusDP

    Private ConfigFlag As Byte

    ''' <summary>
    ''' The list order is the display order, not the stored code. Both Select Case blocks translate
    ''' between them, and stored codes 5 and 12 to 14 have no entry here.
    ''' </summary>
    Dim Baudrates = {"Auto detect", "9.6 kBit/s", "19.2 kBit/s", "31.25 kBit/s", "45.45 kBit/s", "93.75 kBit/s", "187.5 kBit/s", "500 kBit/s", "1.5 MBit/s", "3 MBit/s", "6 MBit/s", "12 MBit/s"}

    ''' <summary>
    ''' This runs on Load despite its name.
    ''' </summary>
    Private Sub ControlProfibusDP_Paint(sender As Object, e As EventArgs) Handles Me.Load
        Dim GrößeBuff As Integer

        ' Input & output size
        ComboBoxOutputSize.Items.Clear()
        ComboBoxInputSize.Items.Clear()

        ' With i from 0 to 7 the sizes are 0, 32 … 224. At i = 8 the size 256 is clamped to 244,
        ' so the last entry is 244.
        For i = 0 To 8 ' 9 items
            GrößeBuff = i * 32
            If GrößeBuff > 224 Then GrößeBuff = 244
            ComboBoxOutputSize.Items.Add(GrößeBuff.ToString)
            ComboBoxInputSize.Items.Add(GrößeBuff.ToString)
        Next

        ' Load input and output size
        GrößeBuff = (System.Convert.ToInt16(DravoRix.de_konfig_buf2(0, FormMainTemplate.CurrentForm)) << 8) Or DravoRix.de_konfig_buf2(1, FormMainTemplate.CurrentForm)

        ' Sizes are stored as 16-bit values, high byte first. 244 maps back to index 8, and any
        ' other size is divided by 32, e.g. 96 gives index 3.
        If GrößeBuff = 244 Then
            ComboBoxOutputSize.SelectedIndex = 8
        Else
            ComboBoxOutputSize.SelectedIndex = GrößeBuff / 32
        End If


        GrößeBuff = (System.Convert.ToInt16(DravoRix.de_konfig_buf2(2, FormMainTemplate.CurrentForm)) << 8) Or DravoRix.de_konfig_buf2(3, FormMainTemplate.CurrentForm)

        If GrößeBuff = 244 Then
            ComboBoxInputSize.SelectedIndex = 8
        Else
            ComboBoxInputSize.SelectedIndex = GrößeBuff / 32
        End If

        ' Baudrate
        ComboBoxBaudrate.Items.Clear()
        ComboBoxBaudrate.Items.AddRange(Baudrates)

        ' This is the reverse of the table in ComboBoxBaudrate_SelectedIndexChanged. Stored code 4
        ' (500 kBit/s) selects index 7.
        Select Case DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm)
            Case 0 ' 9.6 kBit/s
                ComboBoxBaudrate.SelectedIndex = 1
            Case 1 ' 19.2 kBit/s
                ComboBoxBaudrate.SelectedIndex = 2
            Case 2 ' 93.75 kBit/s
                ComboBoxBaudrate.SelectedIndex = 5
            Case 3 ' 187.5 kBit/s
                ComboBoxBaudrate.SelectedIndex = 6
            Case 4 ' 500.0 kBit/s
                ComboBoxBaudrate.SelectedIndex = 7
            Case 6 ' 1.5 MBit/s
                ComboBoxBaudrate.SelectedIndex = 8
            Case 7 ' 3.0 MBit/s
                ComboBoxBaudrate.SelectedIndex = 9
            Case 8 ' 6.0 MBit/s
                ComboBoxBaudrate.SelectedIndex = 10
            Case 9 ' 12.0 MBit/s
                ComboBoxBaudrate.SelectedIndex = 11
            Case 10 ' 31.25 kBit/s
                ComboBoxBaudrate.SelectedIndex = 3
            Case 11 ' 45.45 kBit/s
                ComboBoxBaudrate.SelectedIndex = 4
            Case 15 ' automatisch
                ComboBoxBaudrate.SelectedIndex = 0
            Case Else
                ' An unknown code falls back to 187.5 kBit/s. The handler call then stores its
                ' code 3, so the buffer matches what is shown.
                ComboBoxBaudrate.SelectedIndex = 6 ' 187.5 kBit/s
                ComboBoxBaudrate_SelectedIndexChanged(Nothing, EventArgs.Empty)
        End Select

        ' Profibus Address
        Dim Value As Byte = DravoRix.de_konfig_buf8(1, FormMainTemplate.CurrentForm)

        ' Value is a Byte, so only the upper limit of 126 matters here.
        If Value >= 0 And Value <= 126 Then
            NumericUpDownProfibusAddress.Value = Value
        Else
            ' An address out of range becomes 2. Setting Value does not raise Leave, so the Leave
            ' handler is called directly to store the 2.
            NumericUpDownProfibusAddress.Value = 2
            NumericUpDownProfibusAddress_Leave(Nothing, EventArgs.Empty)
        End If

        ' Get configuration
        Dim buff As UInt16 = (System.Convert.ToInt16(DravoRix.de_konfig_buf8(2, FormMainTemplate.CurrentForm)) << 8) Or DravoRix.de_konfig_buf8(3, FormMainTemplate.CurrentForm)

        ' DPV1 enable
        If (buff And 1) Then
            ' The flag word was copied into a local before any checkbox changes. Each
            ' CheckedChanged rewrites the stored word from the checkboxes, and the later tests
            ' must still see the original bits.
            CheckBoxDPV1Enable.Checked = True
        Else
            CheckBoxDPV1Enable.Checked = False
        End If

        ' Sync Support
        If (buff And 2) Then
            CheckBoxSyncSupp.Checked = True
        Else
            CheckBoxSyncSupp.Checked = False
        End If

        ' Freeze Support
        If (buff And 4) Then
            CheckBoxFreezeSupp.Checked = True
        Else
            CheckBoxFreezeSupp.Checked = False
        End If

        ' Failsafe Control Support
        If (buff And 8) Then
            CheckBoxFailsafeSupp.Checked = True
        Else
            CheckBoxFailsafeSupp.Checked = False
        End If

        ' SAP50 Support
        If (buff And 16) Then
            ' This bit is inverted: a set bit means SAP50 is not supported, so the box is cleared.
            CheckBoxSAP50Supp.Checked = False
        Else
            CheckBoxSAP50Supp.Checked = True
        End If

        ' Profibus IO Byte swap
        If (buff And 32) Then
            CheckBoxIOSwap.Checked = True
        Else
            CheckBoxIOSwap.Checked = False
        End If

        ' Autoconfiguration
        CheckBoxAutoConfig.Checked = False
        ' The Autoconfiguration box always loads unchecked. If bit 64 was set, rebuilding the word
        ' clears it. After Load the stored bit 64 is therefore 0.
        If (buff And 64) Then
            SetConfigFlags()
        End If

        ' Set slave address
        CheckBoxSetSlaveAddress.Checked = False
        ' Bit 128 is inverted and the box always loads unchecked. If the bit was clear, rebuilding
        ' the word sets it, so after Load bit 128 is always 1.
        If (buff And 128) = 0 Then
            SetConfigFlags()
        End If

        ' The advanced panel is visible only when Intern or superadmin(...) is true.
        If Intern Or superadmin(FormMainTemplate.CurrentForm) Then
            TableLayoutPanelAdvancedProfibus.Visible = True
        Else
            TableLayoutPanelAdvancedProfibus.Visible = False
        End If

    End Sub

    Private Sub ComboBoxOutputSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxOutputSize.SelectedIndexChanged
        ' Index times 32, clamped like the Load list. Index 8 gives 256, which becomes 244.
        Dim Groesse As UInt16 = ComboBoxOutputSize.SelectedIndex * 32

        'Parametrierte Eingabe Größen
        If Groesse > 224 Then Groesse = 244

        ' High byte first, matching how Load reads it. 244 is stored as 0x00, 0xF4.
        DravoRix.de_konfig_buf2(0, FormMainTemplate.CurrentForm) = ((Groesse >> 8) And &HFF)
        DravoRix.de_konfig_buf2(1, FormMainTemplate.CurrentForm) = Groesse And &HFF
    End Sub

    Private Sub ComboBoxInputSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxInputSize.SelectedIndexChanged
        Dim Groesse As UInt16 = ComboBoxInputSize.SelectedIndex * 32

        'Parametrierte Eingabe Größen
        If Groesse > 224 Then Groesse = 244

        DravoRix.de_konfig_buf2(2, FormMainTemplate.CurrentForm) = ((Groesse >> 8) And &HFF)
        DravoRix.de_konfig_buf2(3, FormMainTemplate.CurrentForm) = Groesse And &HFF
    End Sub

    Private Sub NumericUpDownProfibusAddress_Leave(sender As Object, e As EventArgs) Handles NumericUpDownProfibusAddress.Leave
        ' This is stored only when focus leaves the field, not on every step of the spinner.
        DravoRix.de_konfig_buf8(1, FormMainTemplate.CurrentForm) = System.Convert.ToByte(NumericUpDownProfibusAddress.Value)
    End Sub

    Private Sub ComboBoxBaudrate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBaudrate.SelectedIndexChanged
        ' Index to stored code, the reverse of the Load table. Index 8 (1.5 MBit/s) stores 6, and
        ' an unmatched index also stores 6.
        Select Case CByte(ComboBoxBaudrate.SelectedIndex)
            Case 0 ' automatisch
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 15
            Case 1  ' 9.6 kBit/s
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 0
            Case 2 ' 19.2 kBit/s
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 1
            Case 3 ' 31.25 kBit/s
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 10
            Case 4 ' 45.45 kBit/s
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 11
            Case 5 ' 93.75 kBit/s
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 2
            Case 6 ' 187.5 kBit/s
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 3
            Case 7 ' 500 kBit/s
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 4
            Case 8 ' 1.5 MBit/s
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 6
            Case 9 ' 3 MBit/s
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 7
            Case 10 ' 6 MBit/s
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 8
            Case 11 ' 12 MBit/s
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 9
            Case Else
                DravoRix.de_konfig_buf8(0, FormMainTemplate.CurrentForm) = 6
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves all eight checkboxes. Any single change rewrites the whole flag word.
    ''' </summary>
    Private Sub CheckBoxConfig_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxSetSlaveAddress.CheckedChanged, CheckBoxIOSwap.CheckedChanged, CheckBoxSAP50Supp.CheckedChanged, CheckBoxFailsafeSupp.CheckedChanged, CheckBoxFreezeSupp.CheckedChanged, CheckBoxSyncSupp.CheckedChanged, CheckBoxDPV1Enable.CheckedChanged, CheckBoxAutoConfig.CheckedChanged
        SetConfigFlags()
    End Sub

    Private Sub SetConfigFlags()
        ' Bit layout: 1 DPV1, 2 Sync, 4 Freeze, 8 Failsafe, 16 SAP50 not supported, 32 IO byte
        ' swap, 64 Autoconfig, 128 slave address not set. Bits 16 and 128 are set when their boxes
        ' are cleared.
        Dim buff As UInt16 = 0

        ' DPV1 enable
        If CheckBoxDPV1Enable.Checked Then
            buff = buff Or &H1
        End If

        ' Sync suppported
        If CheckBoxSyncSupp.Checked Then
            buff = buff Or &H2
        End If

        ' Freeze supported
        If CheckBoxFreezeSupp.Checked Then
            buff = buff Or &H4
        End If

        ' Failsafe supported
        If CheckBoxFailsafeSupp.Checked Then
            buff = buff Or &H8
        End If

        ' SAP 50 supported
        If CheckBoxSAP50Supp.Checked = False Then
            buff = buff Or &H10
        End If

        ' IO Byte swap
        If CheckBoxIOSwap.Checked Then
            buff = buff Or &H20
        End If

        ' Autoconfig
        If CheckBoxAutoConfig.Checked Then
            buff = buff Or &H40
        End If

        ' Set slave address
        If CheckBoxSetSlaveAddress.Checked = False Then
            buff = buff Or &H80
        End If

        ' Only bits 0 to 7 are used, so the high byte is always 0. With DPV1, Sync and SAP50
        ' checked and Set slave address cleared, the word is 0x0083, stored as 0x00 then 0x83.
        DravoRix.de_konfig_buf8(2, FormMainTemplate.CurrentForm) = (buff >> 8) And &HFF ' High byte
        DravoRix.de_konfig_buf8(3, FormMainTemplate.CurrentForm) = buff And &HFF ' Low byte

    End Sub

End Class
