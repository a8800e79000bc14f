' Loads the radio and partner settings of the current form's configuration buffers into this
' control and writes partner table edits back. LoadBLESettingsDisplay reads the de_konfig_buf
' arrays and fills the checkboxes, combo boxes and numeric fields. It then calls
' SetupRadioPartnerCount to set the shared radioPartnerCount field, which sizes the partner grid.
' Each grid row takes its partner MAC from LoadPartnerMAC, which maps partner numbers 1 to 8 onto
' fixed 12-byte ranges of de_konfig_buf8. ParseRadioPartnerTable reads the grid back by cell
' position and stores MACs through SavePartnerMAC, whose ranges mirror the load functions, so both
' sides and the Rows.Add column order must change together.
Partial Public Class ControlRadioSettings
    Inherits System.Windows.Forms.UserControl

    'Holds the number of configured radio partners in config
    'Standard Amber radio has 32 slaves

    'This flag is used to switch the settings tab to support master/slave connection capacity
    'Used to increase number of partner connected to a station in Amber config to 8.

    Private Sub LoadBLESettingsDisplay()
        Dim BLEtable As String
        Dim i As Integer
        Dim j As Integer
        Dim radiopartnercheck As Boolean
        Dim rxNumBLE As Byte
        Dim connectionIntBLE As Byte
        Dim watchDogBLE As Byte

        BLEtable = ""
        i = 0
        radiopartnercheck = True

        ' Only Intern or superadmin users may edit transmit power, connection interval and link
        ' policy; the same check later governs the address discovery combo box.
        If Not (Intern Or superadmin(FormMainTemplate.CurrentForm)) Then
            NumericUpDownHFPowerBLE.Enabled = False
            NumericUpDownConnectionInterval.Enabled = False
            ComboBoxLinkPolicy.Enabled = False
        Else
            NumericUpDownHFPowerBLE.Enabled = True
            NumericUpDownConnectionInterval.Enabled = True
            ComboBoxLinkPolicy.Enabled = True
        End If

        TableLayoutPanelStationBLEMAC.Visible = True

        ' Builds the station MAC text from twelve bytes, positions 13 through 24 of
        ' de_konfig_buf6, with each byte turned into one character.
        For j = 13 To 24
            BLEtable = BLEtable + Chr(de_konfig_buf6(j, FormMainTemplate.CurrentForm))
        Next
        ' If all twelve bytes are zero, the trimmed text is empty and the station MAC row is
        ' hidden instead of being shown read-only.
        If BLEtable.Trim(Chr(0)) <> "" Then
            TextBoxStationMAC.Clear()
            TextBoxStationMAC.AppendText(BLEtable)
            TextBoxStationMAC.ReadOnly = True
            TextBoxStationMAC.BackColor = SystemColors.Control
        Else
            TableLayoutPanelStationBLEMAC.Visible = False
        End If

        ' The handler is detached while the checkbox is set from the buffer, so loading does not
        ' run CheckBoxAllowExternalInterface_CheckedChanged as if the user had clicked; it is
        ' reattached right after.
        RemoveHandler CheckBoxAllowExternalInterface.CheckedChanged, AddressOf CheckBoxAllowExternalInterface_CheckedChanged
        ' Bit 7 (value 128) of byte 23 is inverted: a cleared bit checks the box. For example, a
        ' byte of 133 has the bit set, so the box is left unchecked.
        If (de_konfig_buf4(23, FormMainTemplate.CurrentForm) And 128) = 0 Then
            Me.CheckBoxAllowExternalInterface.Checked = True
        Else
            Me.CheckBoxAllowExternalInterface.Checked = False
        End If
        AddHandler CheckBoxAllowExternalInterface.CheckedChanged, AddressOf CheckBoxAllowExternalInterface_CheckedChanged

        TableLayoutPanelConnectionSettings.Visible = True
        ' As with the checkbox, the selection handler is detached while the data source and
        ' selected value are assigned from the buffer.
        RemoveHandler ComboBoxAddressDiscovery.SelectedIndexChanged, AddressOf ComboBoxAddressDiscovery_SelectedIndexChanged

        'Populating the combobox that defines based on what method a master can connect to a slave
        'Slave can accept connections based on device ID or based on device MAC address
        'amber should not chnage the HCI type connection
        If (de_konfig_buf1(6, FormMainTemplate.CurrentForm) <> 52) Then
            ' For any value of byte 6 other than 52, the entry with Value 8 is filtered out of
            ' ListConnectionMode, so only that one case offers it.
            ComboBoxAddressDiscovery.DataSource = (From x In ListConnectionMode Where x.Value <> 8).ToList()
        Else
            ComboBoxAddressDiscovery.DataSource = ListConnectionMode
        End If

        Me.ComboBoxAddressDiscovery.DisplayMember = "Display"
        Me.ComboBoxAddressDiscovery.ValueMember = "Value"

        ' i now holds bits 1 to 6 of byte 23 (mask &H7E), the stored address discovery mode; bit 7
        ' is the external interface flag read above and bit 0 is ignored. i is reused further down
        ' to decide whether the slot index column is shown.
        i = (de_konfig_buf4(23, FormMainTemplate.CurrentForm) And &H7E)

        ' Values 0 and 1 map to entry 0; a larger value is selected only if the full
        ' ListConnectionMode contains it, otherwise 0. Continuing the example, 133 And 126 gives
        ' 4, which is selected when an entry with Value 4 exists.
        If i < 2 Then
            ComboBoxAddressDiscovery.SelectedValue = 0
        Else
            If (From x In ListConnectionMode Where x.Value = i).ToList().Count <> 0 Then
                ComboBoxAddressDiscovery.SelectedValue = i
            Else
                ComboBoxAddressDiscovery.SelectedValue = 0
            End If
        End If

        AddHandler ComboBoxAddressDiscovery.SelectedIndexChanged, AddressOf ComboBoxAddressDiscovery_SelectedIndexChanged

        If Not (Intern Or superadmin(FormMainTemplate.CurrentForm)) Then
            Me.ComboBoxAddressDiscovery.Enabled = False
        Else
            Me.ComboBoxAddressDiscovery.Enabled = True
        End If

        ' Stored values outside a control's Minimum..Maximum are clamped before assignment,
        ' because NumericUpDown.Value raises ArgumentOutOfRangeException for out-of-range values;
        ' the connection interval (byte 18) and watchdog (byte 15) below are handled the same way.
        rxNumBLE = de_konfig_buf4(7, FormMainTemplate.CurrentForm)

        If rxNumBLE < NumericUpDownHFPowerBLE.Minimum Then
            rxNumBLE = NumericUpDownHFPowerBLE.Minimum
        ElseIf rxNumBLE > NumericUpDownHFPowerBLE.Maximum Then
            rxNumBLE = NumericUpDownHFPowerBLE.Maximum
        End If

        Me.NumericUpDownHFPowerBLE.Value = rxNumBLE

        ' The list is rebuilt from linkPolicyBLE on every load, and byte 8 is used directly as the
        ' item index, so it must lie within that array's bounds.
        ComboBoxLinkPolicy.Items.Clear()
        ComboBoxLinkPolicy.Items.AddRange(linkPolicyBLE)
        ComboBoxLinkPolicy.SelectedIndex = de_konfig_buf4(8, FormMainTemplate.CurrentForm)


        connectionIntBLE = de_konfig_buf4(18, FormMainTemplate.CurrentForm)

        If connectionIntBLE < NumericUpDownConnectionInterval.Minimum Then
            connectionIntBLE = NumericUpDownConnectionInterval.Minimum
        ElseIf connectionIntBLE > NumericUpDownConnectionInterval.Maximum Then
            connectionIntBLE = NumericUpDownConnectionInterval.Maximum
        End If

        Me.NumericUpDownConnectionInterval.Value = connectionIntBLE


        watchDogBLE = de_konfig_buf4(15, FormMainTemplate.CurrentForm)

        If watchDogBLE < NumericUpDownBLEWatchdog.Minimum Then
            watchDogBLE = NumericUpDownBLEWatchdog.Minimum
        ElseIf watchDogBLE > NumericUpDownBLEWatchdog.Maximum Then
            watchDogBLE = NumericUpDownBLEWatchdog.Maximum
        End If
        NumericUpDownBLEWatchdog.Value = watchDogBLE

        ' This call also sets radioPartnerCount, which the row loop below and
        ' ParseRadioPartnerTable both depend on; a count of zero hides the partner group entirely.
        radiopartnercheck = SetupRadioPartnerCount()

        If radiopartnercheck Then
            GroupBoxPartnerList.Visible = True
            ColumnActive.ReadOnly = False
            ColumnActive.Visible = True
            ColumnPartnerIDX.Visible = False
            ColumnAdd.Visible = False
            ColumnIOCardSlotIndex.Visible = False
            ColumnPartnerAddress.Visible = True
            ColumnBluetoothMAC.Visible = True
            ColumnConnectionMode.Visible = False

            'Reload list to avoid duplicates of partnernames
            Me.ColumnPartnerAddress.DataSource = Nothing
            'Fill combobox and set displayMember
            Me.ColumnPartnerAddress.DataSource = ListPartnerAddress
            Me.ColumnPartnerAddress.DisplayMember = "Display"
            Me.ColumnPartnerAddress.ValueMember = "Value"

            ' Clearing DataSource before reassigning forces the combo box to rebind to
            ' ListConnectionOrigin even if the same list object was already bound.
            Me.ComboBoxConnectionOrigin.DataSource = Nothing

            Me.ComboBoxConnectionOrigin.DataSource = ListConnectionOrigin
            Me.ComboBoxConnectionOrigin.ValueMember = "Value"
            Me.ComboBoxConnectionOrigin.DisplayMember = "Display"

            ' Uses i from the discovery mode mask above, not a loop counter; only mode 2 shows the
            ' slot index column and fills it with "Slot n".
            If i = 2 Then 'Corresponds to Obdalix Q IO card based on HW version
                ColumnIOCardSlotIndex.Visible = True
            End If

            ' The address column stays editable except when byte 6 of de_konfig_buf1 is 50 and
            ' byte 16 is not 8.
            If de_konfig_buf1(6, FormMainTemplate.CurrentForm) = 50 And de_konfig_buf1(16, FormMainTemplate.CurrentForm) <> 8 Then
                ColumnPartnerAddress.ReadOnly = True
            End If

            ' masterMode becomes True as soon as any partner slot holds a MAC other than
            ' StrMACDeactivate; it later selects the connection origin and whether the MAC column
            ' is shown.
            Dim masterMode As Boolean = False

            Me.DataGridViewRadioPartners.Rows.Clear()
            ' The grid is sized to its content: header height, plus one row height per partner,
            ' plus one pixel, capped further down. With, say, a header of 25, rows of 22 and four
            ' partners, the height is 25 + 88 + 1 = 114.
            Me.DataGridViewRadioPartners.Height = partnerTableColumnHeaderHeight

            For iPartner = 1 To radioPartnerCount
                Dim active As Boolean = True
                ' A configuration code of 255 in de_konfig_buf7 marks the partner inactive. Any
                ' other code means active and, with FeatureSlaveConnect, is also the connection
                ' mode shown in the last column; ParseRadioPartnerTable writes the same encoding
                ' back.
                Dim partnerConfigCode As Integer = de_konfig_buf7(iPartner - 1, FormMainTemplate.CurrentForm)
                If partnerConfigCode = 255 Then active = False
                Dim ddcSlotIndex As String = String.Empty
                If i = 2 Then 'Corresponds to Obdalix QIO card
                    ddcSlotIndex = "Slot " & iPartner
                Else
                    ddcSlotIndex = ""
                End If

                ' Device indices above 99 are shown as 255.
                Dim partnerIdx As Integer = de_konfig_buf5(iPartner - 1, FormMainTemplate.CurrentForm)
                If partnerIdx > 99 Then partnerIdx = 255
                ' Only partners 1 to 8 have MAC storage; for higher numbers LoadPartnerMAC returns
                ' String.Empty.
                Dim partnerMAC As String = LoadPartnerMAC(iPartner)

                If partnerMAC <> StrMACDeactivate Then
                    masterMode = True
                End If

                Dim connectionMode As Integer = 0
                If FeatureSlaveConnect Then
                    If partnerConfigCode >= 0 And partnerConfigCode <> 255 Then
                        connectionMode = partnerConfigCode
                    End If
                End If

                ' The cell order here (number, three icons, active, slot, device index, MAC,
                ' connection mode) is what ParseRadioPartnerTable reads back as Cells(4), (6), (7)
                ' and (8).
                Me.DataGridViewRadioPartners.Rows.Add(iPartner, My.Resources.add_partner_icon, My.Resources.remove_partner_icon,
                                                      My.Resources.edit_partner_icon, active, ddcSlotIndex, partnerIdx, partnerMAC, connectionMode)
                Me.DataGridViewRadioPartners.Height += Me.partnerTableRowHeight
            Next

            Me.DataGridViewRadioPartners.Height += 1

            ' Beyond partnerTableMaxHeight the grid stops growing and gets a vertical scroll bar;
            ' otherwise scrolling is turned off.
            If Me.DataGridViewRadioPartners.Height > partnerTableMaxHeight Then
                Me.DataGridViewRadioPartners.Height = partnerTableMaxHeight
                Me.DataGridViewRadioPartners.ScrollBars = ScrollBars.Vertical
            Else
                Me.DataGridViewRadioPartners.ScrollBars = ScrollBars.None
            End If

            'radioRole = 1 -> slave
            'radioRole = 0 -> master
            If masterMode Then

                ' With partner MACs set, the origin index equals radioRole; without any, it is the
                ' opposite, so role 0 with no MACs selects index 1. currentConnectionOrigin
                ' mirrors the selected index.
                If radioRole = 0 Then
                    ComboBoxConnectionOrigin.SelectedIndex = 0
                    currentConnectionOrigin = 0
                Else
                    ComboBoxConnectionOrigin.SelectedIndex = 1
                    currentConnectionOrigin = 1
                End If

                ColumnActive.Visible = True
                ColumnPartnerAddress.Visible = True
                ColumnBluetoothMAC.Visible = True
            Else

                If radioRole = 0 Then
                    ComboBoxConnectionOrigin.SelectedIndex = 1
                    currentConnectionOrigin = 1
                Else
                    ComboBoxConnectionOrigin.SelectedIndex = 0
                    currentConnectionOrigin = 0
                End If

                ColumnActive.Visible = True
                ColumnPartnerAddress.Visible = True
                ColumnBluetoothMAC.Visible = False
            End If
        Else
            GroupBoxPartnerList.Visible = False
        End If

        ' Focus goes to the partner grid even when its group box has been hidden.
        Me.ActiveControl = DataGridViewRadioPartners

    End Sub

    'RETURN VALUE
    'TRUE - radioPartnerCount larger than 0
    'FALSE - radioPartnerCount is 0
    Private Function SetupRadioPartnerCount() As Boolean
        'radioType = 1, Bluetooth
        'radioType = 2, Amber Analog
        'radioType = 3, Amber Digital

        If radioType = 1 Then

            'radioRole = 0 -> master
            'radioRole = 1 -> slave
            If radioRole = 0 Then
                ' For radio type 1 in master role, codes 48, 50 and 51 in byte 9 give 4 partners,
                ' or 8 with FeatureBLEMaxPartners; 53 gives 1; 88 and 120 give 8. Any other code
                ' leaves radioPartnerCount at the value it already held, as does a radioType
                ' outside 1 to 3.
                If de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 48 Or
                    de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 50 Or
                    de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 51 Then
                    radioPartnerCount = 4
                    If FeatureBLEMaxPartners Then
                        radioPartnerCount = 8
                    End If
                ElseIf de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 53 Then
                    radioPartnerCount = 1
                    'de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 88 -> Amber 102
                    'de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 120 -> Amber 918
                ElseIf de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 88 Or de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 120 Then
                    radioPartnerCount = 8
                End If
            ElseIf radioRole = 1 Then
                ' In slave role there are no partners unless FeatureSlaveConnect is on; then codes
                ' 88 and 120 give 8 and every other code gives 1.
                radioPartnerCount = 0
                If FeatureSlaveConnect Then
                    If de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 88 Or de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 120 Then
                        radioPartnerCount = 8
                    Else
                        radioPartnerCount = 1
                    End If
                End If
            End If


        ElseIf radioType = 2 Or radioType = 3 Then
            ' For radio types 2 and 3, codes 88 or 120 take the count from byte 10 of
            ' de_konfig_security; otherwise master role gets amberMaxPartners and slave role a
            ' single partner.
            If de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 88 Or de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 120 Then
                radioPartnerCount = de_konfig_security(10, FormMainTemplate.CurrentForm)
            Else
                'radioRole = 0 -> master
                'radioRole = 1 -> slave
                If radioRole = 0 Then
                    'Amber default has 32 slaves
                    radioPartnerCount = amberMaxPartners
                Else
                    radioPartnerCount = 1
                End If
            End If
        End If

        ' The return value only reports whether the resulting count is positive.
        If radioPartnerCount > 0 Then
            Return True
        Else
            Return False
        End If

    End Function





    ''' <summary>
    ''' Maps partner numbers 1 to 8 to their fixed ranges in de_konfig_buf8; any other number,
    ''' including 0, gives String.Empty. Each slot is 12 bytes read as characters, and the Save
    ''' functions use the same ranges, so any change must be made on both sides.
    ''' </summary>
    Friend Shared Function LoadPartnerMAC(idx As Integer) As String
        Select Case idx
            Case 1 : Return LoadPartnerMAC1()
            Case 2 : Return LoadPartnerMAC2()
            Case 3 : Return LoadPartnerMAC3()
            Case 4 : Return LoadPartnerMAC4()
            Case 5 : Return LoadPartnerMAC5()
            Case 6 : Return LoadPartnerMAC6()
            Case 7 : Return LoadPartnerMAC7()
            Case 8 : Return LoadPartnerMAC8()
            Case Else : Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Partner 1 uses bytes 0 to 11, one character per byte, with no separators inserted.
    ''' </summary>
    Private Shared Function LoadPartnerMAC1() As String
        Dim macStr As String = String.Empty
        For i = 0 To 11
            macStr &= Chr(de_konfig_buf8(i, FormMainTemplate.CurrentForm))
        Next
        Return macStr
    End Function
    Private Shared Function LoadPartnerMAC2() As String
        Dim macStr As String = String.Empty
        For i = 12 To 23
            macStr &= Chr(de_konfig_buf8(i, FormMainTemplate.CurrentForm))
        Next
        Return macStr
    End Function
    Private Shared Function LoadPartnerMAC3() As String
        Dim macStr As String = String.Empty
        ' Partner 3 is split: eight bytes from 24 to 31, then the remaining four from 41 to 44;
        ' bytes 32 to 40 are not read here.
        For i = 24 To 31
            macStr &= Chr(de_konfig_buf8(i, FormMainTemplate.CurrentForm))
        Next
        For i = 41 To 44
            macStr &= Chr(de_konfig_buf8(i, FormMainTemplate.CurrentForm))
        Next
        Return macStr
    End Function
    Private Shared Function LoadPartnerMAC4() As String
        Dim macStr As String = String.Empty
        For i = 45 To 56
            macStr &= Chr(de_konfig_buf8(i, FormMainTemplate.CurrentForm))
        Next
        Return macStr
    End Function
    Private Shared Function LoadPartnerMAC5() As String
        Dim macStr As String = String.Empty
        For i = 57 To 68
            macStr &= Chr(de_konfig_buf8(i, FormMainTemplate.CurrentForm))
        Next
        Return macStr
    End Function
    Private Shared Function LoadPartnerMAC6() As String
        Dim macStr As String = String.Empty
        ' Partner 6 is split the other way: four bytes from 69 to 72, then eight from 82 to 89;
        ' bytes 73 to 81 are skipped.
        For i = 69 To 72
            macStr &= Chr(de_konfig_buf8(i, FormMainTemplate.CurrentForm))
        Next
        For i = 82 To 89
            macStr &= Chr(de_konfig_buf8(i, FormMainTemplate.CurrentForm))
        Next
        Return macStr
    End Function
    Private Shared Function LoadPartnerMAC7() As String
        Dim macStr As String = String.Empty
        For i = 90 To 101
            macStr &= Chr(de_konfig_buf8(i, FormMainTemplate.CurrentForm))
        Next
        Return macStr
    End Function
    Private Shared Function LoadPartnerMAC8() As String
        Dim macStr As String = String.Empty
        For i = 102 To 113
            macStr &= Chr(de_konfig_buf8(i, FormMainTemplate.CurrentForm))
        Next
        Return macStr
    End Function

    'RETURN VALUE
    'TRUE - partner was updated
    'FALSE - partner index was out of range
    Friend Shared Function SavePartnerMAC(ByVal idx As Integer, ByVal macStr As String) As Boolean


        ' Blank input and StrMACFilterOff are both stored as StrMACDeactivate, so clearing the
        ' cell and choosing the filter-off entry have the same effect.
        macStr = macStr.Trim()
        If macStr = String.Empty Then
            macStr = StrMACDeactivate
        ElseIf macStr = StrMACFilterOff Then
            macStr = StrMACDeactivate
        End If

        ' Only numbers 1 to 8 have storage; any other number returns False without writing
        ' anything.
        Select Case idx
            Case 1 : Return SavePartnerMAC1(macStr)
            Case 2 : Return SavePartnerMAC2(macStr)
            Case 3 : Return SavePartnerMAC3(macStr)
            Case 4 : Return SavePartnerMAC4(macStr)
            Case 5 : Return SavePartnerMAC5(macStr)
            Case 6 : Return SavePartnerMAC6(macStr)
            Case 7 : Return SavePartnerMAC7(macStr)
            Case 8 : Return SavePartnerMAC8(macStr)
            Case Else : Return False
        End Select
    End Function

    Private Shared Function SavePartnerMAC1(ByVal macStr As String) As Boolean

        ' Colons and dashes are removed, so "AA:BB:CC:DD:EE:FF" and "AA-BB-CC-DD-EE-FF" both
        ' become the 12 characters "AABBCCDDEEFF", each stored as its character code. Any other
        ' length after stripping leaves the buffer unchanged, yet True is still returned, so True
        ' only means the index was valid.
        macStr = macStr.Trim().Replace(":", "").Replace("-", "")

        If macStr.Length = 12 Then
            Dim i As Integer = 0
            For j = 0 To 11
                de_konfig_buf8(j, FormMainTemplate.CurrentForm) = Asc(macStr(i))
                i += 1
            Next
        End If

        Return True

    End Function
    Private Shared Function SavePartnerMAC2(ByVal macStr As String) As Boolean
        macStr = macStr.Trim().Replace(":", "").Replace("-", "")

        If macStr.Length = 12 Then
            Dim i As Integer = 0
            For j = 12 To 23
                de_konfig_buf8(j, FormMainTemplate.CurrentForm) = Asc(macStr(i))
                i += 1
            Next
        End If

        Return True
    End Function
    Private Shared Function SavePartnerMAC3(ByVal macStr As String) As Boolean
        macStr = macStr.Trim().Replace(":", "").Replace("-", "")

        If macStr.Length = 12 Then
            Dim i As Integer = 0
            ' Same split as LoadPartnerMAC3: i runs across both loops, sending characters 0 to 7
            ' to bytes 24 to 31 and characters 8 to 11 to bytes 41 to 44.
            For j = 24 To 31
                de_konfig_buf8(j, FormMainTemplate.CurrentForm) = Asc(macStr(i))
                i += 1
            Next
            For j = 41 To 44
                de_konfig_buf8(j, FormMainTemplate.CurrentForm) = Asc(macStr(i))
                i += 1
            Next
        End If

        Return True
    End Function
    Private Shared Function SavePartnerMAC4(ByVal macStr As String) As Boolean
        macStr = macStr.Trim().Replace(":", "").Replace("-", "")

        If macStr.Length = 12 Then
            Dim i As Integer = 0
            For j = 45 To 56
                de_konfig_buf8(j, FormMainTemplate.CurrentForm) = Asc(macStr(i))
                i += 1
            Next
        End If

        Return True
    End Function
    Private Shared Function SavePartnerMAC5(ByVal macStr As String) As Boolean
        macStr = macStr.Trim().Replace(":", "").Replace("-", "")

        If macStr.Length = 12 Then
            Dim i As Integer = 0
            For j = 57 To 68
                de_konfig_buf8(j, FormMainTemplate.CurrentForm) = Asc(macStr(i))
                i += 1
            Next
        End If

        Return True
    End Function
    Private Shared Function SavePartnerMAC6(ByVal macStr As String) As Boolean
        macStr = macStr.Trim().Replace(":", "").Replace("-", "")

        If macStr.Length = 12 Then
            Dim i As Integer = 0
            ' Characters 0 to 3 go to bytes 69 to 72 and characters 4 to 11 to bytes 82 to 89,
            ' matching LoadPartnerMAC6.
            For j = 69 To 72
                de_konfig_buf8(j, FormMainTemplate.CurrentForm) = Asc(macStr(i))
                i += 1
            Next
            For j = 82 To 89
                de_konfig_buf8(j, FormMainTemplate.CurrentForm) = Asc(macStr(i))
                i += 1
            Next
        End If

        Return True
    End Function
    Private Shared Function SavePartnerMAC7(ByVal macStr As String) As Boolean
        macStr = macStr.Trim().Replace(":", "").Replace("-", "")

        If macStr.Length = 12 Then
            Dim i As Integer = 0
            For j = 90 To 101
                de_konfig_buf8(j, FormMainTemplate.CurrentForm) = Asc(macStr(i))
                i += 1
            Next
        End If

        Return True
    End Function
    Private Shared Function SavePartnerMAC8(ByVal macStr As String) As Boolean
        macStr = macStr.Trim().Replace(":", "").Replace("-", "")

        If macStr.Length = 12 Then
            Dim i As Integer = 0
            For j = 102 To 113
                de_konfig_buf8(j, FormMainTemplate.CurrentForm) = Asc(macStr(i))
                i += 1
            Next
        End If

        Return True
    End Function

    'This function is called before saving the command string, thus overwriting the config bufffer
    Private Sub ParseRadioPartnerTable(ByVal updIdx As Integer)
        Dim rowIndex As Integer
        Dim connectionMode As Integer
        Dim deviceIndex As Integer
        Dim partnerMAC As String
        Dim tmpConnectionMode As Boolean
        Dim rowConnectionMode As Integer

        ' A negative updIdx writes back all radioPartnerCount rows, and a non-negative one writes
        ' only that row. Rows are read by cell position, so the column order used by Rows.Add in
        ' LoadBLESettingsDisplay must stay in step.
        If updIdx < 0 Then

            For rowIndex = 0 To radioPartnerCount - 1

                ' The device index cell must hold 0 to 255, since Convert.ToByte raises
                ' OverflowException otherwise; a 255 shown for indices above 99 is written back as
                ' 255.
                deviceIndex = Convert.ToByte(DataGridViewRadioPartners.Rows(rowIndex).Cells(6).Value)
                de_konfig_buf5(rowIndex, FormMainTemplate.CurrentForm) = Convert.ToByte(deviceIndex)

                ' The MAC and connection code are written only for radio type 1; other types store
                ' just the device index.
                If radioType = 1 Then

                    ' The text is trimmed and upper-cased, and blank or StrMACFilterOff becomes
                    ' StrMACDeactivate before being passed to SavePartnerMAC with the one-based
                    ' partner number.
                    partnerMAC = Convert.ToString(DataGridViewRadioPartners.Rows(rowIndex).Cells(7).Value)
                    partnerMAC = partnerMAC.Trim().ToUpper()
                    If partnerMAC = StrMACFilterOff Or partnerMAC = String.Empty Then
                        partnerMAC = StrMACDeactivate
                    End If
                    SavePartnerMAC(rowIndex + 1, partnerMAC)

                    tmpConnectionMode = Convert.ToBoolean(DataGridViewRadioPartners.Rows(rowIndex).Cells(4).Value)

                    ' This reverses the load encoding: an unchecked active box gives 255, and a
                    ' checked one gives 0 unless the connection mode cell is positive. For
                    ' example, active with mode 4 stores 4, while inactive with mode 4 stores 255.
                    If tmpConnectionMode Then
                        rowConnectionMode = 0
                    Else
                        rowConnectionMode = 255
                    End If

                    connectionMode = Convert.ToInt32(DataGridViewRadioPartners.Rows(rowIndex).Cells(8).Value)

                    If connectionMode > 0 Then
                        If rowConnectionMode <> 255 Then
                            rowConnectionMode = connectionMode
                        End If
                    End If

                    de_konfig_buf7(rowIndex, FormMainTemplate.CurrentForm) = Convert.ToByte(rowConnectionMode)

                End If
            Next

        Else

            ' The device index is written before the radio type and range checks, so it is stored
            ' for this row even when the rest is skipped.
            deviceIndex = Convert.ToByte(DataGridViewRadioPartners.Rows(updIdx).Cells(6).Value)
            de_konfig_buf5(updIdx, FormMainTemplate.CurrentForm) = Convert.ToByte(deviceIndex)
            If radioType = 1 Then
                If updIdx >= 0 And updIdx < radioPartnerCount Then
                    ' Unlike the bulk path, blank text is not replaced here; SavePartnerMAC turns
                    ' it into StrMACDeactivate itself, so the stored result is the same.
                    partnerMAC = Convert.ToString(DataGridViewRadioPartners.Rows(updIdx).Cells(7).Value).Trim().ToUpper()
                    If partnerMAC = StrMACFilterOff Then
                        partnerMAC = StrMACDeactivate
                    End If
                    SavePartnerMAC(updIdx + 1, partnerMAC)

                    tmpConnectionMode = Convert.ToBoolean(DataGridViewRadioPartners.Rows(updIdx).Cells(4).Value)

                    If tmpConnectionMode Then
                        rowConnectionMode = 0
                    Else
                        rowConnectionMode = 255
                    End If

                    connectionMode = Convert.ToInt32(DataGridViewRadioPartners.Rows(updIdx).Cells(8).Value)

                    If connectionMode > 0 Then
                        If rowConnectionMode <> 255 Then
                            rowConnectionMode = connectionMode
                        End If
                    End If

                    de_konfig_buf7(updIdx, FormMainTemplate.CurrentForm) = Convert.ToByte(rowConnectionMode)
                End If
            End If

        End If
    End Sub

End Class
