' A dialog for adding or editing one radio partner, whose public fields act as both its input and
' its output. Load reads the fields, applying defaults when isNew is set, and fills the controls.
' Each control's change handler then writes its value straight back into the matching field. For
' radioType 1 only, a MAC row is shown, where the filter checkbox and text box decide partnerMAC
' and partnerMACBytes.
Imports System.Net.NetworkInformation

Public Class FormAddEditRadioPartner
    Public radioType As Integer
    Public radioRole As Integer
    ''' <summary>
    ''' While this stays True, Load overwrites active, partnerMAC, partnerAddress and connectionMode
    ''' with defaults, so values set before showing the form are discarded.
    ''' </summary>
    Public isNew As Boolean = True
    Public active As Boolean
    Public partnerAddress As UInt16
    Public partnerMAC As String
    ''' <summary>
    ''' This is only set when a typed MAC parses successfully on leaving the text box; the reset and
    ''' filter-off paths leave it unchanged.
    ''' </summary>
    Public partnerMACBytes As Byte()
    Public connectionMode As Integer

    Private Declare Function HideCaret Lib "user32" (ByVal hwnd As Integer) As Integer

    ''' <summary>
    ''' Together with the KeyPress and MouseWheel handlers below, this leaves the up/down buttons as
    ''' the only way for the user to change the address.
    ''' </summary>
    Private Sub numericUpDown_GotFocus(sender As Object, e As EventArgs) Handles NumericUpDownPartnerAddress.GotFocus
        ' Mono's user32 has no HideCaret; there the caret simply stays.
        Try
            HideCaret(CType(sender, Control).Handle)
        Catch ex As EntryPointNotFoundException
        End Try
    End Sub

    Private Sub numericUpdown_KeyPress(sender As Object, e As KeyPressEventArgs) Handles NumericUpDownPartnerAddress.KeyPress
        e.Handled = True
    End Sub

    Private Sub numericUpdown_MouseWheel(sender As Object, e As MouseEventArgs) Handles NumericUpDownPartnerAddress.MouseWheel
        ' Setting Handled stops the wheel from stepping the value.
        DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub

    Private Sub FormAddEditRadioPartner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If isNew Then
            active = True
            partnerMAC = ""
            partnerAddress = 2
            connectionMode = -1
            ButtonAddSave.Text = "Add"
            Me.Text = "Add new partner"
        Else
            ButtonAddSave.Text = "Save"
            Me.Text = "Edit partner settings"
        End If

        TableLayoutPanelIsActive.Visible = True
        CheckBoxActive.Checked = active
        CheckBoxActive.Enabled = True

        TableLayoutPanelPartnerAddress.Visible = True

        ' Setting Value outside Minimum..Maximum throws, so the address is clamped first. For
        ' example, if Minimum were 1, a stored address of 0 would become 1.
        If partnerAddress < NumericUpDownPartnerAddress.Minimum Then
            partnerAddress = NumericUpDownPartnerAddress.Minimum
        ElseIf partnerAddress > NumericUpDownPartnerAddress.Maximum Then
            partnerAddress = NumericUpDownPartnerAddress.Maximum
        End If

        ' If this changes the value, ValueChanged fires and writes the same number back into
        ' partnerAddress.
        NumericUpDownPartnerAddress.Value = partnerAddress

        If radioType = 1 Then
            TableLayoutPanelPartnerMAC.Visible = True
            ' An all-zero, blank or off-marker MAC all mean the filter is off and are normalised
            ' to the off marker.
            If partnerMAC.Trim = "000000000000" Or partnerMAC.Trim = String.Empty Or partnerMAC.Trim = ControlRadioSettings.StrMACFilterOff Then
                partnerMAC = ControlRadioSettings.StrMACFilterOff
                CheckBoxMACFilter.Checked = False
            Else
                CheckBoxMACFilter.Checked = True
            End If
            ' This is called directly because assigning Checked its current value raises no
            ' CheckedChanged, and the text box state must still be synced.
            CheckBoxMACFilter_CheckedChanged(Me, EventArgs.Empty)
            TextBoxPartnerMAC.Text = partnerMAC
        Else
            TableLayoutPanelPartnerMAC.Visible = False
        End If
    End Sub

    Private Sub NumericUpDownPartnerAddress_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownPartnerAddress.ValueChanged
        partnerAddress = NumericUpDownPartnerAddress.Value
    End Sub

    Private Sub TextBoxPartnerMAC_Leave(sender As Object, e As EventArgs) Handles TextBoxPartnerMAC.Leave
        Dim mac As String = TextBoxPartnerMAC.Text
        ' Separators are stripped and the text upper-cased so PhysicalAddress.Parse gets bare hex.
        ' For example, "aa:bb:cc:dd:ee:ff" becomes "AABBCCDDEEFF", giving 6 bytes. On a parse
        ' failure, both MAC fields keep their previous values and the text box keeps the bad text.
        Try
            If mac.Trim <> String.Empty Then
                If mac <> ControlRadioSettings.StrMACFilterOff Then
                    'It throws an error for every invalid MAC address
                    mac = mac.Trim.Replace(":", "").Replace("-", "").ToUpper
                    Dim physAddr As PhysicalAddress = PhysicalAddress.Parse(mac)
                    partnerMACBytes = physAddr.GetAddressBytes
                    partnerMAC = mac
                End If
            End If
        Catch nwfe As FormatException 'Invalid MAC Address
            ShowMessageBox("Invalid MAC Address", vbExclamation + vbOKOnly, "MAC address error.")
        Catch nwe As Exception
            ShowMessageBox("Invalid MAC Address", vbExclamation + vbOKOnly, "MAC address error.")
        End Try
    End Sub

    Private Sub ComboBoxConnectionMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxConnectionMode.SelectedIndexChanged
        ' This is -1 while nothing is selected, which matches the default Load gives new partners.
        connectionMode = ComboBoxConnectionMode.SelectedIndex
    End Sub

    Private Sub ButtonAddSave_Click(sender As Object, e As EventArgs) Handles ButtonAddSave.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CheckBoxActive_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxActive.CheckedChanged
        active = CheckBoxActive.Checked
    End Sub

    Private Sub CheckBoxMACFilter_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxMACFilter.CheckedChanged
        If CheckBoxMACFilter.Checked Then
            TextBoxPartnerMAC.Enabled = True
            TextBoxPartnerMAC.ReadOnly = False
        Else
            TextBoxPartnerMAC.Enabled = False
            TextBoxPartnerMAC.ReadOnly = True
            ' With the filter off, the box shows the marker and partnerMAC follows it, overriding
            ' any earlier typed MAC.
            TextBoxPartnerMAC.Text = ControlRadioSettings.StrMACFilterOff
            partnerMAC = ControlRadioSettings.StrMACFilterOff
        End If
    End Sub

    Private Sub ButtonReset_Click(sender As Object, e As EventArgs) Handles ButtonReset.Click
        Dim msg As String = Convert.ToString(NumericUpDownPartnerAddress.Value)
        Dim ans As DialogResult = MessageBox.Show($"The radio partner with address {msg} will be reset to default value.{vbNewLine}{vbNewLine}Are you sure??",
                                      "Reset radio partner",
                                      MessageBoxButtons.YesNo,
                                      MessageBoxIcon.Warning)

        If ans = DialogResult.Yes Then
            ' Setting the controls fires their handlers, so active becomes False and
            ' partnerAddress becomes 255. partnerMAC is set explicitly because assigning Text does
            ' not run the Leave handler.
            CheckBoxActive.Checked = False
            NumericUpDownPartnerAddress.Value = 255
            TextBoxPartnerMAC.Text = "000000000000"
            partnerMAC = "000000000000"
        End If
    End Sub
End Class
