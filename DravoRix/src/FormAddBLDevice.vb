' Modal dialog that collects a Bluetooth device address and display name and returns them to the
' caller. Add runs the address length check, the hex character check and the name check in turn,
' and each later check runs only while Continue1 is still True, so the user sees one error at a
' time. Only when every check passes are the public fields set and the result set to OK. Cancel
' closes with Cancel, and the caller should read the fields only after OK.
Option Explicit On

Imports System
Imports System.Windows.Forms

Public Class FormAddBLDevice
    'Public variables
    Public MACAddress As String         'Bluetooth address
    Public DeviceName As String         'device name

    Private Sub ButtonAdd_Click(sender As Object, e As EventArgs) Handles ButtonAdd.Click
        'Process add device button
        Dim Continue1 As Boolean
        Dim I As Integer
        'Init variables
        Continue1 = True

        'Check to see if bluetooth address length is correct -> 12 characters. MAC = 6-Groups,each two characters = 12 characters
        TextBoxBluetoothAddress.Text = TextBoxBluetoothAddress.Text.Trim
        ' For example, "00:1A:7D:DA:71:13" is 17 characters and stops here, while "001A7DDA7113"
        ' passes on to the character check.
        If TextBoxBluetoothAddress.Text.Trim.Length <> 12 Then
            Continue1 = False
            MessageBox.Show("Invalid Address length. " & vbNewLine & "Bluetooth address must have a length of 12 characters consisting of (0-9;a-f;A-Z)", "Address error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            TextBoxBluetoothAddress.Focus()
        End If

        'Check to see if bluetooth address is correct format
        If Continue1 = True Then
            For I = 0 To TextBoxBluetoothAddress.Text.Length - 1
                ' Ordinal range comparisons accept only 0-9, a-f and A-F, and the first other
                ' character ends the loop with an error.
                If (TextBoxBluetoothAddress.Text(I) >= "0" And TextBoxBluetoothAddress.Text(I) <= "9") Or (TextBoxBluetoothAddress.Text(I) >= "a" And TextBoxBluetoothAddress.Text(I) <= "f") Or (TextBoxBluetoothAddress.Text(I) >= "A" And TextBoxBluetoothAddress.Text(I) <= "F") Then
                Else
                    MessageBox.Show("Invalid Address format. " & vbNewLine & "Bluetooth address must have a length of 12 characters consisting of (0-9;a-f;A-Z)", "Address error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Continue1 = False
                    TextBoxBluetoothAddress.Focus()
                    Exit For
                End If
            Next I
        End If

        'Check to see if device name is correct
        If Continue1 = True Then
            ' Trimming first means surrounding spaces neither count toward the 25 limit nor let an
            ' all-space name pass as non-blank.
            TextBoxDeviceName.Text = TextBoxDeviceName.Text.Trim
            If TextBoxDeviceName.Text.Length > 25 Then
                Continue1 = False
                MessageBox.Show("Device name too long. " & vbNewLine & "Device name can have a maximum of 25 characters", "Device name error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                TextBoxDeviceName.Focus()
            End If
            If TextBoxDeviceName.Text.Length = 0 Then
                Continue1 = False
                MessageBox.Show("Device name cannot be blank.", "Device name error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                TextBoxDeviceName.Focus()
            End If
        End If

        If Continue1 = True Then
            MACAddress = TextBoxBluetoothAddress.Text
            DeviceName = TextBoxDeviceName.Text
            ' The caller tells OK from Cancel by this value.
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub FormAddBLDevice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Placeholders {0}, {1} and {2} in the designer title become the product name and the
        ' major and minor version numbers.
        Text = String.Format(Text, My.Application.Info.ProductName, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Icon = My.Resources.ProductIcon
    End Sub
End Class
