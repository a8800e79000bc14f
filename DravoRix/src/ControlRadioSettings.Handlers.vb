Imports System.IO.Ports
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Configuration
Imports System.Net.Sockets

Partial Public Class ControlRadioSettings
    Inherits System.Windows.Forms.UserControl

    ' Declare class variables

    ' Global variables

    ''' <summary>
    ''' Pairs the text shown in a combo box with the integer that is stored.
    ''' </summary>
    Public Structure DisplayValue
        Public Property Display() As String

        Public Property Value() As Integer

        ' Display and Value

        ' the string that should be shown in the combo box
        ' the int value that corresponds to the display string
        Public Sub New(ByVal disp As String, ByVal val As Integer)
            Display = disp
            Value = val
        End Sub


    End Structure

    ''' <summary>
    ''' Flags every active partner row whose fields are incomplete for the current radio type, role
    ''' and connection origin. It sets or clears each row's ErrorText and returns True if any row
    ''' was flagged. Only a slot value of 1 marks a warning; -1 or the default 0 count as ok.
    ''' </summary>
    Private Function CheckRadioPartnerTable() As Boolean
        ' Local variables
        Dim RowCountSet(32) As Integer
        Dim RP_Active As Object
        Dim RP_MAC As String
        Dim RP_Addr As Integer
        Dim RowFail As Boolean

        ' Initialize local variables
        For i = 0 To 31
            RowCountSet(i) = -1
        Next i

        ' Check the relevant radio partner rows for completeness
        If radioType = 1 Then ' One-way radio
            ' For a receiver the MAC is required only with serial origin (0); with radio origin
            ' only the address is checked.
            If radioRole = 0 Then ' Radio is a Receiver
                If currentConnectionOrigin = 0 Then
                    ' Check configuration in Serial connection origin
                    For i = 0 To radioPartnerCount - 1
                        ' Look if this row is activated with a checkmark
                        RP_Active = DataGridViewRadioPartners.Rows(i).Cells(4).Value
                        ' A Nothing cell converts to False, so a row whose checkbox was never set
                        ' is skipped.
                        If RP_Active Then
                            ' This row is active. Check address and MAC address value
                            RP_Addr = DataGridViewRadioPartners.Rows(i).Cells(6).Value
                            ' Convert.ToString turns a Nothing cell into an empty string, so a
                            ' blank MAC counts as incomplete rather than throwing.
                            RP_MAC = Convert.ToString(DataGridViewRadioPartners.Rows(i).Cells(7).Value)
                            RP_MAC = RP_MAC.Trim

                            ' A row is incomplete if its address is still the 255 placeholder, or
                            ' its MAC equals the deactivate string or is blank.
                            If (RP_Addr = 255 Or RP_MAC = StrMACDeactivate Or RP_MAC = String.Empty) Then
                                RowCountSet(i) = 1 ' Flag this Row with warning = 1
                            Else
                                RowCountSet(i) = -1 ' Flag this Row with ok = -1
                            End If
                        End If
                    Next i
                Else
                    ' Check configuration in Radio connection origin
                    For i = 0 To radioPartnerCount - 1
                        ' Look if this row is activated with a checkmark
                        RP_Active = DataGridViewRadioPartners.Rows(i).Cells(4).Value
                        If RP_Active Then
                            ' This row is active. Check always dummy address
                            RP_Addr = DataGridViewRadioPartners.Rows(i).Cells(6).Value
                            If RP_Addr = 255 Then
                                RowCountSet(i) = 1 ' Flag this Row with warning = 1
                            Else
                                RowCountSet(i) = -1 ' Flag this Row with ok = -1
                            End If
                        End If
                    Next i
                End If
            ElseIf radioRole = 1 Then ' Radio is a transmitter
                ' For a transmitter the rule is the reverse of the receiver: the MAC is required
                ' only with radio origin (1).
                If currentConnectionOrigin = 0 Then
                    ' Check configuration in Serial connection origin
                    For i = 0 To radioPartnerCount - 1
                        ' Look if this row is activated with a checkmark
                        RP_Active = DataGridViewRadioPartners.Rows(i).Cells(4).Value
                        If RP_Active Then
                            ' This row is active. Check always dummy address
                            RP_Addr = DataGridViewRadioPartners.Rows(i).Cells(6).Value
                            If RP_Addr = 255 Then
                                RowCountSet(i) = 1 ' Flag this Row with warning = 1
                            Else
                                RowCountSet(i) = -1 ' Flag this Row with ok = -1
                            End If
                        End If
                    Next i
                ElseIf currentConnectionOrigin = 1 Then
                    ' Check configuration in Radio connection origin
                    For i = 0 To radioPartnerCount - 1
                        ' Look if this row is activated with a checkmark
                        RP_Active = DataGridViewRadioPartners.Rows(i).Cells(4).Value
                        If RP_Active Then
                            ' This row is active. Check address and MAC address value
                            RP_Addr = DataGridViewRadioPartners.Rows(i).Cells(6).Value
                            RP_MAC = Convert.ToString(DataGridViewRadioPartners.Rows(i).Cells(7).Value).Trim

                            If (RP_Addr = 255 Or RP_MAC = StrMACDeactivate Or RP_MAC = String.Empty) Then
                                RowCountSet(i) = 1 ' Flag this Row with warning = 1
                            Else
                                RowCountSet(i) = -1 ' Flag this Row with ok = -1
                            End If
                        End If
                    Next i
                End If
            End If
        ElseIf radioType = 2 Or radioType = 3 Then ' One- or two-way radio
            ' Types 2 and 3 check only the address, whatever the role or origin. For any other
            ' radio type no row is flagged, so all error texts are cleared.
            For i = 0 To radioPartnerCount - 1
                ' Look if this row is activated with a checkmark
                RP_Active = DataGridViewRadioPartners.Rows(i).Cells(4).Value
                If RP_Active Then
                    ' This row is active. Check always dummy address
                    RP_Addr = DataGridViewRadioPartners.Rows(i).Cells(6).Value
                    If RP_Addr = 255 Then
                        RowCountSet(i) = 1 ' Flag this Row with warning = 1
                    Else
                        RowCountSet(i) = -1 ' Flag this Row with ok = -1
                    End If
                End If
            Next i
        End If

        ' Now loop through all radio partner table rows and check if they are set up properly
        RowFail = False
        For i = 0 To radioPartnerCount - 1
            ' Rows that were inactive or complete get their error text cleared, so a warning
            ' disappears once the row is fixed.
            If RowCountSet(i) > 0 Then ' This row was active but has not been filled out completely, so flag for error
                DataGridViewRadioPartners.Rows(i).ErrorText = "This row may contain incomplete information"
                RowFail = True ' Indicate that there were failures in the list
            Else ' This row hasn't been set up for activity, so clear the error text
                DataGridViewRadioPartners.Rows(i).ErrorText = ""
            End If
        Next i

        ' Return the result whether some rows had error flag
        Return RowFail

    End Function

    Private Sub numericUpDown_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStationAddress.GotFocus
        ' This hides the text caret in the spin box; together with the key and wheel handlers, the
        ' value can change only through the spin buttons.
        ' Mono's user32 has no HideCaret; there the caret simply stays.
        Try
            HideCaret(CInt(CType(sender, Control).Handle))
        Catch ex As EntryPointNotFoundException
        End Try
    End Sub

    Private Sub numericUpdown_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles NumericUpDownStationAddress.KeyPress
        ' Marking every key handled means typed characters never reach the control.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Setting Handled on the wheel event stops the control from stepping its value.
    ''' </summary>
    Private Sub numericUpdown_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NumericUpDownStationAddress.MouseWheel
        ' Disables mouse scroll wheel interaction with numeric up/down controls
        DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub

    Private Sub NumericUpDownStationAddress_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Convert.ToByte rounds decimals and throws outside 0-255, so the control's range must
        ' stay within a byte.
        DravoRix.de_konfig_buf1(1, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDownStationAddress.Value)
    End Sub

    Private Sub RadioButtonRoleMaster_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRoleMaster.CheckedChanged
        If RadioButtonRoleMaster.Checked = True Then
            DravoRix.de_konfig_buf1(5, FormMainTemplate.CurrentForm) = 0
            ' Calls the Load handler again so the tab is rebuilt with the new role. The other
            ' button's CheckedChanged also fires on the switch, but the Checked test limits the
            ' work to one write.
            ControlRadioSettings_Load(Me, System.EventArgs.Empty) ' Reload settings tab
        End If
    End Sub

    Private Sub RadioButtonRoleSlave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRoleSlave.CheckedChanged
        If RadioButtonRoleSlave.Checked = True Then
            DravoRix.de_konfig_buf1(5, FormMainTemplate.CurrentForm) = 1
            ControlRadioSettings_Load(Me, System.EventArgs.Empty) ' Reload settings tab
        End If
    End Sub

    Private Sub ComboBoxRelais_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRelais.SelectedIndexChanged
        Try
            ' Exceptions are swallowed, so a failed conversion leaves buf1(27) unchanged.
            If ComboBoxRelais.SelectedIndex >= 0 And ComboBoxRelais.SelectedIndex <= 99 Then
                DravoRix.de_konfig_buf1(27, FormMainTemplate.CurrentForm) = CByte(ComboBoxRelais.SelectedIndex)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBoxHFRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxHFRate.SelectedIndexChanged
        ' Byte 8 of buf4 is also written by ComboBoxLinkPolicy, so whichever control changed last
        ' decides its value.
        DravoRix.de_konfig_buf4(8, FormMainTemplate.CurrentForm) = CByte(ComboBoxHFRate.SelectedIndex)
        ' The 869 MHz band uses rate indexes 0-3 and the 2.4 GHz band uses 0-2; any other index
        ' leaves the label as it was.
        If CurrentFrequency = 869 Then ' 869 MHz Band allows only 4 data rates
            Select Case ComboBoxHFRate.SelectedIndex
                Case 0
                    ComboBoxRadioChannel.Enabled = True ' Frequencies can be selected
                    LabelHFRateInformation.Text = "(LR DSSS FEC) @ 100 kHz Bandwidth"
                Case 1
                    ComboBoxRadioChannel.Enabled = True ' Frequencies can be selected
                    LabelHFRateInformation.Text = "(GFSK) @ 100 kHz Bandwidth"
                Case 2
                    ' Setting SelectedIndex raises ComboBoxRadioChannel_SelectedIndexChanged,
                    ' which writes the forced channel into buf1(0) and updates
                    ' CurrentRadioChannel.
                    ComboBoxRadioChannel.SelectedIndex = 3 ' Channel 4
                    ComboBoxRadioChannel.Enabled = False ' Channel selection locked
                    LabelHFRateInformation.Text = "(GFSK) @ 200 kHz Bandwidth"
                Case 3
                    ComboBoxRadioChannel.SelectedIndex = 3 ' Channel 4
                    ComboBoxRadioChannel.Enabled = False ' Channel selection locked
                    LabelHFRateInformation.Text = "(GFSK) @ 200 kHz Bandwidth"
            End Select
        Else ' 2.4 GHz Band
            ' In the 2.4 GHz band the channel is always unlocked, which undoes a lock set under
            ' 869 MHz.
            ComboBoxRadioChannel.Enabled = True ' Frequencies can be selected
            Select Case ComboBoxHFRate.SelectedIndex
                Case 0
                    LabelHFRateInformation.Text = "(LR DSSS FEC) @ 500 kHz Bandwidth"
                Case 1
                    LabelHFRateInformation.Text = "(LR DSSS FEC) @ 500 kHz Bandwidth"
                Case 2
                    LabelHFRateInformation.Text = "(GFSK) @ 500 kHz Bandwidth"
            End Select
        End If
    End Sub

    Private Sub ComboBoxHFPowerLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxHFPowerLevel.SelectedIndexChanged
        DravoRix.de_konfig_buf4(7, FormMainTemplate.CurrentForm) = CByte(ComboBoxHFPowerLevel.SelectedIndex)
    End Sub

    Private Sub NumericUpDownHFRetries_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownHFRetries.ValueChanged
        DravoRix.de_konfig_buf1(4, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDownHFRetries.Value)
    End Sub

    Private Sub ComboBoxRadioChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRadioChannel.SelectedIndexChanged
        ' Check if a valid channel choice was picked
        If CurrentFrequency = 869 Then ' The 869 MHz Band has different rules from the 2.4 GHz band

            ' Two channels in this band are reserved, so let the user know that they're just reserved for a future.
            If ComboBoxRadioChannel.SelectedIndex = 2 Or ComboBoxRadioChannel.SelectedIndex = 4 Then
                MessageBox.Show("This is a reserved channel and at the moment not available.", "Channel Unavailable", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The revert re-enters this handler. Falling back to index 1 when the remembered
                ' channel is itself reserved keeps the re-entry from showing the same warning
                ' again.
                If CurrentRadioChannel = 2 Or CurrentRadioChannel = 4 Then
                    ComboBoxRadioChannel.SelectedIndex = 1
                Else
                    ComboBoxRadioChannel.SelectedIndex = CurrentRadioChannel
                End If
            ElseIf ComboBoxRadioChannel.SelectedIndex = 0 Then ' Invalid channel rule
                MessageBox.Show("This is a invalid channel.", "Channel Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                If CurrentRadioChannel = 2 Or CurrentRadioChannel = 4 Then
                    ComboBoxRadioChannel.SelectedIndex = 1
                Else
                    ComboBoxRadioChannel.SelectedIndex = CurrentRadioChannel
                End If
            End If
        Else ' 2.4 GHz Band
            ' In the 2.4 GHz band indexes 0 and 52 are rejected.
            If ComboBoxRadioChannel.SelectedIndex = 0 Or ComboBoxRadioChannel.SelectedIndex = 52 Then
                MessageBox.Show("This is a invalid channel.", "Channel Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                If CurrentRadioChannel = 0 Or CurrentRadioChannel = 52 Then
                    ComboBoxRadioChannel.SelectedIndex = 1
                Else
                    ComboBoxRadioChannel.SelectedIndex = CurrentRadioChannel
                End If
            End If
        End If

        ' Instruct the radio board to change to the selected channel
        DravoRix.de_konfig_buf1(0, FormMainTemplate.CurrentForm) = CByte(ComboBoxRadioChannel.SelectedIndex)
        ' This remembers the last accepted index, so a rejected choice can be reverted to it. A
        ' nested call from the revert writes the same value first.
        CurrentRadioChannel = ComboBoxRadioChannel.SelectedIndex
    End Sub

    Private Sub ComboBoxAddressDiscovery_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Temporary suspend the layout of the UI form to prevent unwanted flickering during ChkBox modification
        Me.SuspendLayout()


        ' Store the selection of the address discovery combo-box
        Dim booAddressDicovery As Object
        booAddressDicovery = ComboBoxAddressDiscovery.SelectedValue

        ' The AND with 129 keeps bit 7 (the external interface flag) and bit 0, and clears bits
        ' 1-6 before the new discovery bits are ORed in. Without the clear, bits from the previous
        ' choice would survive. Example: 255 And 129 = 129, then Or 6 = 135. The selected value
        ' must stay within bits 1-6, or it overwrites the kept bits.
        DravoRix.de_konfig_buf4(23, FormMainTemplate.CurrentForm) = DravoRix.de_konfig_buf4(23, FormMainTemplate.CurrentForm) And 129

        ' Set the address discovery bits 
        DravoRix.de_konfig_buf4(23, FormMainTemplate.CurrentForm) = DravoRix.de_konfig_buf4(23, FormMainTemplate.CurrentForm) Or booAddressDicovery

        ' Repaint the BLE settings display
        LoadBLESettingsDisplay()
        ' Pairs with SuspendLayout above, so the BLE display is redrawn once.
        Me.ResumeLayout()

    End Sub

    Private Sub CheckBoxAllowExternalInterface_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAllowExternalInterface.CheckedChanged
        If CheckBoxAllowExternalInterface.Checked = True Then
            ' Bit 7 of buf4(23) is inverted: set means the external interface is not allowed. And
            ' 127 clears only bit 7 and Or 128 sets only bit 7, so the discovery bits are left
            ' alone.
            DravoRix.de_konfig_buf4(23, FormMainTemplate.CurrentForm) = DravoRix.de_konfig_buf4(23, FormMainTemplate.CurrentForm) And 127
        Else
            DravoRix.de_konfig_buf4(23, FormMainTemplate.CurrentForm) = DravoRix.de_konfig_buf4(23, FormMainTemplate.CurrentForm) Or 128
        End If
    End Sub

    Private Sub NumericUpDownHFPowerBLE_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownHFPowerBLE.ValueChanged
        Try
            ' Byte 7 of buf4 is shared with ComboBoxHFPowerLevel; the last change wins.
            DravoRix.de_konfig_buf4(7, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDownHFPowerBLE.Value)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBoxLinkPolicy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLinkPolicy.SelectedIndexChanged
        Try
            If ComboBoxLinkPolicy.SelectedIndex >= 0 And ComboBoxLinkPolicy.SelectedIndex <= 12 Then
                DravoRix.de_konfig_buf4(8, FormMainTemplate.CurrentForm) = CByte(ComboBoxLinkPolicy.SelectedIndex)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This handler is wired to Leave, so the value is stored only when focus leaves the control.
    ''' </summary>
    Private Sub NumericUpDownConnectionInterval_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownConnectionInterval.Leave
        Try
            DravoRix.de_konfig_buf4(18, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDownConnectionInterval.Value)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub NumericUpDownBLEWatchdog_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownBLEWatchdog.ValueChanged
        Try
            DravoRix.de_konfig_buf4(15, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDownBLEWatchdog.Value)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, not on a programmatic SelectedIndex
    ''' change. So the revert to the old origin does not raise this warning again.
    ''' </summary>
    Private Sub ComboBoxConnectionOrigin_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBoxConnectionOrigin.SelectionChangeCommitted
        Dim result As DialogResult
        Dim newConnectionOrigin As Integer

        ' Check to see if there's anything to do at all
        If ComboBoxConnectionOrigin.SelectedIndex = -1 Then Exit Sub

        newConnectionOrigin = ComboBoxConnectionOrigin.SelectedIndex
        If currentConnectionOrigin = newConnectionOrigin Then Exit Sub

        ' Warn the user about changing this setting
        result = MessageBox.Show("!!!! WARNING !!!!" + vbNewLine + vbNewLine + "Changing the connection origin will reset existing connection parameters." + vbNewLine + "A corresponding change in the settings may be required on the partner device(s) also." + vbNewLine + vbNewLine + "Before changing this setting, please contact OBDALIX support, if there are any questions" + vbNewLine + vbNewLine + "Are you sure you want to change the connection origin?", "Changing connection origin", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
        If result = DialogResult.Yes Then
            ' Save new connection origin
            currentConnectionOrigin = newConnectionOrigin

            ' Show the relevant columns of the radio partner list
            ColumnActive.Visible = True
            ColumnPartnerAddress.Visible = True

            ' This visibility follows the checks in CheckRadioPartnerTable: a receiver needs a MAC
            ' only with serial origin, and a transmitter only with radio origin. Change both
            ' places together.
            If currentConnectionOrigin = 0 Then ' Serial port connection origin
                If radioRole = 0 Then
                    ColumnBluetoothMAC.Visible = True
                Else
                    ColumnBluetoothMAC.Visible = False
                End If
            ElseIf currentConnectionOrigin = 1 Then ' Radio signal connection origin
                If radioRole = 0 Then
                    ColumnBluetoothMAC.Visible = False
                Else
                    ColumnBluetoothMAC.Visible = True
                End If
            ElseIf currentConnectionOrigin = 2 Then ' Bluetooth connection origin
                ColumnBluetoothMAC.Visible = True
            End If

            ' With the Bluetooth origin (2) the existing rows are kept. For the other origins
            ' every row is reset: unchecked, address 255 and the deactivate MAC. Each cell
            ' assignment raises CellValueChanged, which reparses that row.
            If currentConnectionOrigin <> 2 Then
                ' Clear pre-existing contents of the radio partner list
                For n = 1 To radioPartnerCount
                    DataGridViewRadioPartners.Rows(n - 1).Cells(4).Value = False ' Uncheck all rows
                    DataGridViewRadioPartners.Rows(n - 1).Cells(6).Value = 255 ' All connection addresses must be 255
                    DataGridViewRadioPartners.Rows(n - 1).Cells(7).Value = StrMACDeactivate ' No partner MAC address
                Next n
                ParseRadioPartnerTable(-1)
            End If
        Else ' Change not allowed, reset to original value
            ' currentConnectionOrigin is unchanged here, so the combo box returns to the last
            ' accepted origin.
            ComboBoxConnectionOrigin.SelectedIndex = currentConnectionOrigin
        End If

    End Sub

    ''' <summary>
    ''' Only column 4 acts here. CommitEdit makes a checkbox toggle take effect at once, so
    ''' CellValueChanged fires without waiting for the cell to lose focus.
    ''' </summary>
    Private Sub DataGridViewRadioPartners_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewRadioPartners.CellContentClick
        If e.RowIndex < 0 Then Exit Sub

        ' Columns 1 to 3 are the add, remove and edit icons; the add icon stays hidden, as a free
        ' row is added through its edit icon.
        If e.ColumnIndex = 1 Then
        ElseIf e.ColumnIndex = 2 Then
            ' Remove resets the row as the partner dialog's Reset does: inactive, address OFF (255)
            ' and no MAC. Each cell raises CellValueChanged, which reparses the row.
            DataGridViewRadioPartners.Rows(e.RowIndex).Cells(4).Value = False
            DataGridViewRadioPartners.Rows(e.RowIndex).Cells(6).Value = 255
            DataGridViewRadioPartners.Rows(e.RowIndex).Cells(7).Value = StrMACDeactivate
        ElseIf e.ColumnIndex = 3 Then
            EditRadioPartner(e.RowIndex)
        ElseIf e.ColumnIndex = 4 Then
            ' confirm cell edit
            DataGridViewRadioPartners.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

        ' All table changes eventually end up in ParseRadioPartnerTable.
        ' If more logic needs to be implemented for certain transtions,
        ' add a case here, catch those cases with it and do that logic here

    End Sub

    ''' <summary>
    ''' Opens FormAddEditRadioPartner for a partner row; a free row (address OFF, 255) opens as a new
    ''' partner. On OK the dialog's values go into the row's cells, and CellValueChanged parses them
    ''' into the configuration. Addresses above 99 are shown as OFF, as when loading.
    ''' </summary>
    Private Sub EditRadioPartner(ByVal rowIndex As Integer)
        Dim row As DataGridViewRow = DataGridViewRadioPartners.Rows(rowIndex)
        Dim partner As New FormAddEditRadioPartner With {
            .radioType = radioType,
            .radioRole = radioRole,
            .isNew = Convert.ToInt32(row.Cells(6).Value) = 255,
            .active = Convert.ToBoolean(row.Cells(4).Value),
            .partnerAddress = Convert.ToUInt16(row.Cells(6).Value),
            .partnerMAC = Convert.ToString(row.Cells(7).Value),
            .connectionMode = Convert.ToInt32(row.Cells(8).Value)}
        If partner.ShowDialog() = DialogResult.OK Then
            row.Cells(4).Value = partner.active
            row.Cells(6).Value = If(partner.partnerAddress > 99, 255, CInt(partner.partnerAddress))
            row.Cells(7).Value = partner.partnerMAC
        End If
    End Sub

    Private Sub DataGridViewRadioPartners_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DataGridViewRadioPartners.CellValidating
        ' cancel stays True for accepted input; setting it to False rejects the edit below.
        Dim cancel As Boolean = True

        ' During loading, values are filled in programmatically and must not raise validation
        ' dialogs.
        If e.RowIndex < 0 Or isLoading Then Exit Sub

        ' Perform corresponding val;idation
        Select Case e.ColumnIndex
            Case 0 ' Partner number
                Exit Sub
            Case 1 ' Active checkmark
                Exit Sub
            Case 2 ' Send button
                Exit Sub
            Case 3 ' Retrieve parameters button
                Exit Sub
            Case 4 ' Save 1 parameters button
                Exit Sub
            Case 5 ' Load parameters button
                Exit Sub
            Case 6 ' Partner addresses
                Exit Sub
            Case 7 ' MAC Addresses
                ' The input address should be in the form XXXXXXXXXXXX
                ' where X is a hex value. Convert the input to something
                ' standard and then convert it from a string to a hex value
                ' to see if it would work.
                Try
                    Dim inputStr As String = Convert.ToString(e.FormattedValue)
                    ' Colons and dashes are removed only for this check. The cell keeps the text
                    ' as typed. Blank input is allowed and means no partner.
                    inputStr = inputStr.Trim.Replace(":", "").Replace("-", "").ToUpper

                    If inputStr <> String.Empty Then ' Do not check for validity if empty input
                        If inputStr.Length <> 12 Then
                            MessageBox.Show("Invalid MAC address", "Input error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            cancel = False
                        Else
                            ' Attempt to parse for validity. It doesn't seem like
                            ' the PhysicalAddress class accepts invalid strings,
                            ' so this is used as the ultimate validity check.
                            Dim MACtest As PhysicalAddress
                            ' Parse throws on non-hex characters; the Catch below reports that as
                            ' an invalid MAC and keeps the edit open.
                            MACtest = PhysicalAddress.Parse(inputStr)
                        End If
                    End If
                Catch ex As Exception
                    MessageBox.Show("Invalid MAC address", "Input error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    cancel = False
                End Try
        End Select

        If Not cancel Then e.Cancel = True

    End Sub

    Private Sub DataGridViewRadioPartners_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridViewRadioPartners.CellFormatting
        ' Set correct cell tooltip containt
        If e.Value IsNot Nothing Then
            If e.ColumnIndex = 7 Then ' BLE Address
                Dim cell As DataGridViewCell = DataGridViewRadioPartners.Rows(e.RowIndex).Cells(e.ColumnIndex)
                cell.ToolTipText = "BLE MAC Address should have the format XXXXXXXXXXXX (12 digit HEX, no seperators)." & vbNewLine & vbNewLine & "Ex.: 673A49CEF89B" & vbNewLine & "Leave blank or use MAC 000000000000 to deactivate partner"
            End If
        End If

    End Sub

    Private Sub DataGridViewRadioPartners_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewRadioPartners.CellValueChanged

        If e.RowIndex < 0 Then Exit Sub

        ' Every cell change is routed to ParseRadioPartnerTable with its row; header events (-1)
        ' are ignored.
        ParseRadioPartnerTable(e.RowIndex)
    End Sub

    Private Sub DataGridViewRadioPartners_RowPrePaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles DataGridViewRadioPartners.RowPrePaint
        ' Checks a bunch of fields on the specified row to see if it
        ' should be shaded (only to be used to deteremine the deactived
        ' status of a particular row)
        Dim DPartnerAddress As Integer
        Dim DActive As Integer

        DPartnerAddress = Convert.ToInt32(DataGridViewRadioPartners.Rows(e.RowIndex).Cells(6).Value) ' Partner address

        ' In VB, CInt(True) is -1 and CInt(False) is 0. So Not DActive is 0 (False) for an active
        ' row and -1 (True) for an inactive one. A Nothing cell converts to False, which means
        ' inactive.
        DActive = CInt(Convert.ToBoolean(DataGridViewRadioPartners.Rows(e.RowIndex).Cells(4).Value)) ' Row active

        Dim currentRow As DataGridViewRow = DataGridViewRadioPartners.Rows(e.RowIndex)

        If currentRow.ErrorText <> String.Empty Then
            ' The error highlight takes precedence over the active or inactive shading.
            currentRow.DefaultCellStyle.BackColor = Color.Yellow ' Error flag, row furnishing will always appear highlighted
        ElseIf (DPartnerAddress = 255 Or Not DActive) Then
            currentRow.DefaultCellStyle.BackColor = SystemColors.Control ' Not active row
        Else : currentRow.DefaultCellStyle.BackColor = Color.White ' Active row
        End If

    End Sub


    ''' <summary>
    ''' Answering Yes cancels validation and keeps focus on the grid. Answering No lets focus leave
    ''' with flagged rows.
    ''' </summary>
    Private Sub DataGridViewRadioPartners_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DataGridViewRadioPartners.Validating
        Dim RowFail As Boolean
        Dim YesNoAns As DialogResult

        ' Check the table fo improper/incomplete entries
        RowFail = CheckRadioPartnerTable()

        If RowFail Then
            YesNoAns = MessageBox.Show("!!!! NOTE !!!!" + vbNewLine + vbNewLine + "The Radio partner list contains incomplete or implausible settings." + vbNewLine + vbNewLine + "This may affect the normal or required operation of the OBDALIX device" + vbNewLine + vbNewLine + "Would you like correct the settings now?", "Radio partners: Plausibility check", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If YesNoAns = DialogResult.Yes Then
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' An attached handler, even an empty one, stops the grid from showing its default dialog on
    ''' formatting or parse errors.
    ''' </summary>
    Private Sub DataGridViewRadioPartners_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridViewRadioPartners.DataError

    End Sub

    ''' <summary>
    ''' Wired to Leave: the network ID is stored only when focus leaves the control.
    ''' </summary>
    Private Sub NumericUpDownRadioNetworkID_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRadioNetworkID.Leave
        DravoRix.de_konfig_buf4(27, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDownRadioNetworkID.Value)
    End Sub
End Class
