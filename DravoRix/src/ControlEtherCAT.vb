''' <summary>
''' Edits the EtherCAT input and output data sizes, which the gateway keeps in bytes 0 to 3 of
''' de_konfig_buf2 as its other fieldbus pages do.
''' </summary>
Public Class ControlEtherCAT

    Private Sub ControlEtherCAT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sizes are stored high byte first, input in bytes 0-1 and output in bytes 2-3, as in
        ' ControlModbusTCP; a value above the controls' maximum of 1024 throws.
        NumericUpDownECATInputSize.Value = CShort(Convert.ToInt16(de_konfig_buf2(0, FormMainTemplate.CurrentForm)) << 8) Or de_konfig_buf2(1, FormMainTemplate.CurrentForm)
        NumericUpDownECATOutputSize.Value = CShort(Convert.ToInt16(de_konfig_buf2(2, FormMainTemplate.CurrentForm)) << 8) Or de_konfig_buf2(3, FormMainTemplate.CurrentForm)
    End Sub

    ''' <summary>
    ''' The size is stored only when focus leaves the control, e.g. 1024 as 04 00.
    ''' </summary>
    Private Sub NumericUpDownECATInputSize_Leave(sender As Object, e As EventArgs) Handles NumericUpDownECATInputSize.Leave
        de_konfig_buf2(0, FormMainTemplate.CurrentForm) = (Convert.ToInt64(NumericUpDownECATInputSize.Value) >> 8) And &HFF
        de_konfig_buf2(1, FormMainTemplate.CurrentForm) = Convert.ToInt64(NumericUpDownECATInputSize.Value) And &HFF
    End Sub

    Private Sub NumericUpDownECATOutputSize_Leave(sender As Object, e As EventArgs) Handles NumericUpDownECATOutputSize.Leave
        de_konfig_buf2(2, FormMainTemplate.CurrentForm) = (Convert.ToInt64(NumericUpDownECATOutputSize.Value) >> 8) And &HFF
        de_konfig_buf2(3, FormMainTemplate.CurrentForm) = Convert.ToInt64(NumericUpDownECATOutputSize.Value) And &HFF
    End Sub
End Class
