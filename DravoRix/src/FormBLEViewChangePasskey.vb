''' <summary>
''' Shows a passkey dialog in one of three layouts chosen by Mode when the form loads: enter and
''' confirm a new passkey, view an existing one read-only with a countdown that closes it, or accept
''' a fixed default value. Every edit to either text box reruns ValidatePasskeys, which checks each
''' box through ValidatePasskey, updates the status icons and error labels, and enables Save only
''' when both values are valid and equal in an editing mode. Save validates again, stores the number
''' in NewPasskey and closes with OK, while Cancel and the countdown close with Cancel. Callers set
''' Mode, and NewPasskey for viewing, before the form loads.
''' </summary>
Public Class FormBLEViewChangePasskey

#Region "Variables"

    ''' <summary>
    ''' Holds the passkey shown in VIEW mode on entry and the saved value once Save succeeds; the
    ''' caller reads it after an OK result.
    ''' </summary>
    Public NewPasskey As UInt16
    ''' <summary>
    ''' Read only in Load and ValidatePasskeys, so it must be set before the form is shown; a value
    ''' other than the three handled modes leaves the controls as designed.
    ''' </summary>
    Public Mode As Int32 = View_Passkey_Mode_t.MODIFY
    ''' <summary>
    ''' ValidatePasskey returns only the first four members, which both Select Case blocks in
    ''' ValidatePasskeys map to icons and labels; ERROR_PASSKEYS_MATCH takes 257 by following 256.
    ''' </summary>
    Private Enum ValidationResult As Int32
        ERROR_NO_ERRORS = 0
        ERROR_PASSKEY_EMPTY = 1
        ERROR_PASSKEY_FORMAT = 2
        ERROR_PASSKEY_RANGE = 3
        ERROR_CONFIRM_PASSKEY_EMPTY = 81
        ERROR_CONFIRM_PASSKEY_FORMAT = 82
        ERROR_CONFIRM_PASSKEY_RANGE = 83
        ERROR_BOTH_PASSKEYS_EMPTY = 256
        ERROR_PASSKEYS_MATCH
    End Enum
    ''' <summary>
    ''' Counts timer ticks in VIEW mode; Load resets it and the Tick handler closes the form when it
    ''' reaches 10.
    ''' </summary>
    Private closeTimerTicksCount As Int32 = 0

#End Region

#Region "Form Loading"

    Private Sub FormBLEViewChangePasskey_Load(sender As Object, e As EventArgs) Handles Me.Load

        'Change form according to mode
        If (Mode = View_Passkey_Mode_t.MODIFY) Then

            'Change the mode
            Me.Text = "Modify Passkey"

            'Modify Passkey
            LabelNewPasskey.Text = "New Passkey:"
            ButtonSave.Visible = True
            ' Save starts disabled; typing fires TextChanged, and ValidatePasskeys turns it on
            ' once both entries are valid and match.
            ButtonSave.Enabled = False
            ButtonSave.Text = "Save"
            ButtonCancel.Visible = True
            ButtonCancel.Enabled = True
            TextBoxNewPasskey.Visible = True
            TextBoxNewPasskey.Text = String.Empty
            TextBoxNewPasskey.PasswordChar = "*"
            PictureBoxPasskeyStatus.Image = My.Resources.IconExclamation
            LabelPasskeyError.Text = ""

            'Confirm passkey
            TextBoxConfirmPasskey.Visible = True
            TextBoxConfirmPasskey.Text = String.Empty
            TextBoxConfirmPasskey.PasswordChar = "*"
            PictureBoxConfirmPasskeyStatus.Image = My.Resources.IconExclamation
            LabelConfirmPasskeyError.Text = ""

            'Don't show timer
            TableLayoutPanelCloseTimer.Visible = False

        ElseIf (Mode = View_Passkey_Mode_t.VIEW) Then

            'Set Title
            Me.Text = "Current Passkey"

            'View Passkey
            LabelNewPasskey.Text = "Current Passkey:"
            ButtonSave.Visible = False
            ButtonSave.Enabled = False
            ButtonSave.Text = "Save"
            ButtonCancel.Visible = True
            ButtonCancel.Enabled = True
            ButtonCancel.Text = "Close"
            TextBoxNewPasskey.Visible = True
            TextBoxNewPasskey.PasswordChar = Nothing
            TextBoxNewPasskey.Text = NewPasskey.ToString
            TextBoxNewPasskey.ReadOnly = True

            ' Setting Text above already ran ValidatePasskeys, which set a status icon and, for a
            ' value of 0, a Range error label; clearing both here, after that assignment, keeps
            ' the read-only box free of status marks.
            PictureBoxPasskeyStatus.Image = Nothing
            LabelPasskeyError.Text = ""

            'Don't show other fields
            TableLayoutPanelPasskeyFormat.Visible = False
            TableLayoutPanelConfirmPasskey.Visible = False

            'Show timer
            TableLayoutPanelCloseTimer.Visible = True
            ' Restart the countdown from zero so the label reads 10 s before the first tick.
            closeTimerTicksCount = 0
            TimerViewPasskeyTimer.Start()
            LabelCloseTimer.Text = (10 - closeTimerTicksCount).ToString() + " s"

        ElseIf (Mode = View_Passkey_Mode_t.SET_DEFAULT) Then

            'Set Title
            Me.Text = "Set default Passkey"

            'Modify Passkey
            LabelNewPasskey.Text = "New Passkey:"
            ButtonSave.Visible = True
            ButtonSave.Enabled = False
            ButtonSave.Text = "Save"
            ButtonCancel.Visible = True
            ButtonCancel.Enabled = True
            TextBoxNewPasskey.Visible = True
            ' Both boxes are read-only in this mode, so the user can only save or cancel the fixed
            ' value assigned below.
            TextBoxNewPasskey.ReadOnly = True
            TextBoxNewPasskey.PasswordChar = Nothing
            PictureBoxPasskeyStatus.Image = My.Resources.IconExclamation
            LabelPasskeyError.Text = ""

            'Confirm passkey
            TextBoxConfirmPasskey.Visible = True
            TextBoxConfirmPasskey.ReadOnly = True
            TextBoxConfirmPasskey.PasswordChar = Nothing
            PictureBoxConfirmPasskeyStatus.Image = My.Resources.IconExclamation
            LabelConfirmPasskeyError.Text = ""

            ' Each assignment fires TextChanged; after the second one both boxes hold the same
            ' valid value, so ValidatePasskeys enables Save without any user input.
            TextBoxNewPasskey.Text = CStr(28851)
            TextBoxConfirmPasskey.Text = CStr(28851)

            'Don't show timer
            TableLayoutPanelCloseTimer.Visible = False

        End If

    End Sub

#End Region

#Region "Form Interaction"

    Private Sub TextBoxNewPasskey_TextChanged(sender As Object, e As EventArgs) Handles TextBoxNewPasskey.TextChanged

        ' Both boxes are revalidated on any change so the icons and the Save state reflect the
        ' pair, not just the edited box.
        ValidatePasskeys()

    End Sub

    Private Sub TextBoxConfirmPasskey_TextChanged(sender As Object, e As EventArgs) Handles TextBoxConfirmPasskey.TextChanged

        ValidatePasskeys()

    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click

        'Save button clicked
        If (ValidatePasskeys()) Then

            'Save the passkey to variable
            Dim passkeyStr As String = TextBoxNewPasskey.Text
            ' The same untrimmed text already passed Convert.ToUInt32 and the 1 to 65,534 check,
            ' so this conversion fits a UInt16.
            NewPasskey = Convert.ToUInt16(passkeyStr)

            'Set dialog result
            DialogResult = DialogResult.OK
            ' Setting DialogResult before Close lets the caller of ShowDialog see OK.
            Close()

        End If

        'Invalid passkey - drop out

    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click

        DialogResult = DialogResult.Cancel
        Close()

    End Sub

#End Region

#Region "Passkey Validation"

    ''' <summary>
    ''' Returns True only when both boxes pass ValidatePasskey, their trimmed texts are equal, and
    ''' Mode is MODIFY or SET_DEFAULT; it also sets each box's icon and label and keeps
    ''' ButtonSave.Enabled in step with the result.
    ''' </summary>
    Private Function ValidatePasskeys() As Boolean

        'Set valid flag
        Dim moveOn As Boolean = False

        'Get the passkey string entered
        Dim passkeyStr As String = TextBoxNewPasskey.Text
        Dim confirmPasskeyStr As String = TextBoxConfirmPasskey.Text

        'Validate the input
        Dim passkey1Validation As Int32 = ValidatePasskey(passkeyStr)
        Dim passkey2Validation As Int32 = ValidatePasskey(confirmPasskeyStr)

        'Show graphic for current input
        Select Case passkey1Validation
            Case ValidationResult.ERROR_NO_ERRORS
                'Passkey is valid
                PictureBoxPasskeyStatus.Image = My.Resources.IconCheckmarkGreen
                LabelPasskeyError.Text = ""


            Case ValidationResult.ERROR_PASSKEY_EMPTY
                'Passkey empty - neutral status
                PictureBoxPasskeyStatus.Image = My.Resources.IconExclamation
                LabelPasskeyError.Text = ""

            Case ValidationResult.ERROR_PASSKEY_FORMAT
                PictureBoxPasskeyStatus.Image = My.Resources.IconCrossRed
                LabelPasskeyError.Text = "Format error"

            Case ValidationResult.ERROR_PASSKEY_RANGE
                PictureBoxPasskeyStatus.Image = My.Resources.IconCrossRed
                LabelPasskeyError.Text = "Range error"

        End Select

        'Show graphic for repeat input
        Select Case passkey2Validation
            Case ValidationResult.ERROR_NO_ERRORS
                'Passkey is valid
                PictureBoxConfirmPasskeyStatus.Image = My.Resources.IconCheckmarkGreen
                LabelConfirmPasskeyError.Text = ""

            Case ValidationResult.ERROR_PASSKEY_EMPTY
                'Passkey empty - neutral status
                PictureBoxConfirmPasskeyStatus.Image = My.Resources.IconExclamation
                LabelConfirmPasskeyError.Text = ""

            Case ValidationResult.ERROR_PASSKEY_FORMAT
                PictureBoxConfirmPasskeyStatus.Image = My.Resources.IconCrossRed
                LabelConfirmPasskeyError.Text = "Format error"

            Case ValidationResult.ERROR_PASSKEY_RANGE
                PictureBoxConfirmPasskeyStatus.Image = My.Resources.IconCrossRed
                LabelConfirmPasskeyError.Text = "Range error"


        End Select


        'Check if both passkeys are valid
        If (passkey1Validation = ValidationResult.ERROR_NO_ERRORS And passkey2Validation = ValidationResult.ERROR_NO_ERRORS) Then

            'Check if they match
            Dim passkey1 = passkeyStr.Trim
            ' Texts are compared as trimmed strings, so " 1234" matches "1234", while "01234" and
            ' "1234" do not match even though both convert to 1234.
            Dim passkey2 = confirmPasskeyStr.Trim

            If passkey1 = passkey2 Then

                If (Mode = View_Passkey_Mode_t.MODIFY Or Mode = View_Passkey_Mode_t.SET_DEFAULT) Then
                    'Passkey match
                    moveOn = True
                End If

            Else
                'Don't move on

                'Flag error
                If (Mode = View_Passkey_Mode_t.MODIFY Or Mode = View_Passkey_Mode_t.SET_DEFAULT) Then

                    ' This replaces the checkmark just set for the confirm box, since the mismatch
                    ' is reported beside it.
                    PictureBoxConfirmPasskeyStatus.Image = My.Resources.IconCrossRed
                    LabelConfirmPasskeyError.Text = "Passkeys do not match"

                End If

            End If

        End If

        'Enable or disable save button
        If (moveOn) Then

            ButtonSave.Enabled = True
            Return True

        Else

            ButtonSave.Enabled = False
            Return False

        End If

    End Function

    ''' <summary>
    ''' Returns a ValidationResult code for one box: empty text gives 1, text Convert.ToUInt32
    ''' cannot parse gives 2 (including negatives such as "-5" and numbers beyond UInt32), and a
    ''' parsed value outside 1 to 65,534 gives 3, for example "0" or "70000".
    ''' </summary>
    Private Function ValidatePasskey(passkeyStr As String) As Int32

        'Try to convert to integer
        Try

            'Check if empty
            If passkeyStr = String.Empty Then
                ' Checked before conversion so an empty box shows the neutral icon rather than a
                ' format error.
                Return ValidationResult.ERROR_PASSKEY_EMPTY
            End If

            'Convert to number and validate
            Dim tmpChannel As UInt32 = Convert.ToUInt32(passkeyStr)

            'Validate range 1 - 65,534
            If (tmpChannel < 1) Or (tmpChannel > 65534) Then
                Return ValidationResult.ERROR_PASSKEY_RANGE
            End If

        Catch ex As Exception
            'Error converting
            Return ValidationResult.ERROR_PASSKEY_FORMAT
        End Try

        'No errors 
        Return ValidationResult.ERROR_NO_ERRORS

    End Function

#End Region

#Region "Timer Control"

    ''' <summary>
    ''' Each tick lowers the shown count by one; on the tenth tick the label reads 0 s and the form
    ''' closes with Cancel, leaving NewPasskey unchanged.
    ''' </summary>
    Private Sub TimerViewPasskeyTimer_Tick(sender As Object, e As EventArgs) Handles TimerViewPasskeyTimer.Tick

        'View Passkey timer elapsed
        closeTimerTicksCount += 1
        LabelCloseTimer.Text = (10 - closeTimerTicksCount).ToString + " s"

        'If time elapsed, close form
        If (closeTimerTicksCount >= 10) Then
            DialogResult = DialogResult.Cancel
            Close()
        End If

    End Sub

#End Region

End Class
