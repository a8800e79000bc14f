''' <summary>
''' Lets the user edit a device serial number and hardware level and write them back over the serial
''' port. On load, 32 values from de_konfig_buf6 for the current form fill send_infobuf; entries 6
''' to 12 become the serial text and entries 4 and 5 the hardware text. Each text change runs
''' Seriennummer_okay, which enables the apply button only when both fields match their patterns and
''' leaves the validated characters in temp and temp2. The click builds a 35-byte frame and sends it
''' with a senden_freigabe handshake before it and flash_send after it, all through the serial port
''' and de_rec of FormMainTemplate.CurrentForm.
''' </summary>
Public Class FormSeriennummer
    ''' <summary>
    ''' Holds the 32 configuration values copied on load; only entries 4 to 12 are shown, as
    ''' characters.
    ''' </summary>
    Public send_infobuf(31) As Integer
    ''' <summary>
    ''' Replaced by the serial text's characters once that text is checked; B_Übernehmen_Click reads
    ''' its seven characters from here.
    ''' </summary>
    Dim temp(10) As Char
    ''' <summary>
    ''' Replaced by the two hardware characters in the same way and read by B_Übernehmen_Click.
    ''' </summary>
    Dim temp2(10) As Char

    Private Sub Seriennummer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            'Form Header
            Me.Text = String.Format(Me.Text, My.Application.Info.ProductName, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

            ' Stays disabled until Seriennummer_okay has checked both fields.
            B_Übernehmen.Enabled = False

            For i As Integer = 0 To 31
                send_infobuf(i) = de_konfig_buf6(i, FormMainTemplate.CurrentForm)
            Next i

            TB_Seriennummer.Clear()
            ' Chr turns each stored value into one character, so seven values give a serial text
            ' such as "A-12345".
            TB_Seriennummer.AppendText(Chr(send_infobuf(6)))
            TB_Seriennummer.AppendText(Chr(send_infobuf(7)))
            TB_Seriennummer.AppendText(Chr(send_infobuf(8)))
            TB_Seriennummer.AppendText(Chr(send_infobuf(9)))
            TB_Seriennummer.AppendText(Chr(send_infobuf(10)))
            TB_Seriennummer.AppendText(Chr(send_infobuf(11)))
            TB_Seriennummer.AppendText(Chr(send_infobuf(12)))
            TB_Seriennummer.Refresh()

            TB_Hardwarestand.Clear()
            TB_Hardwarestand.AppendText(Chr(send_infobuf(4)))
            TB_Hardwarestand.AppendText(Chr(send_infobuf(5)))
            TB_Hardwarestand.Refresh()

            ' Sets the labels and the button for the values just loaded.
            Seriennummer_okay()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Seriennummer_okay()
        Dim ser_okay As Boolean = False
        Dim hw_okay As Boolean = False

        Try

            'Form Header
            Me.Text = String.Format(Me.Text, ProductName + " Wizard", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
            Me.Icon = My.Resources.ProductIcon

            ' The serial must be exactly seven characters: one ASCII letter, a hyphen, then five
            ' digits; "K-04711" passes, while "K04711" fails on length.
            If (TB_Seriennummer.TextLength = 7) Then
                ' Assigning the String to the Char array replaces the 11-slot array with the
                ' text's characters, so temp ends with seven elements.
                temp = TB_Seriennummer.Text

                If (((temp(0) >= "a") And (temp(0) <= "z")) Or ((temp(0) >= "A") And (temp(0) <= "Z"))) And
                        (temp(1) = "-") And
                        ((temp(2) >= "0") And (temp(2) <= "9")) And
                        ((temp(3) >= "0") And (temp(3) <= "9")) And
                        ((temp(4) >= "0") And (temp(4) <= "9")) And
                        ((temp(5) >= "0") And (temp(5) <= "9")) And
                        ((temp(6) >= "0") And (temp(6) <= "9")) Then
                    L_Ser_okay.Text = ("Okay")
                    ser_okay = True
                Else
                    ser_okay = False
                    L_Ser_okay.Text = ("False")
                End If
            Else
                L_Ser_okay.Text = ("False")
                ser_okay = False
            End If

            ' The hardware level must be an uppercase letter followed by a digit, such as "B3"; a
            ' lowercase letter is rejected here, though the serial's first letter may be
            ' lowercase.
            If (TB_Hardwarestand.TextLength = 2) Then
                temp2 = TB_Hardwarestand.Text

                If ((temp2(0) >= "A") And (temp2(0) <= "Z")) And ((temp2(1) >= "0") And (temp2(1) <= "9")) Then
                    L_HW_okay.Text = ("Okay")
                    hw_okay = True
                Else
                    hw_okay = False
                    L_HW_okay.Text = ("False")
                End If

            Else
                L_HW_okay.Text = ("False")
                hw_okay = False
            End If

            ' Either check failing keeps the button disabled.
            If hw_okay And ser_okay Then
                B_Übernehmen.Enabled = True
            Else
                B_Übernehmen.Enabled = False
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Any edit to either field re-checks both fields.
    ''' </summary>
    Private Sub TB_Seriennummer_TextChanged(sender As Object, e As EventArgs) Handles TB_Seriennummer.TextChanged
        Try
            Seriennummer_okay()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TB_Hardwarestand_TextChanged(sender As Object, e As EventArgs) Handles TB_Hardwarestand.TextChanged
        Try
            Seriennummer_okay()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub B_Übernehmen_Click(sender As Object, e As EventArgs) Handles B_Übernehmen.Click
        Dim send_buf(34) As Byte
        Dim i As Integer
        Dim checksum As Byte = 0

        Try

            ' Header bytes 170 and 25 come first, then the 32 current configuration values at
            ' positions 2 to 33, then a checksum at 34.
            send_buf(0) = 170
            send_buf(1) = 25

            For i = 0 To 31
                send_buf(i + 2) = de_konfig_buf6(i, FormMainTemplate.CurrentForm)
            Next i

            ' Positions 6 to 14 hold configuration entries 4 to 12, the entries shown on load, so
            ' only the edited characters change; send_buf(8), for example, replaces
            ' de_konfig_buf6(6) with temp(0). AscW gives each character's code.
            send_buf(6) = AscW(temp2(0))
            send_buf(7) = AscW(temp2(1))
            send_buf(8) = AscW(temp(0))
            send_buf(9) = AscW(temp(1))
            send_buf(10) = AscW(temp(2))
            send_buf(11) = AscW(temp(3))
            send_buf(12) = AscW(temp(4))
            send_buf(13) = AscW(temp(5))
            send_buf(14) = AscW(temp(6))

            ' The checksum is the XOR of bytes 1 through 33, leaving out the 170 header; bytes 25
            ' and 3 alone would give 26.
            For i = 1 To 33
                checksum = checksum Xor send_buf(i)
            Next
            send_buf(34) = checksum

            Try
                ' If Open fails, a message is shown and the code still goes on to the handshake.
                SerialInterface(FormMainTemplate.CurrentForm).Open()
            Catch ex As Exception
                ShowMessageBox("Error opening COM Port", vbOKOnly, "")
            End Try

            'Host Mode starten
            If senden_freigabe() = True Then

                ' This runs only after the handshake succeeded; every frame this class writes
                ' follows HostMode = 2 and Send_Break.
                HostMode(FormMainTemplate.CurrentForm) = 2
                Send_Break()

                ' The empty loop spins until the output buffer is drained, so the reply wait
                ' starts only after the whole frame is handed off.
                SerialInterface(FormMainTemplate.CurrentForm).Write(send_buf, 0, send_buf.Length)
                While (SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0)
                    ' do nothing
                End While

                ' Polls up to 11 times at 100 ms, about 1.1 s, for the two-byte reply and stops
                ' early once it arrives.
                For x = 0 To 10
                    If (SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2) Then
                        Exit For
                    End If
                    Threading.Thread.Sleep(100)
                Next

                If (SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2) Then
                    ProcessSerial(2, False)
                Else
                    ShowMessageBox("Error", vbOKOnly, "")
                    Return
                End If

                ' A reply of 170, 16 accepts the frame; only then does flash_send run, and a
                ' result of 1 marks the parameters saved, sets perform_disconnect and closes the
                ' form.
                If ((de_rec(0, FormMainTemplate.CurrentForm) = 170) And (de_rec(1, FormMainTemplate.CurrentForm) = 16)) Then
                    If (flash_send() = 1) Then
                        ShowMessageBox("Succesfully changed", vbOKOnly, "")
                        IsParameterSaved(FormMainTemplate.CurrentForm) = True
                        perform_disconnect = True
                        Close()
                    Else
                        'Else Flash not succesful
                        ShowMessageBox("Error", vbOKOnly, "")
                    End If
                Else

                    ' Else not succesful
                    ShowMessageBox("Error", vbOKOnly, "")

                End If

            End If

        Catch ex As Exception
            ' Any exception while building or sending ends in a generic message.
            ShowMessageBox("Error", vbOKOnly, "")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when EnableHostMode succeeds and the device answers 170, 16 with the same
    ''' two bytes within about 1.1 s; any other outcome or exception gives False.
    ''' </summary>
    Public Function senden_freigabe() As Boolean
        Dim buf_out(1) As Byte
        Dim temp As Byte

        buf_out(0) = 170
        buf_out(1) = 16


        Try

            'empty buffer before send
            While (SerialInterface(FormMainTemplate.CurrentForm).BytesToRead > 0)
                ' Discards old input so the two bytes checked later answer this request.
                temp = SerialInterface(FormMainTemplate.CurrentForm).ReadByte()
            End While

            If EnableHostMode() = True Then

                HostMode(FormMainTemplate.CurrentForm) = 2
                Send_Break()

                SerialInterface(FormMainTemplate.CurrentForm).Write(buf_out, 0, buf_out.Length)
                While (SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0)
                    ' do nothing
                End While

                For i = 0 To 10
                    If (SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2) Then
                        Exit For
                    End If
                    Threading.Thread.Sleep(100)
                Next

                If (SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2) Then
                    ProcessSerial(2, False)
                Else
                    Return False
                End If

                'if answer is okay handshake is okay
                If ((de_rec(0, FormMainTemplate.CurrentForm) = 170) And (de_rec(1, FormMainTemplate.CurrentForm) = 16)) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns 1 only when a new senden_freigabe handshake succeeds and the bytes 170, 32 come back
    ''' unchanged, otherwise 0.
    ''' </summary>
    Private Function flash_send() As Integer
        Dim buf_out(1) As Byte
        Dim temp As Byte
        Dim checksum As Byte = 0

        buf_out(0) = 170
        buf_out(1) = 32

        Try
            ' Waits until pending output, such as the frame from B_Übernehmen_Click, is written
            ' before the next handshake.
            While (SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0)
                ' do nothing
            End While

            'Freigabe Senden
            If senden_freigabe() = True Then

                HostMode(FormMainTemplate.CurrentForm) = 2
                Send_Break()

                SerialInterface(FormMainTemplate.CurrentForm).Write(buf_out, 0, buf_out.Length)
                While (SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0)
                    ' do nothing
                End While

                ' Allows up to 201 polls at 100 ms, about 20 s, much longer than the handshake
                ' wait.
                For i = 0 To 200
                    If (SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2) Then
                        Exit For
                    End If
                    Threading.Thread.Sleep(100)
                Next

                If (SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2) Then
                    ProcessSerial(2, False)
                Else
                    Return 0
                End If

                'if answer is okay handshake is okay
                If ((de_rec(0, FormMainTemplate.CurrentForm) = 170) And (de_rec(1, FormMainTemplate.CurrentForm) = 32)) Then
                    Return 1
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try

    End Function

End Class
