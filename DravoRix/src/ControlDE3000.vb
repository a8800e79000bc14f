''' <summary>
''' Shows and edits the DP slave configuration of the current device. The configuration lives in the
''' shared arrays de_konfig_buf1, de_konfig_buf2 and de_konfig_buf3, each indexed by
''' FormMainTemplate.CurrentForm. A slot y of buf2 holds a slave address and the same slot of buf3
''' holds its master address. buf1 keeps the diagnostic slave at 12, its master at 11, a code at 9
''' that sets the slave limit, and a filter time at 17. The value 127 marks an empty entry.
''' DE3000_Load rebuilds the tree and the button states from these arrays, and every edit handler
''' writes to the arrays and then calls DE3000_Load again to refresh the view.
''' </summary>
Public Class ControlDE3000
    ''' <summary>
    ''' Master addresses in the order their tree nodes were added, so master(z) is the address shown
    ''' by TreeView1.Nodes(z); 127 marks an unused entry.
    ''' </summary>
    Dim master(31) As Integer
    Dim master_cnt As Integer = 0
    ''' <summary>
    ''' Counts the diagnostic slave as well as the ordinary slaves, so the limits checked in
    ''' DE3000_Load include it.
    ''' </summary>
    Dim slave_cnt As Integer = 0
    Dim master_bool As Boolean
    Dim slave_bool As Boolean
    ''' <summary>
    ''' Slave_Add and Master_add hold the raw, then rounded, text from the input dialogs of
    ''' Button1_Click and Button3_Click.
    ''' </summary>
    Dim Slave_Add As String
    Dim Master_add As String
    ''' <summary>
    ''' Set by DE3000_Load when a diagnostic slave is configured, and read there to pick the slave
    ''' limit and to lock Button3.
    ''' </summary>
    Dim Diagslave As Boolean


    '----------------------------------------------------------------------------------------
    'load the device specific configuration
    '----------------------------------------------------------------------------------------
    Private Sub DE3000_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every exception is swallowed, so a failure part way through leaves the tree only partly
        ' built.
        Try
            Dim x, y, z As Integer

            ' clear treeview
            TreeView1.Nodes.Clear()

            ' Rebuilding the tree drops the selection, so Remove stays off until
            ' TreeView1_AfterSelect sees a slave node again.
            Button2.Enabled = False


            ' clear array
            For x = 0 To 31
                master(x) = 127
            Next
            ' init variable
            master_cnt = 0
            slave_cnt = 0

            Diagslave = False
            ' A diagnostic slave entry below 127 means one is set, and its master always becomes
            ' tree node 0.
            If (de_konfig_buf1(12, FormMainTemplate.CurrentForm) < 127) Then
                TreeView1.Nodes.Add("DP Mastersystem Addr." & de_konfig_buf1(11, FormMainTemplate.CurrentForm))
                master(master_cnt) = de_konfig_buf1(11, FormMainTemplate.CurrentForm)
                TreeView1.Nodes(master_cnt).Nodes.Add("DP Diag. Slave Addr." & de_konfig_buf1(12, FormMainTemplate.CurrentForm))
                slave_cnt += 1
                master_cnt += 1
                Diagslave = True
            End If


            ' put all configured slaves to treeview
            For x = 0 To 125
                ' The outer loop walks addresses 0 to 125 and the inner loop scans all 32 slots,
                ' so slaves appear in ascending address order whatever slot holds them.
                For y = 0 To 31
                    If (de_konfig_buf2(y, FormMainTemplate.CurrentForm) = x) Then
                        slave_cnt += 1
                        master_bool = False
                        ' Finds the node of an already listed master; z equals the node index
                        ' because master and the tree nodes grow together.
                        For z = 0 To 31
                            If (master(z) = de_konfig_buf3(y, FormMainTemplate.CurrentForm)) Then
                                master_bool = True
                                TreeView1.Nodes(z).Nodes.Add("DP Slave Addr." & de_konfig_buf2(y, FormMainTemplate.CurrentForm))
                                Exit For
                            End If
                        Next

                        ' An unseen master gets a new node at index master_cnt, and its address is
                        ' recorded at that same index so later slaves can find it.
                        If (master_bool = False) Then
                            TreeView1.Nodes.Add("DP Mastersystem Addr." & de_konfig_buf3(y, FormMainTemplate.CurrentForm))
                            master(master_cnt) = de_konfig_buf3(y, FormMainTemplate.CurrentForm)
                            TreeView1.Nodes(master_cnt).Nodes.Add("DP Slave Addr." & de_konfig_buf2(y, FormMainTemplate.CurrentForm))
                            master_cnt += 1
                        End If


                    End If
                Next
            Next


            ' The placeholder node is added only when the tree is otherwise empty, so it never
            ' shifts the master node indexes.
            If slave_cnt = 0 Then
                TreeView1.Nodes.Add("No DP-Slave configured")
            End If

            TreeView1.ExpandAll()

            ' Codes &H33 to &H36 allow 4 ordinary slaves, &H32 allows 8 slaves in total, and any
            ' other code allows 1. Example: a diagnostic slave plus 3 slaves gives slave_cnt 4,
            ' which is below 5, so Add stays on.
            If (de_konfig_buf1(9, FormMainTemplate.CurrentForm) = &H33) Then
                If Diagslave And slave_cnt >= 5 Then
                    Button1.Enabled = False
                ElseIf Not Diagslave And slave_cnt >= 4 Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If
            ElseIf (de_konfig_buf1(9, FormMainTemplate.CurrentForm) = &H34) Then
                If Diagslave And slave_cnt >= 5 Then
                    Button1.Enabled = False
                ElseIf Not Diagslave And slave_cnt >= 4 Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If
            ElseIf (de_konfig_buf1(9, FormMainTemplate.CurrentForm) = &H35) Then
                If Diagslave And slave_cnt >= 5 Then
                    Button1.Enabled = False
                ElseIf Not Diagslave And slave_cnt >= 4 Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If
            ElseIf (de_konfig_buf1(9, FormMainTemplate.CurrentForm) = &H36) Then
                If Diagslave And slave_cnt >= 5 Then
                    Button1.Enabled = False
                ElseIf Not Diagslave And slave_cnt >= 4 Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If
            ElseIf (de_konfig_buf1(9, FormMainTemplate.CurrentForm) = &H32) Then
                If slave_cnt >= 8 Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If
            Else
                If Diagslave And slave_cnt >= 2 Then
                    Button1.Enabled = False
                ElseIf Not Diagslave And slave_cnt >= 1 Then
                    Button1.Enabled = False
                Else
                    Button1.Enabled = True
                End If
            End If

            ' At most one diagnostic slave can be configured, so its Add button is off while one
            ' exists.
            If (Diagslave = True) Then
                Button3.Enabled = False
            Else
                Button3.Enabled = True
            End If

            ' The stored byte is in tenths of a second, so 20 shows as 2.0.
            NumericUpDown1.Value = de_konfig_buf1(17, FormMainTemplate.CurrentForm) / 10


        Catch ex As Exception
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim x, y As Integer

        Try
            Slave_Add = InputBox("Please enter DP-Slaveaddress", "DP-Slaveaddress", "127")

            ' Cancel or an empty entry returns "", which skips all changes, but the form is still
            ' reloaded.
            If Slave_Add <> "" Then
                Try
                    ' Rounds to a whole number before the range check, so "3.6" becomes "4"; text
                    ' that is not a number throws and ends at "Wrong input!".
                    Slave_Add = CStr(Math.Round(CDbl(Slave_Add)))
                    ' Only addresses 0 to 125 pass, which keeps 126 and 127 out. 127 is the empty
                    ' marker.
                    If (CDbl(Slave_Add) < 126) Then
                        Master_add = InputBox("Please enter DP-Masteraddress", "DP-Masteraddress", "2")

                        If Master_add <> "" Then
                            Try
                                Master_add = CStr(Math.Round(CDbl(Master_add)))
                                If (CDbl(Master_add) < 126) Then
                                    slave_bool = False

                                    ' check address 
                                    For x = 0 To 31
                                        ' The new address is compared with every slave slot and
                                        ' with the diagnostic slave; master addresses are not
                                        ' checked.
                                        If (de_konfig_buf2(x, FormMainTemplate.CurrentForm) = CDbl(Slave_Add)) Then
                                            ShowMessageBox("DP-Address already exists!", MsgBoxStyle.OkOnly, "")
                                            slave_bool = True
                                        End If
                                    Next

                                    If de_konfig_buf1(12, FormMainTemplate.CurrentForm) = CDbl(Slave_Add) Then
                                        ShowMessageBox("DP-Address already exists!", MsgBoxStyle.OkOnly, "")
                                        slave_bool = True
                                    End If

                                    If Not slave_bool Then
                                        ' convert to byte value
                                        For y = 0 To 31
                                            ' Takes the first empty slot. If all 32 slots are
                                            ' used, nothing is stored and no message appears.
                                            If (de_konfig_buf2(y, FormMainTemplate.CurrentForm) = 127) Then
                                                ' A negative address passes the earlier check but
                                                ' makes CByte throw, which ends at "Wrong input!".
                                                de_konfig_buf2(y, FormMainTemplate.CurrentForm) = CByte(Slave_Add)
                                                de_konfig_buf3(y, FormMainTemplate.CurrentForm) = CByte(Master_add)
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

            ' The tree and the button limits are rebuilt from the arrays after every attempt,
            ' whether or not anything was stored.
            DE3000_Load(Me, EventArgs.Empty)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim x, adress As Integer
            Dim parse As String

            ' "DP Diag. Slave Addr." does not contain "DP Slave Addr.", so this branch only
            ' matches ordinary slaves.
            If (TreeView1.SelectedNode.Text.Contains("DP Slave Addr.")) Then
                parse = TreeView1.SelectedNode.Text
                ' Removing the 14 characters of "DP Slave Addr." leaves only the address digits of
                ' the node text.
                adress = CInt(parse.Remove(0, 14))

                adress = CByte(adress)

                For x = 0 To 31
                    If (de_konfig_buf2(x, FormMainTemplate.CurrentForm) = adress) Then
                        ' Clearing buf2 alone frees the slot. The stale master in buf3 is ignored
                        ' because DE3000_Load only reads buf3 for slots that hold a slave.
                        de_konfig_buf2(x, FormMainTemplate.CurrentForm) = 127
                    End If
                Next

            ElseIf (TreeView1.SelectedNode.Text.Contains("DP Diag. Slave Addr.")) Then

                ' Only the diagnostic slave address is cleared; buf1 index 11 keeps its old
                ' master, but DE3000_Load shows no master node once index 12 is 127.
                de_konfig_buf1(12, FormMainTemplate.CurrentForm) = 127

            End If

            DE3000_Load(Me, EventArgs.Empty)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        Try

            ' Both slave and diagnostic slave nodes can be removed, while master and placeholder
            ' nodes cannot.
            If TreeView1.SelectedNode.Text.Contains("DP Slave Addr.") Or TreeView1.SelectedNode.Text.Contains("DP Diag. Slave Addr.") Then
                Button2.Enabled = True
            Else
                Button2.Enabled = False
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sets the single diagnostic slave with the same input, rounding and duplicate checks as
    ''' Button1_Click.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim x As Integer

        Try
            Slave_Add = InputBox("Please enter Diagslaveaddress", "Diagslaveaddress", "127")

            If Slave_Add <> "" Then
                Try
                    Slave_Add = CStr(Math.Round(CDbl(Slave_Add)))
                    If (CDbl(Slave_Add) < 126) Then
                        Master_add = InputBox("Please enter Diagslave DP-Masteraddress", "DP-Masteraddress", "2")

                        If Master_add <> "" Then
                            Try
                                Master_add = CStr(Math.Round(CDbl(Master_add)))
                                If (CDbl(Master_add) < 126) Then
                                    slave_bool = False

                                    ' check address 
                                    For x = 0 To 31
                                        If (de_konfig_buf2(x, FormMainTemplate.CurrentForm) = CDbl(Slave_Add)) Then
                                            ShowMessageBox("DP-Address already exists!", MsgBoxStyle.OkOnly, "")
                                            slave_bool = True
                                        End If
                                    Next

                                    If de_konfig_buf1(12, FormMainTemplate.CurrentForm) = CDbl(Slave_Add) Then
                                        ShowMessageBox("DP-Address already exists!", MsgBoxStyle.OkOnly, "")
                                        slave_bool = True
                                    End If

                                    If Not slave_bool Then
                                        ' convert to byte value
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


    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Try

            ' Values below 0.1 second are rejected and reset to 2 seconds; setting Value raises
            ' this handler again, which then stores 20.
            If (CDbl(NumericUpDown1.Value) >= 0.1) Then
                ' Multiplies by 10 to store tenths of a second, so 1.5 becomes 15.
                de_konfig_buf1(17, FormMainTemplate.CurrentForm) = CByte(NumericUpDown1.Value * 10)
            Else
                ShowMessageBox("Min. 0,1 Sec. Filtertime!", MsgBoxStyle.OkOnly, "")
                NumericUpDown1.Value = 2
            End If

        Catch ex As Exception
        End Try
    End Sub


    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter
    End Sub

End Class
