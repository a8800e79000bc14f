<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ControlRadioBluetooth
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' InitializeComponent has to run first. Until it does, every control field below is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only dispose the components when called from Dispose(). During finalization they may
            ' already have been finalized.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes sure the base control is still disposed if disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ComboBoxWLANChannel2 As ComboBox
    Friend WithEvents LabelWLANChannel1 As Label
    Friend WithEvents ComboBoxWLANChannel1 As ComboBox
    Friend WithEvents LabelWatchdog As Label
    Friend WithEvents ComboBoxWatchdog As ComboBox
    Friend WithEvents LabelLinkPolicy As Label
    Friend WithEvents ComboBoxLinkPolicy As ComboBox
    Friend WithEvents TableLayoutPanelAdvanced As TableLayoutPanel
    Friend WithEvents TableLayoutPanelFunkModuleVersion As TableLayoutPanel
    Friend WithEvents LabelFunkSWVersion As Label
    Friend WithEvents LabelFunkSWVersionValue As Label
    Friend WithEvents TableLayoutPanelLocalAddress As TableLayoutPanel
    Friend WithEvents LabelLocalAddress As Label
    Friend WithEvents TextBoxLocalAddress As TextBox

    ''' <summary>
    ''' This is a public field, so it starts at 0 and can be changed from outside without the panel
    ''' being told.
    ''' </summary>
    Public CurrentAddressMode As Integer
    ''' <summary>
    ''' This is Nothing until something assigns it, so reading rows from it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim BLDeviceLibrary As DataTable

    ''' <summary>
    ''' The number before each dash is not the array index: index 1 holds "2 - IO Card selection"
    ''' and index 2 holds "8 - Address over UDP slave". Any code that maps a selected position to a
    ''' mode value has to read the number from the text.
    ''' </summary>
    Dim ConnectionMode() As String = {"0 - Bluetooth address", "2 - IO Card selection", "8 - Address over UDP slave"}

    ''' <summary>
    ''' Shows the device's values. The bytes are those of the sibling radio pages: the local address
    ''' and module version in de_konfig_buf6 13 to 24 and 25 to 31, the partner addresses as
    ''' ControlRadioSettings keeps them, HF power in de_konfig_buf4 byte 7, the connection interval in
    ''' byte 18 and the address mode in bits 1 to 6 of byte 23.
    ''' </summary>
    Private Sub ControlRadioBluetooth_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBoxLocalAddress.Clear()
        For i = 13 To 24
            TextBoxLocalAddress.AppendText(Chr(de_konfig_buf6(i, FormMainTemplate.CurrentForm)))
        Next
        TableLayoutPanelLocalAddress.Visible = True
        LabelFunkSWVersionValue.Text = String.Empty
        For i = 25 To 31
            LabelFunkSWVersionValue.Text &= Chr(de_konfig_buf6(i, FormMainTemplate.CurrentForm))
        Next
        TableLayoutPanelFunkModuleVersion.Visible = True

        ' The library is read at start-up by ReadBLDeviceLibrary.
        BLDeviceLibrary = de_bl_device_library
        LoadDeviceLibrary()

        ' The power in dBm is the list index, 0 to 8 as on the Bluetooth LE settings page.
        ComboBoxHFPower.Items.Clear()
        For i = 0 To 8
            ComboBoxHFPower.Items.Add(i.ToString())
        Next
        ComboBoxHFPower.SelectedIndex = Math.Min(CInt(de_konfig_buf4(7, FormMainTemplate.CurrentForm)), 8)

        ' NumericUpDown throws outside Minimum..Maximum, so the stored byte is clamped first.
        NumericUpDownConnectionInterval.Value = Math.Max(NumericUpDownConnectionInterval.Minimum, Math.Min(NumericUpDownConnectionInterval.Maximum, de_konfig_buf4(18, FormMainTemplate.CurrentForm)))

        ' The handler is detached while the stored mode is shown, so loading writes nothing. A mode
        ' not in the list shows the first entry.
        RemoveHandler ComboBoxAddressDiscovery.SelectedIndexChanged, AddressOf ComboBoxAddressDiscovery_SelectedIndexChanged
        CurrentAddressMode = de_konfig_buf4(23, FormMainTemplate.CurrentForm) And &H7E
        ComboBoxAddressDiscovery.SelectedIndex = Math.Max(0, Array.FindIndex(ConnectionMode, Function(m) m.StartsWith(CurrentAddressMode & " ")))
        AddHandler ComboBoxAddressDiscovery.SelectedIndexChanged, AddressOf ComboBoxAddressDiscovery_SelectedIndexChanged
        ShowAddressMode()

        TableLayoutPanelAdvanced.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 0 shows the remote address (partner 1), mode 2 the addresses of IO cards 1 to 8
    ''' (partners 1 to 8), each with the stored address; mode 8 takes the address over UDP.
    ''' </summary>
    Private Sub ShowAddressMode()
        TableLayoutPanelBluetoothAddress.Visible = CurrentAddressMode = RadioFunctions.ConnectionMode.BluetoothMAC
        TableLayoutPanelIOCard.Visible = CurrentAddressMode = RadioFunctions.ConnectionMode.IOCardIndex
        TableLayoutPanelDeviceDirectory.Visible = TableLayoutPanelBluetoothAddress.Visible Or TableLayoutPanelIOCard.Visible
        TextBoxBluetoothAddress.Text = StoredAddress(1)
        For n = 1 To 8
            TableLayoutPanelIOCard.Controls("TextBoxBluetoothAddress" & n).Text = StoredAddress(n)
        Next
    End Sub

    ''' <summary>
    ''' Partner n's address as ControlRadioSettings stores it; bytes that are not an address (never
    ''' set) show as an empty box, as in ControlRadioBLE.
    ''' </summary>
    Private Function StoredAddress(n As Integer) As String
        Dim mac As String = ControlRadioSettings.LoadPartnerMAC(n)
        Return If(System.Text.RegularExpressions.Regex.IsMatch(mac, "^[a-fA-F0-9]{12}$"), mac, String.Empty)
    End Function

    ''' <summary>Fills the device choices beside the address boxes with the library's device names.</summary>
    Private Sub LoadDeviceLibrary()
        For Each combo As ComboBox In {ComboBoxBluetoothMAC, ComboBoxBluetoothMAC1, ComboBoxBluetoothMAC2, ComboBoxBluetoothMAC3, ComboBoxBluetoothMAC4, ComboBoxBluetoothMAC5, ComboBoxBluetoothMAC6, ComboBoxBluetoothMAC7, ComboBoxBluetoothMAC8}
            combo.Items.Clear()
            For Each device As DataRow In BLDeviceLibrary.Rows
                combo.Items.Add(device("DeviceName"))
            Next
        Next
    End Sub

    Private Sub ButtonAdvanced_Click(sender As Object, e As EventArgs) Handles ButtonAdvanced.Click
        TableLayoutPanelAdvanced.Visible = Not TableLayoutPanelAdvanced.Visible
        ButtonAdvanced.Text = If(TableLayoutPanelAdvanced.Visible, "<< Less", "More >>")
    End Sub

    ''' <summary>
    ''' The library dialog edits and saves the library itself; the device choices are filled again
    ''' afterwards.
    ''' </summary>
    Private Sub ButtonDeviceDirectory_Click(sender As Object, e As EventArgs) Handles ButtonDeviceDirectory.Click
        Dim library As New FormBLDeviceLibrary
        library.ShowDialog()
        LoadDeviceLibrary()
    End Sub

    ''' <summary>
    ''' The mode is the number before the dash. It replaces bits 1 to 6 of byte 23 and keeps bits 0
    ''' and 7, as ControlRadioSettings does.
    ''' </summary>
    Private Sub ComboBoxAddressDiscovery_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxAddressDiscovery.SelectedIndexChanged
        If ComboBoxAddressDiscovery.SelectedIndex < 0 Then Exit Sub
        CurrentAddressMode = CInt(ConnectionMode(ComboBoxAddressDiscovery.SelectedIndex).Split(" "c)(0))
        de_konfig_buf4(23, FormMainTemplate.CurrentForm) = (de_konfig_buf4(23, FormMainTemplate.CurrentForm) And 129) Or CurrentAddressMode
        ShowAddressMode()
    End Sub

    ''' <summary>
    ''' Puts the address of the library device picked into the address box of the same row and stores
    ''' it.
    ''' </summary>
    Private Sub ComboBoxBluetoothMAC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBluetoothMAC.SelectedIndexChanged, ComboBoxBluetoothMAC1.SelectedIndexChanged, ComboBoxBluetoothMAC2.SelectedIndexChanged, ComboBoxBluetoothMAC3.SelectedIndexChanged, ComboBoxBluetoothMAC4.SelectedIndexChanged, ComboBoxBluetoothMAC5.SelectedIndexChanged, ComboBoxBluetoothMAC6.SelectedIndexChanged, ComboBoxBluetoothMAC7.SelectedIndexChanged, ComboBoxBluetoothMAC8.SelectedIndexChanged
        Dim combo As ComboBox = CType(sender, ComboBox)
        If combo.SelectedIndex < 0 Then Exit Sub
        Dim box As Control = combo.Parent.Controls(combo.Name.Replace("ComboBoxBluetoothMAC", "TextBoxBluetoothAddress"))
        box.Text = Convert.ToString(BLDeviceLibrary.Rows(combo.SelectedIndex)("MACAddress"))
        TextBoxBluetoothAddress_Leave(box, e)
    End Sub

    ''' <summary>
    ''' Checks the address and stores it as the Bluetooth MAC of partner n, where the remote address
    ''' is partner 1 and IO card n is partner n; an empty box stores 000000000000. An invalid address
    ''' is reported and the box shows the stored address again.
    ''' </summary>
    Private Sub TextBoxBluetoothAddress_Leave(sender As Object, e As EventArgs) Handles TextBoxBluetoothAddress.Leave, TextBoxBluetoothAddress1.Leave, TextBoxBluetoothAddress2.Leave, TextBoxBluetoothAddress3.Leave, TextBoxBluetoothAddress4.Leave, TextBoxBluetoothAddress5.Leave, TextBoxBluetoothAddress6.Leave, TextBoxBluetoothAddress7.Leave, TextBoxBluetoothAddress8.Leave
        Dim box As Control = CType(sender, Control)
        Dim n As Integer = If(box Is TextBoxBluetoothAddress, 1, CInt(box.Name.Substring(box.Name.Length - 1)))
        Dim mac As String = box.Text.Trim().Replace(":", "").Replace("-", "").ToUpper()
        Try
            If mac <> String.Empty Then
                If mac.Length <> 12 Then Throw New FormatException()
                System.Net.NetworkInformation.PhysicalAddress.Parse(mac)
            End If
            ControlRadioSettings.SavePartnerMAC(n, mac)
        Catch ex As FormatException
            ShowMessageBox("Invalid MAC Address", MsgBoxStyle.Exclamation, "MAC address error.")
        End Try
        box.Text = StoredAddress(n)
    End Sub

    Private Sub ComboBoxHFPower_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxHFPower.SelectedIndexChanged
        If ComboBoxHFPower.SelectedIndex >= 0 Then de_konfig_buf4(7, FormMainTemplate.CurrentForm) = CByte(ComboBoxHFPower.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Handles Leave, as on ControlRadioSettings, so the value is stored when focus leaves the box.
    ''' </summary>
    Private Sub NumericUpDownConnectionInterval_Leave(sender As Object, e As EventArgs) Handles NumericUpDownConnectionInterval.Leave
        de_konfig_buf4(18, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDownConnectionInterval.Value)
    End Sub

End Class
