Imports DravoRix

''' <summary>
''' The device window's tree, built from the configuration bytes as the program builds it after a read.
''' </summary>
Public Class DeviceTreeTests

    Private Shared Sub SetType(form As Integer, type As String)
        For i = 0 To 3
            de_konfig_buf1(6 + i, form) = CByte(Asc(type(i)))
        Next
    End Sub

    <Fact>
    Public Sub GatewayLabelCarriesTypeCodeAndFieldbusSuffix()
        GlobalDeviceName = "Dataeagle"
        Gateway = False : XTremeIO = False
        FormMainTemplate.CurrentForm = 1
        SetType(1, "7050")
        de_konfig_buf4(9, 1) = 68
        Using device As New DATAEAGLE_Wizard.FormDevice
            device.TreeViewAddDeviceLabel()
            Dim tree = CType(device.Controls.Find("TreeViewDevice", True)(0), TreeView)
            Assert.Equal("Dataeagle 7050 DP Gateway", tree.Nodes(tree.Nodes.Count - 1).Text)
        End Using
    End Sub
End Class
