''' <summary>
''' A serial-device chooser dialog: loading it sets the title from product name and version and
''' shows the port count for the current main form. Picking a combo entry stores that port in
''' testPort for the form and enables OK, which closes with an OK result.
''' </summary>
Public Class FormSerialPortsTemplate
    Public ComDevices(10) As String

    Private Sub COMPorts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ComDevicesSerial(10) As String
        Dim testList(10) As String

        Try
            ' The existing title acts as the format string, with product name, major and minor
            ' version as arguments 0 to 2.
            Me.Text = String.Format(Me.Text,
                                    My.Application.Info.ProductName,
                                    My.Application.Info.Version.Major,
                                    My.Application.Info.Version.Minor)

            LabelChooseDataeagle.Text = "Devices found. Please choose:"
            TextBox1.Text = CStr(COMPortsCnt(FormMainTemplate.CurrentForm))


        Catch ex As Exception
        Finally
            ' Runs even if loading failed, so OK stays disabled until a device is picked.
            ButtonOK.Enabled = False
            ButtonOK.DialogResult = DialogResult.OK
        End Try

    End Sub

    Private Sub ComboBoxDESelection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDESelection.SelectedIndexChanged
        Try
            FormDeviceTemplate.ComboBoxSerialPorts.Text = ""
            ' The selected index picks the row of COMPorts; any exception here is swallowed, so OK
            ' is not enabled.
            testPort(FormMainTemplate.CurrentForm) = COMPorts(Me.ComboBoxDESelection.SelectedIndex, FormMainTemplate.CurrentForm)
            ButtonOK.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        Me.Close()
    End Sub
End Class
