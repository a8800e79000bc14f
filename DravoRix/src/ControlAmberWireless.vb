''' <summary>
''' A radio-settings panel that loads its choices from the shared configuration buffers
''' de_konfig_buf1, de_konfig_buf4 and de_konfig_buf6 for the slot FormMainTemplate.CurrentForm and
''' writes each user change straight back as a byte. Load picks one of two bands from bytes 7 and 8
''' of de_konfig_buf1, fills the channel and rate lists for that band, and then selects the stored
''' indices. Those selections fire the SelectedIndexChanged handlers, so the buffers are rewritten
''' during Load. The rate handler can force channel 3 and lock the channel box in the 869 MHz band.
''' The channel handler rejects invalid or reserved channels by reverting to the last accepted one.
''' </summary>
Public Class ControlAmberWireless
    ''' <summary>
    ''' The selected index into this array, not the text, is what gets stored in de_konfig_buf4(7).
    ''' </summary>
    Dim AWOutputPower() As String = {"12 dBm", "18 dBm", "21 dBm", "25 dBm"}
    ''' <summary>
    ''' Set to 869 or 900 by Load; if neither band matches it stays 0, and the handlers then take
    ''' their non-869 branch.
    ''' </summary>
    Private CurrentFrequency As Integer
    ''' <summary>
    ''' Last accepted channel index, used to undo a rejected pick; it starts at 0.
    ''' </summary>
    Private CurrentRadioChannel As Integer

    Private Sub ControlAmberWireless_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The lists are cleared first so that a second Load does not append duplicate entries.
        ComboBoxHFPowerLevel.Items.Clear()
        ComboBoxHFRate.Items.Clear()
        ComboBoxRadioChannel.Items.Clear()

        ComboBoxHFPowerLevel.ResetText()
        ComboBoxHFRate.ResetText()
        ComboBoxRadioChannel.ResetText()

        For I = 0 To AWOutputPower.Length - 1
            ComboBoxHFPowerLevel.Items.Add(AWOutputPower(I))
        Next

        If de_konfig_buf1(7, FormMainTemplate.CurrentForm) = &H33 And de_konfig_buf1(8, FormMainTemplate.CurrentForm) = &H33 Then

            CurrentFrequency = 869

            GroupBoxAmberWireless.Text = "Radio Parameter - 869 MHz"

            For I = 0 To 4

                If I = 0 Then
                    ComboBoxRadioChannel.Items.Add("Channel " & I & " - Invalid Channel")

                ElseIf I Mod 2 <> 0 Then
                    ComboBoxRadioChannel.Items.Add("Channel " & I & " - 869." & (40 + (I * 5)) & " MHz")

                Else
                    ComboBoxRadioChannel.Items.Add("Channel " & I & " - Reserved")
                End If

            Next

            ComboBoxHFRate.Items.Add("20000")
            ComboBoxHFRate.Items.Add("38400")
            ComboBoxHFRate.Items.Add("50000")
            ComboBoxHFRate.Items.Add("100000")

        ElseIf de_konfig_buf1(7, FormMainTemplate.CurrentForm) = &H33 And de_konfig_buf1(8, FormMainTemplate.CurrentForm) = &H34 Then

            CurrentFrequency = 900

            GroupBoxAmberWireless.Text = "Radio Parameter - 900 MHz"

            For I = 0 To 52

                If I = 0 Or I = 52 Then
                    ComboBoxRadioChannel.Items.Add("Channel " & I & " - Invalid Channel")

                Else
                    ' The sum is evaluated before the & concatenation, so I = 1 shows 902.5 MHz
                    ' and I = 51 shows 927.5 MHz.
                    ComboBoxRadioChannel.Items.Add("Channel " & I & " - " & 902.0 + (I * 0.5) & " MHz")

                End If
            Next

            ComboBoxHFRate.Items.Add("30000")
            ComboBoxHFRate.Items.Add("240000")
            ComboBoxHFRate.Items.Add("400000")

        End If

        ' Retries are shown when byte 0 is above 49, or is 49 with byte 1 at least 56, e.g. 49,56
        ' shows the panel and 49,55 hides it.
        If de_konfig_buf6(0, FormMainTemplate.CurrentForm) > 49 Or (de_konfig_buf6(0, FormMainTemplate.CurrentForm) = 49 And de_konfig_buf6(1, FormMainTemplate.CurrentForm) >= 56) Then
            TableLayoutPanelHFRetries.Visible = True
            ' Setting Value raises ValueChanged, which writes the same byte back to
            ' de_konfig_buf1(4).
            NumericUpDownHFRetries.Value = CInt(de_konfig_buf1(4, FormMainTemplate.CurrentForm))
        Else
            TableLayoutPanelHFRetries.Visible = False
        End If

        ' No rate items exist when neither band matched, so the stored index is not applied then.
        If ComboBoxHFRate.Items.Count > 0 Then
            ' This runs the rate handler, which for 869 MHz rates 2 or 3 selects channel 3 and
            ' disables the channel box.
            ComboBoxHFRate.SelectedIndex = de_konfig_buf4(8, FormMainTemplate.CurrentForm)
        End If
        ComboBoxHFPowerLevel.SelectedIndex = de_konfig_buf4(7, FormMainTemplate.CurrentForm)

        ' When the rate handler has locked the box, the stored channel is not applied and channel
        ' 3 remains.
        If ComboBoxRadioChannel.Enabled = True And ComboBoxRadioChannel.Items.Count > 0 Then
            ComboBoxRadioChannel.SelectedIndex = de_konfig_buf1(0, FormMainTemplate.CurrentForm)
        End If

    End Sub

    Private Sub ComboBoxHFRate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxHFRate.SelectedIndexChanged

        ' The index is stored before any band-specific handling.
        de_konfig_buf4(8, FormMainTemplate.CurrentForm) = CByte(ComboBoxHFRate.SelectedIndex)

        If CurrentFrequency = 869 Then
            Select Case ComboBoxHFRate.SelectedIndex

                Case 0
                    ComboBoxRadioChannel.Enabled = True
                    LabelHFRateInformation.Text = "(LR DSSS FEC) @ 100 kHz Bandwidth"

                Case 1
                    ComboBoxRadioChannel.Enabled = True
                    LabelHFRateInformation.Text = "(GFSK) @ 100 kHz Bandwidth"

                Case 2
                    ' Channel 3 is the 869.55 MHz entry; selecting it runs the channel handler,
                    ' which saves 3 to de_konfig_buf1(0).
                    ComboBoxRadioChannel.SelectedIndex = 3
                    ComboBoxRadioChannel.Enabled = False
                    LabelHFRateInformation.Text = "(GFSK) @ 200 kHz Bandwidth"

                Case 3
                    ComboBoxRadioChannel.SelectedIndex = 3
                    ComboBoxRadioChannel.Enabled = False
                    LabelHFRateInformation.Text = "(GFSK) @ 200 kHz Bandwidth"

            End Select

        Else

            ComboBoxRadioChannel.Enabled = True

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

    Private Sub ComboBoxHFPowerLevel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxHFPowerLevel.SelectedIndexChanged
        de_konfig_buf4(7, FormMainTemplate.CurrentForm) = CByte(ComboBoxHFPowerLevel.SelectedIndex)
    End Sub

    Private Sub ComboBoxRadioChannel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRadioChannel.SelectedIndexChanged

        If CurrentFrequency = 869 Then

            ' Even channels 2 and 4 are the reserved entries in the 869 MHz list.
            If ComboBoxRadioChannel.SelectedIndex = 2 Or ComboBoxRadioChannel.SelectedIndex = 4 Then

                MessageBox.Show("This is a reserved channel and at the moment not available.", "Channel Unavailable", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                ' If the previous channel was also reserved, channel 1 is used instead.
                ' Reassigning SelectedIndex re-enters this handler, which saves the valid index
                ' before this call continues.
                If CurrentRadioChannel = 2 Or CurrentRadioChannel = 4 Then
                    ComboBoxRadioChannel.SelectedIndex = 1
                Else
                    ComboBoxRadioChannel.SelectedIndex = CurrentRadioChannel
                End If

            ElseIf ComboBoxRadioChannel.SelectedIndex = 0 Then

                MessageBox.Show("This is a invalid channel.", "Channel Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)

                ' Channel 0 is rejected, and the code falls back to channel 1 when the previous
                ' channel was 0, 2 or 4.
                If CurrentRadioChannel = 0 Or CurrentRadioChannel = 2 Or CurrentRadioChannel = 4 Then
                    ComboBoxRadioChannel.SelectedIndex = 1
                Else
                    ComboBoxRadioChannel.SelectedIndex = CurrentRadioChannel
                End If

            End If

        Else
            ' In the 900 MHz list both ends, 0 and 52, are the invalid entries.
            If ComboBoxRadioChannel.SelectedIndex = 0 Or ComboBoxRadioChannel.SelectedIndex = 52 Then

                MessageBox.Show("This is a invalid channel.", "Channel Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)

                If CurrentRadioChannel = 0 Or CurrentRadioChannel = 52 Then
                    ComboBoxRadioChannel.SelectedIndex = 1
                Else
                    ComboBoxRadioChannel.SelectedIndex = CurrentRadioChannel
                End If

            End If

        End If

        ' This stores the index that is left after any revert, so a rejected channel is never
        ' saved.
        de_konfig_buf1(0, FormMainTemplate.CurrentForm) = CByte(ComboBoxRadioChannel.SelectedIndex)

        CurrentRadioChannel = ComboBoxRadioChannel.SelectedIndex

    End Sub

    Private Sub NumericUpDownHFRetries_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownHFRetries.ValueChanged
        ' The retry count goes into the same byte that Load reads to set this control.
        de_konfig_buf1(4, FormMainTemplate.CurrentForm) = CByte(NumericUpDownHFRetries.Value)
    End Sub

End Class
