' Part of the device stand-in (see Program.vb): the device's configuration blocks and its side of the
' serial protocol, as DravoRix.vb sends and expects it.
Partial Public Class Device

    ''' <summary>The blocks the device holds, by command (173/174 also by key: see BlockId).</summary>
    Public ReadOnly Blocks As New Dictionary(Of Integer, Byte())

    Private ReadOnly Send As Action(Of Byte())
    Private ReadOnly Pending As New List(Of Byte)

    Public Sub New(send As Action(Of Byte()))
        Me.Send = send
    End Sub

    Public Shared Function BlockId(command As Integer, key As Integer) As Integer
        Return If(command = 173 OrElse command = 174, command * 256 + key, command)
    End Function

    ''' <summary>An X-treme IO is type "2730" with byte 30 of block 1 set to 5, as the program reads it.</summary>
    Public Function IsXTremeIO() As Boolean
        Dim b1 As Byte() = Nothing
        If Not Blocks.TryGetValue(1, b1) Then Return False
        Return System.Text.Encoding.ASCII.GetString(b1, 6, 4) = "2730" AndAlso b1(30) = 5
    End Function

    ''' <summary>The blocks the program reads; a write is sent as the block's command plus 16.</summary>
    Public Shared Function IsBlock(command As Integer) As Boolean
        Select Case command
            Case 1 To 4, 7 To 9, 11, 64 To 68, 70, 168 To 174, 208 To 223, 243
                Return True
        End Select
        Return False
    End Function

    ''' <summary>Data bytes of a block, by the rule of GetCommandDataLength; 173 carries 256 and 174 512.</summary>
    Public Function BlockLength(command As Integer) As Integer
        Select Case command
            Case 173 : Return 256
            Case 174 : Return 512
            Case 243 : Return 192
            Case < 67 : Return 32
            Case 168 To 172 : Return 240
            Case < 208 : Return 128
            Case < 224 : Return If(IsXTremeIO(), 192, 240)
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Loads a device file: each line "command[/key] [@offset] data", data being hex bytes or "text";
    ''' a block named with no data is held as zeros. "#" starts a comment.
    ''' </summary>
    Public Sub Load(path As String)
        For Each rawLine In File.ReadAllLines(path)
            Dim line As String = rawLine.Split("#"c)(0).Trim()
            If line = "" Then Continue For
            Dim parts As String() = line.Split({" "c}, 2)
            Dim head As String() = parts(0).Split("/"c)
            Dim command As Integer = CInt(head(0))
            Dim id As Integer = BlockId(command, If(head.Length > 1, CInt(head(1)), 0))
            If Not Blocks.ContainsKey(id) Then Blocks(id) = New Byte(If(command >= 208 AndAlso command <= 223, 240, BlockLength(command)) - 1) {}
            Dim rest As String = If(parts.Length > 1, parts(1).Trim(), "")
            Dim offset As Integer = 0
            If rest.StartsWith("@") Then
                Dim at As String() = rest.Split({" "c}, 2)
                offset = CInt(at(0).Substring(1))
                rest = If(at.Length > 1, at(1).Trim(), "")
            End If
            Dim data As New List(Of Byte)
            If rest.StartsWith("""") Then
                data.AddRange(System.Text.Encoding.ASCII.GetBytes(rest.Trim(""""c)))
            ElseIf rest <> "" Then
                data.AddRange(rest.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(h) Convert.ToByte(h, 16)))
            End If
            data.CopyTo(Blocks(id), offset)
        Next
    End Sub

    ''' <summary>Takes bytes from the program and answers each complete frame.</summary>
    Public Sub Receive(data As Byte(), count As Integer)
        For i = 0 To count - 1
            Pending.Add(data(i))
            Dim used As Integer
            Do
                used = Handle(Pending)
                If used > 0 Then Pending.RemoveRange(0, used)
            Loop While used > 0 AndAlso Pending.Count > 0
        Next
    End Sub

    ''' <summary>Answers the program on port until running turns False.</summary>
    Public Sub Serve(port As Pty, running As Func(Of Boolean))
        Dim buffer(4095) As Byte
        While running()
            Dim count As Integer = port.Read(buffer, 300)
            If count > 0 Then Receive(buffer, count) Else Idle()
        End While
    End Sub

    ''' <summary>
    ''' A pause in the middle of a frame drops the frame, as the program resends it whole. A pause is
    ''' also when a running radio test sends its next frame.
    ''' </summary>
    Public Sub Idle()
        Pending.Clear()
        StreamRadioTest()
    End Sub

    ''' <summary>
    ''' Answers the frame at the start of f and returns how many bytes it took; 0 while the frame is
    ''' still incomplete. Bytes outside a frame go to the loader (Device.Loader.vb), which skips a
    ''' 00 (the break the program sends before each frame) or any other byte that starts none of its
    ''' commands.
    ''' </summary>
    Protected Overridable Function Handle(f As List(Of Byte)) As Integer
        If TerminalMode AndAlso f(0) <> &HAA Then Return Terminal(f)
        If f(0) = AscW("a"c) Then Return HandleText(f) ' BLE diagnostic text commands (Device.Ble.vb)
        If f(0) <> &HAA Then Return Loader(f)
        If f.Count < 2 Then Return 0
        Dim command As Integer = f(1)
        Select Case command
            Case &H55 ' AA 55 AA xx: mode entry
                If f.Count < 4 Then Return 0
                If f(2) <> &HAA Then Return 2
                TerminalMode = f(3) = &H66
                Select Case f(3)
                    Case &H55, &H77 ' host mode, netX diagnosis
                        Send({&HAA, f(3)})
                    Case &H66 : ShowMenu() ' terminal mode
                    Case &H88, &H89, &H8A : Return HandleBleMode(f) ' BLE radio mode, debug on/off (Device.Ble.vb)
                End Select
                Return 4
            Case &H10 ' write enable
                Send({&HAA, &H10})
                Return 2
            Case &H20 ' flash the written parameters
                Send({&HAA, &H20})
                Return 2
            Case &H23 ' radio test start/stop
                Return RadioTest(f)
            Case &H21 ' flash checksum
                If f.Count < 3 Then Return 0
                Send({&HAA, Checksum()})
                Return 3
        End Select
        Dim isWrite As Boolean = Not IsBlock(command)
        Dim block As Integer = If(isWrite, command - 16, command)
        If Not IsBlock(block) OrElse (isWrite AndAlso block = 243) Then Return 2
        Dim length As Integer = BlockLength(block)
        Dim keyed As Boolean = block = 173 OrElse block = 174
        Dim head As Integer = If(keyed, 3, 2)
        If f.Count < head Then Return 0
        Dim id As Integer = BlockId(block, If(keyed, f(2), 0))
        If Not isWrite Then
            Dim stored As Byte() = Nothing
            If Not Blocks.TryGetValue(id, stored) Then
                Send({&HAF})
            Else
                Dim answer(length + 1) As Byte
                answer(0) = &HAA
                Array.Copy(stored, 0, answer, 1, length)
                For q = 1 To length : answer(length + 1) = answer(length + 1) Xor answer(q) : Next
                Send(answer)
            End If
            Return head
        End If
        If f.Count < head + length + 1 Then Return 0
        Dim crc As Byte = 0
        For q = 1 To head + length - 1 : crc = crc Xor f(q) : Next
        If crc <> f(head + length) Then Return head + length + 1 ' a damaged frame is not answered
        If Not Blocks.ContainsKey(id) Then
            Send({&HAF})
        Else
            f.CopyTo(head, Blocks(id), 0, length)
            Send({&HAA, &H10})
        End If
        Return head + length + 1
    End Function

    ''' <summary>The low byte of the sum of every held byte, as the flash checksum.</summary>
    Public Function Checksum() As Byte
        Dim sum As Integer = 0
        For Each b In Blocks.Values
            For Each x In b : sum += x : Next
        Next
        Return CByte(sum And &HFF)
    End Function
End Class
