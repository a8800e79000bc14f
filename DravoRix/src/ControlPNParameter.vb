''' <summary>
''' A Windows Forms editor for a DP slave list held in the shared configuration buffers
''' de_konfig_buf1, de_konfig_buf2 and de_konfig_buf3, each indexed by FormMainTemplate.CurrentForm.
''' DE3000_Load reads the buffers and rebuilds the tree, with one root node per master address and
''' the slaves grouped under it. It also sets the Add, Delete and Diag buttons and fills the filter
''' time, IP and port controls. Each handler first writes its change into the buffers and then calls
''' DE3000_Load again. The buffers are therefore the only state that lasts, and the tree and button
''' states are always rebuilt from them.
''' </summary>
Public Class ControlPNParameter

    ''' <summary>
    ''' Master address of each root tree node, at the same index as that node in TreeView1.Nodes;
    ''' 127 marks an unused entry.
    ''' </summary>
    Dim master(31) As Integer
    Dim master_cnt As Integer = 0
    ''' <summary>
    ''' Counts every listed slave, including the diagnostic slave, and drives the Add button limits.
    ''' </summary>
    Dim slave_cnt As Integer = 0
    Dim master_bool As Boolean
    Dim slave_bool As Boolean
    Dim Slave_Add As String
    Dim Master_add As String
    Dim Diagslave As Boolean

    Private Sub DE3000_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Clears the tree and disables Delete so that a reload never keeps a stale selection;
            ' TreeView1_AfterSelect enables Delete again.
            TreeView1.Nodes.Clear()
            Button2.Enabled = False
            Dim tmp As UInt16
            Dim t As String
            For i As Integer = 0 To 31
                master(i) = 127
            Next

            master_cnt = 0
            slave_cnt = 0
            Diagslave = False
            ' The diagnostic slave is stored apart in buf1 (address at 12, master at 11) and is
            ' added first, so when present its master is always root node 0.
            If (de_konfig_buf1(12, FormMainTemplate.CurrentForm) < 127) Then
                TreeView1.Nodes.Add("DP Mastersystem Addr." & de_konfig_buf1(11, FormMainTemplate.CurrentForm))
                master(master_cnt) = de_konfig_buf1(11, FormMainTemplate.CurrentForm)
                TreeView1.Nodes(master_cnt).Nodes.Add("DP Diag. Slave Addr." & de_konfig_buf1(12, FormMainTemplate.CurrentForm))
                slave_cnt += 1
                master_cnt += 1
                Diagslave = True

            End If

            ' The outer loop runs over addresses 0 to 125, so slaves are listed in ascending
            ' address order. Slots holding 127 are never listed. Slots 0 to 6 of buf2 hold the
            ' diagnostic slave's switch, IP address and port, so slaves start at slot 7.
            For i As Integer = 0 To 125
                For a As Integer = 7 To 31
                    ' Example: slot 7 holds slave 5 with master 2 and slot 8 holds slave 3 with
                    ' master 2. At i=3 a new root "DP Mastersystem Addr.2" is created with slave
                    ' 3; at i=5 master(0)=2 matches, so slave 5 goes under the same root.
                    If (de_konfig_buf2(a, FormMainTemplate.CurrentForm) = i) Then
                        slave_cnt += 1
                        master_bool = False
                        For mcnt As Integer = 0 To 31
                            ' The master's node index is found by its position in master, which
                            ' works because roots are only ever appended at master_cnt.
                            If (master(mcnt) = de_konfig_buf3(a, FormMainTemplate.CurrentForm)) Then
                                master_bool = True
                                TreeView1.Nodes(mcnt).Nodes.Add("DP Slave Addr." & de_konfig_buf2(a, FormMainTemplate.CurrentForm))
                                Exit For
                            End If
                        Next
                        If (master_bool = False) Then

                            TreeView1.Nodes.Add("DP Mastersystem Addr." & de_konfig_buf3(a, FormMainTemplate.CurrentForm))
                            master(master_cnt) = de_konfig_buf3(a, FormMainTemplate.CurrentForm)
                            TreeView1.Nodes(master_cnt).Nodes.Add("DP Slave Addr." & de_konfig_buf2(a, FormMainTemplate.CurrentForm))
                            master_cnt += 1
                        End If
                    End If
                Next
            Next

            ' The placeholder root is not a slave node, so AfterSelect never enables Delete for
            ' it.
            If (slave_cnt = 0) Then
                TreeView1.Nodes.Add("No DP-Slave configured")
            End If

            TreeView1.ExpandAll()

            ' The Add limit depends on buf1(9), and slave_cnt includes the diagnostic slave. For
            ' 51 to 54, four ordinary slaves are allowed with or without a diagnostic slave: with
            ' one present, 3 ordinary slaves give slave_cnt 4 and Add stays enabled, while 4 give
            ' 5 and Add is disabled.
            If (de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 51) Then
                If ((Diagslave = True And slave_cnt >= 5)) Then
                    Button1.Enabled = False
                ElseIf ((Diagslave = False And slave_cnt >= 4)) Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If
            ElseIf (de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 52) Then
                If ((Diagslave = True And slave_cnt >= 5)) Then
                    Button1.Enabled = False
                ElseIf ((Diagslave = False And slave_cnt >= 4)) Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If
            ElseIf (de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 53) Then
                If ((Diagslave = True And slave_cnt >= 5)) Then
                    Button1.Enabled = False
                ElseIf ((Diagslave = False And slave_cnt >= 4)) Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If
            ElseIf (de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 54) Then
                If ((Diagslave = True And slave_cnt >= 5)) Then
                    Button1.Enabled = False
                ElseIf ((Diagslave = False And slave_cnt >= 4)) Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If
            ElseIf (de_konfig_buf1(9, FormMainTemplate.CurrentForm) = 50) Then
                ' For 50 the limit is 8 listed slaves in total, with the diagnostic slave counted
                ' among them.
                If ((slave_cnt >= 8)) Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If

            Else
                ' For any other value only one ordinary slave is allowed, with or without a
                ' diagnostic slave.
                If ((Diagslave = True And slave_cnt >= 2)) Then
                    Button1.Enabled = False
                ElseIf ((Diagslave = False And slave_cnt >= 1)) Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If
            End If

            ' Only one diagnostic slave can exist, so its Add button is offered only while none is
            ' configured.
            If ((Diagslave = False)) Then
                Button3.Enabled = True
            Else
                Button3.Enabled = False
            End If

            ' buf1(17) stores the filter time in tenths of a second; 20 shows as 2.0. Setting
            ' Value raises ValueChanged, which writes the same byte back.
            NumericUpDown1.Value = de_konfig_buf1(17, FormMainTemplate.CurrentForm) / 10.0

            If (((de_konfig_buf6(0, FormMainTemplate.CurrentForm) >= &H31) And (de_konfig_buf6(1, FormMainTemplate.CurrentForm) >= &H35))) Then
                CB_Diagslave.Visible = True
                TB_ipadress.Visible = True
                TB_Port.Visible = True
                Label1.Visible = True
                Label2.Visible = True
            Else
                CB_Diagslave.Visible = False
                TB_ipadress.Visible = False
                TB_Port.Visible = False
                Label1.Visible = False
                Label2.Visible = False
            End If


            ' A value of 0 in buf2(0) means the diagnostic slave's IP settings are in use. Any
            ' other value locks the IP and port boxes.
            If (de_konfig_buf2(0, FormMainTemplate.CurrentForm) = 0) Then
                CB_Diagslave.Checked = True
                TB_ipadress.Enabled = True
                TB_Port.Enabled = True
            Else
                TB_ipadress.Enabled = False
                TB_Port.Enabled = False
            End If

            t = ""
            t = t & de_konfig_buf2(1, FormMainTemplate.CurrentForm)
            t = t & "."
            t = t & de_konfig_buf2(2, FormMainTemplate.CurrentForm)
            t = t & "."
            t = t & de_konfig_buf2(3, FormMainTemplate.CurrentForm)
            t = t & "."
            t = t & de_konfig_buf2(4, FormMainTemplate.CurrentForm)
            TB_ipadress.Text = t
            ' The port is stored big-endian across slots 5 and 6: bytes 1 and 246 give (1 << 8) +
            ' 246 = 502.
            tmp = de_konfig_buf2(5, FormMainTemplate.CurrentForm)
            tmp = tmp << 8
            tmp = tmp + de_konfig_buf2(6, FormMainTemplate.CurrentForm)
            TB_Port.Text = tmp

            If (de_konfig_buf1(6, FormMainTemplate.CurrentForm) = &H55) Then
                NumericUpDown1.Visible = False
                L_Filterzeit.Visible = False
                L_Sekunden.Visible = False
            Else
                NumericUpDown1.Visible = True
                L_Filterzeit.Visible = True
                L_Sekunden.Visible = True
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            ' InputBox returns "" on Cancel, which skips the rest and only reloads. The default
            ' 127 is rejected by the < 126 check.
            Slave_Add = InputBox("Please enter DP-Slaveadress", "DP-Slaveadress", "127")
            If (Slave_Add <> "") Then
                Try
                    ' The input is rounded before the range check, so "12.6" becomes 13.
                    ' Math.Round rounds halves to even, so "12.5" becomes 12.
                    Slave_Add = CStr(Math.Round(CDbl(Slave_Add)))
                    ' Negative input such as "-3" passes this check, but CByte then throws an
                    ' overflow exception. The inner catch turns that into "Wrong input!".
                    If ((CDbl(Slave_Add) < 126)) Then

                        Master_add = InputBox("Please enter DP-Masteradress", "DP-Masteradress", "2")
                        If (Master_add <> "") Then
                            Try
                                Master_add = CStr(Math.Round(CDbl(Master_add)))
                                If ((CDbl(Master_add) < 126)) Then
                                    'check Adress already exists
                                    slave_bool = False
                                    ' The duplicate check covers slave slots 7 to 31 and the
                                    ' diagnostic slave.
                                    For i As Integer = 7 To 31
                                        If (de_konfig_buf2(i, FormMainTemplate.CurrentForm) = CDbl(Slave_Add)) Then
                                            ShowMessageBox("DP-Adress already exists!", MsgBoxStyle.OkOnly, "")
                                            slave_bool = True
                                        End If
                                    Next
                                    ' A slave address may not equal the diagnostic slave's
                                    ' address, even though the two are stored in different
                                    ' buffers.
                                    If (de_konfig_buf1(12, FormMainTemplate.CurrentForm) = CDbl(Slave_Add)) Then
                                        ShowMessageBox("DP-Adress already exists!", MsgBoxStyle.OkOnly, "")
                                        slave_bool = True
                                    End If

                                    If (slave_bool = False) Then
                                        ' The new slave takes the first free slot, one that holds
                                        ' 127. When all 25 slots are used nothing is stored and no
                                        ' message is shown, so the Add limits in DE3000_Load are
                                        ' what keep the user from reaching this case.
                                        For i As Integer = 7 To 31
                                            If (de_konfig_buf2(i, FormMainTemplate.CurrentForm) = 127) Then
                                                de_konfig_buf2(i, FormMainTemplate.CurrentForm) = CByte(Slave_Add)
                                                de_konfig_buf3(i, FormMainTemplate.CurrentForm) = CByte(Master_add)
                                                Exit For
                                            End If
                                        Next
                                    End If
                                Else
                                    ShowMessageBox("Wrong input!", MsgBoxStyle.OkOnly, "")
                                End If
                            Catch ex As Exception
                                ShowMessageBox("Wrong input!", MsgBoxStyle.OkOnly, "")
                            End Try

                        End If

                    Else
                        ShowMessageBox("Wrong input!", MsgBoxStyle.OkOnly, "")
                    End If
                Catch ex As Exception
                    ShowMessageBox("Wrong input!", MsgBoxStyle.OkOnly, "")
                End Try
            End If
            ' The tree is rebuilt on every path, including cancel and errors, so the view always
            ' matches the buffers.
            DE3000_Load(Me, EventArgs.Empty)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim slave_id As Integer
            ' "DP Diag. Slave Addr." does not contain "DP Slave Addr." because "Diag. " comes in
            ' between, so the ElseIf below can still be reached. When nothing is selected,
            ' SelectedNode is Nothing and the outer catch ends the handler without a reload.
            If (TreeView1.SelectedNode.Text.Contains("DP Slave Addr.") = True) Then

                Dim t As String
                t = TreeView1.SelectedNode.Text
                ' The prefix "DP Slave Addr." is 14 characters long, so "DP Slave Addr.17" leaves
                ' "17". That string is converted to Integer on assignment.
                slave_id = t.Remove(0, 14)

                slave_id = CByte(slave_id)
                ' Every slot holding this address is freed by resetting it to 127, so any
                ' duplicates are removed together.
                For i As Integer = 7 To 31
                    If (de_konfig_buf2(i, FormMainTemplate.CurrentForm) = slave_id) Then
                        de_konfig_buf2(i, FormMainTemplate.CurrentForm) = 127
                    End If
                Next


            ElseIf (TreeView1.SelectedNode.Text.Contains("DP Diag. Slave Addr.") = True) Then

                ' Only the address is reset. DE3000_Load tests just buf1(12) < 127, so the stale
                ' master byte in buf1(11) is then ignored.
                de_konfig_buf1(12, FormMainTemplate.CurrentForm) = 127

            End If
            DE3000_Load(Me, EventArgs.Empty)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ' Master roots and the placeholder node match neither text, so Delete stays disabled
            ' for them.
            If ((TreeView1.SelectedNode.Text.Contains("DP Slave Addr.") = True) Or (TreeView1.SelectedNode.Text.Contains("DP Diag. Slave Addr.") = True)) Then
                Button2.Enabled = True
            Else
                Button2.Enabled = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works like Button1_Click, with the same rounding, range and duplicate rules, but stores the
    ''' result as the diagnostic slave in buf1(12) and buf1(11) rather than in a slot.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Slave_Add = InputBox("Please enter Diagslaveadress", "Diagslaveadress", "127")
            If (Slave_Add <> "") Then
                Try
                    Slave_Add = CStr(Math.Round(CDbl(Slave_Add)))
                    If ((CDbl(Slave_Add) < 126)) Then

                        Master_add = InputBox("Please enter Diagslave DP-Masteradress", "DP-Masteradress", "2")
                        If (Master_add <> "") Then
                            Try
                                Master_add = CStr(Math.Round(CDbl(Master_add)))
                                If ((CDbl(Master_add) < 126)) Then
                                    'check Adress already exists
                                    slave_bool = False
                                    For i As Integer = 7 To 31
                                        If (de_konfig_buf2(i, FormMainTemplate.CurrentForm) = CDbl(Slave_Add)) Then
                                            ShowMessageBox("DP-Adress already exists!", MsgBoxStyle.OkOnly, "")
                                            slave_bool = True
                                        End If
                                    Next
                                    If (de_konfig_buf1(12, FormMainTemplate.CurrentForm) = CDbl(Slave_Add)) Then
                                        ShowMessageBox("DP-Adress already exists!", MsgBoxStyle.OkOnly, "")
                                        slave_bool = True
                                    End If

                                    If (slave_bool = False) Then
                                        de_konfig_buf1(12, FormMainTemplate.CurrentForm) = CByte(Slave_Add)
                                        de_konfig_buf1(11, FormMainTemplate.CurrentForm) = CByte(Master_add)
                                    End If
                                Else
                                    ShowMessageBox("Wrong Input!", MsgBoxStyle.OkOnly, "")
                                End If
                            Catch ex As Exception
                                ShowMessageBox("Wrong Input!", MsgBoxStyle.OkOnly, "")
                            End Try

                        End If

                    Else
                        ShowMessageBox("Wrong Input!", MsgBoxStyle.OkOnly, "")
                    End If
                Catch ex As Exception
                    ShowMessageBox("Wrong Input!", MsgBoxStyle.OkOnly, "")
                End Try
            End If
            DE3000_Load(Me, EventArgs.Empty)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        Try
            If (Convert.ToDouble(NumericUpDown1.Value) >= 0.1) Then
                ' The seconds value is stored in tenths: 0.5 becomes 5. Values above 25.5 overflow
                ' Convert.ToByte, and the exception is swallowed without storing anything.
                de_konfig_buf1(17, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDown1.Value * 10)
            Else
                ShowMessageBox("Min. 0,1 Sec. Filtertime!", MsgBoxStyle.OkOnly, "")
                ' Resetting to 2 raises ValueChanged again, which then stores 20.
                NumericUpDown1.Value = 2
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CB_Diagslave_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Diagslave.CheckedChanged
        Try


            If (CB_Diagslave.Checked = True) Then
                ' 0 switches the diagnostic slave's IP settings on and 127 switches them off. The
                ' reload then enables or disables the IP and port boxes to match.
                de_konfig_buf2(0, FormMainTemplate.CurrentForm) = 0
            Else
                de_konfig_buf2(0, FormMainTemplate.CurrentForm) = 127
            End If

            DE3000_Load(Me, EventArgs.Empty)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TB_ipadress_Leave(sender As Object, e As EventArgs) Handles TB_ipadress.Leave
        Try
            ' isIP allows exactly four dot-separated octets, so the loop writes only slots 1 to 4.
            ' Leading zeros are accepted, and CInt turns "010" into 10.
            If isIP(TB_ipadress.Text) Then
                Dim myVal As Integer = 0
                Dim nums As String() = TB_ipadress.Text.Split(New Char() {"."c})
                For Each num As String In nums
                    myVal = myVal + 1
                    de_konfig_buf2(myVal, FormMainTemplate.CurrentForm) = CInt(num)
                Next

            Else
                ShowMessageBox("Wrong format", MsgBoxStyle.OkOnly, "")
            End If

            DE3000_Load(Me, EventArgs.Empty)
        Catch ex As Exception
            ' Any exception is shown to the user, and the reload puts the box back to the stored
            ' address.
            ShowMessageBox(ex.Message, MsgBoxStyle.OkOnly, "")
            DE3000_Load(Me, EventArgs.Empty)
        End Try


    End Sub


    Function isIP(ByVal ip As String)

        ' Each octet alternative covers part of 0 to 255: [1]?\d{1,2} gives 0 to 199, 2[0-4]\d
        ' gives 200 to 249 and 25[0-5] gives 250 to 255. The anchors reject extra text.
        Dim rx As New System.Text.RegularExpressions.Regex("^([1]?\d{1,2}|2[0-4]{1}\d{1}|25[0-5]{1})(\.([1]?\d{1,2}|2[0-4]{1}\d{1}|25[0-5]{1})){3}$")
        Return rx.IsMatch(ip)

    End Function

    Private Sub TB_Port_Leave(sender As Object, e As EventArgs) Handles TB_Port.Leave
        Try
            Dim mTcpPort As UInt16

            ' Non-numeric text makes CInt throw. A number outside 0 to 65535 throws when it is
            ' assigned to UInt16. Both cases end in the catch with "Wrong format".
            mTcpPort = CInt(TB_Port.Text)
            If (mTcpPort >= 0 And mTcpPort <= 65535) Then
                ' Stored big-endian to match the reader in DE3000_Load: 502 gives high byte 1 and
                ' low byte 246.
                de_konfig_buf2(5, FormMainTemplate.CurrentForm) = (mTcpPort >> 8) 'high Byte
                de_konfig_buf2(6, FormMainTemplate.CurrentForm) = (mTcpPort And &HFF) 'low Byte
            Else
                ShowMessageBox("Wrong format", MsgBoxStyle.OkOnly, "")
            End If
            DE3000_Load(Me, EventArgs.Empty)
        Catch ex As Exception
            ShowMessageBox("Wrong format", MsgBoxStyle.OkOnly, "")
            DE3000_Load(Me, EventArgs.Empty)
        End Try
    End Sub
End Class
