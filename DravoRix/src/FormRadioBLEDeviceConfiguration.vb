' Edits one of eight Bluetooth LE device slots stored in a shared two-dimensional byte buffer,
' using the column picked by FormMainTemplate.CurrentForm. On load, the slot's bytes are decoded
' into text boxes and three grids. The layout is: active flag at 0, address type at 1, a
' 14-character name at 2, a 12-character MAC at 16, a pairing code at 28, five 30-byte startup
' commands from 32, eight 10-byte input records from 182, eight 12-byte output records from 262,
' and input modes at 391 onward. Each Leave or CellValueChanged handler then writes its field
' straight back into the same array at the matching offset. DeviceIdx must be set before the form
' loads; values outside 1..8 close the form.
Imports System.Net.NetworkInformation

Public Class FormRadioBLEDeviceConfiguration

    ''' <summary>
    ''' One-based slot number chosen by the caller before the form loads; every handler passes it to
    ''' GetKonfigBuffer.
    ''' </summary>
    Public DeviceIdx As Integer

    ''' <summary>
    ''' In each of these lists, array position equals the stored byte value, so byte n is displayed
    ''' as list(n), and GetStringIndex maps the displayed text back to n.
    ''' </summary>
    Private Addr_Type() As String = {"", "Fixed/Global", "Random/Static"}
    Private Command_List() As String = {"None", "Write characteristic", "Encrypt", "Other"}
    Private InMode_List() As String = {"Notify", "Read"}
    Private OutMode_List() As String = {"None", "Standard", "Acknowledge"}
    Private OutTrigger_List() As String = {"Command", "Cyclic"}
    Private OutSource_List() As String = {"PLC"}
    Private DataFormat_List() As String = {"None", "Hex", "Decimal", "ASCII-Hex", "ASCII-Decimal", "Bosch-XDK", "DEX-2730"}
    Private Type_List() As String = {"None", "Bool", "Byte", "UInt16", "UInt32", "SInt16", "SInt32", "Float32"}
    Private Delimiter() As String = {"None", "Space (H20)", "Comma (H2C)", "Colon (H3A)", "Semicolon (H3B)"}

    Private Sub Bluetooth7000Advanced_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Icon = My.Resources.ProductIcon

        Try
            If (DeviceIdx > 0 And DeviceIdx <= 8) Then

                Dim Buff(,) As Byte = GetKonfigBuffer(DeviceIdx)

                ' Byte 0 is the active flag, where 1 means active. Setting Checked raises
                ' CheckedChanged only if the value actually changes, so the explicit call below
                ' keeps the enabled state of the controls correct either way.
                If Buff(0, FormMainTemplate.CurrentForm) = 1 Then
                    CheckBoxActive.Checked = True
                Else
                    CheckBoxActive.Checked = False

                End If
                'Init the input and controls by given by this 

                CheckBoxActive_CheckedChanged(Me, EventArgs.Empty)

                'Load the settings for this device
                Dim str As String = ""
                Dim str2 As String

                ' The name occupies bytes 2..15, one character per byte, padded with NULs by
                ' TextBoxName_Leave.
                For ix As Integer = 2 To 15
                    'Name
                    str += Chr(Buff(ix, FormMainTemplate.CurrentForm))
                Next

                TextBoxName.Text = str
                str2 = ""

                ' The MAC is stored as 12 ASCII hex characters in bytes 16..27, not as six raw
                ' bytes.
                For ix As Integer = 16 To 27
                    'MAC
                    str2 += Chr(Buff(ix, FormMainTemplate.CurrentForm))
                Next

                TextBoxMac.Text = str2

                'address type
                Dim Ix2 As Integer = 0
                ' Stored byte 0 selects combo index 1 and byte 1 selects index 2, leaving combo
                ' entry 0 blank. A byte above 1 makes SelectedIndex throw, and the outer Catch
                ' then skips everything below.
                Ix2 = Buff(1, FormMainTemplate.CurrentForm) + 1 ' offset 1
                ComboBoxAddrType.SelectedIndex = Ix2

                'pairing code uint32
                Dim pin As UInteger = 0
                ' Big-endian 32-bit value in bytes 28..31; for example, bytes 00 01 E2 40 give
                ' 123456.
                pin = Buff(28, FormMainTemplate.CurrentForm)
                pin = (pin << 8) + Buff(29, FormMainTemplate.CurrentForm)
                pin = (pin << 8) + Buff(30, FormMainTemplate.CurrentForm)
                pin = (pin << 8) + Buff(31, FormMainTemplate.CurrentForm)

                TextBoxPCode.Text = pin.ToString()

                'Read all command lines
                Dim Ix3 As Integer = 32
                Dim z As Integer = 0

                ' Each startup command is 30 bytes: a command byte, a big-endian handle, and 27
                ' value characters. Five records fill bytes 32..181, which is why the input
                ' section starts at 182.
                DataGridViewStartup.Rows.Clear()
                ' A single Try wraps all five rows, so an out-of-range command byte stops loading
                ' at that row, and later rows are not added.
                Try
                    While z < 5

                        Ix3 = 32 + (30 * z)
                        Dim Cmd1 As Byte = Buff(Ix3, FormMainTemplate.CurrentForm) : Ix3 += 1 ' Command
                        Dim Handle1 As UInt16 = (CUShort(Buff(Ix3, FormMainTemplate.CurrentForm)) << 8) Or Buff(Ix3 + 1, FormMainTemplate.CurrentForm) : Ix3 += 2     'handle

                        Dim str4 As String = "" ' value
                        For ix As Integer = Ix3 To Ix3 + 26
                            str4 += Chr(Buff(ix, FormMainTemplate.CurrentForm))
                        Next

                        DataGridViewStartup.Rows.Add(Command_List(Cmd1), Handle1.ToString(), str4)
                        z += 1
                    End While

                Catch ex As Exception
                End Try
                'Input settings
                z = 0 : Ix3 = 182

                ' Eight input records of 10 bytes each, covering 182..261. Each record holds +0
                ' active, +1 attribute, +2/+3 first handle, +4/+5 second handle, +6 type, +7
                ' format, +8 delimiter and +9 count.
                While z < 8

                    ' The Try sits inside the loop, so a byte outside its list's range drops only
                    ' that row.
                    Try
                        Dim Active1 As Byte = Buff(Ix3, FormMainTemplate.CurrentForm)
                        Dim Att1 As Byte = Buff(Ix3 + 1, FormMainTemplate.CurrentForm)
                        Dim Handle1 As UInt16 = (CUShort(Buff(Ix3 + 2, FormMainTemplate.CurrentForm)) << 8) Or Buff(Ix3 + 3, FormMainTemplate.CurrentForm)
                        Dim Handle2 As UInt16 = (CUShort(Buff(Ix3 + 4, FormMainTemplate.CurrentForm)) << 8) Or Buff(Ix3 + 5, FormMainTemplate.CurrentForm)
                        ' The input mode is not part of the 10-byte record; it lives at 391 plus
                        ' the row number, matching the write in
                        ' DataGridViewInputSettings_CellValueChanged.
                        Dim Mode1 As String = InMode_List(Buff((391 + z), FormMainTemplate.CurrentForm))
                        Dim Type1 As String = Type_List(Buff(Ix3 + 6, FormMainTemplate.CurrentForm))
                        Dim Format1 As String = DataFormat_List(Buff(Ix3 + 7, FormMainTemplate.CurrentForm))
                        Dim Delim1 As String = Delimiter(Buff(Ix3 + 8, FormMainTemplate.CurrentForm))
                        Dim Count1 As Byte = Buff(Ix3 + 9, FormMainTemplate.CurrentForm)

                        ' Grid column order differs from byte order: columns 3 and 5 get fixed
                        ' zeros, and the attribute byte lands in the last column, 10.
                        DataGridViewInputSettings.Rows.Add(Active1, Handle1, Mode1, 0, Handle2, 0, Format1, Type1, Count1, Delim1, Att1)

                    Catch ex As Exception

                    End Try
                    Ix3 += 10 : z += 1
                End While

                'Output settings
                z = 0 : Ix3 = 262

                ' Eight output records spaced 12 bytes apart from 262, so row 2 starts at 286.
                ' Only offsets +0..+9 are read: +0 active, +1/+2 handle, +3 type, +4 format, +5
                ' delimiter, +6 count, +7 source, +8 mode and +9 trigger.
                While z < 8

                    Try
                        Dim Active1 As Byte = Buff(Ix3, FormMainTemplate.CurrentForm)

                        Dim Handle1 As UInt16 = (CUShort(Buff(Ix3 + 1, FormMainTemplate.CurrentForm)) << 8) Or Buff(Ix3 + 2, FormMainTemplate.CurrentForm)
                        Dim Type1 As String = Type_List(Buff(Ix3 + 3, FormMainTemplate.CurrentForm))
                        Dim Format1 As String = DataFormat_List(Buff(Ix3 + 4, FormMainTemplate.CurrentForm))
                        Dim Delim1 As String = Delimiter(Buff(Ix3 + 5, FormMainTemplate.CurrentForm))
                        Dim Count1 As Byte = Buff(Ix3 + 6, FormMainTemplate.CurrentForm)

                        Dim Source1 As String = OutSource_List(Buff(Ix3 + 7, FormMainTemplate.CurrentForm))
                        Dim OutMode1 As String = OutMode_List(Buff(Ix3 + 8, FormMainTemplate.CurrentForm))
                        Dim Out As String = OutTrigger_List(Buff(Ix3 + 9, FormMainTemplate.CurrentForm))

                        DataGridViewOutputSettings.Rows.Add(Active1, Source1, Handle1, OutMode1, Out, Format1, Type1, Count1, Delim1)

                    Catch ex As Exception

                    End Try
                    Ix3 += 12 : z += 1
                End While


                ' The NUL padding is stripped only for this emptiness test; the title itself still
                ' uses the raw 14-character string.
                If "".Equals(str.Replace(Chr(0), "").Trim) Then
                    Me.Text = "<noname>"
                Else
                    Me.Text = str
                End If

                Me.Text = Me.Text & " - "

                If "".Equals(str2.Replace(Chr(0), "").Trim) Then
                    Me.Text = Me.Text & "<nomac>"
                Else
                    Me.Text = Me.Text & str2
                End If


            Else
                ' Indexes outside 1..8 have no slot here, so the form shuts without reading any
                ' buffer.
                Me.Close()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Besides toggling the editors, this handler writes the active flag into byte 0. When called
    ''' from Load it rewrites the value just read, so the buffer is unchanged.
    ''' </summary>
    Private Sub CheckBoxActive_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxActive.CheckedChanged
        ' Arrays are reference types, so writes through Buff change the shared slot array returned
        ' by GetKonfigBuffer.
        Dim Buff(,) As Byte = GetKonfigBuffer(DeviceIdx)

        If CheckBoxActive.Checked = False Then
            Buff(0, FormMainTemplate.CurrentForm) = 0

            TextBoxMac.Enabled = False
            TextBoxName.Enabled = False
            TextBoxPCode.Enabled = False

            ComboBoxAddrType.Enabled = False

            DataGridViewStartup.Enabled = False
            DataGridViewInputSettings.Enabled = False
            DataGridViewOutputSettings.Enabled = False

        Else
            Buff(0, FormMainTemplate.CurrentForm) = 1

            TextBoxMac.Enabled = True
            TextBoxName.Enabled = True
            TextBoxPCode.Enabled = True

            ComboBoxAddrType.Enabled = True

            DataGridViewStartup.Enabled = True
            DataGridViewInputSettings.Enabled = True
            DataGridViewOutputSettings.Enabled = True

        End If
    End Sub

    Private Sub TextBoxName_Leave(sender As Object, e As EventArgs) Handles TextBoxName.Leave

        Dim Buff(,) As Byte = GetKonfigBuffer(DeviceIdx)
        Dim str As String = TextBoxName.Text.Trim()
        ' The field is fixed at 14 bytes, so longer names are cut off. Shorter ones are
        ' NUL-padded, so leftovers from a previous longer name do not remain; for example,
        ' "Sensor" is followed by 8 NULs.
        If str.Length > 14 Then str = str.Substring(0, 14)

        If str.Length < 14 Then
            For i As Integer = str.Length + 1 To 14
                'fill rest with zeros
                str += Chr(0)
            Next
        End If

        Dim b As Integer = 2
        For i As Integer = 0 To str.Length - 1
            ' Asc gives the character code that is stored in bytes 2..15.
            Buff(b, FormMainTemplate.CurrentForm) = Asc(str(i))
            b += 1
        Next

    End Sub

    Private Sub TextBoxMac_Leave(sender As Object, e As EventArgs) Handles TextBoxMac.Leave

        Dim Buff(,) As Byte = GetKonfigBuffer(DeviceIdx)
        Try
            ' An empty box leaves the stored MAC untouched.
            If Not TextBoxMac.Text.Trim().Equals(String.Empty) Then

                ' With separators removed, "AA:BB:CC:DD:EE:FF" becomes "AABBCCDDEEFF".
                ' PhysicalAddress.Parse only validates it here; its parsed bytes are not stored.
                Dim str As String = TextBoxMac.Text.Trim().Replace(":", "").Replace("-", "")

                Dim address As PhysicalAddress = PhysicalAddress.Parse(str)

                ' Gives you a fixed byte array which contains the address bytes.
                ' The length is always six under normal conditions
                Dim bytes() As Byte = address.GetAddressBytes()
                ' Any hex string that does not decode to exactly six bytes is treated like a parse
                ' failure, so a valid input always has the 12 characters the loop below expects.
                If bytes.Length <> 6 Then Throw New System.FormatException()

                Dim b As Integer = 16

                ' The 12 hex characters are written as text into bytes 16..27, matching how Load
                ' reads the MAC back.
                For i As Integer = 0 To 11
                    Buff(b, FormMainTemplate.CurrentForm) = Asc(str(i))
                    b += 1
                Next
            End If
        Catch ex As System.FormatException
            ' Parse errors and the length check both end here; the buffer keeps its previous MAC.
            Dim strMsg As String = "Invalid MAC Address"
            ShowMessageBox(strMsg, MsgBoxStyle.Exclamation, "MAC address error.")
        Catch
            Dim strMsg As String = "Invalid MAC Address"
            ShowMessageBox(strMsg, MsgBoxStyle.Exclamation, "MAC address error.")
        End Try

    End Sub

    Private Sub TextBoxPCode_Leave(sender As Object, e As EventArgs) Handles TextBoxPCode.Leave
        Dim Buff(,) As Byte = GetKonfigBuffer(DeviceIdx)
        Try
            If TextBoxPCode.Text.Trim().Equals(String.Empty) Then
                ' An empty pairing-code box stores zero.
                Buff(28, FormMainTemplate.CurrentForm) = 0 : Buff(29, FormMainTemplate.CurrentForm) = 0 : Buff(30, FormMainTemplate.CurrentForm) = 0 : Buff(31, FormMainTemplate.CurrentForm) = 0
            Else
                ' UInt32.Parse rejects negatives, non-digits and values above 4294967295. The
                ' Catch below then shows a message and leaves bytes 28..31 unchanged.
                Dim n As UInteger = UInt32.Parse(TextBoxPCode.Text.Trim())

                ' Splits big-endian, mirroring Load; for example, 123456 is written as 00 01 E2
                ' 40.
                Buff(28, FormMainTemplate.CurrentForm) = (n >> 24) And &HFF
                Buff(29, FormMainTemplate.CurrentForm) = (n >> 16) And &HFF
                Buff(30, FormMainTemplate.CurrentForm) = (n >> 8) And &HFF
                Buff(31, FormMainTemplate.CurrentForm) = n And &HFF


            End If

        Catch ex As Exception
            Dim strMsg As String = "Invalid Pairing Code"
            ShowMessageBox(strMsg, MsgBoxStyle.Exclamation, "Invalid Pairing Code")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the BluetoothGATTTable dialog modally and disposes it once it closes. The result is
    ''' only compared; neither branch changes this form or the buffer.
    ''' </summary>
    Private Sub ButtonReadGATTTable_Click(sender As Object, e As EventArgs)
        Dim frm As New BluetoothGATTTable
        Dim rtn As DialogResult = frm.ShowDialog()
        frm.Dispose()
        If (rtn = DialogResult.OK) Then

            'Die Settings wurden geladen

        Else
            'Abbruch
        End If
    End Sub

    ''' <summary>
    ''' Maps slot numbers 1..8 to their shared arrays and falls back to slot 1 for any other index.
    ''' The handlers rely on Load having closed the form for an invalid DeviceIdx.
    ''' </summary>
    Friend Shared Function GetKonfigBuffer(ByVal idx As Integer) As Byte(,)
        Select Case idx
            Case 1
                Return de_konfig_funk1
            Case 2
                Return de_konfig_funk2
            Case 3
                Return de_konfig_funk3
            Case 4
                Return de_konfig_funk4
            Case 5
                Return de_konfig_funk5
            Case 6
                Return de_konfig_funk6
            Case 7
                Return de_konfig_funk7
            Case 8
                Return de_konfig_funk8
            Case Else
                Return de_konfig_funk1
        End Select
    End Function

    Private Sub DataGridViewStartup_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewStartup.CellValueChanged
        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then

            Dim Buff(,) As Byte = GetKonfigBuffer(DeviceIdx)
            ' Start of this row's 30-byte startup record: offset 0 is the command, 1..2 the
            ' handle, and 3..29 the value text.
            Dim Ix As Integer = 32 + (30 * e.RowIndex)
            Select Case e.ColumnIndex
                Case 0  ' command
                    ' GetCommandIndex returns the position of the chosen text in Command_List, for
                    ' example "Encrypt" gives 2.
                    Buff(Ix, FormMainTemplate.CurrentForm) = GetCommandIndex(DataGridViewStartup.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)

                Case 1  ' characteristic
                    Dim str As Object = DataGridViewStartup.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

                    ' A null cell is replaced with "0". Setting the cell raises this handler again
                    ' for the same cell, which stores handle 0.
                    If str = Nothing Then
                        str = "0"  ' default value 
                        DataGridViewStartup.Rows(e.RowIndex).Cells(1).Value = str
                    End If

                    Dim handle1 As UInt16
                    If UInt16.TryParse(CStr(str), handle1) Then
                        ' Big-endian split; for example, handle 300 is stored as 01 2C.
                        Buff(Ix + 1, FormMainTemplate.CurrentForm) = (handle1 >> 8) And &HFF
                        Buff(Ix + 2, FormMainTemplate.CurrentForm) = (handle1 And &HFF)
                    Else
                        ShowMessageBox("Invalid Handle", MsgBoxStyle.Exclamation, "Invalid Handle")
                    End If

                Case 2  ' value text
                    Dim str As Object = DataGridViewStartup.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

                    If str = Nothing Then str = String.Empty

                    ' The value field is fixed at 27 bytes, so longer text is truncated.
                    If str.Length > 27 Then str = str.Substring(0, 27)

                    Dim b = Ix + 3
                    For i As Integer = 0 To str.Length - 1
                        Buff(b, FormMainTemplate.CurrentForm) = Asc(str(i))
                        b += 1
                    Next

                    ' Zeroes the tail up to offset 29 so that shorter text leaves no stale
                    ' characters; for example, "AT" fills 2 bytes followed by 25 zeros.
                    If str.Length < 27 Then
                        While b < Ix + 30
                            Buff(b, FormMainTemplate.CurrentForm) = 0 : b += 1
                        End While

                    End If

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Uses an exact, case-sensitive match after trimming only the input, and returns -1 when no
    ''' entry matches.
    ''' </summary>
    Private Function GetCommandIndex(ByVal cmd As String) As Integer
        Dim size As Integer = Command_List.Length
        For i As Integer = 0 To size - 1
            If 0 = String.Compare(cmd.Trim(), Command_List(i)) Then
                Return i
            End If
        Next
        Return -1
    End Function

    Private Sub DataGridViewInputSettings_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewInputSettings.CellValueChanged

        ' Every conversion error in this handler ends in the single Catch, for example a null
        ' cell, a value above a byte's range, or a list lookup that returns -1. In that case a
        ' message is shown and the byte is not written.
        Try
            If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then

                Dim Buff(,) As Byte = GetKonfigBuffer(DeviceIdx)
                ' Start of this row's 10-byte input record; the column-to-offset mapping below
                ' follows the order Load used when filling the grid.
                Dim Ix As Integer = 182 + (10 * e.RowIndex)
                Select Case e.ColumnIndex
                    Case 0
                        Dim Active As Byte = Convert.ToByte(DataGridViewInputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                        Buff(Ix, FormMainTemplate.CurrentForm) = Active

                    Case 1
                        Dim Handle As UInt16 = Convert.ToUInt16(DataGridViewInputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                        Buff(Ix + 2, FormMainTemplate.CurrentForm) = Convert.ToByte(Handle >> 8)
                        Buff(Ix + 3, FormMainTemplate.CurrentForm) = Convert.ToByte(Handle And &HFF)

                    Case 2

                        Dim strInMode As String = DataGridViewInputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()
                        ' The mode is stored outside the record, at 391 plus the row, the same
                        ' place Load reads it from.
                        Dim indx As Integer = 391 + e.RowIndex
                        Buff(indx, FormMainTemplate.CurrentForm) = Convert.ToByte(GetStringIndex(InMode_List, strInMode))

                    ' Columns 3 and 5 are loaded as fixed zeros and have no bytes behind them, so
                    ' edits there are not stored.
                    Case 3


                    Case 4
                        Dim Handle As UInt16 = Convert.ToUInt16(DataGridViewInputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                        Buff(Ix + 4, FormMainTemplate.CurrentForm) = Convert.ToByte(Handle >> 8)
                        Buff(Ix + 5, FormMainTemplate.CurrentForm) = Convert.ToByte(Handle And &HFF)

                    Case 5


                    Case 6

                        Dim strFormat As String = DataGridViewInputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()
                        ' The format is stored at +7 and the type at +6, the reverse of the grid's
                        ' column order.
                        Buff(Ix + 7, FormMainTemplate.CurrentForm) = Convert.ToByte(GetStringIndex(DataFormat_List, strFormat))

                    Case 7
                        Dim strType As Object = DataGridViewInputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

                        Buff(Ix + 6, FormMainTemplate.CurrentForm) = Convert.ToByte(GetStringIndex(Type_List, strType))

                    Case 8
                        ' Convert.ToByte limits the count to 0..255; anything larger throws and is
                        ' caught below.
                        Dim count As Object = Convert.ToByte(DataGridViewInputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                        Buff(Ix + 9, FormMainTemplate.CurrentForm) = Convert.ToByte(count)

                    Case 9

                        Dim strDelim As Object = DataGridViewInputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                        ' GetStringIndex returns -1 for unknown text, and Convert.ToByte(-1)
                        ' throws, so an unrecognized delimiter shows "Invalid Value".
                        Buff(Ix + 8, FormMainTemplate.CurrentForm) = Convert.ToByte(GetStringIndex(Delimiter, strDelim))

                    Case 10
                        Dim Attr As Byte = Convert.ToByte(DataGridViewInputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                        ' The attribute is the last grid column but is stored at +1.
                        Buff(Ix + 1, FormMainTemplate.CurrentForm) = Attr
                End Select

            End If
        Catch ex As Exception
            ShowMessageBox("Invalid Value", MsgBoxStyle.Exclamation, "Invalid Value")
        End Try

    End Sub

    Private Sub DataGridViewOutputSettings_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewOutputSettings.CellValueChanged

        Try
            If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then

                Dim Buff(,) As Byte = GetKonfigBuffer(DeviceIdx)
                ' Start of this row's output record, at a 12-byte stride; for example, row 2
                ' starts at 286.
                Dim Ix As Integer = 262 + (12 * e.RowIndex)

                Select Case e.ColumnIndex

                    Case 0
                        Dim Active As Byte = Convert.ToByte(DataGridViewOutputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                        Buff(Ix, FormMainTemplate.CurrentForm) = Active


                    Case 1

                        Dim strSource As String = DataGridViewOutputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                        ' The source is shown in column 1 but stored at +7, next to mode and
                        ' trigger.
                        Buff(Ix + 7, FormMainTemplate.CurrentForm) = Convert.ToByte(GetStringIndex(OutSource_List, strSource))

                    Case 2

                        Dim Handle As UInt16 = Convert.ToUInt16(DataGridViewOutputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                        Buff(Ix + 1, FormMainTemplate.CurrentForm) = Convert.ToByte(Handle >> 8)
                        Buff(Ix + 2, FormMainTemplate.CurrentForm) = Convert.ToByte(Handle And &HFF)

                    Case 3

                        Dim strMode As String = DataGridViewOutputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()
                        Buff(Ix + 8, FormMainTemplate.CurrentForm) = Convert.ToByte(GetStringIndex(OutMode_List, strMode))

                    Case 4

                        Dim strTrigger As String = DataGridViewOutputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()
                        Buff(Ix + 9, FormMainTemplate.CurrentForm) = Convert.ToByte(GetStringIndex(OutTrigger_List, strTrigger))

                    Case 5

                        Dim strFormat As String = DataGridViewOutputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()
                        Buff(Ix + 4, FormMainTemplate.CurrentForm) = Convert.ToByte(GetStringIndex(DataFormat_List, strFormat))

                    Case 6

                        Dim strType As Object = DataGridViewOutputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                        ' The type, format, delimiter and count bytes sit at +3..+6, in a
                        ' different order from their columns 5..8.
                        Buff(Ix + 3, FormMainTemplate.CurrentForm) = Convert.ToByte(GetStringIndex(Type_List, strType))


                    Case 7

                        Dim count As Object = Convert.ToByte(DataGridViewOutputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                        Buff(Ix + 6, FormMainTemplate.CurrentForm) = Convert.ToByte(count)


                    Case 8
                        Dim strDelim As Object = DataGridViewOutputSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                        Buff(Ix + 5, FormMainTemplate.CurrentForm) = Convert.ToByte(GetStringIndex(Delimiter, strDelim))

                End Select
            End If
        Catch ex As Exception
            ShowMessageBox("Invalid Value", MsgBoxStyle.Exclamation, "Invalid Value")
        End Try


    End Sub
    ''' <summary>
    ''' Works like GetCommandIndex for any list: it trims only the input, compares exactly and
    ''' case-sensitively, and returns -1 if nothing matches. For example, (Delimiter, "Comma (H2C)")
    ''' returns 2.
    ''' </summary>
    Private Function GetStringIndex(ByVal list() As String, ByVal str As String) As Integer
        Dim size As Integer = list.Length
        For i As Integer = 0 To size - 1
            If 0 = String.Compare(str.Trim(), list(i)) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Attaching an empty handler stops the DataGridView from showing its default error dialog for
    ''' the input grid.
    ''' </summary>
    Private Sub DataGridViewInputSettings_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridViewInputSettings.DataError
    End Sub
End Class
