''' <summary>
''' Controls and layout come from the designer partial's InitializeComponent. Load fills the labels
''' from the same bytes the device tree reads.
''' </summary>
Public Class ControlDeviceInfo

    Private Sub ControlDeviceInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The title's XXXX becomes the four type characters in buf1 6..9.
            GroupBoxDeviceInformation.Text = GroupBoxDeviceInformation.Text.Replace("XXXX", Chr(de_konfig_buf1(6, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf1(7, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf1(8, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf1(9, FormMainTemplate.CurrentForm)))

            ' The hardware class in buf1(30), named as TreeViewAddDeviceHardwareClass names it.
            Select Case de_konfig_buf1(30, FormMainTemplate.CurrentForm)
                Case 1
                    LabelDETypeValue.Text = "Classic"
                Case 2
                    LabelDETypeValue.Text = "Compact"
                Case 3
                    LabelDETypeValue.Text = "X-treme"
                Case Else
                    LabelDETypeValue.Text = ""
            End Select

            LabelSerialNrValue.Text = Chr(de_konfig_buf6(6, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(7, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(8, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(9, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(10, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(11, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(12, FormMainTemplate.CurrentForm))
            LabelHardwareVersionValue.Text = Chr(de_konfig_buf6(4, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(5, FormMainTemplate.CurrentForm))
            LabelSoftwareVersionValue.Text = Chr(de_konfig_buf6(0, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(1, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(2, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(3, FormMainTemplate.CurrentForm))

            ' Fieldbus codes as the tree names them: 9 and 16 are PROFINET IO (entry 5), 12 to 19
            ' are entries 1 to 8 of FB_Type, and any other code is "None".
            Select Case de_konfig_buf1(16, FormMainTemplate.CurrentForm)
                Case 9
                    LabelFieldbusValue.Text = FB_Type(5)
                Case 12 To 19
                    LabelFieldbusValue.Text = FB_Type(de_konfig_buf1(16, FormMainTemplate.CurrentForm) - 11)
                Case Else
                    LabelFieldbusValue.Text = FB_Type(0)
            End Select

            ' The radio type in buf4(23) is the index into Radio_Type, as in ControlGateway.
            Label4.Text = Radio_Type(de_konfig_buf4(23, FormMainTemplate.CurrentForm))
        Catch ex As Exception
        End Try
    End Sub
End Class
