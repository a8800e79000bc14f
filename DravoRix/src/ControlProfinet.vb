' Edits PROFINET settings held in de_konfig_buf2, in the column selected by
' FormMainTemplate.CurrentForm. Bytes 0 to 3 hold the selected indices of the input and output
' module type and count combo boxes, and bytes 4 to 31 hold the device name as character codes.
' Load reads the buffer into the controls, and each combo handler writes its selection straight
' back. The name is validated and stored only when its text box loses focus.
Imports System.Text.RegularExpressions

Public Class ControlProfinet
    ''' <summary>
    ''' Built in Load and used both as the name box's tooltip and as the rules label text.
    ''' </summary>
    Private PNNameRules As String
    Private Sub PROFINET_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim str As String = ""
        Try
            ' Reading stops at the first space (32) or zero (0). If byte 4 is a space, the text box is never
            ' assigned.
            For i = 4 To 31
                If (de_konfig_buf2(i, FormMainTemplate.CurrentForm) <> 32) AndAlso (de_konfig_buf2(i, FormMainTemplate.CurrentForm) <> 0) Then
                    str = str & Chr(de_konfig_buf2(i, FormMainTemplate.CurrentForm))
                Else
                    Exit For
                End If
                TextBoxProfinetName.Text = str
            Next
            PNNameRules = "PROFINET Name Rules" & vbNewLine
            PNNameRules &= vbNewLine & "- Limit to 28 characters in total (a-z, 0-9, hyphen or period)"
            PNNameRules &= vbNewLine & "- No special characters. The hyphen is the only special character allowed."
            PNNameRules &= vbNewLine & "- Capital letters are not allowed in the device name."
            PNNameRules &= vbNewLine & "- The device name must not start or end with a hyphen or period."
            PNNameRules &= vbNewLine & "- The device name must not begin with numbers."
            PNNameRules &= vbNewLine & "- The device name must not have the form n.n.n.n ( n = 0...999 )."
            PNNameRules &= vbNewLine & "- The device name must not begin with the string port-xyz- ( x,y,z = 0...9 )."
            ToolTipControlProfinet.SetToolTip(TextBoxProfinetName, PNNameRules)
            LabelProfinetNameRules.Text = PNNameRules
            ComboBoxInputModuleType.Items.Clear()
            ComboBoxInputModuleType.Items.Add("32 Byte")
            ComboBoxInputModuleType.Items.Add("64 Byte")

            ComboBoxInputModuleCount.Items.Clear()
            ComboBoxInputModuleCount.Items.Add("0")
            ComboBoxInputModuleCount.Items.Add("1")
            ComboBoxInputModuleCount.Items.Add("2")
            ComboBoxInputModuleCount.Items.Add("3")
            ComboBoxInputModuleCount.Items.Add("4")
            Try
                ' Stored bytes are used directly as item indices. If a value is out of range, the
                ' exception is swallowed and the count line after it is skipped, but the output
                ' combos are still filled. Setting the index also raises the change handler, which
                ' writes the same value back.
                ComboBoxInputModuleType.SelectedIndex = de_konfig_buf2(0, FormMainTemplate.CurrentForm)
                ComboBoxInputModuleCount.SelectedIndex = de_konfig_buf2(1, FormMainTemplate.CurrentForm)
            Catch ex As Exception

            End Try


            ComboBoxOutputModuleType.Items.Clear()
            ComboBoxOutputModuleType.Items.Add("32 Byte")
            ComboBoxOutputModuleType.Items.Add("64 Byte")

            ComboBoxOutputModuleCount.Items.Clear()
            ComboBoxOutputModuleCount.Items.Add("0")
            ComboBoxOutputModuleCount.Items.Add("1")
            ComboBoxOutputModuleCount.Items.Add("2")
            ComboBoxOutputModuleCount.Items.Add("3")
            ComboBoxOutputModuleCount.Items.Add("4")
            Try
                ' Same handling as the input pair, kept in its own Try so one bad pair does not
                ' block the other.
                ComboBoxOutputModuleType.SelectedIndex = de_konfig_buf2(2, FormMainTemplate.CurrentForm)
                ComboBoxOutputModuleCount.SelectedIndex = de_konfig_buf2(3, FormMainTemplate.CurrentForm)
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBoxProfinetName_Leave(sender As Object, e As EventArgs) Handles TextBoxProfinetName.Leave
        Dim MyInput As String = TextBoxProfinetName.Text.Trim
        Dim PNErrorString As String = ""

        ' Each failing check overwrites the message, so the regex message wins whenever the regex
        ' also fails.
        If MyInput.Length > 28 Then PNErrorString = "DATAEAGLE PROFINET name is limited to 28 Characters"
        If MyInput.Contains(" ") Then PNErrorString = "PROFINET name shall not contain empty spaces"
        ' The name must start with a lowercase letter and end with a lowercase letter or digit, so
        ' one-character names, capitals, a leading digit and n.n.n.n forms all fail. For example,
        ' plc-1 passes, while port-123-a is rejected by the second pattern.
        If Not Regex.IsMatch(MyInput, "^[a-z][a-z0-9-.]*[a-z0-9]$") OrElse Regex.IsMatch(MyInput, "^port-[0-9]{3}-") Then
            PNErrorString = "The given name does not follow the prescribed rules for a PROFINET Device name"
        End If
        If PNErrorString <> "" Then
            ' Rejected input leaves the buffer unchanged, while the text box keeps the rejected
            ' text.
            ShowMessageBox(PNErrorString, MsgBoxStyle.Exclamation, "Edit PROFINET name")
            Exit Sub
        End If

        Try
            For i = 0 To MyInput.Length - 1
                ' Character i goes to byte i+4, and the 28-character limit keeps the last index at
                ' 31.
                de_konfig_buf2(i + 4, FormMainTemplate.CurrentForm) = Asc(MyInput(i))
            Next
            ' Zeroes the rest so an older, longer name leaves no tail and Load stops at the first
            ' 0. For example, plc-1 fills bytes 4 to 8 and clears bytes 9 to 31.
            For i = MyInput.Length + 4 To 31
                de_konfig_buf2(i, FormMainTemplate.CurrentForm) = 0
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ComboBoxInputModuleType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxInputModuleType.SelectedIndexChanged
        Try
            ' Stores the item index rather than its text, so 0 means 32 Byte and 1 means 64 Byte.
            de_konfig_buf2(0, FormMainTemplate.CurrentForm) = ComboBoxInputModuleType.SelectedIndex
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBoxInputModuleCount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxInputModuleCount.SelectedIndexChanged
        Try
            ' Items run from 0 to 4, so the stored index equals the module count.
            de_konfig_buf2(1, FormMainTemplate.CurrentForm) = ComboBoxInputModuleCount.SelectedIndex
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBoxOutputModuleType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxOutputModuleType.SelectedIndexChanged
        Try
            ' Same index encoding as the input module type, stored in byte 2.
            de_konfig_buf2(2, FormMainTemplate.CurrentForm) = ComboBoxOutputModuleType.SelectedIndex
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBoxOutputModuleCount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxOutputModuleCount.SelectedIndexChanged
        Try
            ' Same index encoding as the input module count, stored in byte 3.
            de_konfig_buf2(3, FormMainTemplate.CurrentForm) = ComboBoxOutputModuleCount.SelectedIndex
        Catch ex As Exception

        End Try
    End Sub
End Class
