' Edits gateway settings kept in the shared arrays de_konfig_buf1, de_konfig_buf4 and
' de_konfig_buf9 through combo boxes and six routing check boxes; every access uses
' FormMainTemplate.CurrentForm as the second subscript. Load fills each combo box and selects the
' entry that matches the stored byte. Each SelectedIndexChanged handler turns the selection back
' into a byte, so every setting is a pair of conversions that must stay inverse to each other. The
' data mapping byte de_konfig_buf4(1) holds a mode bit, &H80 for combined targets or &H40 for a
' single target, plus six target bits from &H01 to &H20. The check box handlers keep those target
' bits in step with the boxes. Because selecting entries in Load raises the handlers, loading also
' writes values back.
Imports DATAEAGLE_Utilities

Public Class ControlGateway
    ''' <summary>
    ''' Fills each list and selects the entry for the stored byte. Items.Clear leaves a combo box
    ''' with index -1, so each SelectedIndex assignment below raises that box's change handler,
    ''' which writes the value straight back; loading can therefore rewrite bytes as well as read
    ''' them. Where a stored value is used directly as the index, it must be below the item count,
    ''' or the assignment throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub ControlGateway_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Fieldbus type
        Me.ComboBoxFieldbusType.Items.Clear()
        ' Positions in FB_Type are tied to the codes in this Select and in the change handler, so
        ' reordering the list means editing both tables.
        Me.ComboBoxFieldbusType.Items.AddRange(FB_Type)
        ' Both &H9 and &H10 show as entry 5. The change handler runs on load and keeps either
        ' stored code without a prompt.
        Select Case de_konfig_buf1(16, FormMainTemplate.CurrentForm)
            Case &H9 'PROFINETS
                ComboBoxFieldbusType.SelectedIndex = 5
            Case &HC 'Ethernet/IP-Scanner
                ComboBoxFieldbusType.SelectedIndex = 1
            Case &HD 'Ethernet/IP-Adapter
                ComboBoxFieldbusType.SelectedIndex = 2
            Case &HE 'EtherCAT-Master
                ComboBoxFieldbusType.SelectedIndex = 3
            Case &HF 'EtherCAT-Slave
                ComboBoxFieldbusType.SelectedIndex = 4
            Case &H10 'PROFINET
                ComboBoxFieldbusType.SelectedIndex = 5
            Case &H11 'MODBUS - Master
                ComboBoxFieldbusType.SelectedIndex = 6
            Case &H12 'MODBUS - Slave
                ComboBoxFieldbusType.SelectedIndex = 7
            Case &H13 'm-net Master
                ComboBoxFieldbusType.SelectedIndex = 8
            ' An unlisted code, say &H5, selects entry 0, and the change handler then stores &H0,
            ' so such a code does not survive loading the page.
            Case Else
                ComboBoxFieldbusType.SelectedIndex = 0 'I.A.
        End Select

        'Radio type
        Me.ComboBoxRadioType.Items.Clear()
        Me.ComboBoxRadioType.Items.AddRange(Radio_Type)
        ' The stored radio type is the list position itself. Its handler also runs here and may
        ' rewrite de_konfig_buf1 bytes 7 and 8, as described at that handler.
        Me.ComboBoxRadioType.SelectedIndex = de_konfig_buf4(23, FormMainTemplate.CurrentForm)

        'Radio mode
        Me.ComboBoxRadioMode.Items.Clear()
        Me.ComboBoxRadioMode.Items.AddRange(Radio_Mode)
        ' 255 stands for the last list entry; any other value is the position itself. Example:
        ' with four entries, 255 selects index 3, and the handler writes index 3 back as &HFF.
        If (de_konfig_buf9(32, FormMainTemplate.CurrentForm) = 255) Then
            Me.ComboBoxRadioMode.SelectedIndex = Me.ComboBoxRadioMode.Items.Count - 1
        Else
            Me.ComboBoxRadioMode.SelectedIndex = de_konfig_buf9(32, FormMainTemplate.CurrentForm)
        End If

        'Cloud mode
        Me.ComboBoxCloudMode.Items.Clear()
        Me.ComboBoxCloudMode.Items.AddRange(Cloud_Mode)
        ' Cloud mode and all five backplane slots store the list position unchanged, so the order
        ' of Cloud_Mode and BackplaneModuleType is the stored code.
        Me.ComboBoxCloudMode.SelectedIndex = de_konfig_buf4(2, FormMainTemplate.CurrentForm)

        'Backplane module slot 1
        Me.ComboBoxBackplaneSlot1.Items.Clear()
        Me.ComboBoxBackplaneSlot1.Items.AddRange(BackplaneModuleType)
        ' Slots 1 to 4 are read from de_konfig_buf1 indexes 10 to 13, slot 5 from de_konfig_buf4
        ' index 21; the slot handlers write to the same places.
        Me.ComboBoxBackplaneSlot1.SelectedIndex = de_konfig_buf1(10, FormMainTemplate.CurrentForm)

        'Backplane module slot 2
        Me.ComboBoxBackplaneSlot2.Items.Clear()
        Me.ComboBoxBackplaneSlot2.Items.AddRange(BackplaneModuleType)
        Me.ComboBoxBackplaneSlot2.SelectedIndex = de_konfig_buf1(11, FormMainTemplate.CurrentForm)

        'Backplane module slot 3
        Me.ComboBoxBackplaneSlot3.Items.Clear()
        Me.ComboBoxBackplaneSlot3.Items.AddRange(BackplaneModuleType)
        Me.ComboBoxBackplaneSlot3.SelectedIndex = de_konfig_buf1(12, FormMainTemplate.CurrentForm)

        'Backplane module slot 4
        Me.ComboBoxBackplaneSlot4.Items.Clear()
        Me.ComboBoxBackplaneSlot4.Items.AddRange(BackplaneModuleType)
        Me.ComboBoxBackplaneSlot4.SelectedIndex = de_konfig_buf1(13, FormMainTemplate.CurrentForm)

        'Backplane module slot 5
        Me.ComboBoxBackplaneSlot5.Items.Clear()
        Me.ComboBoxBackplaneSlot5.Items.AddRange(BackplaneModuleType)
        Me.ComboBoxBackplaneSlot5.SelectedIndex = de_konfig_buf4(21, FormMainTemplate.CurrentForm)

        'Data mapping mode
        Me.ComboBoxDataMappingMode.Items.Clear()
        Me.ComboBoxDataMappingMode.Items.AddRange(Datamapp_Mode)
        ' The mode bit &H80 selects entry 1 and &H40 entry 2, whatever routing bits the byte also
        ' carries. Otherwise only the bare values 0 and &H20 select an entry. Selecting a mode
        ' clears the routing bits and boxes, so the stored targets are ticked again afterwards and
        ' their handlers write the bits back.
        Dim MappingByte As Integer = de_konfig_buf4(1, FormMainTemplate.CurrentForm)
        If (MappingByte = 0) Then
            Me.ComboBoxDataMappingMode.SelectedIndex = 0
        ElseIf ((MappingByte And &H80) <> 0) Then
            Me.ComboBoxDataMappingMode.SelectedIndex = 1
        ElseIf ((MappingByte And &H40) <> 0) Then
            Me.ComboBoxDataMappingMode.SelectedIndex = 2
        ElseIf (MappingByte = 32) Then
            Me.ComboBoxDataMappingMode.SelectedIndex = 3
        End If
        ' Boxes are only ticked when a mode bit is present. Example: &H85 selects entry 1, the
        ' mode handler writes &H80, then ticking the FB box and TBUS2 box ORs in &H01 and &H04 to
        ' give &H85 again.
        If ((MappingByte And &HC0) <> 0) Then
            ' In &H40 mode each tick runs the exclusive branch of its handler, so if the byte
            ' carries several targets, the one ticked last here wins. Example: &H43 ticks FB (byte
            ' &H41), then TBUS1 (byte &H42), which clears FB; the result is &H42.
            Me.CheckBoxRadio2FB.Checked = ((MappingByte And &H1) <> 0)
            Me.CheckBoxRadio2TBUS1.Checked = ((MappingByte And &H2) <> 0)
            Me.CheckBoxRadio2TBUS2.Checked = ((MappingByte And &H4) <> 0)
            Me.CheckBoxRadio2TBUS3.Checked = ((MappingByte And &H8) <> 0)
            Me.CheckBoxRadio2TBUS4.Checked = ((MappingByte And &H10) <> 0)
            Me.CheckBoxRadio2TBUS5.Checked = ((MappingByte And &H20) <> 0)
        End If

    End Sub

    ''' <summary>
    ''' Maps list positions back to protocol codes, the inverse of the table in Load. A position
    ''' with no case, such as -1, leaves the stored byte untouched.
    ''' </summary>
    Private Sub ComboBoxFieldbusType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxFieldbusType.SelectedIndexChanged
        Select Case ComboBoxFieldbusType.SelectedIndex
            Case 0 'I.A.
                de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &H0
            Case 1 'Ethernet/IP-Scanner
                de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &HC
            Case 2 'Ethernet/IP-Adapter
                de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &HD
            Case 3 'EtherCAT-Master
                de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &HE
            Case 4 'EtherCAT-Slave
                de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &HF
            Case 5 'PROFINET
                ' Entry 5 covers two codes. A code already stored for it is kept; otherwise the
                ' user decides: Yes stores &H9 and No stores &H10.
                If (de_konfig_buf1(16, FormMainTemplate.CurrentForm) <> &H9) AndAlso (de_konfig_buf1(16, FormMainTemplate.CurrentForm) <> &H10) Then
                    Dim Mb As DialogResult
                    ' Moving to another entry first replaces the byte with that entry's code, so
                    ' coming back to entry 5 asks the question again.
                    Mb = MessageBox.Show("Old Profinet??", "Confirm", MessageBoxButtons.YesNo)
                    If (Mb = Windows.Forms.DialogResult.Yes) Then
                        de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &H9
                    Else
                        de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &H10
                    End If
                End If
            Case 6 'MODBUS - Master 
                de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &H11
            Case 7 'MODBUS - Slave 
                de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &H12
            Case 8 'm-net Master 
                de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &H13
        End Select
    End Sub

    ''' <summary>
    ''' Stores the position in de_konfig_buf4(23). Only when de_konfig_buf1(6) equals &amp;H32, a
    ''' fixed pair of values is also written into de_konfig_buf1(7) and (8) for positions 1 to 5.
    ''' Position 0 or any higher position leaves bytes 7 and 8 as they were, and any other value in
    ''' byte 6 means the pair is not touched.
    ''' </summary>
    Private Sub ComboBoxRadioType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRadioType.SelectedIndexChanged
        de_konfig_buf4(23, FormMainTemplate.CurrentForm) = Me.ComboBoxRadioType.SelectedIndex
        If de_konfig_buf1(6, FormMainTemplate.CurrentForm) = &H32 Then
            If (Me.ComboBoxRadioType.SelectedIndex = 1) Then
                de_konfig_buf1(7, FormMainTemplate.CurrentForm) = &H37
                de_konfig_buf1(8, FormMainTemplate.CurrentForm) = &H33
            ElseIf (Me.ComboBoxRadioType.SelectedIndex = 2) Then
                de_konfig_buf1(7, FormMainTemplate.CurrentForm) = &H4D
                de_konfig_buf1(8, FormMainTemplate.CurrentForm) = &H33
            ElseIf (Me.ComboBoxRadioType.SelectedIndex = 3) Then
                de_konfig_buf1(7, FormMainTemplate.CurrentForm) = &H37
                de_konfig_buf1(8, FormMainTemplate.CurrentForm) = &H31
            ElseIf (Me.ComboBoxRadioType.SelectedIndex = 4) Then
                de_konfig_buf1(7, FormMainTemplate.CurrentForm) = &H33
                de_konfig_buf1(8, FormMainTemplate.CurrentForm) = &H33
            ElseIf (Me.ComboBoxRadioType.SelectedIndex = 5) Then
                de_konfig_buf1(7, FormMainTemplate.CurrentForm) = &H33
                de_konfig_buf1(8, FormMainTemplate.CurrentForm) = &H34
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inverse of the rule in Load: the last position is saved as &amp;HFF instead of its index.
    ''' Adding items to Radio_Mode moves which position means 255, so the 255 entry has to stay
    ''' last.
    ''' </summary>
    Private Sub ComboBoxRadioMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRadioMode.SelectedIndexChanged
        If (Me.ComboBoxRadioMode.SelectedIndex = Me.ComboBoxRadioMode.Items.Count - 1) Then
            de_konfig_buf9(32, FormMainTemplate.CurrentForm) = &HFF
        Else
            de_konfig_buf9(32, FormMainTemplate.CurrentForm) = Me.ComboBoxRadioMode.SelectedIndex
        End If
    End Sub

    Private Sub ComboBoxCloudMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCloudMode.SelectedIndexChanged
        de_konfig_buf4(2, FormMainTemplate.CurrentForm) = ComboBoxCloudMode.SelectedIndex
    End Sub

    ''' <summary>
    ''' Each slot handler stores the raw position, so position 0 is stored as 0 and the list order
    ''' is the module code.
    ''' </summary>
    Private Sub ComboBoxBackplaneSlot1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBackplaneSlot1.SelectedIndexChanged
        de_konfig_buf1(10, FormMainTemplate.CurrentForm) = ComboBoxBackplaneSlot1.SelectedIndex
    End Sub

    Private Sub ComboBoxBackplaneSlot2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBackplaneSlot2.SelectedIndexChanged
        de_konfig_buf1(11, FormMainTemplate.CurrentForm) = ComboBoxBackplaneSlot2.SelectedIndex
    End Sub

    Private Sub ComboBoxBackplaneSlot3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBackplaneSlot3.SelectedIndexChanged
        de_konfig_buf1(12, FormMainTemplate.CurrentForm) = ComboBoxBackplaneSlot3.SelectedIndex
    End Sub

    Private Sub ComboBoxBackplaneSlot4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBackplaneSlot4.SelectedIndexChanged
        de_konfig_buf1(13, FormMainTemplate.CurrentForm) = ComboBoxBackplaneSlot4.SelectedIndex
    End Sub

    Private Sub ComboBoxBackplaneSlot5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBackplaneSlot5.SelectedIndexChanged
        ' Slot 5 writes to de_konfig_buf4, unlike slots 1 to 4, matching where Load reads it.
        de_konfig_buf4(21, FormMainTemplate.CurrentForm) = ComboBoxBackplaneSlot5.SelectedIndex
    End Sub

    ''' <summary>
    ''' Resets the routing part of the mapping byte whenever the mode changes. The byte is rebuilt
    ''' from the mode alone, so every previously chosen target is dropped and has to be ticked
    ''' again. Position 0 also disables the six boxes, so no target can be set without a mode.
    ''' </summary>
    Private Sub ComboBoxDataMappingMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDataMappingMode.SelectedIndexChanged
        ' The routing boxes are cleared so that they match the byte written below.
        Me.CheckBoxRadio2FB.Checked = False
        ' Unticking a box raises its handler while the byte still holds the old mode; whatever
        ' that handler writes is then replaced by the assignment below.
        Me.CheckBoxRadio2TBUS1.Checked = False
        Me.CheckBoxRadio2TBUS2.Checked = False
        Me.CheckBoxRadio2TBUS3.Checked = False
        Me.CheckBoxRadio2TBUS4.Checked = False
        Me.CheckBoxRadio2TBUS5.Checked = False
        ' Position 3 yields &H20, which has neither mode bit, so in that mode the boxes are
        ' enabled but every box handler matches neither branch and leaves the byte at &H20.
        If (ComboBoxDataMappingMode.SelectedIndex <> 0) Then
            Me.CheckBoxRadio2FB.Enabled = True
            Me.CheckBoxRadio2TBUS1.Enabled = True
            Me.CheckBoxRadio2TBUS2.Enabled = True
            Me.CheckBoxRadio2TBUS3.Enabled = True
            Me.CheckBoxRadio2TBUS4.Enabled = True
            Me.CheckBoxRadio2TBUS5.Enabled = True
            ' Example: position 1 gives &H80, position 2 gives &H80 >> 1 = &H40, position 3 gives
            ' &H80 >> 2 = &H20.
            de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H80 >> (ComboBoxDataMappingMode.SelectedIndex - 1)
        Else
            Me.CheckBoxRadio2FB.Enabled = False
            Me.CheckBoxRadio2TBUS1.Enabled = False
            Me.CheckBoxRadio2TBUS2.Enabled = False
            Me.CheckBoxRadio2TBUS3.Enabled = False
            Me.CheckBoxRadio2TBUS4.Enabled = False
            Me.CheckBoxRadio2TBUS5.Enabled = False
            de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H0
        End If
    End Sub

    ''' <summary>
    ''' Keeps target bit &amp;H01 in step with this box. With &amp;H80 set the targets combine, so
    ''' the bit is ORed in beside the mode bit: &amp;H84 becomes &amp;H85. With &amp;H40 set only
    ''' one target may be chosen: the byte becomes &amp;H41 and the other five boxes are cleared and
    ''' disabled. With neither mode bit the byte is left alone.
    ''' </summary>
    Private Sub CheckBoxRadio2FB_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxRadio2FB.CheckedChanged
        If Me.CheckBoxRadio2FB.Checked Then
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) Or &H81
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H41
                ' The other boxes' handlers are detached while they are cleared. Otherwise a box
                ' that was ticked would take its &H40 branch on unticking, rewrite the byte to
                ' &H40 and enable all boxes again, undoing this choice.
                RemoveHandler Me.CheckBoxRadio2TBUS1.CheckedChanged, AddressOf CheckBoxRadio2TBUS1_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS2.CheckedChanged, AddressOf CheckBoxRadio2TBUS2_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS3.CheckedChanged, AddressOf CheckBoxRadio2TBUS3_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS4.CheckedChanged, AddressOf CheckBoxRadio2TBUS4_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS5.CheckedChanged, AddressOf CheckBoxRadio2TBUS5_CheckedChanged
                Me.CheckBoxRadio2TBUS1.Checked = False
                Me.CheckBoxRadio2TBUS2.Checked = False
                Me.CheckBoxRadio2TBUS3.Checked = False
                Me.CheckBoxRadio2TBUS4.Checked = False
                Me.CheckBoxRadio2TBUS5.Checked = False
                Me.CheckBoxRadio2TBUS1.Enabled = False
                Me.CheckBoxRadio2TBUS2.Enabled = False
                Me.CheckBoxRadio2TBUS3.Enabled = False
                Me.CheckBoxRadio2TBUS4.Enabled = False
                Me.CheckBoxRadio2TBUS5.Enabled = False
                ' Reattaching each handler after the change keeps later clicks on these boxes
                ' saved; a box left without its handler would change on screen but not in the
                ' byte.
                AddHandler Me.CheckBoxRadio2TBUS1.CheckedChanged, AddressOf CheckBoxRadio2TBUS1_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS2.CheckedChanged, AddressOf CheckBoxRadio2TBUS2_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS3.CheckedChanged, AddressOf CheckBoxRadio2TBUS3_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS4.CheckedChanged, AddressOf CheckBoxRadio2TBUS4_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS5.CheckedChanged, AddressOf CheckBoxRadio2TBUS5_CheckedChanged
            End If
        Else
            ' &HBE clears bit &H01 and also &H40 while keeping &H80 and the other targets: &H85
            ' becomes &H84.
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &HBE
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                ' Unticking the single target leaves only the mode bit and lets the user pick any
                ' target again.
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H40
                Me.CheckBoxRadio2TBUS1.Enabled = True
                Me.CheckBoxRadio2TBUS2.Enabled = True
                Me.CheckBoxRadio2TBUS3.Enabled = True
                Me.CheckBoxRadio2TBUS4.Enabled = True
                Me.CheckBoxRadio2TBUS5.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same scheme for target bit &amp;H02: combined mode ORs &amp;H82, single-target mode writes
    ''' &amp;H42 and locks the FB box and the other four TBUS boxes.
    ''' </summary>
    Private Sub CheckBoxRadio2TBUS1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxRadio2TBUS1.CheckedChanged
        If Me.CheckBoxRadio2TBUS1.Checked Then
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) Or &H82
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H42
                ' Detached for the same reason as in the FB handler: unticking these boxes must
                ' not reset the byte to &H40.
                RemoveHandler Me.CheckBoxRadio2FB.CheckedChanged, AddressOf CheckBoxRadio2FB_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS2.CheckedChanged, AddressOf CheckBoxRadio2TBUS2_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS3.CheckedChanged, AddressOf CheckBoxRadio2TBUS3_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS4.CheckedChanged, AddressOf CheckBoxRadio2TBUS4_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS5.CheckedChanged, AddressOf CheckBoxRadio2TBUS5_CheckedChanged
                Me.CheckBoxRadio2FB.Checked = False
                Me.CheckBoxRadio2TBUS2.Checked = False
                Me.CheckBoxRadio2TBUS3.Checked = False
                Me.CheckBoxRadio2TBUS4.Checked = False
                Me.CheckBoxRadio2TBUS5.Checked = False
                Me.CheckBoxRadio2FB.Enabled = False
                Me.CheckBoxRadio2TBUS2.Enabled = False
                Me.CheckBoxRadio2TBUS3.Enabled = False
                Me.CheckBoxRadio2TBUS4.Enabled = False
                Me.CheckBoxRadio2TBUS5.Enabled = False
                AddHandler Me.CheckBoxRadio2FB.CheckedChanged, AddressOf CheckBoxRadio2FB_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS2.CheckedChanged, AddressOf CheckBoxRadio2TBUS2_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS3.CheckedChanged, AddressOf CheckBoxRadio2TBUS3_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS4.CheckedChanged, AddressOf CheckBoxRadio2TBUS4_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS5.CheckedChanged, AddressOf CheckBoxRadio2TBUS5_CheckedChanged
            End If
        Else
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                ' &HBD clears &H02 and &H40: &H83 becomes &H81.
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &HBD
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H40
                ' The other five boxes become selectable again once no single target is chosen.
                Me.CheckBoxRadio2FB.Enabled = True
                Me.CheckBoxRadio2TBUS2.Enabled = True
                Me.CheckBoxRadio2TBUS3.Enabled = True
                Me.CheckBoxRadio2TBUS4.Enabled = True
                Me.CheckBoxRadio2TBUS5.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Target bit &amp;H04: ticking gives the byte plus &amp;H04 in combined mode or exactly
    ''' &amp;H44 in single-target mode.
    ''' </summary>
    Private Sub CheckBoxRadio2TBUS2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxRadio2TBUS2.CheckedChanged
        If Me.CheckBoxRadio2TBUS2.Checked Then
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) Or &H84
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H44
                ' The five other handlers are detached while their boxes are cleared, so their
                ' &H40 branch cannot overwrite &H44.
                RemoveHandler Me.CheckBoxRadio2FB.CheckedChanged, AddressOf CheckBoxRadio2FB_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS1.CheckedChanged, AddressOf CheckBoxRadio2TBUS1_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS3.CheckedChanged, AddressOf CheckBoxRadio2TBUS3_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS4.CheckedChanged, AddressOf CheckBoxRadio2TBUS4_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS5.CheckedChanged, AddressOf CheckBoxRadio2TBUS5_CheckedChanged
                Me.CheckBoxRadio2FB.Checked = False
                Me.CheckBoxRadio2TBUS1.Checked = False
                Me.CheckBoxRadio2TBUS3.Checked = False
                Me.CheckBoxRadio2TBUS4.Checked = False
                Me.CheckBoxRadio2TBUS5.Checked = False
                Me.CheckBoxRadio2FB.Enabled = False
                Me.CheckBoxRadio2TBUS1.Enabled = False
                Me.CheckBoxRadio2TBUS3.Enabled = False
                Me.CheckBoxRadio2TBUS4.Enabled = False
                Me.CheckBoxRadio2TBUS5.Enabled = False
                AddHandler Me.CheckBoxRadio2FB.CheckedChanged, AddressOf CheckBoxRadio2FB_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS1.CheckedChanged, AddressOf CheckBoxRadio2TBUS1_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS3.CheckedChanged, AddressOf CheckBoxRadio2TBUS3_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS4.CheckedChanged, AddressOf CheckBoxRadio2TBUS4_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS5.CheckedChanged, AddressOf CheckBoxRadio2TBUS5_CheckedChanged
            End If
        Else
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                ' &HBB clears &H04 and &H40: &H87 becomes &H83.
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &HBB
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H40
                Me.CheckBoxRadio2FB.Enabled = True
                Me.CheckBoxRadio2TBUS1.Enabled = True
                Me.CheckBoxRadio2TBUS3.Enabled = True
                Me.CheckBoxRadio2TBUS4.Enabled = True
                Me.CheckBoxRadio2TBUS5.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Target bit &amp;H08: ticking ORs &amp;H88 in combined mode or writes exactly &amp;H48 in
    ''' single-target mode.
    ''' </summary>
    Private Sub CheckBoxRadio2TBUS3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxRadio2TBUS3.CheckedChanged
        If Me.CheckBoxRadio2TBUS3.Checked Then
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) Or &H88
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H48
                ' Same detach, clear, disable and reattach sequence as the other boxes, here
                ' excluding this box itself.
                RemoveHandler Me.CheckBoxRadio2FB.CheckedChanged, AddressOf CheckBoxRadio2FB_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS1.CheckedChanged, AddressOf CheckBoxRadio2TBUS1_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS2.CheckedChanged, AddressOf CheckBoxRadio2TBUS2_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS4.CheckedChanged, AddressOf CheckBoxRadio2TBUS4_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS5.CheckedChanged, AddressOf CheckBoxRadio2TBUS5_CheckedChanged
                Me.CheckBoxRadio2FB.Checked = False
                Me.CheckBoxRadio2TBUS1.Checked = False
                Me.CheckBoxRadio2TBUS2.Checked = False
                Me.CheckBoxRadio2TBUS4.Checked = False
                Me.CheckBoxRadio2TBUS5.Checked = False
                Me.CheckBoxRadio2FB.Enabled = False
                Me.CheckBoxRadio2TBUS1.Enabled = False
                Me.CheckBoxRadio2TBUS2.Enabled = False
                Me.CheckBoxRadio2TBUS4.Enabled = False
                Me.CheckBoxRadio2TBUS5.Enabled = False
                AddHandler Me.CheckBoxRadio2FB.CheckedChanged, AddressOf CheckBoxRadio2FB_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS1.CheckedChanged, AddressOf CheckBoxRadio2TBUS1_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS2.CheckedChanged, AddressOf CheckBoxRadio2TBUS2_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS4.CheckedChanged, AddressOf CheckBoxRadio2TBUS4_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS5.CheckedChanged, AddressOf CheckBoxRadio2TBUS5_CheckedChanged
            End If
        Else
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                ' &HB7 clears &H08 and &H40: &H89 becomes &H81.
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &HB7
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H40
                Me.CheckBoxRadio2FB.Enabled = True
                Me.CheckBoxRadio2TBUS1.Enabled = True
                Me.CheckBoxRadio2TBUS2.Enabled = True
                Me.CheckBoxRadio2TBUS4.Enabled = True
                Me.CheckBoxRadio2TBUS5.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Target bit &amp;H10: ticking ORs &amp;H90 in combined mode or writes exactly &amp;H50 in
    ''' single-target mode.
    ''' </summary>
    Private Sub CheckBoxRadio2TBUS4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxRadio2TBUS4.CheckedChanged
        If Me.CheckBoxRadio2TBUS4.Checked Then
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) Or &H90
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H50
                ' Detaching before clearing keeps &H50 in the byte; the handlers are reattached
                ' once the boxes are cleared and disabled.
                RemoveHandler Me.CheckBoxRadio2FB.CheckedChanged, AddressOf CheckBoxRadio2FB_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS1.CheckedChanged, AddressOf CheckBoxRadio2TBUS1_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS2.CheckedChanged, AddressOf CheckBoxRadio2TBUS2_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS3.CheckedChanged, AddressOf CheckBoxRadio2TBUS3_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS5.CheckedChanged, AddressOf CheckBoxRadio2TBUS5_CheckedChanged
                Me.CheckBoxRadio2FB.Checked = False
                Me.CheckBoxRadio2TBUS1.Checked = False
                Me.CheckBoxRadio2TBUS2.Checked = False
                Me.CheckBoxRadio2TBUS3.Checked = False
                Me.CheckBoxRadio2TBUS5.Checked = False
                Me.CheckBoxRadio2FB.Enabled = False
                Me.CheckBoxRadio2TBUS1.Enabled = False
                Me.CheckBoxRadio2TBUS2.Enabled = False
                Me.CheckBoxRadio2TBUS3.Enabled = False
                Me.CheckBoxRadio2TBUS5.Enabled = False
                AddHandler Me.CheckBoxRadio2FB.CheckedChanged, AddressOf CheckBoxRadio2FB_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS1.CheckedChanged, AddressOf CheckBoxRadio2TBUS1_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS2.CheckedChanged, AddressOf CheckBoxRadio2TBUS2_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS3.CheckedChanged, AddressOf CheckBoxRadio2TBUS3_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS5.CheckedChanged, AddressOf CheckBoxRadio2TBUS5_CheckedChanged
            End If
        Else
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                ' &HAF clears &H10 and &H40: &H9F becomes &H8F.
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &HAF
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H40
                Me.CheckBoxRadio2FB.Enabled = True
                Me.CheckBoxRadio2TBUS1.Enabled = True
                Me.CheckBoxRadio2TBUS2.Enabled = True
                Me.CheckBoxRadio2TBUS3.Enabled = True
                Me.CheckBoxRadio2TBUS5.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, with bit &amp;H20, which equals the bare value for data mapping mode 3. The
    ''' byte becomes &amp;HA0 in &amp;H80 mode or &amp;H60 in exclusive mode, and each reloads as
    ''' mode entry 1 or 2 with this box ticked. The mask &amp;H9F clears the bit.
    ''' </summary>
    Private Sub CheckBoxRadio2TBUS5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxRadio2TBUS5.CheckedChanged
        If Me.CheckBoxRadio2TBUS5.Checked Then
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) Or &HA0
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H60
                ' As in the other handlers, the FB box and TBUS1 to TBUS4 handlers are detached so
                ' clearing those boxes cannot reset the byte to &H40.
                RemoveHandler Me.CheckBoxRadio2FB.CheckedChanged, AddressOf CheckBoxRadio2FB_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS1.CheckedChanged, AddressOf CheckBoxRadio2TBUS1_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS2.CheckedChanged, AddressOf CheckBoxRadio2TBUS2_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS3.CheckedChanged, AddressOf CheckBoxRadio2TBUS3_CheckedChanged
                RemoveHandler Me.CheckBoxRadio2TBUS4.CheckedChanged, AddressOf CheckBoxRadio2TBUS4_CheckedChanged
                Me.CheckBoxRadio2FB.Checked = False
                Me.CheckBoxRadio2TBUS1.Checked = False
                Me.CheckBoxRadio2TBUS2.Checked = False
                Me.CheckBoxRadio2TBUS3.Checked = False
                Me.CheckBoxRadio2TBUS4.Checked = False
                Me.CheckBoxRadio2FB.Enabled = False
                Me.CheckBoxRadio2TBUS1.Enabled = False
                Me.CheckBoxRadio2TBUS2.Enabled = False
                Me.CheckBoxRadio2TBUS3.Enabled = False
                Me.CheckBoxRadio2TBUS4.Enabled = False
                AddHandler Me.CheckBoxRadio2FB.CheckedChanged, AddressOf CheckBoxRadio2FB_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS1.CheckedChanged, AddressOf CheckBoxRadio2TBUS1_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS2.CheckedChanged, AddressOf CheckBoxRadio2TBUS2_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS3.CheckedChanged, AddressOf CheckBoxRadio2TBUS3_CheckedChanged
                AddHandler Me.CheckBoxRadio2TBUS4.CheckedChanged, AddressOf CheckBoxRadio2TBUS4_CheckedChanged
            End If
        Else
            ' In combined mode, unticking turns &HA1 into &H81.
            If (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H80) Then
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H9F
            ElseIf (de_konfig_buf4(1, FormMainTemplate.CurrentForm) And &H40) Then
                ' Unticking in single-target mode returns the byte to &H40 and frees the other
                ' five targets.
                de_konfig_buf4(1, FormMainTemplate.CurrentForm) = &H40
                Me.CheckBoxRadio2FB.Enabled = True
                Me.CheckBoxRadio2TBUS1.Enabled = True
                Me.CheckBoxRadio2TBUS2.Enabled = True
                Me.CheckBoxRadio2TBUS3.Enabled = True
                Me.CheckBoxRadio2TBUS4.Enabled = True
            End If
        End If
    End Sub
End Class
