' Edits the radio settings kept in the shared buffers de_konfig_buf1, de_konfig_buf4,
' de_konfig_buf5 and de_konfig_buf6, always at the column CurrentForm. RADIO_Load reads those
' bytes into the controls and decides which controls are visible, editable and enabled. The
' address, partner-list and relay handlers write the buffers first and then call RADIO_Load again,
' so the display is rebuilt from the stored bytes rather than from the typed text. Partner
' addresses live in the 32 slots of de_konfig_buf5, where any value above 99 marks a free slot,
' and anz_slaves carries the count shown by the last load to the add and remove logic.
Imports DravoRix.FormMainTemplate

Public Class ControlRadio
    ''' <summary>
    ''' Count of partner addresses the last RADIO_Load wrote into TB_Partneradresse; reset at the
    ''' start of each load and used both to cap Button1 and to enable Button_remove.
    ''' </summary>
    Dim anz_slaves As Integer = 0

    ''' <summary>
    ''' Rebuilds every control from the buffers; besides the Load event it is called after each
    ''' stored edit so that rejected or unformatted text is overwritten. Any exception ends the load
    ''' silently.
    ''' </summary>
    Private Sub RADIO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The whole radio group is hidden and nothing below is loaded when byte 0 of buf6
            ' exceeds 49, or when byte 0 is at least 49, byte 1 at least 56 and byte 3 above 52.
            If ((de_konfig_buf6(0, CurrentForm) >= 49 And de_konfig_buf6(1, CurrentForm) >= 56 And de_konfig_buf6(3, CurrentForm) > 52) Or de_konfig_buf6(0, CurrentForm) > 49) Then
                GroupBoxRadio.Enabled = False
                GroupBoxRadio.Visible = False
            Else
                GroupBoxRadio.Enabled = True
                GroupBoxRadio.Visible = True
                ' Layout is suspended while many control properties change and resumed once at the
                ' end of this branch.
                Me.SuspendLayout()

                anz_slaves = 0
                TB_Partneradresse.Clear()
                Dim x As Integer
                ' VB binds And tighter than Or, so this is five alternatives: buf4(9)='A' with
                ' master byte buf1(5)=0, buf1(6)='2' with buf1(16)=8, or buf1(6) of '4', 'U' or
                ' '6' with buf1(5)=0. In each case the full partner list from buf5 is shown.
                If de_konfig_buf4(9, CurrentForm) = Asc("A") And de_konfig_buf1(5, CurrentForm) = 0 Or de_konfig_buf1(6, CurrentForm) = Asc("2") And de_konfig_buf1(16, CurrentForm) = 8 Or de_konfig_buf1(6, CurrentForm) = Asc("4") And de_konfig_buf1(5, CurrentForm) = 0 Or de_konfig_buf1(6, CurrentForm) = Asc("U") And de_konfig_buf1(5, CurrentForm) = 0 Or de_konfig_buf1(6, CurrentForm) = Asc("6") And de_konfig_buf1(5, CurrentForm) = 0 Then
                    For x = 0 To 31
                        ' Slots holding more than 99 are free and skipped, so only real addresses
                        ' are listed and counted.
                        If de_konfig_buf5(x, CurrentForm) <= 99 Then
                            If x > 0 And anz_slaves > 0 Then
                                TB_Partneradresse.AppendText(", ")
                                ' Line breaks depend on the slot index, not the count; with
                                ' contiguous slots this gives eight addresses per line, e.g. slot
                                ' 8 starts the second line after ", ".
                                If x = 8 Or x = 16 Or x = 24 Then
                                    TB_Partneradresse.AppendText(vbNewLine)
                                End If
                            End If
                            ' Addresses are shown with two digits: 7 appears as "07", 12 as "12".
                            If de_konfig_buf5(x, CurrentForm) < 10 Then
                                TB_Partneradresse.AppendText("0")
                            End If
                            anz_slaves += 1
                            TB_Partneradresse.AppendText(de_konfig_buf5(x, CurrentForm))
                        End If
                    Next
                ElseIf de_konfig_buf4(9, CurrentForm) = Asc("A") And de_konfig_buf1(5, CurrentForm) > 0 Then
                    If de_konfig_buf5(0, CurrentForm) < 10 Then
                        TB_Partneradresse.AppendText("0")
                    End If
                    TB_Partneradresse.AppendText(de_konfig_buf5(0, CurrentForm))
                    anz_slaves += 1
                Else
                    ' In every other combination the single partner address is byte 2 of buf1,
                    ' shown with the same two-digit padding.
                    If de_konfig_buf1(2, CurrentForm) < 10 Then
                        TB_Partneradresse.AppendText("0")
                    End If
                    TB_Partneradresse.AppendText(de_konfig_buf1(2, CurrentForm))
                    anz_slaves += 1
                End If

                TB_Stationsadresse.Clear()
                If de_konfig_buf1(1, CurrentForm) < 10 Then
                    TB_Stationsadresse.AppendText("0")
                End If
                TB_Stationsadresse.AppendText(de_konfig_buf1(1, CurrentForm))
                ' Byte 5 of buf1 holds the role: zero is shown as master, any positive value as
                ' slave.
                If de_konfig_buf1(5, CurrentForm) > 0 Then
                    RB_Master.Checked = False
                    RB_Slave.Checked = True
                ElseIf de_konfig_buf1(5, CurrentForm) = 0 Then
                    RB_Master.Checked = True
                    RB_Slave.Checked = False
                End If

                ' When buf4(9) is 'A' and buf1(6) is not '3', neither branch matches and the radio
                ' buttons keep their previous visibility.
                If de_konfig_buf1(6, CurrentForm) <> Asc("3") And de_konfig_buf4(9, CurrentForm) <> Asc("A") Then
                    RB_Master.Visible = True
                    RB_Slave.Visible = True
                ElseIf de_konfig_buf1(6, CurrentForm) = Asc("3") Then
                    RB_Master.Visible = False
                    RB_Slave.Visible = False
                End If

                Button1.Visible = True
                Button_remove.Visible = True
                ' In the multi-partner modes the list box is read-only and edited only through
                ' Button1 and Button_remove; Button1 is then disabled once the count reaches a cap
                ' chosen by bytes 9 and 8 of buf1.
                If de_konfig_buf1(6, CurrentForm) = Asc("3") And de_konfig_buf4(9, CurrentForm) = Asc("A") And de_konfig_buf1(5, CurrentForm) = 0 Then
                    Button1.Enabled = True
                    TB_Partneradresse.Multiline = True
                    TB_Partneradresse.ReadOnly = True
                    TB_Stationsadresse.ReadOnly = False
                    ' Example: buf1(9)='3', buf1(8)='0' and three listed partners reach the cap of
                    ' 3, so adding is blocked; with two partners Button1 stays enabled.
                    If de_konfig_buf1(9, CurrentForm) = Asc("2") And de_konfig_buf1(8, CurrentForm) = Asc("0") And anz_slaves >= 7 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) = Asc("2") And de_konfig_buf1(8, CurrentForm) = Asc("1") And anz_slaves >= 4 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) = Asc("3") And de_konfig_buf1(8, CurrentForm) = Asc("1") And anz_slaves >= 4 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) = Asc("3") And de_konfig_buf1(8, CurrentForm) = Asc("0") And anz_slaves >= 3 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) > Asc("4") And anz_slaves >= 1 Then
                        Button1.Enabled = False
                    End If
                ElseIf de_konfig_buf1(6, CurrentForm) = Asc("4") And de_konfig_buf1(5, CurrentForm) = 0 And de_konfig_buf1(7, CurrentForm) <> Asc("U") Then
                    Button1.Enabled = True
                    TB_Partneradresse.Multiline = True
                    TB_Partneradresse.ReadOnly = True
                    TB_Stationsadresse.ReadOnly = False
                    If de_konfig_buf1(9, CurrentForm) = Asc("2") And de_konfig_buf1(8, CurrentForm) = Asc("1") And anz_slaves >= 4 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) = Asc("2") And de_konfig_buf1(8, CurrentForm) = Asc("0") And anz_slaves >= 3 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) = Asc("3") And de_konfig_buf1(8, CurrentForm) = Asc("1") And anz_slaves >= 4 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) = Asc("3") And de_konfig_buf1(8, CurrentForm) = Asc("0") And anz_slaves >= 3 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) > Asc("4") And anz_slaves >= 1 Then
                        Button1.Enabled = False
                    End If

                ElseIf de_konfig_buf1(6, CurrentForm) = Asc("U") And de_konfig_buf1(5, CurrentForm) = 0 And de_konfig_buf1(7, CurrentForm) <> Asc("U") Then
                    Button1.Enabled = True
                    TB_Partneradresse.Multiline = True
                    TB_Partneradresse.ReadOnly = True
                    TB_Stationsadresse.ReadOnly = False
                    If de_konfig_buf1(9, CurrentForm) = Asc("2") And de_konfig_buf1(8, CurrentForm) = Asc("1") And anz_slaves >= 4 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) = Asc("2") And de_konfig_buf1(8, CurrentForm) = Asc("0") And anz_slaves >= 3 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) = Asc("3") And de_konfig_buf1(8, CurrentForm) = Asc("1") And anz_slaves >= 4 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) = Asc("3") And de_konfig_buf1(8, CurrentForm) = Asc("0") And anz_slaves >= 3 Then
                        Button1.Enabled = False
                    ElseIf de_konfig_buf1(9, CurrentForm) > Asc("4") And anz_slaves >= 1 Then
                        Button1.Enabled = False
                    End If

                ElseIf de_konfig_buf1(6, CurrentForm) = Asc("4") And de_konfig_buf1(5, CurrentForm) = 0 And de_konfig_buf1(7, CurrentForm) = Asc("U") Then
                    Button1.Enabled = True
                    TB_Partneradresse.Multiline = True
                    TB_Partneradresse.ReadOnly = True
                    TB_Stationsadresse.ReadOnly = False
                    If de_konfig_buf1(9, CurrentForm) = Asc("2") And anz_slaves >= 8 Then
                        Button1.Enabled = False
                    End If
                ElseIf de_konfig_buf1(6, CurrentForm) = Asc("6") And de_konfig_buf1(5, CurrentForm) = 0 Then
                    Button1.Enabled = True
                    TB_Partneradresse.Multiline = True
                    TB_Partneradresse.ReadOnly = True
                    TB_Stationsadresse.ReadOnly = False
                    If de_konfig_buf1(9, CurrentForm) = Asc("2") And anz_slaves >= 8 Then
                        Button1.Enabled = False
                    End If
                Else
                    ' Remaining modes use a single partner address: the add and remove buttons are
                    ' hidden and the partner box becomes a one-line editable field handled by
                    ' TB_Partneradresse_Leave.
                    Button1.Enabled = False
                    Button1.Visible = False
                    Button_remove.Visible = False
                    TB_Partneradresse.Multiline = False
                    TB_Partneradresse.ReadOnly = False
                    TB_Stationsadresse.ReadOnly = False
                End If

                ' In the single-address branches anz_slaves is always 1, so Button_remove is
                ' enabled there even when it is hidden.
                If anz_slaves = 0 Then
                    Button_remove.Enabled = False
                Else
                    Button_remove.Enabled = True
                End If

                CB_Relais.Items.Clear()
                Dim z As Integer
                CB_Relais.Items.Add("Off")
                ' Index z maps to z times 50 ms, so index 4 shows "200 ms" and index 99 "4950 ms";
                ' index 0 is "Off".
                For z = 1 To 99
                    CB_Relais.Items.Add((z * 50) & " ms")
                Next z
                ' The stored byte is used directly as the list index; a value above 99 lies
                ' outside the 100 items, so the assignment throws and the outer Catch ends the
                ' load here.
                CB_Relais.SelectedIndex = de_konfig_buf1(27, CurrentForm)

                Dim str As String = ""
                ' Bytes 25 to 31 of buf6 are each turned into one character, giving a
                ' seven-character label text.
                For z = 25 To 31
                    str = str & Chr(de_konfig_buf6(z, CurrentForm))
                Next z
                LabelRadioModuleVersionValue.Text = str

                Me.ResumeLayout()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Asks for one new partner address, rejects duplicates, stores it in the first free slot of
    ''' buf5 and reloads to show it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Input As String
        Dim flag As Boolean = False
        Dim k As Integer
        Try
            Input = InputBox("New partneradress:", "Partneradress", "2")
            If Input <> "" Then
                Try
                    ' Text is first checked as a number, then converted to a byte: "abc" or "-5"
                    ' throws and reports "Wrong Input!", while "99.6" passes CDbl but rounds to
                    ' 100 and is rejected as a wrong address.
                    If CDbl(Input) < 100 Then
                        If CByte(Input) < 100 And CByte(Input) >= 0 Then
                            ' Every slot is checked, free ones included, so an address already
                            ' present anywhere counts as a duplicate.
                            For k = 0 To 31
                                If de_konfig_buf5(k, CurrentForm) = CByte(Input) Then
                                    flag = True
                                End If
                            Next

                            If flag = False Then
                                ' Only the first free slot is written; if all 32 slots hold
                                ' addresses, nothing is stored and no message is shown.
                                For k = 0 To 31
                                    If de_konfig_buf5(k, CurrentForm) > 99 Then
                                        de_konfig_buf5(k, CurrentForm) = CByte(Input)
                                        Exit For
                                    End If
                                Next
                            Else
                                ShowMessageBox("Partneradress alredy exists", vbOKOnly, "")
                            End If
                        Else
                            ShowMessageBox("Wrong Partneradress!", vbOKOnly, "")
                        End If
                    Else
                        ShowMessageBox("Wrong Partneradress!", vbOKOnly, "")
                    End If
                    ' The reload runs only when the inner block completes; after a conversion
                    ' error the display is not rebuilt.
                    Call RADIO_Load(Me, System.EventArgs.Empty)
                Catch ex As Exception
                    ShowMessageBox("Wrong Input!", vbOKOnly, "")
                End Try
            Else
                ShowMessageBox("Wrong Partneradress!", vbOKOnly, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same validation as Button_remove_Click but only marks every matching slot free with
    ''' 255, leaving gaps in buf5 without moving later entries.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Dim Input As String
        Dim flag As Boolean = False
        Dim k As Integer
        Try
            Input = InputBox("Remove partneradress:", "Partneradress", "")
            If Input <> "" Then
                Try
                    If CDbl(Input) < 100 Then
                        If CByte(Input) < 100 And CByte(Input) >= 0 Then
                            For k = 0 To 31
                                If de_konfig_buf5(k, CurrentForm) = CByte(Input) Then
                                    flag = True
                                End If
                            Next
                            If flag = False Then
                                ShowMessageBox("Partneradress didn't exist", vbOKOnly, "")
                            Else
                                For k = 0 To 31
                                    If de_konfig_buf5(k, CurrentForm) = CByte(Input) Then
                                        de_konfig_buf5(k, CurrentForm) = 255
                                    End If
                                Next
                            End If
                        Else
                            ShowMessageBox("Wrong Partneradress!", vbOKOnly, "")
                        End If
                    Else
                        ShowMessageBox("Wrong Partneradress!", vbOKOnly, "")
                    End If
                Catch ex As Exception
                    ShowMessageBox("Wrong Input!", vbOKOnly, "")
                End Try
            Else
                ShowMessageBox("Wrong Partneradress!", vbOKOnly, "")
            End If

            Call RADIO_Load(Me, System.EventArgs.Empty)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores a typed single partner address when focus leaves the box; rejected text is replaced
    ''' by the stored value.
    ''' </summary>
    Private Sub TB_Partneradresse_Leave(sender As Object, e As EventArgs) Handles TB_Partneradresse.Leave

        Try
            ' A read-only box shows the partner list, which is edited through Add and Remove.
            If TB_Partneradresse.ReadOnly Then Exit Sub
            ' For every combination except buf1(6)='3' with buf4(9)='A', the typed address goes to
            ' byte 2 of buf1.
            If de_konfig_buf1(6, CurrentForm) <> Asc("3") Or de_konfig_buf4(9, CurrentForm) <> Asc("A") Then
                Try
                    If TB_Partneradresse.Text.Length > 0 Then
                        If CDbl(TB_Partneradresse.Text) < 100 Then
                            de_konfig_buf1(2, CurrentForm) = CByte(TB_Partneradresse.Text)
                            ' With buf1(6)='2' and buf1(16)=8, load lists buf5, so the first slot
                            ' is kept equal to the typed address.
                            If de_konfig_buf1(6, CurrentForm) = Asc("2") And de_konfig_buf1(16, CurrentForm) = 8 Then
                                de_konfig_buf5(0, CurrentForm) = CByte(TB_Partneradresse.Text)
                            End If
                            Call RADIO_Load(Me, System.EventArgs.Empty)
                        Else
                            ' Values of 100 or more restore the previous stored address in
                            ' two-digit form before the message, so the box never keeps unsaved
                            ' text.
                            TB_Partneradresse.Clear()
                            If de_konfig_buf1(2, CurrentForm) < 10 Then
                                TB_Partneradresse.AppendText("0")
                            End If
                            TB_Partneradresse.AppendText(de_konfig_buf1(2, CurrentForm))
                            ShowMessageBox("Wrong input!", vbOKOnly, "")
                        End If
                    End If
                Catch ex As Exception
                    TB_Partneradresse.Clear()
                    If de_konfig_buf1(2, CurrentForm) < 10 Then
                        TB_Partneradresse.AppendText("0")
                    End If
                    TB_Partneradresse.AppendText(de_konfig_buf1(2, CurrentForm))
                    ShowMessageBox("Wrong input!", vbOKOnly, "")
                End Try
            End If

            ' For buf1(6)='3' with buf4(9)='A' the address is written to both byte 2 of buf1 and
            ' the first slot of buf5, and on error the box is restored from buf5 rather than buf1.
            If de_konfig_buf1(6, CurrentForm) = Asc("3") And de_konfig_buf4(9, CurrentForm) = Asc("A") Then
                Try
                    If TB_Partneradresse.Text.Length > 0 Then
                        If CDbl(TB_Partneradresse.Text) < 100 Then
                            de_konfig_buf1(2, CurrentForm) = CByte(TB_Partneradresse.Text)
                            de_konfig_buf5(0, CurrentForm) = CByte(TB_Partneradresse.Text)
                            Call RADIO_Load(Me, System.EventArgs.Empty)
                        Else
                            TB_Partneradresse.Clear()
                            If de_konfig_buf5(0, CurrentForm) < 10 Then
                                TB_Partneradresse.AppendText("0")
                            End If
                            TB_Partneradresse.AppendText(de_konfig_buf5(0, CurrentForm))
                            ShowMessageBox("Wrong input!", vbOKOnly, "")
                        End If
                    End If
                Catch ex As Exception
                    TB_Partneradresse.Clear()
                    If de_konfig_buf5(0, CurrentForm) < 10 Then
                        TB_Partneradresse.AppendText("0")
                    End If
                    TB_Partneradresse.AppendText(de_konfig_buf5(0, CurrentForm))
                    ShowMessageBox("Wrong input!", vbOKOnly, "")
                End Try
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Stores the station address in byte 1 of buf1 when focus leaves; it must lie strictly between
    ''' 0 and 100, so "0" is rejected and "5" is stored and redisplayed as "05".
    ''' </summary>
    Private Sub TB_Stationsadresse_Leave(sender As Object, e As EventArgs) Handles TB_Stationsadresse.Leave

        Try
            If TB_Stationsadresse.Text.Length > 0 Then
                ' Non-numeric text makes CDbl throw; the Catch restores the stored value and shows
                ' the same message as a range failure.
                If CDbl(TB_Stationsadresse.Text) < 100 And CDbl(TB_Stationsadresse.Text) > 0 Then
                    de_konfig_buf1(1, CurrentForm) = CByte(TB_Stationsadresse.Text)
                    Call RADIO_Load(Me, System.EventArgs.Empty)
                Else
                    TB_Stationsadresse.Clear()
                    If de_konfig_buf1(1, CurrentForm) < 10 Then
                        TB_Stationsadresse.AppendText("0")
                    End If
                    TB_Stationsadresse.AppendText(de_konfig_buf1(1, CurrentForm))
                    ShowMessageBox("Wrong input!", vbOKOnly, "")
                End If
            End If
        Catch ex As Exception
            TB_Stationsadresse.Clear()
            If de_konfig_buf1(1, CurrentForm) < 10 Then
                TB_Stationsadresse.AppendText("0")
            End If
            TB_Stationsadresse.AppendText(de_konfig_buf1(1, CurrentForm))
            ShowMessageBox("Wrong input!", vbOKOnly, "")
        End Try

    End Sub

    ''' <summary>
    ''' Runs on Click, after the button has changed its Checked state, and writes the role byte:
    ''' checked master stores 0, otherwise 1. No reload is done, only a reminder message.
    ''' </summary>
    Private Sub RB_Master_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Master.Click
        Try
            If RB_Master.Checked Then
                de_konfig_buf1(5, CurrentForm) = 0
            Else
                de_konfig_buf1(5, CurrentForm) = 1
            End If
            ShowMessageBox("After changing Master/Slave role please press 'Download parameter' and reconnect.", vbOKOnly, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the master handler: checked slave stores 1 in byte 5 of buf1, otherwise 0.
    ''' </summary>
    Private Sub RB_Slave_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Slave.Click
        Try
            If RB_Slave.Checked Then
                de_konfig_buf1(5, CurrentForm) = 1
            Else
                de_konfig_buf1(5, CurrentForm) = 0
            End If
            ShowMessageBox("After changing Master/Slave role please press 'Download parameter' and reconnect.", vbOKOnly, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Removes every slot holding the entered address and then packs the remaining addresses to the
    ''' front of buf5 so that Button1 and the line breaks in RADIO_Load see contiguous slots.
    ''' </summary>
    Private Sub Button_remove_Click(sender As Object, e As EventArgs) Handles Button_remove.Click
        Dim Input As String
        Dim flag As Boolean = False
        Dim k As Integer
        Dim l As Integer = 0
        Try
            Input = InputBox("Remove partneradress:", "Partneradress", "")
            If Input <> "" Then
                Try
                    If CDbl(Input) < 100 Then
                        If CByte(Input) < 100 And CByte(Input) >= 0 Then
                            For k = 0 To 31
                                If de_konfig_buf5(k, CurrentForm) = CByte(Input) Then
                                    flag = True
                                End If
                            Next
                            If flag = False Then
                                ShowMessageBox("Partneradress didn't exist", vbOKOnly, "")
                            Else
                                For k = 0 To 31
                                    If de_konfig_buf5(k, CurrentForm) = CByte(Input) Then
                                        de_konfig_buf5(k, CurrentForm) = 255
                                    End If
                                Next
                                ' Compaction keeps order: l is the next slot to fill. Example:
                                ' slots 03, 255, 12, 20 become 03, 12, 20, 255; k=2 moves 12 to
                                ' slot 1 and frees slot 2.
                                For k = 0 To 31
                                    If de_konfig_buf5(k, CurrentForm) <> 255 Then
                                        If k = l Then
                                            l = l + 1
                                        Else
                                            de_konfig_buf5(l, CurrentForm) = de_konfig_buf5(k, CurrentForm)
                                            de_konfig_buf5(k, CurrentForm) = 255
                                            l = l + 1
                                        End If
                                    End If
                                Next
                            End If
                        Else
                            ShowMessageBox("Wrong Partneradress!", vbOKOnly, "")
                        End If
                    Else
                        ShowMessageBox("Wrong Partneradress!", vbOKOnly, "")
                    End If
                Catch ex As Exception
                    ShowMessageBox("Wrong Input!", vbOKOnly, "")
                End Try
            Else
                ShowMessageBox("Wrong Partneradress!", vbOKOnly, "")
            End If
            ' The reload runs after every outcome, including rejected input, so the list always
            ' reflects buf5.
            Call RADIO_Load(Me, System.EventArgs.Empty)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the list loses focus, not on each selection change; the chosen index becomes byte
    ''' 27 of buf1.
    ''' </summary>
    Private Sub CB_Relais_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Relais.Leave
        Try
            ' An index of -1, meaning nothing selected, is not stored; the reload then reselects
            ' the stored index.
            If CB_Relais.SelectedIndex >= 0 And CB_Relais.SelectedIndex <= 99 Then
                de_konfig_buf1(27, CurrentForm) = CB_Relais.SelectedIndex
            End If
            Call RADIO_Load(Me, System.EventArgs.Empty)
        Catch ex As Exception
        End Try
    End Sub

End Class
