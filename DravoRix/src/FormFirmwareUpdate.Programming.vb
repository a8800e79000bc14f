' Writes a firmware image to a device over SerialPortFirmwareUpdate as 256-byte pages taken from
' eighteen Memory_Block fields, and provides the handshake that can precede it. HostFreigabe
' empties the input and calls SendBreak, which switches briefly to 57600 baud to send one zero
' byte. It then sends a four-byte pattern and expects a two-byte echo. ProgramBlocks walks the
' blocks' pages in a fixed order. For each page marked &H41 it sends an optional init command, an
' upload header, a two-byte page number, the page and a one-byte trigger, then waits for a
' two-byte status. Replies are counted on the port's BytesToRead but read through UPDstream, and
' each page and each FirmwareUpdateTimer tick adds a dot to RichTextBoxUpdateProgress.
Imports System.IO
Imports System.IO.Ports
Partial Public Class FormFirmwareUpdate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only by ProgramBlocks. When it is False and a chip flag is set, commandSpeicherInit
    ''' goes before each page of the blocks that test it. When it is True, that command is never
    ''' sent.
    ''' </summary>
    Dim DP As Boolean
    ''' <summary>
    ''' Byte length of BlockA; ProgramBlocks uses Size / 256 - 1 as the last page index, so 512
    ''' means pages 0 and 1 and 0 means no page is visited. Each BlockN_Size below plays the same
    ''' role for its BlockN.
    ''' </summary>
    Dim BlockA_Size As Integer
    Dim Block16_Size As Integer
    Dim Block15_Size As Integer
    Dim Block14_Size As Integer
    Dim Block13_Size As Integer
    Dim Block12_Size As Integer
    Dim Block11_Size As Integer
    Dim Block10_Size As Integer
    Dim Block9_Size As Integer
    Dim Block8_Size As Integer
    Dim Block7_Size As Integer
    Dim Block6_Size As Integer
    Dim Block5_Size As Integer
    Dim Block4_Size As Integer
    Dim Block3_Size As Integer
    Dim Block2_Size As Integer
    Dim Block1_Size As Integer
    Dim Block0_Size As Integer

    ''' <summary>
    ''' ProgramBlocks sends these in the order Block0 to Block16, then BlockA.
    ''' </summary>
    Dim BlockA As Memory_Block
    ''' <summary>
    ''' ProgramBlocks reads each page as Data(n), which carries code (only &amp;H41 is sent), Adress
    ''' (only bits 8 to 23 go on the wire) and Data (its first 256 bytes are written).
    ''' </summary>
    Dim Block16 As Memory_Block
    Dim Block15 As Memory_Block
    Dim Block14 As Memory_Block
    Dim Block13 As Memory_Block
    Dim Block12 As Memory_Block
    Dim Block11 As Memory_Block
    Dim Block10 As Memory_Block
    Dim Block9 As Memory_Block
    Dim Block8 As Memory_Block
    Dim Block7 As Memory_Block
    Dim Block6 As Memory_Block
    Dim Block5 As Memory_Block
    Dim Block4 As Memory_Block
    Dim Block3 As Memory_Block
    Dim Block2 As Memory_Block
    Dim Block1 As Memory_Block
    Dim Block0 As Memory_Block

    ''' <summary>
    ''' Progress log: ProgramBlocks appends one dot per page it sends, and FirmwareUpdateTimer
    ''' appends one per tick.
    ''' </summary>
    Friend WithEvents RichTextBoxUpdateProgress As System.Windows.Forms.RichTextBox

    ''' <summary>
    ''' Sends every page marked with code &amp;H41, from Block0 to Block16 and then BlockA, one page
    ''' per exchange, and needs a two-byte confirmation for each. It returns False at the first
    ''' missing or rejected reply, or on any exception. Pages already sent are not resent or undone
    ''' here.
    ''' </summary>
    Public Function ProgramBlocks() As Boolean
        Dim commandEinlesen() As Byte = New Byte(0 To 1) {&H75, &H70}
        ' Upload header; it goes out before the address of every page that is sent.
        Dim commandDateiSenden() As Byte = New Byte(0 To 1) {&H75, &H41}
        ' Only written when a chip flag is set and DP is False, and only in the blocks whose loop
        ' tests that condition.
        Dim commandSpeicherInit() As Byte = New Byte(0 To 1) {&H48, &HFF}
        ' Trigger byte written after the 256 data bytes; the status reply is awaited only after
        ' it.
        Dim commandAktion() As Byte = New Byte(0 To 0) {&H70}
        Dim data As Byte
        ' Receives the two-byte status of the current page; it is reused, so after a failure it
        ' holds the last reply.
        Dim OBdata() As Byte = New Byte(0 To 1) {}
        Dim adress, adressH As Integer
        Dim adressL As Byte
        ' Page number as low byte then high byte; it is rebuilt for every page before it is
        ' written.
        Dim commandAdress() As Byte = New Byte(0 To 1) {}
        Try
            'Modul0
            For n As Integer = 0 To (Block0_Size / (256) - 1)
                ' Pages whose code is not &H41 are skipped with no traffic and no dot. n runs from
                ' 0 to Block0_Size / 256 - 1, so a size of 768 visits pages 0, 1 and 2, and a size
                ' of 0 visits none.
                If Block0.Data(n).code = &H41 Then
                    ' Discards unread bytes so that the two bytes awaited below can only arrive
                    ' after this page's writes, not from an earlier exchange. Bytes that arrive
                    ' after this loop ends are caught by the next page's drain.
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    ' Keeps bits 8 to 23 as the page number. For Adress &H0FE3A0, the mask gives
                    ' &H0FE300 and the shift gives &H0FE3, so adressL is &HE3 and adressH is &H0F.
                    ' Two Adress values in the same 256-byte page therefore send the same number.
                    adress = Block0.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    ' Low byte first; adressH is at most &HFF after the mask, so it fits the Byte
                    ' element.
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH
                    ' With any of R32C, RX63N or RX65N set and DP False, every page of this block
                    ' is preceded by commandSpeicherInit.
                    If (R32C Or RX65N Or RX63N) And DP = False Then
                        SerialPortFirmwareUpdate.Write(commandSpeicherInit, 0, commandSpeicherInit.Length)
                    End If
                    ' A page frame is header, address, data and trigger, written as four separate
                    ' calls with nothing read between them.
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    ' Writes exactly &H100 bytes. A Data array shorter than 256 makes Write throw,
                    ' which ends in the Catch with False.
                    SerialPortFirmwareUpdate.Write(Block0.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    ' Refresh repaints the box at once, so a dot appears for each page while the
                    ' loop is still running instead of after it.
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    ' Spins until the output buffer is empty, so the reply timeout below counts
                    ' from when the frame has left the buffer, not from when it was queued.
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    ' Up to 41 checks with a 100 ms sleep after each, about 4.1 s in all; it
                    ' leaves early once two bytes are waiting.
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    ' Checked again because the loop ends the same way whether the bytes came or
                    ' time ran out; fewer than two bytes ends the whole run with False.
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        ' Only two bytes are taken, so any extra reply bytes stay queued until the
                        ' next page's drain empties them.
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    ' Accepts only a first byte of &H80 with bits 2 and 3 of the second byte both
                    ' set. &H80 &H8C and &H80 &HFF pass, while &H80 &H84 and &H81 &H8C fail. Any
                    ' failure stops the run at once.
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul1
            For n As Integer = 0 To (Block1_Size / (256) - 1)
                ' Same page exchange as Block0, applied to Block1's pages.
                If Block1.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block1.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH
                    ' Same condition as Block0 with the flags in another order; Or gives the same
                    ' result.
                    If (R32C Or RX63N Or RX65N) And DP = False Then
                        SerialPortFirmwareUpdate.Write(commandSpeicherInit, 0, commandSpeicherInit.Length)
                    End If
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block1.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul2
            For n As Integer = 0 To (Block2_Size / (256) - 1)
                If Block2.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block2.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH
                    If (R32C Or RX63N Or RX65N) And DP = False Then
                        SerialPortFirmwareUpdate.Write(commandSpeicherInit, 0, commandSpeicherInit.Length)
                    End If
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block2.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul3
            For n As Integer = 0 To (Block3_Size / (256) - 1)
                If Block3.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block3.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH

                    ' Unlike Block0 to Block2, Block3 never sends commandSpeicherInit, whatever
                    ' the chip flags or DP hold.
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block3.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul4
            For n As Integer = 0 To (Block4_Size / (256) - 1)
                ' From Block4 to Block9 the init condition applies again, as it does in Block0 to
                ' Block2.
                If Block4.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block4.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH
                    If (R32C Or RX63N Or RX65N) And DP = False Then
                        SerialPortFirmwareUpdate.Write(commandSpeicherInit, 0, commandSpeicherInit.Length)
                    End If
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block4.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul5
            For n As Integer = 0 To (Block5_Size / (256) - 1)
                If Block5.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block5.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH
                    If (R32C Or RX63N Or RX65N) And DP = False Then
                        SerialPortFirmwareUpdate.Write(commandSpeicherInit, 0, commandSpeicherInit.Length)
                    End If
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block5.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul6
            For n As Integer = 0 To (Block6_Size / (256) - 1)
                If Block6.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block6.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH
                    If (R32C Or RX63N Or RX65N) And DP = False Then
                        SerialPortFirmwareUpdate.Write(commandSpeicherInit, 0, commandSpeicherInit.Length)
                    End If
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block6.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul7
            For n As Integer = 0 To (Block7_Size / (256) - 1)
                If Block7.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block7.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH
                    If (R32C Or RX63N Or RX65N) And DP = False Then
                        SerialPortFirmwareUpdate.Write(commandSpeicherInit, 0, commandSpeicherInit.Length)
                    End If
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block7.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul8
            For n As Integer = 0 To (Block8_Size / (256) - 1)
                If Block8.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block8.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH
                    If (R32C Or RX63N Or RX65N) And DP = False Then
                        SerialPortFirmwareUpdate.Write(commandSpeicherInit, 0, commandSpeicherInit.Length)
                    End If
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block8.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul9
            For n As Integer = 0 To (Block9_Size / (256) - 1)
                If Block9.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block9.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH
                    If (R32C Or RX63N Or RX65N) And DP = False Then
                        SerialPortFirmwareUpdate.Write(commandSpeicherInit, 0, commandSpeicherInit.Length)
                    End If
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block9.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul10
            For n As Integer = 0 To (Block10_Size / (256) - 1)
                If Block10.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block10.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH

                    ' Block10, like Block11, Block12 and BlockA, sends its pages without
                    ' commandSpeicherInit.
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block10.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul11
            For n As Integer = 0 To (Block11_Size / (256) - 1)
                If Block11.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block11.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH

                    ' No init command in Block11 either; the rest of the exchange matches Block0.
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block11.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul12
            For n As Integer = 0 To (Block12_Size / (256) - 1)
                If Block12.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = Block12.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH

                    ' Block12 is the last single block before the grouped pass; it also skips the
                    ' init command.
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(Block12.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            'Modul13 to Modul16
            ' The RX65N blocks below Block12, with the same steps as Block4 to Block9.
            Dim blocks13() As Memory_Block = {Block13, Block14, Block15, Block16}
            ' sizes13(k) must stay paired with blocks13(k). Both list Block13 to Block16 in the
            ' same order, so these pages go out after Block12 and before BlockA.
            Dim sizes13() As Integer = {Block13_Size, Block14_Size, Block15_Size, Block16_Size}
            ' Four passes, k = 0 to 3, each running the Block4-style exchange with the init
            ' condition.
            For k As Integer = 0 To 3
                ' Same page-count rule as the single blocks: sizes13(k) / 256 - 1 is the last page
                ' index, so a zero size skips that block.
                For n As Integer = 0 To (sizes13(k) / (256) - 1)
                    If blocks13(k).Data(n).code = &H41 Then
                        While (SerialPortFirmwareUpdate.BytesToRead > 0)
                            data = SerialPortFirmwareUpdate.ReadByte
                        End While
                        adress = blocks13(k).Data(n).Adress And &HFFFF00
                        adress >>= 8
                        adressL = adress And &HFF
                        adressH = (adress >> 8)
                        commandAdress(0) = adressL
                        commandAdress(1) = adressH
                        If (R32C Or RX63N Or RX65N) And DP = False Then
                            SerialPortFirmwareUpdate.Write(commandSpeicherInit, 0, commandSpeicherInit.Length)
                        End If
                        SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                        SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                        SerialPortFirmwareUpdate.Write(blocks13(k).Data(n).Data, 0, &H100)
                        SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                        RichTextBoxUpdateProgress.AppendText(".")
                        RichTextBoxUpdateProgress.Refresh()
                        While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                        End While
                        For i As Integer = 0 To 40
                            If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                                Exit For
                            End If
                            Threading.Thread.Sleep(100)
                        Next
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            UPDstream.Read(OBdata, 0, 2)
                        Else
                            Return False
                        End If
                        If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                        Else
                            Return False
                        End If
                    End If
                Next
            Next
            'ModulA
            For n As Integer = 0 To (BlockA_Size / (256) - 1)
                If BlockA.Data(n).code = &H41 Then
                    While (SerialPortFirmwareUpdate.BytesToRead > 0)
                        data = SerialPortFirmwareUpdate.ReadByte
                    End While
                    adress = BlockA.Data(n).Adress And &HFFFF00
                    adress >>= 8
                    adressL = adress And &HFF
                    adressH = (adress >> 8)
                    commandAdress(0) = adressL
                    commandAdress(1) = adressH

                    ' BlockA goes last and, like Block3 and Block10 to Block12, without
                    ' commandSpeicherInit.
                    SerialPortFirmwareUpdate.Write(commandDateiSenden, 0, commandDateiSenden.Length)
                    SerialPortFirmwareUpdate.Write(commandAdress, 0, commandAdress.Length)
                    SerialPortFirmwareUpdate.Write(BlockA.Data(n).Data, 0, &H100)
                    SerialPortFirmwareUpdate.Write(commandAktion, 0, commandAktion.Length)
                    RichTextBoxUpdateProgress.AppendText(".")
                    RichTextBoxUpdateProgress.Refresh()
                    While (SerialPortFirmwareUpdate.BytesToWrite > 0)

                    End While
                    For i As Integer = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(OBdata, 0, 2)
                    Else
                        Return False
                    End If
                    If OBdata(0) = &H80 And (OBdata(1) And &HC) = &HC Then

                    Else
                        Return False
                    End If
                End If
            Next
            ' Reached only after every &H41 page of all eighteen blocks has been confirmed; blocks
            ' that are empty or hold no &H41 page add nothing to the exchange.
            Return True
        Catch ex As Exception
            ' Any exception, for example from a closed port or a short page array, is shown in a
            ' message box under "Fehler". It becomes False, so the caller sees only the Boolean.
            DravoRix.ShowMessageBox("Fehler" & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends a break through SendBreak and then &amp;HAA &amp;H55 &amp;HAA &amp;H55, and returns
    ''' True only if the first two bytes back are &amp;HAA then &amp;H55. It has no Try, so a port
    ''' exception reaches the caller.
    ''' </summary>
    Public Function HostFreigabe() As Boolean
        Dim commandFreigabe() As Byte = New Byte(0 To 3) {&HAA, &H55, &HAA, &H55}
        Dim data As Byte
        Dim OBdata(0 To 1) As Byte
        ' Empties the input first so that a stale byte cannot be taken as the echo.
        While (SerialPortFirmwareUpdate.BytesToRead > 0)
            data = SerialPortFirmwareUpdate.ReadByte
        End While
        ' SendBreak returns only after its byte has left the output buffer and the previous rate
        ' is back, so the pattern goes out at that rate.
        SendBreak()

        SerialPortFirmwareUpdate.Write(commandFreigabe, 0, commandFreigabe.Length)
        ' The timeout below starts only once the pattern has left the output buffer.
        While (SerialPortFirmwareUpdate.BytesToWrite > 0)

        End While
        ' Up to 21 checks with 100 ms sleeps, about 2.1 s, roughly half the per-page wait in
        ' ProgramBlocks.
        For i As Integer = 0 To 20
            If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                Exit For
            End If
            Threading.Thread.Sleep(100)
        Next
        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
            UPDstream.Read(OBdata, 0, 2)
        Else
            Return False
        End If
        ' Both bytes must match in order; &HAA &H55 passes and &H55 &HAA fails.
        If OBdata(0) = &HAA And OBdata(1) = &H55 Then
            ' Drops anything the device sent after the two checked bytes, so the next exchange
            ' starts with an empty input.
            While (SerialPortFirmwareUpdate.BytesToRead > 0)
                data = SerialPortFirmwareUpdate.ReadByte
            End While

            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Sends one zero byte at 57600 baud and then puts the previous rate back. The start bit plus
    ''' eight zero data bits keep the line low for 9 / 57600 s, about 156 µs.
    ''' </summary>
    Public Sub SendBreak()
        Dim m_saved_baudrate As String
        ' A new Byte array, so its single element is 0.
        Dim breakbyte(0 To 0) As Byte
        ' The rate is kept as text; for example 115200 is stored as "115200" and converted back to
        ' an Integer on restore.
        m_saved_baudrate = SerialPortFirmwareUpdate.BaudRate
        SerialPortFirmwareUpdate.BaudRate = "57600"
        SerialPortFirmwareUpdate.Write(breakbyte, 0, 1)

        ' Waits for the byte to leave the output buffer while 57600 is still set; restoring first
        ' could send it at the old rate.
        While (SerialPortFirmwareUpdate.BytesToWrite > 0)

        End While

        ' Restore the saved baudrate.
        SerialPortFirmwareUpdate.BaudRate = m_saved_baudrate
    End Sub

    ''' <summary>
    ''' Adds one dot per tick, the same mark ProgramBlocks adds per page, so the log keeps growing
    ''' while the timer is enabled.
    ''' </summary>
    Private Sub FirmwareUpdateTimer_Tick(sender As Object, e As EventArgs) Handles FirmwareUpdateTimer.Tick
        RichTextBoxUpdateProgress.AppendText(".")
        RichTextBoxUpdateProgress.Refresh()
    End Sub

    ''' <summary>
    ''' Splits the text from Command() at every "-". A command line of "-port COM3 -fast" returns
    ''' "", "port COM3 " and "fast", keeping the spaces and the leading empty entry.
    ''' </summary>
    Public Function GetCommandLineArgs() As String()
        Dim sPattern As String = "-" 'delimiter desired

        ' Command() returns the argument text without the program path.
        Dim sInput As String = Command() 'read command line

        Dim saAll As String() = sInput.Split(sPattern.ToCharArray)

        Return saAll

    End Function

End Class
