''' <summary>
''' The fieldbus type chooser: FB_Type into de_konfig_buf1(16), as ControlRadioSelect is for the
''' radio type. The codes are those of ControlGateway's fieldbus combo and of the device tree.
''' </summary>
Public Class Fieldbus

    ''' <summary>
    ''' Selecting the stored entry raises SelectedIndexChanged, so loading also writes the code
    ''' back; a code with no entry (0, or the 2xxx interface codes 1, 7, 8) shows and stores None.
    ''' </summary>
    Private Sub Fieldbus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBoxFieldbusSelect.Items.Clear()
        ComboBoxFieldbusSelect.Items.AddRange(FB_Type)
        ' &H9 and &H10 both show as PROFINET IO (entry 5); &HC to &H13 are entries 1 to 8.
        Select Case de_konfig_buf1(16, FormMainTemplate.CurrentForm)
            Case &H9
                ComboBoxFieldbusSelect.SelectedIndex = 5
            Case &HC To &H13
                ComboBoxFieldbusSelect.SelectedIndex = de_konfig_buf1(16, FormMainTemplate.CurrentForm) - &HB
            Case Else
                ComboBoxFieldbusSelect.SelectedIndex = 0
        End Select
    End Sub

    ''' <summary>
    ''' The inverse of the table in Load. Entry 5 covers two codes, so the user decides as in
    ''' ControlGateway: Yes stores &amp;H9 and No stores &amp;H10.
    ''' </summary>
    Private Sub ComboBoxFieldbusSelect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxFieldbusSelect.SelectedIndexChanged
        Select Case ComboBoxFieldbusSelect.SelectedIndex
            Case 0
                de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &H0
            Case 5
                If MessageBox.Show("Old Profinet??", "Confirm", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &H9
                Else
                    de_konfig_buf1(16, FormMainTemplate.CurrentForm) = &H10
                End If
            Case Else
                de_konfig_buf1(16, FormMainTemplate.CurrentForm) = CByte(ComboBoxFieldbusSelect.SelectedIndex + &HB)
        End Select
    End Sub
End Class
