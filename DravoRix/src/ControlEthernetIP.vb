' Edits one form's network settings, held in the shared byte buffers de_konfig_buf2 and
' de_konfig_buf8, both indexed by byte position and CurrentForm. Load decodes big-endian byte
' groups into the numeric controls, the dotted address text, the addressing radio buttons and the
' port combo boxes. Each editor writes its value back as soon as it changes or loses focus.
' Numeric and address fields do this through their Leave handlers. Radio buttons and combo boxes
' go through SetConfigFlags, which rebuilds the two 16-bit flag words at buf8 bytes 12 to 15 from
' the whole control state, so it is run again once Load has set everything.
Imports System.Net

Public Class ControlEthernetIP

    Private Sub EthernetIP_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim configflags8 As UInt16
        Dim configflags82 As UInt16

        ' Bytes 0-1 and 2-3 hold big-endian 16-bit sizes, high byte first; for example 0x01, 0xF4
        ' gives (1 << 8) Or 244 = 500.
        NumericUpDownEIPInputSize.Value = CType(Convert.ToInt16(de_konfig_buf2(0, CurrentForm)) << 8 Or de_konfig_buf2(1, CurrentForm), Short)
        NumericUpDownEIPOutputSize.Value = CType(Convert.ToInt16(de_konfig_buf2(2, CurrentForm)) << 8 Or de_konfig_buf2(3, CurrentForm), Short)

        ' A blank instance (0) is below the controls' Minimum of 1; it keeps the designer value.
        Try
            ' Bytes 4-7 and 8-11 hold 32-bit big-endian instance numbers, so 0, 0, 0, 0x64 decodes
            ' to 100. Both assignments share this Try, so if the input instance is rejected, the
            ' output instance is not loaded either.
            NumericUpDownInputAssemblyInstance.Value = CType(Convert.ToInt64(de_konfig_buf2(4, CurrentForm)) << 24 Or _
                                                    Convert.ToInt64(de_konfig_buf2(5, CurrentForm)) << 16 Or _
                                                    Convert.ToInt64(de_konfig_buf2(6, CurrentForm)) << 8 Or Convert.ToInt64(de_konfig_buf2(7, CurrentForm)), Long)

            NumericUpDownOutputAssemblyInstance.Value = CType(Convert.ToInt64(de_konfig_buf2(8, CurrentForm)) << 24 Or _
                                                    Convert.ToInt64(de_konfig_buf2(9, CurrentForm)) << 16 Or _
                                                    Convert.ToInt64(de_konfig_buf2(10, CurrentForm)) << 8 Or Convert.ToInt64(de_konfig_buf2(11, CurrentForm)), Long)
        Catch ex As Exception
        End Try

        ' Each address is rebuilt as dotted decimal from four consecutive buf8 bytes, with a dot
        ' after every byte but the last; bytes 255, 255, 255, 0 at 4-7 become 255.255.255.0.
        Dim str As String = ""
        For index As Integer = 0 To 3
            str = str & Convert.ToString(de_konfig_buf8(index, CurrentForm))
            If (index <> 3) Then
                str = str & "."
            End If
        Next
        TextBoxMBIpAddress.Text = str

        str = ""
        For index As Integer = 4 To 7
            str = str & Convert.ToString(de_konfig_buf8(index, CurrentForm))
            If (index <> 7) Then
                str = str & "."
            End If
        Next
        TextBoxMBSubnet.Text = str

        str = ""
        For index As Integer = 8 To 11
            str = str & Convert.ToString(de_konfig_buf8(index, CurrentForm))
            If (index <> 11) Then
                str = str & "."
            End If
        Next
        TextBoxMBGateway.Text = str

        ' Both flag words are copied into locals before any control is touched. Setting the radio
        ' buttons and combo boxes below fires handlers that call SetConfigFlags and overwrite
        ' bytes 12-15 from half-loaded controls, so decoding must not read the buffer again.
        configflags8 = CType(Convert.ToUInt16(de_konfig_buf8(12, CurrentForm)) << 8 Or de_konfig_buf8(13, CurrentForm), UInt16)
        configflags82 = CType(Convert.ToUInt16(de_konfig_buf8(14, CurrentForm)) << 8 Or de_konfig_buf8(15, CurrentForm), UInt16)

        ' BootP (0x08) is tested before DHCP (0x10), so a word with both bits set loads as BootP;
        ' with neither set, Custom is chosen whatever bits 0-2 hold.
        If (configflags8 And CType(&H8, UInt16)) <> 0 Then
            RadioButtonUseBootP.Checked = True
        Else
            If (configflags8 And CType(&H10, UInt16)) <> 0 Then
                RadioButtonUseDHCP.Checked = True
            Else
                RadioButtonCustom.Checked = True
            End If
        End If

        ' For port 1, 0x400 means auto-negotiation; otherwise 0x800 selects full duplex and 0x1000
        ' selects 100 Mbit, so 0x1800 maps to index 3 and neither bit maps to index 0. The handler
        ' is called directly because assigning an index that is already 4 raises no
        ' SelectedIndexChanged, yet the MDI box must still be forced to Auto and disabled.
        If (configflags8 And CType(&H400, UInt16)) <> 0 Then
            ComboBoxPort1OperationMode.SelectedIndex = 4 ' All capable, Auto Negotiation enabled
            ComboBoxPort1OperationMode_SelectedIndexChanged(Nothing, System.EventArgs.Empty)
        Else
            If (configflags8 And CType(&H800, UInt16)) <> 0 Then
                If (configflags8 And CType(&H1000, UInt16)) <> 0 Then
                    ComboBoxPort1OperationMode.SelectedIndex = 3 '100BASE-TX/FX Full Duplex, Auto Negotiation disabled
                Else
                    ComboBoxPort1OperationMode.SelectedIndex = 1 '10BASE-T Full Duplex, Auto Negotiation disabled
                End If
            Else
                If (configflags8 And CType(&H1000, UInt16)) <> 0 Then
                    ComboBoxPort1OperationMode.SelectedIndex = 2 '100BASE-TX/FX Half Duplex, Auto Negotiation disabled
                Else
                    ComboBoxPort1OperationMode.SelectedIndex = 0 '10BASE-T Half Duplex, Auto Negotiation disabled
                End If
            End If

            ' Port 1 MDI mode lives in bits 0-1 of the second word (1 Auto, 2 MDI, 3 MDI-X); a
            ' value of 0 leaves the combo unchanged. It is read only when auto-negotiation is off,
            ' since the auto path forces Auto.
            If (configflags82 And 3) = 1 Then
                ComboBoxPort1MDIMode.SelectedIndex = 0 'Auto MDI-X
            ElseIf (configflags82 And 3) = 2 Then
                ComboBoxPort1MDIMode.SelectedIndex = 1 'MDI
            ElseIf (configflags82 And 3) = 3 Then
                ComboBoxPort1MDIMode.SelectedIndex = 2 'MDI-X
            End If
        End If

        ' Port 2 uses the same mode bits as port 1, but in the second word, which it shares with
        ' both ports' MDI bits.
        If (configflags82 And CType(&H400, UInt16)) <> 0 Then
            ComboBoxPort2OperationMode.SelectedIndex = 4 ' All capable, Auto Negotiation enabled
            ComboBoxPort2OperationMode_SelectedIndexChanged(Nothing, System.EventArgs.Empty)
        Else
            If (configflags82 And CType(&H800, UInt16)) <> 0 Then
                If (configflags82 And CType(&H1000, UInt16)) <> 0 Then
                    ComboBoxPort2OperationMode.SelectedIndex = 3 '100BASE-TX/FX Full Duplex, Auto Negotiation disabled
                Else
                    ComboBoxPort2OperationMode.SelectedIndex = 1 '10BASE-T Full Duplex, Auto Negotiation disabled
                End If
            Else
                If (configflags82 And CType(&H1000, UInt16)) <> 0 Then
                    ComboBoxPort2OperationMode.SelectedIndex = 2 '100BASE-TX/FX Half Duplex, Auto Negotiation disabled
                Else
                    ComboBoxPort2OperationMode.SelectedIndex = 0 '10BASE-T Half Duplex, Auto Negotiation disabled
                End If
            End If

            ' Port 2 MDI mode uses bits 2-3 of the second word, the port 1 encoding shifted left
            ' by two (4 Auto, 8 MDI, 12 MDI-X).
            If (configflags82 And 12) = 4 Then
                ComboBoxPort2MDIMode.SelectedIndex = 0 'Auto MDI-X
            ElseIf (configflags82 And 12) = 8 Then
                ComboBoxPort2MDIMode.SelectedIndex = 1 'MDI
            ElseIf (configflags82 And 12) = 12 Then
                ComboBoxPort2MDIMode.SelectedIndex = 2 'MDI-X
            End If
        End If
        ' Rewrites bytes 12-15 from the fully loaded controls, replacing the partial words written
        ' by handlers during loading; bit 0x8000 is set here whether or not it was stored.
        SetConfigFlags()
    End Sub

    ''' <summary>
    ''' Acts on both check and uncheck, so the address boxes stay editable only while Custom is
    ''' selected. Unchecking the sibling buttons raises their own handlers, each of which calls
    ''' SetConfigFlags again.
    ''' </summary>
    Private Sub RadioButtonCustom_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonCustom.CheckedChanged
        If RadioButtonCustom.Checked Then
            RadioButtonUseBootP.Checked = False
            RadioButtonUseDHCP.Checked = False

            TextBoxMBIpAddress.Enabled = True
            TextBoxMBSubnet.Enabled = True
            TextBoxMBGateway.Enabled = True
        Else
            TextBoxMBIpAddress.Enabled = False
            TextBoxMBSubnet.Enabled = False
            TextBoxMBGateway.Enabled = False
        End If
        SetConfigFlags()
    End Sub

    Private Sub RadioButtonUseBootP_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonUseBootP.CheckedChanged
        If RadioButtonUseBootP.Checked Then
            RadioButtonUseDHCP.Checked = False
            RadioButtonCustom.Checked = False

            TextBoxMBIpAddress.Enabled = False
            TextBoxMBSubnet.Enabled = False
            TextBoxMBGateway.Enabled = False
        End If
        SetConfigFlags()
    End Sub

    Private Sub RadioButtonUseDHCP_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonUseDHCP.CheckedChanged
        If RadioButtonUseDHCP.Checked Then
            RadioButtonUseBootP.Checked = False
            RadioButtonCustom.Checked = False

            TextBoxMBIpAddress.Enabled = False
            TextBoxMBSubnet.Enabled = False
            TextBoxMBGateway.Enabled = False
        End If
        SetConfigFlags()
    End Sub

    ''' <summary>
    ''' Builds both flag words from scratch on every call, so any bit not driven by a control is
    ''' cleared, and the first word always carries 0x8000. Combo index 0 (10 Mbit half duplex) and
    ''' an unselected box (-1) add no bits. Example: Custom, port 1 auto (MDI forced to Auto), port
    ''' 2 index 2 with MDI-X gives 0x8000 Or 7 Or 0x400 = 0x8407 and 0x1 Or 0x1000 Or 0xC = 0x100D,
    ''' stored as 0x84, 0x07, 0x10, 0x0D.
    ''' </summary>
    Private Sub SetConfigFlags()
        Dim config16 As UInt16
        Dim config2 As UInt16

        config16 = &H8000
        config2 = 0

        If RadioButtonCustom.Checked Then
            config16 = config16 Or CType(7, UInt16)
        ElseIf RadioButtonUseDHCP.Checked Then
            config16 = config16 Or CType(&H10, UInt16)
        ElseIf RadioButtonUseBootP.Checked Then
            config16 = config16 Or CType(&H8, UInt16)
        End If

        If ComboBoxPort1OperationMode.SelectedIndex = 4 Then  'All capable, Auto Negotiation enabled
            config16 = config16 Or CType(&H400, UInt16)
        ElseIf ComboBoxPort1OperationMode.SelectedIndex = 1 Then '10BASE-T Full Duplex
            config16 = config16 Or CType(&H800, UInt16)
        ElseIf ComboBoxPort1OperationMode.SelectedIndex = 2 Then '100BASE-TX/FX Half Duplex
            config16 = config16 Or CType(&H1000, UInt16)
        ElseIf ComboBoxPort1OperationMode.SelectedIndex = 3 Then '100BASE-TX/FX Full Duplex
            config16 = config16 Or CType(&H1800, UInt16)
        End If
        ' Port 1 MDI bits go into the second word (bits 0-1), not the first, which is where Load
        ' looks for them.
        If ComboBoxPort1MDIMode.SelectedIndex = 0 Then 'Auto Mode
            config2 = config2 Or CType(&H1, UInt16)
        ElseIf ComboBoxPort1MDIMode.SelectedIndex = 1 Then 'Straight Through mode
            config2 = config2 Or CType(&H2, UInt16)
        ElseIf ComboBoxPort1MDIMode.SelectedIndex = 2 Then 'Cross Over Mode
            config2 = config2 Or CType(&H3, UInt16)
        End If

        If ComboBoxPort2OperationMode.SelectedIndex = 4 Then  'All capable, Auto Negotiation enabled
            config2 = config2 Or CType(&H400, UInt16)
        ElseIf ComboBoxPort2OperationMode.SelectedIndex = 1 Then '10BASE-T Full Duplex
            config2 = config2 Or CType(&H800, UInt16)
        ElseIf ComboBoxPort2OperationMode.SelectedIndex = 2 Then '100BASE-TX/FX Half Duplex
            config2 = config2 Or CType(&H1000, UInt16)
        ElseIf ComboBoxPort2OperationMode.SelectedIndex = 3 Then '100BASE-TX/FX Full Duplex
            config2 = config2 Or CType(&H1800, UInt16)
        End If
        If ComboBoxPort2MDIMode.SelectedIndex = 0 Then 'Auto Mode
            config2 = config2 Or CType(&H4, UInt16)
        ElseIf ComboBoxPort2MDIMode.SelectedIndex = 1 Then 'Straight Through mode
            config2 = config2 Or CType(&H8, UInt16)
        ElseIf ComboBoxPort2MDIMode.SelectedIndex = 2 Then 'Cross Over Mode
            config2 = config2 Or CType(&HC, UInt16)
        End If

        ' Each word is stored high byte first, the order in which Load reads it back.
        de_konfig_buf8(12, CurrentForm) = CType((config16 And &HFF00US) >> 8, Byte)
        de_konfig_buf8(13, CurrentForm) = CType(config16 And &HFFUS, Byte)
        de_konfig_buf8(14, CurrentForm) = CType((config2 And &HFF00US) >> 8, Byte)
        de_konfig_buf8(15, CurrentForm) = CType(config2 And &HFFUS, Byte)
    End Sub

    ''' <summary>
    ''' Trims blanks, parses the text and stores the address in buf8 bytes 0-3 only if parsing
    ''' succeeds. On any exception a warning is shown, the buffer keeps its previous bytes and the
    ''' box keeps the rejected text.
    ''' </summary>
    Private Sub TextBoxMBIpAddress_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMBIpAddress.Leave
        Try
            'Handle invalid input
            Dim ip As IPAddress = IPAddress.Parse(TextBoxMBIpAddress.Text.Trim)

            Dim Ip_bytes As Byte() = ip.GetAddressBytes
            For index As Integer = 0 To 3
                de_konfig_buf8(index, CurrentForm) = Ip_bytes(index)
            Next
        Catch bt As FormatException
            Dim msg As String
            msg = "Invalid IP Address"
            ShowMessageBox(msg, vbExclamation + vbOKOnly, "IP Address Error")
        Catch ex As Exception
            Dim msg As String
            msg = "Invalid IP Address"
            ShowMessageBox(msg, vbExclamation + vbOKOnly, "IP Address Error")
        End Try
    End Sub

    ''' <summary>
    ''' Works like the address handler but fills bytes 4-7, mapping buffer index 4 to address byte
    ''' 0.
    ''' </summary>
    Private Sub TextBoxMBSubnet_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMBSubnet.Leave
        Try
            'Handle invalid input
            Dim ip As IPAddress = IPAddress.Parse(TextBoxMBSubnet.Text.Trim)

            Dim Ip_bytes As Byte() = ip.GetAddressBytes
            Dim index As Integer
            Dim index2 As Integer
            For index = 4 To 7
                index2 = index - 4
                de_konfig_buf8(index, CurrentForm) = Ip_bytes(index2)
            Next
        Catch bt As FormatException
            Dim msg As String
            msg = "Invalid Subnet Mask"
            ShowMessageBox(msg, vbExclamation + vbOKOnly, "Subnet Mask Error.")
        Catch ex As Exception
            Dim msg As String
            msg = "Invalid Subnet Mask"
            ShowMessageBox(msg, vbExclamation + vbOKOnly, "Subnet Mask Error.")
        End Try
    End Sub

    ''' <summary>
    ''' Works like the address handler but fills bytes 8-11, mapping buffer index 8 to address byte
    ''' 0.
    ''' </summary>
    Private Sub TextBoxMBGateway_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMBGateway.Leave
        Try
            'Handle invalid input
            Dim ip As IPAddress = IPAddress.Parse(TextBoxMBGateway.Text.Trim)

            Dim Ip_bytes As Byte() = ip.GetAddressBytes
            Dim index As Integer
            Dim index2 As Integer
            For index = 8 To 11
                index2 = index - 8
                de_konfig_buf8(index, CurrentForm) = Ip_bytes(index2)
            Next
        Catch bt As FormatException
            Dim msg As String
            msg = "Invalid Gateway address"
            ShowMessageBox(msg, vbExclamation + vbOKOnly, "Gateway address error.")
        Catch ex As Exception
            Dim msg As String
            msg = "Invalid Gateway address"
            ShowMessageBox(msg, vbExclamation + vbOKOnly, "Gateway address error.")
        End Try
    End Sub

    ''' <summary>
    ''' Index 4 is auto-negotiation, for which the MDI box is pinned to Auto (index 0) and locked.
    ''' Other modes re-enable it without changing its selection. The final SetConfigFlags captures
    ''' both the mode and any forced MDI value.
    ''' </summary>
    Private Sub ComboBoxPort1OperationMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxPort1OperationMode.SelectedIndexChanged
        If ComboBoxPort1OperationMode.SelectedIndex = 4 Then
            ComboBoxPort1MDIMode.SelectedIndex = 0
            ComboBoxPort1MDIMode.Enabled = False
        Else
            ComboBoxPort1MDIMode.Enabled = True
        End If
        SetConfigFlags()
    End Sub

    ''' <summary>
    ''' Mirrors the port 1 handler for port 2's controls.
    ''' </summary>
    Private Sub ComboBoxPort2OperationMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxPort2OperationMode.SelectedIndexChanged
        If ComboBoxPort2OperationMode.SelectedIndex = 4 Then
            ComboBoxPort2MDIMode.SelectedIndex = 0
            ComboBoxPort2MDIMode.Enabled = False
        Else
            ComboBoxPort2MDIMode.Enabled = True
        End If
        SetConfigFlags()
    End Sub

    ''' <summary>
    ''' Splits the value into high and low bytes at positions 0 and 1, big-endian as Load decodes
    ''' them, so 500 becomes 0x01, 0xF4; bits above 16 are masked away.
    ''' </summary>
    Private Sub NumericUpDownEIPInputSize_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDownEIPInputSize.Leave
        de_konfig_buf2(0, CurrentForm) = CType((Convert.ToInt64(NumericUpDownEIPInputSize.Value) >> 8) And &HFFL, Byte)
        de_konfig_buf2(1, CurrentForm) = CType(Convert.ToInt64(NumericUpDownEIPInputSize.Value) And &HFFL, Byte)
    End Sub

    ''' <summary>
    ''' Writes the output size the same way into bytes 2-3.
    ''' </summary>
    Private Sub NumericUpDownEIPOutputSize_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDownEIPOutputSize.Leave
        de_konfig_buf2(2, CurrentForm) = CType((Convert.ToInt64(NumericUpDownEIPOutputSize.Value) >> 8) And &HFFL, Byte)
        de_konfig_buf2(3, CurrentForm) = CType(Convert.ToInt64(NumericUpDownEIPOutputSize.Value) And &HFFL, Byte)
    End Sub

    ''' <summary>
    ''' Writes the instance as four big-endian bytes, most significant first at index 4, so 100
    ''' becomes 0, 0, 0, 0x64.
    ''' </summary>
    Private Sub NumericUpDownInputAssemblyInstance_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDownInputAssemblyInstance.Leave
        de_konfig_buf2(4, CurrentForm) = CType((Convert.ToInt64(NumericUpDownInputAssemblyInstance.Value) >> 24) And &HFFL, Byte)
        de_konfig_buf2(5, CurrentForm) = CType((Convert.ToInt64(NumericUpDownInputAssemblyInstance.Value) >> 16) And &HFFL, Byte)
        de_konfig_buf2(6, CurrentForm) = CType((Convert.ToInt64(NumericUpDownInputAssemblyInstance.Value) >> 8) And &HFFL, Byte)
        de_konfig_buf2(7, CurrentForm) = CType(Convert.ToInt64(NumericUpDownInputAssemblyInstance.Value) And &HFFL, Byte)
    End Sub

    ''' <summary>
    ''' Writes the output instance the same way into bytes 8-11.
    ''' </summary>
    Private Sub NumericUpDownOutputAssemblyInstance_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDownOutputAssemblyInstance.Leave
        de_konfig_buf2(8, CurrentForm) = CType((Convert.ToInt64(NumericUpDownOutputAssemblyInstance.Value) >> 24) And &HFFL, Byte)
        de_konfig_buf2(9, CurrentForm) = CType((Convert.ToInt64(NumericUpDownOutputAssemblyInstance.Value) >> 16) And &HFFL, Byte)
        de_konfig_buf2(10, CurrentForm) = CType((Convert.ToInt64(NumericUpDownOutputAssemblyInstance.Value) >> 8) And &HFFL, Byte)
        de_konfig_buf2(11, CurrentForm) = CType(Convert.ToInt64(NumericUpDownOutputAssemblyInstance.Value) And &HFFL, Byte)
    End Sub
End Class
