''' <summary>
''' A settings panel that shows and edits two groups of timing and profile bytes stored in the
''' shared arrays de_konfig_buf3 (elements 16–19) and de_konfig_buf4 (elements 24–26), always at the
''' column FormMainTemplate.CurrentForm. On load it decodes those bytes into radio buttons and
''' up-down controls. After that, every control event writes its value straight back into the
''' arrays, so the arrays, not the controls, hold the state. Setting a control's Value, Checked or
''' SelectedIndex in code fires that control's own handler. The handlers therefore run in cascades,
''' and the order of assignments decides which bytes end up in the arrays.
''' </summary>
Public Class ControlAdvancedDP

    Private Sub AdvancedDP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Tslot is kept as two bytes, with element 16 as the high byte and element 17 as the
            ' low byte, so 1 and 159 decode to 1*256+159 = 415. Only the exact triple 415/25/15 is
            ' shown as the preset; any other nonzero byte counts as user values, and all zeros
            ' counts as DP.
            If (de_konfig_buf3(16, FormMainTemplate.CurrentForm) * 256 + de_konfig_buf3(17, FormMainTemplate.CurrentForm) = 415 And de_konfig_buf3(18, FormMainTemplate.CurrentForm) = 25 And de_konfig_buf3(19, FormMainTemplate.CurrentForm) = 15) Then 'MPI
                RB_User.Checked = False
                ' Checking RB_MPI runs RB_MPI_CheckedChanged, which rewrites the same preset
                ' bytes, so the values set below are unchanged.
                RB_MPI.Checked = True
                UD_Tsdr.Enabled = False
                UD_Tset.Enabled = False
                UD_Tslot.Enabled = False
                UD_Tslot.Value = de_konfig_buf3(16, FormMainTemplate.CurrentForm) * 256 + de_konfig_buf3(17, FormMainTemplate.CurrentForm)
                UD_Tsdr.Value = de_konfig_buf3(18, FormMainTemplate.CurrentForm)
                UD_Tset.Value = de_konfig_buf3(19, FormMainTemplate.CurrentForm)

            ElseIf (de_konfig_buf3(16, FormMainTemplate.CurrentForm) <> 0) Or (de_konfig_buf3(17, FormMainTemplate.CurrentForm) <> 0) Or (de_konfig_buf3(18, FormMainTemplate.CurrentForm) <> 0) Or (de_konfig_buf3(19, FormMainTemplate.CurrentForm) <> 0) Then 'User
                RB_User.Checked = True
                UD_Tsdr.Enabled = True
                UD_Tset.Enabled = True
                UD_Tslot.Enabled = True
                ' Assigning Value fires the ValueChanged handlers, which encode the value back
                ' into the same elements. If a stored value lies outside a control's
                ' Minimum/Maximum, the exception is swallowed by the empty Catch, and the rest of
                ' Load, including the whole profile section, is skipped.
                UD_Tslot.Value = de_konfig_buf3(16, FormMainTemplate.CurrentForm) * 256 + de_konfig_buf3(17, FormMainTemplate.CurrentForm)
                UD_Tsdr.Value = de_konfig_buf3(18, FormMainTemplate.CurrentForm)
                UD_Tset.Value = de_konfig_buf3(19, FormMainTemplate.CurrentForm)

            Else 'DP
                RB_DP.Checked = True
                UD_Tslot.Value = 0
                UD_Tsdr.Value = 0
                UD_Tset.Value = 0
                UD_Tsdr.Enabled = False
                UD_Tset.Enabled = False
                UD_Tslot.Enabled = False
            End If


            ' This also runs ComboBoxP0_SelectedIndexChanged, which writes the index back to
            ' element 24.
            ComboBoxP0.SelectedIndex = de_konfig_buf4(24, FormMainTemplate.CurrentForm)
            NumericUpDownP1.Value = de_konfig_buf4(25, FormMainTemplate.CurrentForm)
            NumericUpDownP2.Value = de_konfig_buf4(26, FormMainTemplate.CurrentForm)

            ' The second group is identified only by elements 25 and 26: 0/0 is Default, 8/0 is
            ' Y-Link, 64/0 is ABB, and anything else is user-defined. Element 24 does not affect
            ' which case is chosen.
            If (de_konfig_buf4(25, FormMainTemplate.CurrentForm) = 0) And (de_konfig_buf4(26, FormMainTemplate.CurrentForm) = 0) Then 'Default
                ' If RB_Default was not already checked, its handler runs and resets ComboBoxP0
                ' and element 24 to 0, replacing the index loaded above.
                RB_Default.Checked = True
                RB_User2.Checked = False
                RB_ABB.Checked = False
                RB_YLink.Checked = False
                NumericUpDownP1.Enabled = False
                NumericUpDownP2.Enabled = False
                ComboBoxP0.Enabled = False

            ElseIf (de_konfig_buf4(25, FormMainTemplate.CurrentForm) = 8) And (de_konfig_buf4(26, FormMainTemplate.CurrentForm) = 0) Then 'Y-Link
                RB_User2.Checked = False
                RB_ABB.Checked = False
                RB_YLink.Checked = True
                NumericUpDownP1.Enabled = False
                NumericUpDownP2.Enabled = False
                ComboBoxP0.Enabled = False

            ElseIf (de_konfig_buf4(25, FormMainTemplate.CurrentForm) = 64) And (de_konfig_buf4(26, FormMainTemplate.CurrentForm) = 0) Then 'ABB
                RB_User2.Checked = False
                RB_ABB.Checked = True
                RB_YLink.Checked = False
                NumericUpDownP1.Enabled = False
                NumericUpDownP2.Enabled = False
                ComboBoxP0.Enabled = False

            Else 'User
                RB_Default.Checked = False
                RB_User2.Checked = True
                RB_ABB.Checked = False
                RB_YLink.Checked = False
                NumericUpDownP1.Enabled = True
                NumericUpDownP2.Enabled = True
                ComboBoxP0.Enabled = True
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Encodes the up-down value into elements 16 and 17. Values outside 0–9999 are ignored and
    ''' leave the stored bytes as they were.
    ''' </summary>
    Private Sub UD_Tslot_ValueChanged(sender As Object, e As EventArgs) Handles UD_Tslot.ValueChanged

        Dim xx16 As Integer
        Dim yy17 As Integer = 0

        Try
            If (UD_Tslot.Value >= 0) And (UD_Tslot.Value <= 9999) Then
                xx16 = System.Convert.ToInt32(UD_Tslot.Value)
                ' Repeated subtraction splits the value into a high count and a low remainder. For
                ' example, 415 gives yy17=1 and xx16=159, and 9999 gives 39 and 15.
                Do Until xx16 <= 255
                    xx16 -= 256
                    yy17 += 1
                Loop
                de_konfig_buf3(16, FormMainTemplate.CurrentForm) = yy17
                de_konfig_buf3(17, FormMainTemplate.CurrentForm) = xx16
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only values from 0 to 255 are stored, so the byte conversion cannot overflow.
    ''' </summary>
    Private Sub UD_Tsdr_ValueChanged(sender As Object, e As EventArgs) Handles UD_Tsdr.ValueChanged
        Try
            If (UD_Tsdr.Value >= 0) And (UD_Tsdr.Value <= 255) Then
                de_konfig_buf3(18, FormMainTemplate.CurrentForm) = System.Convert.ToByte(UD_Tsdr.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UD_Tset_ValueChanged(sender As Object, e As EventArgs) Handles UD_Tset.ValueChanged
        Try
            If (UD_Tset.Value >= 0) And (UD_Tset.Value <= 255) Then
                de_konfig_buf3(19, FormMainTemplate.CurrentForm) = System.Convert.ToByte(UD_Tset.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The handler keeps the three timing radio buttons exclusive by hand, since it unchecks the
    ''' others itself. In DP mode all four timing bytes are zeroed.
    ''' </summary>
    Private Sub RB_DP_CheckedChanged(sender As Object, e As EventArgs) Handles RB_DP.CheckedChanged
        If RB_DP.Checked = True Then
            RB_MPI.Checked = False
            RB_User.Checked = False
            UD_Tsdr.Enabled = False
            UD_Tset.Enabled = False
            UD_Tslot.Enabled = False
            ' These assignments fire the ValueChanged handlers first; the explicit zeroing below
            ' then makes sure elements 16–19 are cleared.
            UD_Tslot.Value = 0
            UD_Tsdr.Value = 0
            UD_Tset.Value = 0
            de_konfig_buf3(16, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf3(17, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf3(18, FormMainTemplate.CurrentForm) = 0
            de_konfig_buf3(19, FormMainTemplate.CurrentForm) = 0
        Else
            UD_Tslot.Value = de_konfig_buf3(16, FormMainTemplate.CurrentForm) * 256 + de_konfig_buf3(17, FormMainTemplate.CurrentForm)
            UD_Tsdr.Value = de_konfig_buf3(18, FormMainTemplate.CurrentForm)
            UD_Tset.Value = de_konfig_buf3(19, FormMainTemplate.CurrentForm)
        End If
    End Sub

    ''' <summary>
    ''' Applies the 415/25/15 preset, locks the fields and stores the bytes. Unchecking RB_MPI
    ''' changes nothing; the newly checked button does the work.
    ''' </summary>
    Private Sub RB_MPI_CheckedChanged(sender As Object, e As EventArgs) Handles RB_MPI.CheckedChanged

        Dim xx16 As Integer
        Dim yy17 As Integer = 0

        If RB_MPI.Checked = True Then
            RB_DP.Checked = False
            RB_User.Checked = False
            UD_Tsdr.Enabled = False
            UD_Tset.Enabled = False
            UD_Tslot.Enabled = False
            ' Setting the values already stores them through the ValueChanged handlers. The block
            ' below encodes Tslot again directly, so 415 becomes 1 and 159 in elements 16 and 17.
            UD_Tslot.Value = 415
            UD_Tsdr.Value = 25
            UD_Tset.Value = 15
            Try
                If (UD_Tslot.Value >= 0) And (UD_Tslot.Value <= 9999) Then
                    xx16 = System.Convert.ToInt32(UD_Tslot.Value)
                    Do Until xx16 <= 255
                        xx16 -= 256
                        yy17 += 1
                    Loop
                    de_konfig_buf3(16, FormMainTemplate.CurrentForm) = yy17
                    de_konfig_buf3(17, FormMainTemplate.CurrentForm) = xx16
                End If
            Catch ex As Exception

            End Try
            de_konfig_buf3(18, FormMainTemplate.CurrentForm) = 25
            de_konfig_buf3(19, FormMainTemplate.CurrentForm) = 15
        End If

    End Sub

    ''' <summary>
    ''' Only enables or disables the fields. The stored bytes stay as loaded or as last written, so
    ''' switching from DP starts the user at 0/0/0.
    ''' </summary>
    Private Sub RB_User_CheckedChanged(sender As Object, e As EventArgs) Handles RB_User.CheckedChanged
        If RB_User.Checked = True Then
            RB_DP.Checked = False
            RB_MPI.Checked = False

            UD_Tsdr.Enabled = True
            UD_Tset.Enabled = True
            UD_Tslot.Enabled = True
        Else
            UD_Tsdr.Enabled = False
            UD_Tset.Enabled = False
            UD_Tslot.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Selects the fixed pair 64/0 for elements 25 and 26. Setting the up-downs fires their
    ''' handlers, and the pair is then stored again explicitly.
    ''' </summary>
    Private Sub RB_ABB_CheckedChanged(sender As Object, e As EventArgs) Handles RB_ABB.CheckedChanged
        If RB_ABB.Checked = True Then
            RB_YLink.Checked = False
            RB_User2.Checked = False
            NumericUpDownP1.Enabled = False
            NumericUpDownP2.Enabled = False

            NumericUpDownP1.Value = 64
            NumericUpDownP2.Value = 0

            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = NumericUpDownP1.Value
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = NumericUpDownP2.Value


        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ABB, but with the pair 8/0. Load detects these exact values as Y-Link.
    ''' </summary>
    Private Sub RB_YLink_CheckedChanged(sender As Object, e As EventArgs) Handles RB_YLink.CheckedChanged
        If RB_YLink.Checked = True Then
            RB_ABB.Checked = False
            RB_User2.Checked = False
            NumericUpDownP1.Enabled = False
            NumericUpDownP2.Enabled = False

            NumericUpDownP1.Value = 8
            NumericUpDownP2.Value = 0

            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = NumericUpDownP1.Value
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = NumericUpDownP2.Value


        End If
    End Sub

    ''' <summary>
    ''' Only unlocks the profile controls. Elements 24–26 keep their current values until the user
    ''' edits them.
    ''' </summary>
    Private Sub RB_User2_CheckedChanged(sender As Object, e As EventArgs) Handles RB_User2.CheckedChanged
        If RB_User2.Checked = True Then
            RB_ABB.Checked = False
            RB_YLink.Checked = False
            NumericUpDownP1.Enabled = True
            NumericUpDownP2.Enabled = True
            ComboBoxP0.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the value in element 25 only if it is between 0 and 255. Since 64/0 and 8/0 are read
    ''' back as presets, entering them while in user mode reloads as ABB or Y-Link.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownP1.ValueChanged
        Try
            If (NumericUpDownP1.Value >= 0) And (NumericUpDownP1.Value <= 255) Then
                de_konfig_buf4(25, FormMainTemplate.CurrentForm) = System.Convert.ToByte(NumericUpDownP1.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the value in element 26 under the same 0–255 limit. Any nonzero value here makes Load
    ''' treat the profile as user-defined.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownP2.ValueChanged
        Try
            If (NumericUpDownP2.Value >= 0) And (NumericUpDownP2.Value <= 255) Then
                de_konfig_buf4(26, FormMainTemplate.CurrentForm) = System.Convert.ToByte(NumericUpDownP2.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the whole profile to zeros in elements 24–26, which Load later reads as Default.
    ''' </summary>
    Private Sub RB_Default_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Default.CheckedChanged
        If RB_Default.Checked = True Then
            RB_ABB.Checked = False
            RB_YLink.Checked = False
            RB_User2.Checked = False
            NumericUpDownP1.Enabled = False
            NumericUpDownP2.Enabled = False
            ComboBoxP0.Enabled = False
            NumericUpDownP1.Value = 0
            NumericUpDownP2.Value = 0

            ComboBoxP0.SelectedIndex = 0

            de_konfig_buf4(24, FormMainTemplate.CurrentForm) = ComboBoxP0.SelectedIndex
            de_konfig_buf4(25, FormMainTemplate.CurrentForm) = NumericUpDownP1.Value
            de_konfig_buf4(26, FormMainTemplate.CurrentForm) = NumericUpDownP2.Value

        End If
    End Sub

    ''' <summary>
    ''' Stores the selected index unchanged into element 24. It runs both for user selections and
    ''' for the index assignments made in Load and RB_Default_CheckedChanged.
    ''' </summary>
    Private Sub ComboBoxP0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxP0.SelectedIndexChanged
        de_konfig_buf4(24, FormMainTemplate.CurrentForm) = ComboBoxP0.SelectedIndex
    End Sub
End Class
