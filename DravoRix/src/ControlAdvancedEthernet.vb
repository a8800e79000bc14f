''' <summary>
''' Shows and edits the Ethernet settings held in the per-form byte buffers de_konfig_buf10 and
''' de_konfig_buf1, both indexed by FormMainTemplate.CurrentForm. Ethernet_Load reads the bytes into
''' the controls. Each edit handler writes its value back, and all but the UDP repeat-time handler
''' then call Ethernet_Load again, so the screen is rebuilt from the stored bytes. In
''' de_konfig_buf10, bytes 19–22 hold the IP address, 8–11 the subnet mask, 14 the DHCP flag, 15–16
''' the VLAN tag marker, and 17–18 the priority and VLAN ID packed together. Index 4 of
''' de_konfig_buf1 holds the UDP repeat time.
''' </summary>
Public Class ControlAdvancedEthernet
    Private Sub Ethernet_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any exception here is swallowed, so whatever statements ran before the failure keep
        ' their effect and the rest are skipped.
        Try
            Dim IP As String = ""

            IP &= de_konfig_buf10(19, FormMainTemplate.CurrentForm)
            IP &= "."
            IP &= de_konfig_buf10(20, FormMainTemplate.CurrentForm)
            IP &= "."
            IP &= de_konfig_buf10(21, FormMainTemplate.CurrentForm)
            IP &= "."
            IP &= de_konfig_buf10(22, FormMainTemplate.CurrentForm)
            TextBox2.Text = IP
            Dim SUB_MASK As String = ""
            SUB_MASK &= de_konfig_buf10(8, FormMainTemplate.CurrentForm)
            SUB_MASK &= "."
            SUB_MASK &= de_konfig_buf10(9, FormMainTemplate.CurrentForm)
            SUB_MASK &= "."
            SUB_MASK &= de_konfig_buf10(10, FormMainTemplate.CurrentForm)
            SUB_MASK &= "."
            SUB_MASK &= de_konfig_buf10(11, FormMainTemplate.CurrentForm)
            TB_SubnetMask.Text = SUB_MASK

            ' Any nonzero byte counts as enabled. Setting Checked to the value it already has
            ' raises no CheckedChanged, so the reload calls made by the handlers do not loop.
            If de_konfig_buf10(14, FormMainTemplate.CurrentForm) = 0 Then
                CB_DHCP.Checked = False
            Else
                CB_DHCP.Checked = True
            End If


            ' Any nonzero value in byte 15 counts as VLAN enabled, not just the 0x81 written by
            ' CB_VLAN_CheckedChanged.
            If de_konfig_buf10(15, FormMainTemplate.CurrentForm) = 0 Then
                CB_VLAN.Checked = False
                CB_Prio.Enabled = False
                CB_VLAN_ID.Enabled = False
                Label1.Enabled = False
                LabelVLANID.Enabled = False
            Else
                CB_VLAN.Checked = True
                CB_Prio.Enabled = True
                CB_VLAN_ID.Enabled = True
                Label1.Enabled = True
                LabelVLANID.Enabled = True
            End If

            CB_Prio.Items.Clear()

            For i As Integer = 0 To 7
                CB_Prio.Items.Add(i)
            Next

            CB_VLAN_ID.Items.Clear()
            For i As Integer = 0 To 4095
                CB_VLAN_ID.Items.Add(i)
            Next


            ' Byte 17 packs the priority in bits 7–5 and the top four ID bits in bits 3–0, and bit
            ' 4 is not read. For example, byte 17 = 0xA3 and byte 18 = 0x45 give prio = 0xA0 >> 5
            ' = 5 and vlanId = 3 << 8 + 0x45 = 837.
            Dim prio As Integer
            prio = de_konfig_buf10(17, FormMainTemplate.CurrentForm) And &HE0
            prio = prio >> 5
            CB_Prio.SelectedItem = prio

            Dim vlanId As Integer
            vlanId = de_konfig_buf10(17, FormMainTemplate.CurrentForm) And &HF
            vlanId = vlanId << 8
            vlanId += de_konfig_buf10(18, FormMainTemplate.CurrentForm)

            CB_VLAN_ID.SelectedItem = vlanId

            NumericUpDownUDPRepeatTime.Value = CInt(de_konfig_buf1(4, FormMainTemplate.CurrentForm))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TB_SubnetMask_Leave(sender As Object, e As EventArgs) Handles TB_SubnetMask.Leave
        Try


            ' isIP guarantees four dot-separated parts, so the loop writes exactly bytes 8 to 11.
            If isIP(TB_SubnetMask.Text) Then
                Dim i As Integer = 8


                Dim IPsp As String()
                IPsp = TB_SubnetMask.Text.Split(New Char() {"."c})

                For Each r As String In IPsp
                    de_konfig_buf10(i, FormMainTemplate.CurrentForm) = CType(r, Integer)
                    i += 1
                Next

            Else
                ShowMessageBox("Wrong format", MsgBoxStyle.OkOnly, "")
            End If
            ' Reloading restores the box to the stored mask when the input was rejected.
            Ethernet_Load(Me, EventArgs.Empty)
        Catch ex As Exception
            ShowMessageBox(ex.Message, MsgBoxStyle.OkOnly, "")
            Ethernet_Load(Me, EventArgs.Empty)
        End Try
    End Sub

    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try


            ' Same scheme as the mask handler, writing bytes 19 to 22.
            If isIP(TextBox2.Text) Then
                Dim i As Integer = 19


                Dim IPsp As String()
                IPsp = TextBox2.Text.Split(New Char() {"."c})

                For Each r As String In IPsp
                    de_konfig_buf10(i, FormMainTemplate.CurrentForm) = CType(r, Integer)
                    i += 1
                Next

            Else
                ShowMessageBox("Wrong format", MsgBoxStyle.OkOnly, "")
            End If

            Ethernet_Load(Me, EventArgs.Empty)
        Catch ex As Exception
            ShowMessageBox(ex.Message, MsgBoxStyle.OkOnly, "")
            Ethernet_Load(Me, EventArgs.Empty)
        End Try
    End Sub


    Public Function isIP(ip As String)
        Dim r As New Text.RegularExpressions.Regex(
             "^([1]?\d{1,2}|2[0-4]{1}\d{1}|25[0-5]{1})" &
             "(\.([1]?\d{1,2}|2[0-4]{1}\d{1}|25[0-5]{1})){3}$")
        Return r.IsMatch(ip)
    End Function

    Private Sub CB_DHCP_CheckedChanged(sender As Object, e As EventArgs) Handles CB_DHCP.CheckedChanged
        Try

            If (CB_DHCP.Checked = True) Then
                de_konfig_buf10(14, FormMainTemplate.CurrentForm) = 1
            Else
                de_konfig_buf10(14, FormMainTemplate.CurrentForm) = 0

            End If
            Ethernet_Load(Me, EventArgs.Empty)
        Catch ex As Exception
            Ethernet_Load(Me, EventArgs.Empty)
        End Try
    End Sub

    Private Sub CB_VLAN_CheckedChanged(sender As Object, e As EventArgs) Handles CB_VLAN.CheckedChanged
        Try
            If (CB_VLAN.Checked = True) Then
                ' Bytes 15–16 become 0x81 0x00, the 802.1Q tag type. Clearing the box zeroes both
                ' bytes, and Ethernet_Load then reads VLAN as off.
                de_konfig_buf10(15, FormMainTemplate.CurrentForm) = &H81
                de_konfig_buf10(16, FormMainTemplate.CurrentForm) = 0 'immer null
                CB_Prio.Enabled = True
                CB_VLAN_ID.Enabled = True
                Label1.Enabled = True
                LabelVLANID.Enabled = True
            Else
                de_konfig_buf10(15, FormMainTemplate.CurrentForm) = 0
                de_konfig_buf10(16, FormMainTemplate.CurrentForm) = 0 'immer null
                CB_Prio.Enabled = False
                CB_VLAN_ID.Enabled = False
                Label1.Enabled = False
                LabelVLANID.Enabled = False
            End If
            Ethernet_Load(Me, EventArgs.Empty)
        Catch ex As Exception
            Ethernet_Load(Me, EventArgs.Empty)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on Leave. It replaces bits 7–5 of byte 17 with the chosen priority and keeps the low
    ''' nibble, which holds the ID's upper bits, while bit 4 ends up cleared.
    ''' </summary>
    Private Sub CB_Prio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Prio.Leave

        Dim val As Integer

        val = CB_Prio.SelectedItem
        val = val << 5

        Dim val1 As Integer
        val1 = de_konfig_buf10(17, FormMainTemplate.CurrentForm) And &HF


        val += val1
        de_konfig_buf10(17, FormMainTemplate.CurrentForm) = val
        Ethernet_Load(Me, EventArgs.Empty)

    End Sub

    Private Sub CB_VLAN_ID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_VLAN_ID.Leave
        Try
            ' CDbl throws on non-numeric text, and the catch then reloads the stored values.
            If CDbl(CB_VLAN_ID.Text) <= 4095 And CDbl(CB_VLAN_ID.Text) >= 0 Then

                ' Rebuilds byte 17 from the current priority and the ID's upper four bits, then
                ' writes the low ID byte to 18. For example, prio 5 and ID 837 give byte 17 = 160
                ' + 3 = 0xA3 and byte 18 = 0x45.
                Dim val As Integer

                val = CB_Prio.SelectedItem
                val = val << 5

                Dim val1 As Integer
                val1 = CB_VLAN_ID.SelectedItem And &HFF00
                val1 = val1 >> 8

                val += val1
                de_konfig_buf10(17, FormMainTemplate.CurrentForm) = val

                val1 = CB_VLAN_ID.SelectedItem And &HFF
                de_konfig_buf10(18, FormMainTemplate.CurrentForm) = val1

                Ethernet_Load(Me, EventArgs.Empty)
            End If
        Catch ex As Exception
            Ethernet_Load(Me, EventArgs.Empty)
        End Try

    End Sub

    Private Sub NumericUpDownUDPRepeatTime_Leave(sender As Object, e As EventArgs) Handles NumericUpDownUDPRepeatTime.Leave
        Try
            ' Convert.ToByte throws for values outside 0–255. In that case 255 is stored instead,
            ' and no reload follows.
            de_konfig_buf1(4, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDownUDPRepeatTime.Value)
        Catch ex As Exception
            de_konfig_buf1(4, FormMainTemplate.CurrentForm) = 255
        End Try

    End Sub
End Class
