''' <summary>
''' Edits two bytes of the current form's configuration buffer: the failsafe timeout at index 5 and
''' the module type code at index 21. Loading copies both bytes into the controls, and each
''' control's change handler writes its value back. Because setting a control on load fires that
''' handler, the loaded values are immediately rewritten unchanged.
''' </summary>
Public Class ControlIOModule
    Private Sub ControlIOModule_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The flag only changes the displayed module name.
            If DravoRix.XTremeIO Then
                LabelModuleName.Text = "OBDALIX X-treme IO"
            End If

            NumericUpDownFailsafeTimeout.Value = DravoRix.de_konfig_buf4(5, FormMainTemplate.CurrentForm)
            ' Stored codes 20..38 map to list positions 0..18, e.g. code 25 selects index 5. A
            ' code outside that range throws here, after the failsafe line above has loaded.
            ComboBoxModuleType.SelectedIndex = DravoRix.de_konfig_buf4(21, FormMainTemplate.CurrentForm) - 20

        Catch ex As Exception
            MessageBox.Show("Invalid value in stored configuration", "Format error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ComboBoxModuleType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxModuleType.SelectedIndexChanged
        ' Writes the inverse of the load mapping, so list index 5 stores 25.
        DravoRix.de_konfig_buf4(21, FormMainTemplate.CurrentForm) = CByte(20 + (ComboBoxModuleType.SelectedIndex))
    End Sub

    Private Sub NumericUpDownFailsafeTimeout_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownFailsafeTimeout.ValueChanged
        Try
            ' Values outside 0..200 are ignored and leave the stored byte unchanged;
            ' Convert.ToByte rounds a fractional decimal to the nearest even byte, so 12.5 stores
            ' 12.
            If IsNumeric(NumericUpDownFailsafeTimeout.Value) And NumericUpDownFailsafeTimeout.Value >= 0 And NumericUpDownFailsafeTimeout.Value <= 200 Then
                DravoRix.de_konfig_buf4(5, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDownFailsafeTimeout.Value)
            End If
        Catch ex As Exception
            MessageBox.Show("Invalid value for Failsafe timeout", "Format error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
