' Polls a device over UDP on every Timer1 tick. Each tick sends one 34-byte request for the next
' diagnostic page whose entry is checked in CheckedListBox1, can add a counter-reset or zone
' command, then waits for a single reply and writes its decoded fields into the form's text boxes.
' The page cursor Page, the address cursor IP_cnt and the retry budget retries carry state from
' one tick to the next. The page 1 reply fills PN_IP, which later page 10 requests read. Failed or
' timed-out replies use up retries, and when none are left polling stops and the controls are
' restored as the Button2 handler does.
Imports System.Net
Imports System.Net.Sockets

Partial Public Class FormDiagnose
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one request/reply exchange per tick. A new UdpClient is created and closed within every
    ''' tick, so no socket outlives a tick. At most one reply is read per tick, so when a page
    ''' request and a command both go out in the same tick, only one answer is decoded.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim ipadr As IPAddress
        Dim myPort As Int32

        ' Request buffer of 34 bytes (indices 0 to 33). It is local, so every tick starts with all
        ' bytes zero. Byte 0 carries the page number or command code, bytes 2 to 5 an IPv4
        ' address, and byte 6 a zone value.
        Dim sendbytes(33) As Byte
        Dim sent As Boolean = False

        ' Returns every text box to the window color before this tick's values are written.
        Reset_TB()

        ' client socket
        Dim client As New UdpClient

        Try
            ' Ip & port
            If isIP(TextBox1.Text) Then
                ipadr = Net.IPAddress.Parse(TextBox1.Text)
                ' Implicit string-to-integer conversion. Non-numeric text throws, and the Catch
                ' below counts that as a failed attempt.
                myPort = TextBox2.Text

                ' connect the local socket with the remote host
                client.Connect(ipadr, myPort)

                ' Steps Page through pages 0 to 10 until a checked page has been requested or a
                ' command has been sent. At most one page test below can match per pass, because
                ' Page changes only at the 6-to-7 skip and after the tests.
                While sent = False
                    ' Nothing to request, so the tick leaves without sending or receiving. The
                    ' Finally block still closes the socket.
                    If CheckedListBox1.CheckedItems.Count = 0 And reset_counters = False And send_zone = False Then Exit Sub

                    ' Each page test sends the request with only byte 0 set to the page number.
                    ' For example, Page = 3 with "PN request counter" checked sends 3 followed by
                    ' zero bytes.
                    If Page = 0 And CheckedListBox1.CheckedItems.Contains("Basic Infos") Then
                        sendbytes(0) = Page
                        client.Send(sendbytes, sendbytes.Length)
                        sent = True
                    End If
                    If Page = 1 And CheckedListBox1.CheckedItems.Contains("IP adress") Then
                        sendbytes(0) = Page
                        client.Send(sendbytes, sendbytes.Length)
                        sent = True
                    End If
                    If Page = 2 And CheckedListBox1.CheckedItems.Contains("State machine") Then
                        sendbytes(0) = Page
                        client.Send(sendbytes, sendbytes.Length)
                        sent = True
                    End If
                    If Page = 3 And CheckedListBox1.CheckedItems.Contains("PN request counter") Then
                        sendbytes(0) = Page
                        client.Send(sendbytes, sendbytes.Length)
                        sent = True
                    End If
                    If Page = 4 And CheckedListBox1.CheckedItems.Contains("PN response counter") Then
                        sendbytes(0) = Page
                        client.Send(sendbytes, sendbytes.Length)
                        sent = True
                    End If
                    If Page = 5 And CheckedListBox1.CheckedItems.Contains("PN Inits") Then
                        sendbytes(0) = Page
                        client.Send(sendbytes, sendbytes.Length)
                        sent = True
                    End If
                    ' Page 6 is never requested, and its reply case is marked as never receiving
                    ' anything, so the cursor jumps straight to 7.
                    If Page = 6 Then Page = 7
                    If Page = 7 And CheckedListBox1.CheckedItems.Contains("Data exchange time") Then
                        sendbytes(0) = Page
                        client.Send(sendbytes, sendbytes.Length)
                        sent = True
                    End If
                    If Page = 8 And CheckedListBox1.CheckedItems.Contains("Radio partner") Then
                        sendbytes(0) = Page
                        client.Send(sendbytes, sendbytes.Length)
                        sent = True
                    End If
                    If Page = 9 And CheckedListBox1.CheckedItems.Contains("Retries radio partner") Then
                        sendbytes(0) = Page
                        client.Send(sendbytes, sendbytes.Length)
                        sent = True
                    End If
                    ' Page 10 is requested once per address in PN_IP, which the page 1 reply
                    ' fills, with the address in bytes 2 to 5.
                    If Page = 10 And CheckedListBox1.CheckedItems.Contains("PROFINET Names") Then
                        Dim myip() As Byte
                        myip = PN_IP(IP_cnt).GetAddressBytes
                        sendbytes(0) = Page
                        sendbytes(2) = myip(0)
                        sendbytes(3) = myip(1)
                        sendbytes(4) = myip(2)
                        sendbytes(5) = myip(3)
                        client.Send(sendbytes, sendbytes.Length)
                        sent = True
                        ' IP_cnt is advanced right after sending, so the reply arrives with IP_cnt
                        ' one past the index requested. The name-decoding case below relies on
                        ' that.
                        IP_cnt += 1
                        ' Cancels the Page += 1 below, so the next tick asks page 10 for the next
                        ' address. Trace: after the request for IP_cnt 7, IP_cnt reaches 8, resets
                        ' to 0, and Page ends at 11, which wraps to 0.
                        Page -= 1
                        If IP_cnt >= 8 Then
                            IP_cnt = 0
                            Page += 1
                        End If
                    End If
                    ' Advances the cursor for the next tick. Page 11 wraps to 0, giving the cycle
                    ' 0 to 5, then 7 to 10.
                    Page += 1
                    If Page >= 11 Then Page = 0

                    ' The counter reset (code 0xFF in byte 0) is sent in addition to any page
                    ' request from this pass, and the 100 ms pause separates the two datagrams.
                    ' Clearing the flag makes the command go out only once.
                    If reset_counters = True Then
                        Threading.Thread.Sleep(100)
                        sendbytes(0) = &HFF
                        client.Send(sendbytes, sendbytes.Length)
                        sent = True
                        reset_counters = False
                    End If
                    ' Zone command 0xF0 carries the device's own address, as typed in TextBox1, in
                    ' bytes 2 to 5 and the zone in byte 6. The flag is cleared so it is sent once.
                    If send_zone = True Then
                        Dim myip() As Byte

                        Threading.Thread.Sleep(100)
                        myip = ipadr.GetAddressBytes
                        sendbytes(0) = &HF0
                        sendbytes(2) = myip(0)
                        sendbytes(3) = myip(1)
                        sendbytes(4) = myip(2)
                        sendbytes(5) = myip(3)

                        ' Any other selection goes through CByte, so it must convert to a value
                        ' from 0 to 255. The "Disconnect" entry is sent as 0xFF.
                        If CB_Zone.SelectedItem IsNot "Disconnect" Then
                            sendbytes(6) = CByte(CB_Zone.SelectedItem)
                        Else
                            sendbytes(6) = &HFF
                        End If

                        client.Send(sendbytes, sendbytes.Length)
                        send_zone = False
                        sent = True
                    End If
                    ' Lets the form process pending messages while the loop passes over unchecked
                    ' pages, so the window stays responsive and checkbox changes can take effect.
                    Application.DoEvents()
                End While

                ' bing to udp client
                client.Client.ReceiveTimeout = Timer1.Interval
                ' The receive timeout set above equals the timer interval in milliseconds, so a
                ' missing reply makes Receive throw. The sender's address is written into this
                ' endpoint but not read afterwards.
                Dim RemoteIpEndPoint As New IPEndPoint(IPAddress.Any, 0)

                Dim datarx() As Byte

                ' Blocks for one datagram. A timeout, or a reply shorter than the indices read
                ' below, raises an exception that counts as a failed attempt.
                datarx = client.Receive(RemoteIpEndPoint)
                Label24.Text = "Run"
                ' A good reply restores the budget to 3. The fourth consecutive failure then stops
                ' polling: three failures count down to 0, and the next one sees 0.
                retries = 3
                TB_Feedback_cnt.Text = datarx(0)

                ' Byte 0 is shown as a feedback counter, and byte 1 selects the layout. Decoding
                ' follows the reply's page byte, not the local Page cursor.
                Select Case datarx(1)
                    Case 0
                        If datarx(2) = 0 Then
                            TB_Protocol.Text = "PROFINET"
                        Else
                            TB_Protocol.Text = "No PROFINET"
                        End If
                        ' Filter time in 100 ms steps: a byte of 5 shows as "500 ms".
                        TB_Filtertime.Text = datarx(3) * 100 & " ms"
                        TB_powerup_cnt.Text = datarx(4)
                        TB_ethernet_errors.Text = datarx(5)
                        Dim myval As Integer
                        myval = datarx(6)
                        ' 16-bit counters arrive high byte first: bytes 0x01, 0x2C give 256 + 44 =
                        ' 300.
                        myval = (myval << 8) + datarx(7)
                        TB_radio_timeouts.Text = myval
                        myval = datarx(8)
                        myval = (myval << 8) + datarx(9)
                        TB_PN_Inits.Text = myval
                        myval = datarx(10)
                        myval = (myval << 8) + datarx(11)
                        TB_PN_answers.Text = myval
                        TB_ringbuffer_level.Text = datarx(12) & " %"
                        ' Each four-byte field is turned into characters one by one, with no
                        ' terminator handling.
                        TB_DE_type.Text = Chr(datarx(13)) & Chr(datarx(14)) & Chr(datarx(15)) & Chr(datarx(16))
                        TB_sw_vers.Text = Chr(datarx(17)) & Chr(datarx(18)) & Chr(datarx(19)) & Chr(datarx(20))
                        TB_bridge_vers.Text = Chr(datarx(21)) & Chr(datarx(22)) & Chr(datarx(23)) & Chr(datarx(24))
                        TB_radio_channel.Text = datarx(25)
                        TB_max_retries.Text = datarx(26)
                        TB_radio_power.Text = datarx(27)
                        TB_station_address.Text = datarx(28)
                        TB_partner_adr.Text = datarx(29)
                        If datarx(30) = 0 Then
                            TB_master_slave.Text = "Master"
                        Else
                            TB_master_slave.Text = "Slave"
                        End If
                        ' Relay timeout in 50 ms steps: 4 shows as "200 ms".
                        TB_relais_timeout.Text = datarx(31) * 50 & " ms"
                        TB_P1.Text = datarx(32)
                        TB_P2.Text = datarx(33)
                    Case 1
                        ' Eight IPv4 addresses in consecutive 4-byte groups, bytes 2 to 33. Each
                        ' is displayed and also stored in PN_IP(0) to PN_IP(7) for later page 10
                        ' requests.
                        TB_IP1.Text = datarx(2) & "." & datarx(3) & "." & datarx(4) & "." & datarx(5)
                        PN_IP(0) = Net.IPAddress.Parse(datarx(2) & "." & datarx(3) & "." & datarx(4) & "." & datarx(5))
                        TB_IP2.Text = datarx(6) & "." & datarx(7) & "." & datarx(8) & "." & datarx(9)
                        PN_IP(1) = Net.IPAddress.Parse(datarx(6) & "." & datarx(7) & "." & datarx(8) & "." & datarx(9))
                        TB_IP3.Text = datarx(10) & "." & datarx(11) & "." & datarx(12) & "." & datarx(13)
                        PN_IP(2) = Net.IPAddress.Parse(datarx(10) & "." & datarx(11) & "." & datarx(12) & "." & datarx(13))
                        TB_IP4.Text = datarx(14) & "." & datarx(15) & "." & datarx(16) & "." & datarx(17)
                        PN_IP(3) = Net.IPAddress.Parse(datarx(14) & "." & datarx(15) & "." & datarx(16) & "." & datarx(17))
                        TB_IP5.Text = datarx(18) & "." & datarx(19) & "." & datarx(20) & "." & datarx(21)
                        PN_IP(4) = Net.IPAddress.Parse(datarx(18) & "." & datarx(19) & "." & datarx(20) & "." & datarx(21))
                        TB_IP6.Text = datarx(22) & "." & datarx(23) & "." & datarx(24) & "." & datarx(25)
                        PN_IP(5) = Net.IPAddress.Parse(datarx(22) & "." & datarx(23) & "." & datarx(24) & "." & datarx(25))
                        TB_IP7.Text = datarx(26) & "." & datarx(27) & "." & datarx(28) & "." & datarx(29)
                        PN_IP(6) = Net.IPAddress.Parse(datarx(26) & "." & datarx(27) & "." & datarx(28) & "." & datarx(29))
                        TB_IP8.Text = datarx(30) & "." & datarx(31) & "." & datarx(32) & "." & datarx(33)
                        PN_IP(7) = Net.IPAddress.Parse(datarx(30) & "." & datarx(31) & "." & datarx(32) & "." & datarx(33))

                    Case 2

                        ' Pages 2 to 5 share one layout: eight single-byte values in bytes 2 to 9,
                        ' shown in text boxes 1 to 8 of the page.
                        TB_SM1.Text = datarx(2)
                        TB_SM2.Text = datarx(3)
                        TB_SM3.Text = datarx(4)
                        TB_SM4.Text = datarx(5)
                        TB_SM5.Text = datarx(6)
                        TB_SM6.Text = datarx(7)
                        TB_SM7.Text = datarx(8)
                        TB_SM8.Text = datarx(9)

                    Case 3

                        TB_REQ1.Text = datarx(2)
                        TB_REQ2.Text = datarx(3)
                        TB_REQ3.Text = datarx(4)
                        TB_REQ4.Text = datarx(5)
                        TB_REQ5.Text = datarx(6)
                        TB_REQ6.Text = datarx(7)
                        TB_REQ7.Text = datarx(8)
                        TB_REQ8.Text = datarx(9)

                    Case 4

                        TB_RES1.Text = datarx(2)
                        TB_RES2.Text = datarx(3)
                        TB_RES3.Text = datarx(4)
                        TB_RES4.Text = datarx(5)
                        TB_RES5.Text = datarx(6)
                        TB_RES6.Text = datarx(7)
                        TB_RES7.Text = datarx(8)
                        TB_RES8.Text = datarx(9)

                    Case 5

                        TB_INITS1.Text = datarx(2)
                        TB_INITS2.Text = datarx(3)
                        TB_INITS3.Text = datarx(4)
                        TB_INITS4.Text = datarx(5)
                        TB_INITS5.Text = datarx(6)
                        TB_INITS6.Text = datarx(7)
                        TB_INITS7.Text = datarx(8)
                        TB_INITS8.Text = datarx(9)

                    Case 6
                        ' da kommt nie was

                    Case 7
                        ' Data exchange times in 10 ms steps: 12 shows as "120 ms".
                        TB_DX1.Text = datarx(2) * 10 & " ms"
                        TB_DX2.Text = datarx(3) * 10 & " ms"
                        TB_DX3.Text = datarx(4) * 10 & " ms"
                        TB_DX4.Text = datarx(5) * 10 & " ms"
                        TB_DX5.Text = datarx(6) * 10 & " ms"
                        TB_DX6.Text = datarx(7) * 10 & " ms"
                        TB_DX7.Text = datarx(8) * 10 & " ms"
                        TB_DX8.Text = datarx(9) * 10 & " ms"

                    Case 8
                        Dim myrp As String

                        ' Each of the eight entries pairs a value byte from 6 to 13 with a mode
                        ' byte eight positions later (14 to 21). Mode 0 adds " ON", 1 adds " DYN",
                        ' 0xFF adds " OFF", and any other mode leaves the bare number. For
                        ' example, byte 6 = 4 and byte 14 = 1 give "4 DYN".
                        myrp = datarx(6)
                        If datarx(14) = 0 Then
                            myrp &= " ON"
                        ElseIf datarx(14) = 1 Then
                            myrp &= " DYN"
                        ElseIf datarx(14) = &HFF Then
                            myrp &= " OFF"
                        End If
                        TB_RP1.Text = myrp
                        myrp = datarx(7)
                        If datarx(15) = 0 Then
                            myrp &= " ON"
                        ElseIf datarx(15) = 1 Then
                            myrp &= " DYN"
                        ElseIf datarx(15) = &HFF Then
                            myrp &= " OFF"
                        End If
                        TB_RP2.Text = myrp

                        myrp = datarx(8)
                        If datarx(16) = 0 Then
                            myrp &= " ON"
                        ElseIf datarx(16) = 1 Then
                            myrp &= " DYN"
                        ElseIf datarx(16) = &HFF Then
                            myrp &= " OFF"
                        End If
                        TB_RP3.Text = myrp

                        myrp = datarx(9)
                        If datarx(17) = 0 Then
                            myrp &= " ON"
                        ElseIf datarx(17) = 1 Then
                            myrp &= " DYN"
                        ElseIf datarx(17) = &HFF Then
                            myrp &= " OFF"
                        End If
                        TB_RP4.Text = myrp

                        myrp = datarx(10)
                        If datarx(18) = 0 Then
                            myrp &= " ON"
                        ElseIf datarx(18) = 1 Then
                            myrp &= " DYN"
                        ElseIf datarx(18) = &HFF Then
                            myrp &= " OFF"
                        End If
                        TB_RP5.Text = myrp

                        myrp = datarx(11)
                        If datarx(19) = 0 Then
                            myrp &= " ON"
                        ElseIf datarx(19) = 1 Then
                            myrp &= " DYN"
                        ElseIf datarx(19) = &HFF Then
                            myrp &= " OFF"
                        End If
                        TB_RP6.Text = myrp

                        myrp = datarx(12)
                        If datarx(20) = 0 Then
                            myrp &= " ON"
                        ElseIf datarx(20) = 1 Then
                            myrp &= " DYN"
                        ElseIf datarx(20) = &HFF Then
                            myrp &= " OFF"
                        End If
                        TB_RP7.Text = myrp

                        myrp = datarx(13)
                        If datarx(21) = 0 Then
                            myrp &= " ON"
                        ElseIf datarx(21) = 1 Then
                            myrp &= " DYN"
                        ElseIf datarx(21) = &HFF Then
                            myrp &= " OFF"
                        End If
                        TB_RP8.Text = myrp

                    Case 9

                        ' Uses the same positions as the page 8 values, bytes 6 to 13, without
                        ' mode bytes.
                        TB_RET1.Text = datarx(6)
                        TB_RET2.Text = datarx(7)
                        TB_RET3.Text = datarx(8)
                        TB_RET4.Text = datarx(9)
                        TB_RET5.Text = datarx(10)
                        TB_RET6.Text = datarx(11)
                        TB_RET7.Text = datarx(12)
                        TB_RET8.Text = datarx(13)

                    Case 10
                        Dim myname As String
                        Dim i As Integer

                        ' The name is the 28 bytes from 6 to 33 turned into characters. There is
                        ' no terminator handling, so trailing zero bytes stay in the text.
                        myname = ""
                        i = 6
                        Do
                            myname &= Chr(datarx(i))
                            i += 1
                        Loop Until i > 33

                        ' IP_cnt was advanced after the request, so a value k from 1 to 7 means
                        ' the reply is for PN_IP(k - 1) and goes to TB_NAMEk. A value of 0 means
                        ' the wrap after index 7, hence TB_NAME8.
                        Select Case IP_cnt
                            Case 0
                                TB_NAME8.Text = myname
                            Case 1
                                TB_NAME1.Text = myname
                            Case 2
                                TB_NAME2.Text = myname
                            Case 3
                                TB_NAME3.Text = myname
                            Case 4
                                TB_NAME4.Text = myname
                            Case 5
                                TB_NAME5.Text = myname
                            Case 6
                                TB_NAME6.Text = myname
                            Case 7
                                TB_NAME7.Text = myname
                        End Select
                    Case 11

                End Select
            End If
        Catch ex As Exception
            ' Each failure uses up one retry. Once retries is 0, the next failure stops the timer
            ' and returns the controls to the same state Button2_Click sets.
            If retries = 0 Then
                Label24.Text = "Error connecting to DATAEAGLE"
                client.Close()
                Timer1.Stop()
                Button1.Enabled = True
                Button2.Enabled = False
                Button3.Enabled = False
                B_Send.Enabled = False
                CB_Zone.Enabled = False
                TextBox1.ReadOnly = False
                TextBox2.ReadOnly = False
            Else
                retries -= 1
            End If
        Finally
            ' Runs on every path, including the early Exit Sub and the error path, so each tick's
            ' socket is closed.
            client.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Stops polling on request. Button1 and the address and port boxes become usable again, while
    ''' Button2, Button3, B_Send and CB_Zone are disabled, matching the error path in Timer1_Tick.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Timer1.Stop()
        Button1.Enabled = True
        Button2.Enabled = False
        Button3.Enabled = False
        B_Send.Enabled = False
        CB_Zone.Enabled = False
        TextBox1.ReadOnly = False
        TextBox2.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Sets every text box back to the system window color, checking the form's own controls and
    ''' then each listed group box. Text boxes inside containers not listed here keep their color.
    ''' </summary>
    Private Sub Reset_TB()

        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Then
                ctl.BackColor = SystemColors.Window
            End If
        Next
        For Each ctl As Control In GB_Basic.Controls
            If TypeOf ctl Is TextBox Then
                ctl.BackColor = SystemColors.Window
            End If
        Next
        For Each ctl As Control In GB_DX.Controls
            If TypeOf ctl Is TextBox Then
                ctl.BackColor = SystemColors.Window
            End If
        Next
        For Each ctl As Control In GB_INITS.Controls
            If TypeOf ctl Is TextBox Then
                ctl.BackColor = SystemColors.Window
            End If
        Next
        For Each ctl As Control In GB_IP.Controls
            If TypeOf ctl Is TextBox Then
                ctl.BackColor = SystemColors.Window
            End If
        Next
        For Each ctl As Control In GB_PN_NAMES.Controls
            If TypeOf ctl Is TextBox Then
                ctl.BackColor = SystemColors.Window
            End If
        Next
        For Each ctl As Control In GB_RADIO.Controls
            If TypeOf ctl Is TextBox Then
                ctl.BackColor = SystemColors.Window
            End If
        Next
        For Each ctl As Control In GB_RADIO_RET.Controls
            If TypeOf ctl Is TextBox Then
                ctl.BackColor = SystemColors.Window
            End If
        Next
        For Each ctl As Control In GB_REQ.Controls
            If TypeOf ctl Is TextBox Then
                ctl.BackColor = SystemColors.Window
            End If
        Next
        For Each ctl As Control In GB_RES.Controls
            If TypeOf ctl Is TextBox Then
                ctl.BackColor = SystemColors.Window
            End If
        Next
        For Each ctl As Control In GB_Statemachine.Controls
            If TypeOf ctl Is TextBox Then
                ctl.BackColor = SystemColors.Window
            End If
        Next
    End Sub

    Private Sub tb_TextChanged(sender As Object, e As EventArgs)
        ' sender is typed Object, so BackColor is resolved late-bound at run time, which requires
        ' Option Strict Off. Reset_TB clears this highlight at the start of each tick.
        sender.BackColor = System.Drawing.Color.LightBlue
    End Sub

End Class
