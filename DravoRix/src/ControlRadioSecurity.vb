' Reads and edits the security bytes of the current form in de_konfig_security. Bytes 2 and 3 hold
' a 16-bit passkey, high byte first, and byte 4 holds the security type index. Load decides which
' buttons and which panel are shown, then fills the combo box without running its handler. Each
' edit writes the bytes back and sets IsUpdateSecurity to True, which Load resets to False.
Imports DATAEAGLE_Utilities

Public Class ControlRadioSecurity

    Private Sub ControlRadioSecurity_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Intern = True Then
            ButtonShowPasskey.Visible = True
            ButtonShowPasskey.Enabled = True
            ButtonResetPasskey.Visible = True
            ButtonResetPasskey.Enabled = True
        Else
            ButtonShowPasskey.Visible = False
            ButtonShowPasskey.Enabled = False
            ButtonResetPasskey.Visible = False
            ButtonResetPasskey.Enabled = False
        End If


        ' The security type panel shows for internal users or superadmins, while the show and
        ' reset passkey buttons need Intern alone.
        If (Intern = True Or superadmin(FormMainTemplate.CurrentForm) = True) Then
            TableLayoutPanelSecurityType.Visible = True
        Else
            TableLayoutPanelSecurityType.Visible = False
        End If

        ' Detaching the handler keeps the initial selection from writing byte 4 back and marking
        ' the settings as changed.
        RemoveHandler ComboBoxSecurityType.SelectedIndexChanged, AddressOf Me.ComboBoxSecurityType_SelectedIndexChanged
        Try
            ComboBoxSecurityType.SelectedIndex = de_konfig_security(4, FormMainTemplate.CurrentForm)
        Catch ex As Exception
            ' If setting the stored index throws, for example because it is past the last item,
            ' the combo box is left with no selection.
            ComboBoxSecurityType.SelectedIndex = -1
        End Try
        AddHandler ComboBoxSecurityType.SelectedIndexChanged, AddressOf Me.ComboBoxSecurityType_SelectedIndexChanged
        IsUpdateSecurity = False
    End Sub

    Private Sub ButtonChangePasskey_Click(sender As Object, e As EventArgs) Handles ButtonChangePasskey.Click

        '******** Display form that lets you enter a new password 
        Dim ChangePasswordForm = New FormBLEViewChangePasskey()
        ChangePasswordForm.Mode = Modes.changeMode
        Dim result = ChangePasswordForm.ShowDialog()

        If result = DialogResult.OK Then

            ' The passkey is split high byte first, so 0x1234 stores 0x12 in byte 2 and 0x34 in
            ' byte 3.
            de_konfig_security(2, FormMainTemplate.CurrentForm) = CByte((ChangePasswordForm.NewPasskey >> 8) And &HFF)
            de_konfig_security(3, FormMainTemplate.CurrentForm) = CByte(ChangePasswordForm.NewPasskey And &HFF)
            IsUpdateSecurity = True
        End If
    End Sub

    Private Sub ButtonShowPassword_Click(sender As Object, e As EventArgs) Handles ButtonShowPasskey.Click
        Dim ChangePasswordForm = New FormBLEViewChangePasskey()
        ChangePasswordForm.Mode = Modes.showPassword
        ChangePasswordForm.NewPasskey = de_konfig_security(2, FormMainTemplate.CurrentForm)
        ' Rebuilds the passkey as byte 2 shifted left 8 plus byte 3, so 0x12 and 0x34 give 0x1234.
        ChangePasswordForm.NewPasskey = CUShort((ChangePasswordForm.NewPasskey << 8) + (de_konfig_security(3, FormMainTemplate.CurrentForm)))
        Dim result = ChangePasswordForm.ShowDialog()
    End Sub

    Private Sub ButtonResetPasskey_Click(sender As Object, e As EventArgs) Handles ButtonResetPasskey.Click

        '******** Display form that lets you enter a new password 
        Dim ChangePasswordForm = New FormBLEViewChangePasskey()
        ChangePasswordForm.Mode = Modes.resetMode
        Dim result = ChangePasswordForm.ShowDialog()

        If result = DialogResult.OK Then
            ' A reset stores the passkey with the same byte split as a change.
            de_konfig_security(2, FormMainTemplate.CurrentForm) = CByte((ChangePasswordForm.NewPasskey >> 8) And &HFF)
            de_konfig_security(3, FormMainTemplate.CurrentForm) = CByte(ChangePasswordForm.NewPasskey And &HFF)
            IsUpdateSecurity = True
        End If
    End Sub

    Private Sub ComboBoxSecurityType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxSecurityType.SelectedIndexChanged

        ' The list position itself is stored as byte 4, so the item order must match the stored
        ' values that Load reads back.
        de_konfig_security(4, FormMainTemplate.CurrentForm) = CByte(ComboBoxSecurityType.SelectedIndex)
        IsUpdateSecurity = True
    End Sub
End Class
