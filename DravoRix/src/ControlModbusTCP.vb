' A user control that shows and edits the network settings of a Modbus TCP device, held in two
' byte buffers belonging to the current form. On load it turns byte 18 of de_konfig_buf8 into one
' of three addressing-mode radio buttons. It renders bytes 0–3, 4–7 and 8–11 as dotted IP, subnet
' and gateway text, and joins bytes 0–3 of de_konfig_buf2 into two 16-bit sizes. Each field writes
' its bytes back when focus leaves it, and each radio change rewrites byte 18 through
' SetConfigFlags.
Imports System.Net

Public Class ControlModbusTCP
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs on Load despite its name. The &amp;H8 bit is tested before &amp;H10, so a byte with
    ''' both set shows BootP. For example, &amp;H30 selects DHCP, &amp;H28 selects BootP, and
    ''' &amp;H27, which has neither bit, selects Custom.
    ''' </summary>
    Private Sub ModbusTCP_Paint(sender As Object, e As System.EventArgs) Handles Me.Load

        'Paint IP parameters
        Dim flags As Byte = DravoRix.de_konfig_buf8(18, FormMainTemplate.CurrentForm)
        If (flags And &H8) <> 0 Then
            RadioButtonUseBootP.Checked = True
        ElseIf (flags And &H10) <> 0 Then
            RadioButtonUseDHCP.Checked = True
        Else
            RadioButtonCustom.Checked = True
        End If

        ' Called even if no CheckedChanged event fired, so byte 18 is always rewritten to one of
        ' the three canonical values. A stored &H08, for example, becomes &H28.
        SetConfigFlags()

        Dim str As String = ""
        For n As Integer = 0 To 3
            str = str & Convert.ToString(DravoRix.de_konfig_buf8(n, FormMainTemplate.CurrentForm))
            If n <> 3 Then
                str = str & "."
            End If
        Next
        TextBoxMBIpAddress.Text = str

        str = ""
        For n As Integer = 4 To 7
            str = str & Convert.ToString(DravoRix.de_konfig_buf8(n, FormMainTemplate.CurrentForm))
            If (n <> 7) Then
                str = str & "."
            End If
        Next
        TextBoxMBSubnet.Text = str

        str = ""
        For n As Integer = 8 To 11
            str = str & Convert.ToString(DravoRix.de_konfig_buf8(n, FormMainTemplate.CurrentForm))
            If n <> 11 Then
                str = str & "."
            End If
        Next
        TextBoxMBGateway.Text = str

        ' Stored big-endian, high byte first: buf2(0)=1 and buf2(1)=&H2C give 256+44=300. The
        ' output size uses buf2(2) and buf2(3) the same way.
        NumericUpDownMBUSInputSize.Value = CShort(Convert.ToInt16(DravoRix.de_konfig_buf2(0, FormMainTemplate.CurrentForm)) << 8) Or DravoRix.de_konfig_buf2(1, FormMainTemplate.CurrentForm)
        NumericUpDownMBUSOutputSize.Value = CShort(Convert.ToInt16(DravoRix.de_konfig_buf2(2, FormMainTemplate.CurrentForm)) << 8) Or DravoRix.de_konfig_buf2(3, FormMainTemplate.CurrentForm)
    End Sub

    ''' <summary>
    ''' This is the only handler that enables the address boxes, and it disables them again when
    ''' Custom is unchecked. The BootP and DHCP handlers act only when their own button becomes
    ''' checked.
    ''' </summary>
    Private Sub RadioButtonCustom_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButtonCustom.CheckedChanged
        If RadioButtonCustom.Checked Then
            RadioButtonUseBootP.Checked = False
            RadioButtonUseDHCP.Checked = False

            TextBoxMBIpAddress.Enabled = True
            TextBoxMBSubnet.Enabled = True
            TextBoxMBGateway.Enabled = True
        Else
            TextBoxMBIpAddress.Enabled = False
            TextBoxMBSubnet.Enabled = False
            TextBoxMBGateway.Enabled = False

        End If

        SetConfigFlags()
    End Sub

    Private Sub RadioButtonUseBootP_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButtonUseBootP.CheckedChanged
        If RadioButtonUseBootP.Checked Then
            RadioButtonUseDHCP.Checked = False
            RadioButtonCustom.Checked = False
            TextBoxMBIpAddress.Enabled = False
            TextBoxMBSubnet.Enabled = False
            TextBoxMBGateway.Enabled = False
        End If

        SetConfigFlags()
    End Sub

    Private Sub RadioButtonUseDHCP_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButtonUseDHCP.CheckedChanged
        If RadioButtonUseDHCP.Checked Then
            RadioButtonUseBootP.Checked = False
            RadioButtonCustom.Checked = False
            TextBoxMBIpAddress.Enabled = False
            TextBoxMBSubnet.Enabled = False
            TextBoxMBGateway.Enabled = False
        End If

        SetConfigFlags()
    End Sub

    Private Sub TextBoxMBIpAddress_Leave(sender As Object, e As System.EventArgs) Handles TextBoxMBIpAddress.Leave
        Try
            ' If parsing fails, the message box is shown and bytes 0–3 keep their previous values.
            Dim ipadress As Net.IPAddress = Net.IPAddress.Parse(TextBoxMBIpAddress.Text.Trim)
            Dim byt() As Byte = ipadress.GetAddressBytes()
            For n As Integer = 0 To 3
                DravoRix.de_konfig_buf8(n, FormMainTemplate.CurrentForm) = byt(n)
            Next
        Catch ex As FormatException
            Dim strmessage As String
            strmessage = "Invalid IP Address"
            DravoRix.ShowMessageBox(strmessage, vbExclamation, "IP Address Error")
        Catch ex As Exception
            Dim strmessage As String
            strmessage = "Invalid IP Address"
            DravoRix.ShowMessageBox(strmessage, vbExclamation, "IP Address Error")
        End Try
    End Sub

    Private Sub TextBoxMBSubnet_Leave(sender As Object, e As System.EventArgs) Handles TextBoxMBSubnet.Leave
        Try
            Dim ipadress As Net.IPAddress = Net.IPAddress.Parse(TextBoxMBSubnet.Text.Trim)
            Dim byt() As Byte = ipadress.GetAddressBytes()
            ' n walks the buffer from offset 4 while m indexes the parsed bytes, so the subnet
            ' lands in bytes 4–7.
            Dim n As Integer = 4
            For m As Integer = 0 To 3
                DravoRix.de_konfig_buf8(n, FormMainTemplate.CurrentForm) = byt(m)
                n = n + 1
            Next
        Catch ex As FormatException
            Dim strmessage As String
            strmessage = "Invalid Subnet Mask"
            DravoRix.ShowMessageBox(strmessage, vbExclamation, "Subnet Mask Error.")
        Catch ex As Exception
            Dim strmessage As String
            strmessage = "Invalid Subnet Mask"
            DravoRix.ShowMessageBox(strmessage, vbExclamation, "Subnet Mask Error.")
        End Try
    End Sub

    Private Sub TextBoxMBGateway_Leave(sender As Object, e As System.EventArgs) Handles TextBoxMBGateway.Leave
        Try
            Dim ipadress As Net.IPAddress = Net.IPAddress.Parse(TextBoxMBGateway.Text.Trim)
            Dim byt() As Byte = ipadress.GetAddressBytes()
            ' Same pattern as the subnet, starting at offset 8, so the gateway lands in bytes
            ' 8–11.
            Dim n As Integer = 8
            For m As Integer = 0 To 3
                DravoRix.de_konfig_buf8(n, FormMainTemplate.CurrentForm) = byt(m)
                n = n + 1
            Next
        Catch ex As FormatException
            Dim strmessage As String
            strmessage = "Invalid Gateway address"
            DravoRix.ShowMessageBox(strmessage, vbExclamation, "Gateway address error.")
        Catch ex As Exception
            Dim strmessage As String
            strmessage = "Invalid Gateway address"
            DravoRix.ShowMessageBox(strmessage, vbExclamation, "Gateway address error.")
        End Try
    End Sub

    Private Sub TextBoxEthernetAddress_Leave(sender As Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Custom is tested first, then DHCP, then BootP. If none is checked, bt keeps its default of 0
    ''' and 0 is written to byte 18.
    ''' </summary>
    Private Sub SetConfigFlags()
        Dim bt As Byte
        If RadioButtonCustom.Checked Then
            bt = &H27
        ElseIf RadioButtonUseDHCP.Checked Then
            bt = &H30
        ElseIf RadioButtonUseBootP.Checked Then
            bt = &H28
        End If
        DravoRix.de_konfig_buf8(18, FormMainTemplate.CurrentForm) = bt
    End Sub

    Private Sub NumericUpDownMBUSInputSize_Leave(sender As Object, e As System.EventArgs) Handles NumericUpDownMBUSInputSize.Leave
        ' Reverses the load step. For example, 300 is split into high byte 1 and low byte 44
        ' (&H2C), masking each to 8 bits before storing.
        DravoRix.de_konfig_buf2(0, FormMainTemplate.CurrentForm) = (Convert.ToInt64(NumericUpDownMBUSInputSize.Value) >> 8) And &HFF
        DravoRix.de_konfig_buf2(1, FormMainTemplate.CurrentForm) = Convert.ToInt64(NumericUpDownMBUSInputSize.Value) And &HFF
    End Sub

    Private Sub NumericUpDownMBUSOutputSize_Leave(sender As Object, e As System.EventArgs) Handles NumericUpDownMBUSOutputSize.Leave
        ' Same split for the output size, stored in buf2(2) (high byte) and buf2(3) (low byte).
        DravoRix.de_konfig_buf2(2, FormMainTemplate.CurrentForm) = (Convert.ToInt64(NumericUpDownMBUSOutputSize.Value) >> 8) And &HFF
        DravoRix.de_konfig_buf2(3, FormMainTemplate.CurrentForm) = Convert.ToInt64(NumericUpDownMBUSOutputSize.Value) And &HFF
    End Sub

End Class
