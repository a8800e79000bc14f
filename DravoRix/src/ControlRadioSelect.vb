''' <summary>
''' Keeps a radio-selection combo box in sync with configuration buffers indexed by
''' FormMainTemplate.CurrentForm. On load it restores the selection from de_konfig_buf4 slot 23 and
''' enables the controls only when Intern is set. On each change it writes the index back, and when
''' de_konfig_buf1 slot 6 holds 50 it also writes a code pair into slots 7 and 8.
''' </summary>
Public Class ControlRadioSelect

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRadioSelect.SelectedIndexChanged

        ' Stored before the slot 6 check, so buf4 tracks the selection whatever slot 6 holds.
        de_konfig_buf4(23, FormMainTemplate.CurrentForm) = CByte(ComboBoxRadioSelect.SelectedIndex) ' 0-5

        If de_konfig_buf1(6, FormMainTemplate.CurrentForm) = 50 Then
            ' Index 0 leaves slots 7 and 8 unchanged.
            If ComboBoxRadioSelect.SelectedIndex = 1 Then
                'bluetooth low energy
                de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 55
                de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 51
            ElseIf ComboBoxRadioSelect.SelectedIndex = 2 Then
                'IEEE802.15.4
                de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 77
                de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 51
            ElseIf ComboBoxRadioSelect.SelectedIndex = 3 Then
                'bluetooth 2.1
                de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 55
                de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 49
            ElseIf ComboBoxRadioSelect.SelectedIndex = 4 Then
                'amber 869
                de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 51
                de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 51
            ElseIf ComboBoxRadioSelect.SelectedIndex = 5 Then
                'amber 900
                de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 51
                de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 52
            End If
        End If

    End Sub
    Private Sub RadioSelect_Load(sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A change here raises SelectedIndexChanged, so loading can rewrite slots 7 and 8.
        ComboBoxRadioSelect.SelectedIndex = de_konfig_buf4(23, FormMainTemplate.CurrentForm)

        ' When Intern is off, the stored value is shown but cannot be changed.
        If Intern Then
            LabelRadioSelect.Enabled = True
            ComboBoxRadioSelect.Enabled = True
            LabelRadioSelectInst.Visible = True
        Else
            LabelRadioSelect.Enabled = False
            ComboBoxRadioSelect.Enabled = False
            LabelRadioSelectInst.Visible = False
        End If
    End Sub
End Class
