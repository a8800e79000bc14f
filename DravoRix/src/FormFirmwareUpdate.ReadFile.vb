Imports System.IO.Ports
Imports System.IO


Imports System.Drawing.Drawing2D




Imports DATAEAGLE_Utilities




Partial Public Class FormFirmwareUpdate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses the S-record file named by UPDFilename into the block buffers (Block0 to Block16 and
    ''' BlockA) for whichever controller flag is set. It also marks each block the image touches
    ''' through its BlockN_Erase flag. Nothing here clears the buffers or the flags. Page bytes that
    ''' no record covers keep their earlier contents. After a failure, the records before the bad
    ''' line stay written and their flags stay set, so the buffers should not be used after a False
    ''' result.
    ''' </summary>
    Function ReadFile() As Boolean
        ' FileBuffer stays Nothing when the open fails. It is sized and filled only inside the
        ' OpenFileSuccess branch, so every index into it below runs after the whole file is
        ' already in memory. Nothing after the parse uses it, so it is dropped when the function
        ' returns.
        Dim FileBuffer() As Byte = Nothing
        ' e receives OpenFileSuccess just before the return. Every early Exit Function leaves the
        ' function without assigning the result, so each of those paths returns the Boolean
        ' default, False, whatever this variable holds at that point.
        Dim e As Boolean

        ' This is the running sum for one record. It has to be 0 when a record starts, and every
        ' accepted-record path restores that.
        Dim Calculated_CheckSum As Integer = 0
        ' CheckSum holds the two-digit checksum read from the end of the current record. It is
        ' only compared, never summed into, so a stale value could not spoil the next record. Each
        ' accepted path still clears it together with the running sum and the count.
        Dim CheckSum As Integer = 0
        ' Holds the count byte of the current record, which drives every offset below.
        Dim Start As Integer = 0
        ' Declared Long to match the stream's Length in the loop bound.
        Dim i As Long = 0
        ' j has two roles. In the checksum loops it is an absolute offset into FileBuffer that
        ' walks the hex pairs of one record. In the store loops it is the index of a data byte
        ' within the record, from 0 upward. Each For statement sets it afresh, so the two uses
        ' never see each other's value.
        Dim j As Integer = 0
        ' Holds the address of the current S2 or S3 record. For M32C it is raised by F000000 hex
        ' before the block select.
        Dim temp_adress As Integer = 0
        ' temp_databyte holds a page value, always a multiple of 256, and temp_lowbyte holds the
        ' byte within that page. Both are rebuilt for every data byte.
        Dim temp_databyte As Integer = 0
        ' temp_lowbyte can go negative for a moment. When a record runs past its page, 256 is
        ' taken off, and the index used is temp_lowbyte + j. Example: F8 hex minus 100 hex is -8,
        ' and with j = 8 the index is 0.
        Dim temp_lowbyte As Integer = 0
        ' OpenFileSuccess gates the whole parse and becomes the return value. It turns True only
        ' after both the open and the position reset have returned. A parse that later leaves
        ' through Exit Function never reaches the line that copies it into e.
        Dim OpenFileSuccess As Boolean = False

        ' The stream is a field kept between calls. The open below asks for no sharing, so a
        ' handle left over from an earlier call on the same file would make it fail. When there is
        ' nothing to close, the exception is swallowed.
        Try
            UPDFilestream.Close()
        Catch ex As Exception

        End Try

        ' This handler covers only the open and the position reset. An exception raised later,
        ' while FileBuffer is indexed or a block's Data array is written, is not caught in this
        ' function. It goes straight to the caller, and the closing Try at the end is not reached.
        Try
            ' File.Open with only a FileMode asks for read and write access with no sharing. A
            ' read-only file, a file held open by another program, or a missing file therefore
            ' throws and lands in the Catch below.
            UPDFilestream = File.Open(UPDFilename, FileMode.Open)

            ' A newly opened stream already stands at 0. Setting it here ties the single Read
            ' below to the first byte of the file, and the even-offset parse depends on record
            ' markers sitting at the offsets counted from that byte.
            UPDFilestream.Position = 0
            ' This line runs only when File.Open and the position assignment have both returned.
            ' If either threw, control jumped to the Catch and the flag kept its initial False.
            OpenFileSuccess = True
        Catch ex As Exception
            ' On failure, OpenFileSuccess stays False, the parse is skipped, and control runs on
            ' to the common close and return at the end.
            ShowMessageBox("Error" & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "")

        End Try

        ' When the open failed, the parse is skipped and FileBuffer stays Nothing. Control goes
        ' straight to the closing Try, where UPDFilestream is still the stream closed at the top,
        ' or Nothing on a first call. A second Close on a stream has no effect, and a Nothing
        ' reference throws into that Try's empty Catch.
        If OpenFileSuccess = True Then
            ' ReDim takes the upper bound, so the buffer holds Length+1 bytes and the last one
            ' stays 0. That spare byte lets the FileBuffer(i+1) look-ahead at the last even offset
            ' read 0 instead of running off the array.
            ReDim FileBuffer(UPDFilestream.Length)


            ' The whole file is read in a single call. The count parameter is an Integer, so the
            ' Long length is narrowed here.
            UPDFilestream.Read(FileBuffer, 0, UPDFilestream.Length)

            ' Each step looks at an even offset, so the parse relies on every record starting on
            ' an even byte. A record is 2*count+4 characters and a CR LF pair is 2, so the
            ' alignment holds for a file that starts with S at offset 0 and ends every line with
            ' CR LF. A byte-order mark, LF-only line ends, a stray space or a lowercase s puts
            ' some other byte on an even offset, and the file is rejected. The To bound is
            ' evaluated once at the start. The body moves i forward, and the Step 2 is added on
            ' top of that.
            For i = 0 To UPDFilestream.Length - 1 Step 2
                ' Each byte becomes a one-character string and is matched by value, so the file is
                ' read as single-byte text. The markers tested here and in the inner Select are
                ' the ASCII letter S, the record-type digits and the CR and LF control codes.
                Select Case Chr(FileBuffer(i))
                    Case "S"
                        ' Only types 0, 2, 3, 7 and 8 are handled. Any other type, including S1,
                        ' S5 and S9, falls through without moving i. The next step then lands on
                        ' its count digits, which are neither S nor CR, and the outer Case Else
                        ' rejects the file.
                        Select Case Chr(FileBuffer(i + 1))
                            ' Header record: only the checksum is checked, and the content is
                            ' ignored.
                            Case "0"
                                ' The count byte gives the number of address, data and checksum
                                ' bytes that follow it. Example: digits 1 and 3 give Val of 10 hex
                                ' plus Val of 3 hex, which is 19. Val does not throw on a non-hex
                                ' character; it stops reading there. A damaged digit therefore
                                ' usually shows up as a checksum mismatch rather than an
                                ' exception.
                                Start = Val("&h" & Chr(FileBuffer(i + 2)) & "0")
                                ' The low digit is added on its own, after the high digit was read
                                ' with a trailing 0 on the line above. Example: for count 13 the
                                ' first line gave 10 hex and this one adds 3, so Start is 19.
                                ' Every record type reads its count in these same two steps.
                                Start += Val("&h" & Chr(FileBuffer(i + 3)))
                                ' Sums Start byte pairs beginning at the count field itself. That
                                ' covers the count plus the Start-1 address and data bytes, and
                                ' stops just short of the checksum. A count of 00 gives no
                                ' iterations and a computed FF hex. It is then compared against
                                ' the count pair itself (00), so such a record always fails.
                                For j = i + 2 To ((i + 2) + (Start * 2 - 1)) Step 2
                                    ' Here both digits of a pair go to Val together, which reads
                                    ' two hex characters as one value from 0 to 255. The first
                                    ' pair this loop visits is the count itself, so the count
                                    ' takes part in its own record's checksum, as the S-record
                                    ' format requires.
                                    dummy = Val("&h" & Chr(FileBuffer(j)) & Chr(FileBuffer(j + 1)))
                                    ' Start is at most 255, so the running sum is at most 255
                                    ' pairs of FF hex, which is 65025 and well inside an Integer.
                                    ' The sum cannot overflow before the Or and Not below bring it
                                    ' down to one byte.
                                    Calculated_CheckSum += dummy

                                Next
                                ' Keeps the low byte of the sum and inverts it, which gives the
                                ' S-record one's-complement checksum. Example: a sum of 1234 hex
                                ' ORs to FFFFFF34 hex and inverts to CB hex. Using Or and Not
                                ' keeps the result in 0 to 255 however large the sum grew.
                                Calculated_CheckSum = Calculated_CheckSum Or &HFFFFFF00
                                ' After the Or, bits 8 to 31 are all ones, so Not clears them and
                                ' inverts only bits 0 to 7. Example: a sum of 4 becomes FFFFFF04
                                ' hex after the Or, and Not turns that into FB hex, 251.
                                Calculated_CheckSum = Not Calculated_CheckSum
                                ' The checksum pair sits right after the Start-1 address and data
                                ' bytes, at i+2+2*Start. The high nibble is read by appending a 0
                                ' to the first digit. Example: C and B give C0 hex + B hex = 203,
                                ' which is CB hex and matches the example sum above.
                                CheckSum = Val("&h" & Chr(FileBuffer(((i + 4) + ((Start - 1) * 2)))) & "0")
                                ' The low digit of the stored checksum is added to the high nibble
                                ' read on the line above. Together they give one value from 0 to
                                ' 255, the same range the computed sum was brought into, so the
                                ' two can be compared as plain Integers.
                                CheckSum += Val("&h" & Chr(FileBuffer(((i + 5) + ((Start - 1) * 2)))))
                                ' A match accepts the record and moves i past it. A mismatch
                                ' reports and returns. There is no third path, so a header record
                                ' with a bad checksum stops the whole read even though nothing in
                                ' its content is ever used.
                                If Calculated_CheckSum = CheckSum Then
                                    ' With the Step 2 added after this, i moves 2*Start+4 in
                                    ' total, which is the full record length. Example: count 13
                                    ' hex (19) adds 38+2 here and 2 more at Next. That puts i 42
                                    ' characters on, on the CR that ends the line.
                                    i += ((Start * 2) + 2)
                                    ' Calculated_CheckSum is only ever added to in the sum loops.
                                    ' Without this reset the next record would start from this
                                    ' record's masked result, and its own comparison would fail.
                                    Calculated_CheckSum = 0
                                    CheckSum = 0
                                    ' The next record rebuilds Start from its own count before
                                    ' using it, so this reset does not feed into the next record.
                                    ' It keeps all three record variables at 0 between records,
                                    ' which matches the state they had before the first record.
                                    Start = 0
                                    ' cytezo_cnt goes up once for every record whose checksum
                                    ' matched, header and termination records included. It is
                                    ' never reset in this function.
                                    cytezo_cnt += 1
                                Else
                                    ' AppendText adds no line break. Records read before this one
                                    ' have already been written to the buffers and their flags
                                    ' set.
                                    RichTextBoxUpdateProgress.AppendText("Error Reading File: Checksum")
                                    Try
                                        ' The serial port is closed along with the file on this
                                        ' path. A caller that acts on the False result has to
                                        ' reopen the port before any further transfer over it.
                                        SerialPortFirmwareUpdate.Close()
                                        ' The file handle is released here because Exit Function
                                        ' skips the common close at the end of the function.
                                        ' Without it the next call's open, which asks for no
                                        ' sharing, would depend on the close at the top of that
                                        ' call.
                                        UPDFilestream.Close()
                                        Calculated_CheckSum = 0
                                        CheckSum = 0
                                        Start = 0
                                        ' Exit Function leaves the return value at its default,
                                        ' False. The values reset just above are locals and do not
                                        ' outlive the call.
                                        Exit Function
                                    Catch ex As Exception

                                    End Try

                                End If
                            ' S8 and S7 close an S2 or S3 image. Only their checksum is checked,
                            ' and they do not end the loop, so any record after them is still
                            ' parsed and stored.
                            Case "8"
                                ' The count is parsed exactly as for S0. Example: the record
                                ' S804000000FB has count 04, so Start is 4, and the sum loop below
                                ' visits four pairs: 04, 00, 00 and 00.
                                Start = Val("&h" & Chr(FileBuffer(i + 2)) & "0")
                                Start += Val("&h" & Chr(FileBuffer(i + 3)))
                                ' With Start 4 this loop runs j = i+2, i+4, i+6 and i+8. It covers
                                ' the count pair and the three address pairs and stops just before
                                ' the checksum pair at i+10.
                                For j = i + 2 To ((i + 2) + (Start * 2 - 1)) Step 2
                                    dummy = Val("&h" & Chr(FileBuffer(j)) & Chr(FileBuffer(j + 1)))
                                    Calculated_CheckSum += dummy

                                Next
                                ' For S804000000FB the running sum is 4. After the Or it is
                                ' FFFFFF04 hex, and only the low byte survives the Not on the next
                                ' line.
                                Calculated_CheckSum = Calculated_CheckSum Or &HFFFFFF00
                                ' Not turns FFFFFF04 hex into FB hex, 251, which is the value the
                                ' record's last two characters have to match.
                                Calculated_CheckSum = Not Calculated_CheckSum
                                ' For Start 4 the index is i+4+6, which is i+10, the F of FB.
                                ' Appending a 0 reads it as F0 hex, 240.
                                CheckSum = Val("&h" & Chr(FileBuffer(((i + 4) + ((Start - 1) * 2)))) & "0")
                                ' Adding B gives FB hex, 251. That equals the computed value, so
                                ' S804000000FB is accepted.
                                CheckSum += Val("&h" & Chr(FileBuffer(((i + 5) + ((Start - 1) * 2)))))
                                ' The checksum comparison is the only test an S8 record gets. Its
                                ' 24-bit address field is never read, so any address passes as
                                ' long as the sum is right.
                                If Calculated_CheckSum = CheckSum Then
                                    ' For Start 4 this adds 10, and the Next adds 2 more. That is
                                    ' 12 in all, the length of S804000000FB, so i then rests on
                                    ' the CR that ends the line.
                                    i += ((Start * 2) + 2)
                                    Calculated_CheckSum = 0
                                    CheckSum = 0
                                    Start = 0
                                    ' The counter goes up here as for S0. It does not tell record
                                    ' types apart, so an S8 record counts the same as a data
                                    ' record.
                                    cytezo_cnt += 1
                                Else
                                    ' The same text is used for the S0, S8 and S7 checksum
                                    ' failures. The message alone therefore does not say which
                                    ' record type failed.
                                    RichTextBoxUpdateProgress.AppendText("Error Reading File: Checksum")
                                    Try
                                        SerialPortFirmwareUpdate.Close()
                                        UPDFilestream.Close()
                                        Calculated_CheckSum = 0
                                        CheckSum = 0
                                        Start = 0
                                        Exit Function
                                    Catch ex As Exception

                                    End Try

                                End If
                            ' This is handled exactly like S8: the checksum is checked and the
                            ' start address is ignored.
                            Case "7"
                                ' An S7 count covers four address bytes and the checksum. Example:
                                ' S70500000000FA gives Start 5, and the loop below sums 05 and
                                ' four 00 pairs to 5.
                                Start = Val("&h" & Chr(FileBuffer(i + 2)) & "0")
                                Start += Val("&h" & Chr(FileBuffer(i + 3)))
                                ' For Start 5 the loop visits i+2 to i+10 in steps of 2, five
                                ' pairs in all, and stops before the checksum at i+12.
                                For j = i + 2 To ((i + 2) + (Start * 2 - 1)) Step 2
                                    dummy = Val("&h" & Chr(FileBuffer(j)) & Chr(FileBuffer(j + 1)))
                                    Calculated_CheckSum += dummy

                                Next
                                Calculated_CheckSum = Calculated_CheckSum Or &HFFFFFF00
                                ' For S70500000000FA the sum 5 becomes FFFFFF05 hex after the Or
                                ' and FA hex after this Not.
                                Calculated_CheckSum = Not Calculated_CheckSum
                                ' For Start 5 the checksum index is i+4+8, which is i+12, the F of
                                ' FA. The next line adds the A, giving FA hex, which matches.
                                CheckSum = Val("&h" & Chr(FileBuffer(((i + 4) + ((Start - 1) * 2)))) & "0")
                                CheckSum += Val("&h" & Chr(FileBuffer(((i + 5) + ((Start - 1) * 2)))))
                                If Calculated_CheckSum = CheckSum Then
                                    ' Start 5 adds 12 here, and the Next adds 2, 14 in all. That
                                    ' is the length of S70500000000FA, so i lands on its CR.
                                    i += ((Start * 2) + 2)
                                    Calculated_CheckSum = 0
                                    CheckSum = 0
                                    Start = 0
                                    cytezo_cnt += 1
                                Else
                                    ' This is the third copy of the checksum failure path. It uses
                                    ' the same message, closes the same two objects and returns
                                    ' False the same way as the S0 and S8 paths.
                                    RichTextBoxUpdateProgress.AppendText("Error Reading File: Checksum")
                                    Try
                                        SerialPortFirmwareUpdate.Close()
                                        UPDFilestream.Close()
                                        Calculated_CheckSum = 0
                                        CheckSum = 0
                                        Start = 0
                                        Exit Function
                                    Catch ex As Exception

                                    End Try

                                End If
                            ' S2 records carry a 24-bit address. Example: a count of 14 hex (20)
                            ' covers 3 address bytes, 16 data bytes and the checksum. The line is
                            ' then 2+2+6+32+2 = 44 characters long, and the shared advance at the
                            ' end of this branch moves i by exactly 44.
                            Case "2"
                                Start = Val("&h" & Chr(FileBuffer(i + 2)) & "0")
                                Start += Val("&h" & Chr(FileBuffer(i + 3)))
                                ' With count 14 hex this loop sums 20 pairs, from i+2 to i+41: the
                                ' count, the three address bytes and the 16 data bytes. The data
                                ' bytes are summed here before any of them is stored.
                                For j = i + 2 To ((i + 2) + (Start * 2 - 1)) Step 2
                                    dummy = Val("&h" & Chr(FileBuffer(j)) & Chr(FileBuffer(j + 1)))
                                    Calculated_CheckSum += dummy

                                Next
                                Calculated_CheckSum = Calculated_CheckSum Or &HFFFFFF00
                                Calculated_CheckSum = Not Calculated_CheckSum
                                CheckSum = Val("&h" & Chr(FileBuffer(((i + 4) + ((Start - 1) * 2)))) & "0")
                                ' For count 14 hex the checksum digits sit at i+42 and i+43, right
                                ' after the last data byte at i+40 and i+41.
                                CheckSum += Val("&h" & Chr(FileBuffer(((i + 5) + ((Start - 1) * 2)))))
                                ' Address and data are used only after the whole line's checksum
                                ' matched, so a failing line writes nothing.
                                If Calculated_CheckSum = CheckSum Then
                                    ' These are the six hex digits of the 24-bit address. They are
                                    ' read only after the checksum matched, so a corrupt line
                                    ' never reaches the family check or the buffers.
                                    temp_adress = Val("&h" & Chr(FileBuffer(i + 4)) & Chr(FileBuffer(i + 5)) & Chr(FileBuffer(i + 6)) & Chr(FileBuffer(i + 7)) & Chr(FileBuffer(i + 8)) & Chr(FileBuffer(i + 9)))
                                    ' S2 data is placed only for M32C or M16C, and M32C wins when
                                    ' both flags are set. With neither flag set, the record is
                                    ' checked, counted and skipped without an error.
                                    If M32C Then
                                        ' A file fits the M32C when bits 20 to 23 of the address
                                        ' are all set, or bits 8 to 15 equal F0 hex. It is
                                        ' rejected only when both tests fail. Example: FF1234 hex
                                        ' passes the first test, 0FF012 hex passes the second, and
                                        ' 012345 hex fails both. Comparisons bind tighter than And
                                        ' in VB, so each side is a separate Boolean.
                                        If (temp_adress And &HF00000) <> &HF00000 And (temp_adress And &HFF00) <> &HF000 Then
                                            ' A wrong-family file is reported in a dialog, and the
                                            ' file name and text box are cleared so the file has
                                            ' to be picked again. Checksum and address errors
                                            ' leave the name in place.
                                            ShowMessageBox("No Main CPU File", MsgBoxStyle.OkOnly, "")
                                            ' The Try wraps the steps that close and clear. The
                                            ' dialog above has already been shown, and its OkOnly
                                            ' style means it returns only once the user has
                                            ' acknowledged it.
                                            Try
                                                SerialPortFirmwareUpdate.Close()
                                                ' Clearing the name means that, until a new file is
                                                ' chosen, a repeated call opens an empty path.
                                                ' File.Open throws for an empty path, and the open
                                                ' Catch near the top shows that message and returns
                                                ' False.
                                                UPDFilename = ""
                                                ' This keeps the text box in step with the cleared
                                                ' name, so the form shows that no file is selected.
                                                TextboxUPDFilename.Text = ""
                                                UPDFilestream.Close()
                                                Exit Function
                                            Catch ex As Exception

                                            End Try

                                        Else
                                            ' The M32C block base constants are compared against
                                            ' the address plus F000000 hex, so they have to carry
                                            ' that offset too. The addition leaves bits 0 to 15
                                            ' unchanged, so the page and byte split below still
                                            ' sees the raw address. Example: FFF310 hex becomes
                                            ' FFFF310 hex.
                                            temp_adress += &HF000000
                                            ' Cases are tested in order and the first match wins.
                                            ' The block base constants must therefore run from the
                                            ' highest base (Block0) down to the lowest (BlockA),
                                            ' and a record goes to the first block whose base is
                                            ' at or below its address. Reordering these cases
                                            ' sends records to the wrong buffer.
                                            Select Case temp_adress
                                                ' The first match in this cascade picks the block
                                                ' for the whole record, based only on the record's
                                                ' start address. Bytes that run past a block's end
                                                ' are handled only at page boundaries, by the spill
                                                ' branches of the lower cases. Block0 has no spill
                                                ' branch.
                                                Case Is >= M32C_Block0_adress
                                                    ' The flag is set once per record, before any byte
                                                    ' is stored, and is never cleared in this function.
                                                    ' Only the block picked by this case is flagged.
                                                    Block0_Erase = True
                                                    ' An S2 record carries Start-4 data bytes (the count
                                                    ' minus 3 address bytes and the checksum), hence the
                                                    ' upper bound Start-5. Example: count 14 hex (20)
                                                    ' gives j 0 to 15, which is 16 bytes. A count of 4
                                                    ' stores nothing, but the block flag above is
                                                    ' already set.
                                                    For j = 0 To Start - 5
                                                        ' The page inside the block is bits 8 to 15 of the
                                                        ' address minus the block's base page. The byte
                                                        ' inside the page is bits 0 to 7. Example: FFF310
                                                        ' hex gives F300 - F000 = 300 hex, so page 3, byte
                                                        ' 10 hex. Every base subtracted in these cascades is
                                                        ' a multiple of 256, so temp_databyte stays a
                                                        ' multiple of 256 and the floating division by 256
                                                        ' used as an index is exact.
                                                        temp_databyte = temp_adress And &HFF00
                                                        ' F000 hex is the Block0 rebase. Example: FFFF310
                                                        ' hex masks to F300, and minus F000 that is 300,
                                                        ' page 3. If SizeBlocks set the M32C sizes, Block0
                                                        ' holds 1000 hex bytes, pages 0 to F.
                                                        temp_databyte -= &HF000
                                                        ' This is the byte within the page. For FFFF310 hex
                                                        ' it is 10 hex, so data byte j goes to offset 10+j
                                                        ' of that page, as long as 10+j stays at or below FF
                                                        ' hex.
                                                        temp_lowbyte = temp_adress And &HFF
                                                        ' The record ran past the end of its 256-byte page,
                                                        ' so the code steps to the next page and pulls the
                                                        ' byte index back by 256. Example: low byte F8 hex
                                                        ' with 16 data bytes puts j 0 to 7 at F8 to FF hex
                                                        ' and j 8 to 15 at 0 to 7 of the next page. A count
                                                        ' byte is at most 255, so a record holds at most 251
                                                        ' data bytes and can cross at most one page
                                                        ' boundary. Both values are rebuilt from temp_adress
                                                        ' for every j, so the correction never accumulates.
                                                        If (temp_lowbyte + j) > 255 Then
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                        End If
                                                        ' Data byte j of an S2 record sits at i+10+2*j,
                                                        ' after S and type (2 characters), count (2) and
                                                        ' address (6). A later record for the same address
                                                        ' overwrites the earlier byte without any check.
                                                        Block0.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                        ' Every write stamps the page's code and Ende
                                                        ' fields. A page therefore carries these markers as
                                                        ' soon as any one of its bytes came from the file.
                                                        ' Pages no record touched keep whatever values they
                                                        ' had.
                                                        Block0.Data(temp_databyte / 256).code = &H41 'A
                                                        Block0.Data(temp_databyte / 256).Ende = &H70 'p
                                                    Next
                                                ' Control reaches this case only when the offset
                                                ' address is below M32C_Block0_adress and at or
                                                ' above M32C_Block1_adress. Pages are counted from
                                                ' E000 hex. Example: low bits EA40 hex give page A,
                                                ' byte 40 hex.
                                                Case Is >= M32C_Block1_adress
                                                    ' Only Block1 is flagged for this record, even when
                                                    ' some of its bytes spill into Block0 through the
                                                    ' branch below. That branch writes Block0 without
                                                    ' setting Block0_Erase. Block0_Erase is set only
                                                    ' when a record's start address selects Block0.
                                                    Block1_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        ' With the M32C sizes from SizeBlocks, Block1_Size
                                                        ' is 1000 hex, so the rebased page value runs from 0
                                                        ' to F00 hex, sixteen pages.
                                                        temp_databyte -= &HE000
                                                        temp_lowbyte = temp_adress And &HFF
                                                        ' Only bytes past the page boundary take this path,
                                                        ' and only when the next page value would be at or
                                                        ' beyond Block1_Size. Those bytes are written to
                                                        ' Block0, with the index taken from the raw page
                                                        ' value advanced by one page, minus F000 hex. Bytes
                                                        ' before the boundary stay in Block1.
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block1_Size)) Then
                                                            ' Example: low bits EFF8 hex with 16 data bytes. The
                                                            ' rebased page is F00, and F00+100 reaches
                                                            ' Block1_Size 1000 hex. For j 8 to 15 the page
                                                            ' becomes EF00+100-F000 = 0 and the byte index
                                                            ' F8-100+j = j-8. Those eight bytes land at bytes 0
                                                            ' to 7 of Block0 page 0, while j 0 to 7 stay at F8
                                                            ' to FF of Block1 page F.
                                                            temp_databyte = ((temp_adress And &HFF00) + 256) - &HF000
                                                            temp_lowbyte -= 256
                                                            Block0.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block0.Data(temp_databyte / 256).code = &H41 'A
                                                            Block0.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            ' This is the ordinary page step, used when the next
                                                            ' page still lies inside Block1. Example: low bits
                                                            ' E5F8 hex with 16 bytes. Page 5 takes j 0 to 7 at
                                                            ' F8 to FF, and j 8 to 15 go to page 6 at bytes 0 to
                                                            ' 7.
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            ' The index is the rebased page, so Block1 page 0
                                                            ' stands for low bits E000 hex and page F for EF00
                                                            ' hex.
                                                            Block1.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block1.Data(temp_databyte / 256).code = &H41 'A
                                                            Block1.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Pages are counted from C000 hex. If SizeBlocks
                                                ' gave the M32C sizes, Block2_Size is 2000 hex, so
                                                ' the rebased pages run from 0 to 1F.
                                                Case Is >= M32C_Block2_adress
                                                    Block2_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_databyte -= &HC000
                                                        temp_lowbyte = temp_adress And &HFF
                                                        ' The spill fires only from the top page, rebased
                                                        ' 1F00, which is raw page DF. Only the bytes past FF
                                                        ' of that page move. The ones before the boundary
                                                        ' stay in Block2.
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block2_Size)) Then
                                                            ' A spill from Block2 goes to Block1, with the index
                                                            ' taken from the advanced raw page value minus E000
                                                            ' hex.
                                                            temp_databyte = ((temp_adress And &HFF00) + 256) - &HE000
                                                            temp_lowbyte -= 256
                                                            ' Example: low bits DFFC hex with 8 data bytes. j 0
                                                            ' to 3 fill bytes FC to FF of Block2 page 1F. j 4 to
                                                            ' 7 go to Block1 page DF00+100-E000 = 0, bytes 0 to
                                                            ' 3.
                                                            Block1.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block1.Data(temp_databyte / 256).code = &H41 'A
                                                            Block1.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            ' The index is the rebased page, so Block2 page 0
                                                            ' stands for low bits C000 hex.
                                                            Block2.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block2.Data(temp_databyte / 256).code = &H41 'A
                                                            Block2.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Pages are counted from A000 hex. Under the M32C
                                                ' sizes Block3 is also 2000 hex long, so the spill
                                                ' below fires only from raw page BF.
                                                Case Is >= M32C_Block3_adress
                                                    Block3_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_databyte -= &HA000
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block3_Size)) Then
                                                            ' Example: raw page BF, low byte F0, 32 data bytes.
                                                            ' j 0 to 15 fill bytes F0 to FF of Block3 page 1F. j
                                                            ' 16 to 31 go to Block2 page BF00+100-C000 = 0,
                                                            ' bytes 0 to 15.
                                                            temp_databyte = ((temp_adress And &HFF00) + 256) - &HC000
                                                            temp_lowbyte -= 256
                                                            Block2.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block2.Data(temp_databyte / 256).code = &H41 'A
                                                            Block2.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            ' Block3's pages are rebased by A000 hex, so page 0
                                                            ' here stands for low bits A000 hex.
                                                            Block3.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block3.Data(temp_databyte / 256).code = &H41 'A
                                                            Block3.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Pages are counted from 8000 hex. Under the M32C
                                                ' sizes Block4 is 2000 hex, pages 0 to 1F, so the
                                                ' spill fires from raw page 9F.
                                                Case Is >= M32C_Block4_adress
                                                    Block4_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_databyte -= &H8000
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block4_Size)) Then
                                                            ' This case rebuilds the page from the raw address
                                                            ' before subtracting A000 hex. It does not start
                                                            ' from the value already rebased by 8000 hex above.
                                                            temp_databyte = (temp_adress And &HFF00)
                                                            ' Example: raw page 9F gives 9F00+100-A000 = 0, so
                                                            ' the spilled bytes land on page 0 of Block3 at
                                                            ' bytes 0 upward.
                                                            temp_databyte = (temp_databyte + 256) - &HA000
                                                            temp_lowbyte -= 256
                                                            Block3.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block3.Data(temp_databyte / 256).code = &H41 'A
                                                            Block3.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            ' With the 8000 hex rebase, Block4 page 0 stands for
                                                            ' low bits 8000 hex and page 1F for 9F00 hex.
                                                            Block4.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block4.Data(temp_databyte / 256).code = &H41 'A
                                                            Block4.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' From here down, the M32C blocks are indexed by raw
                                                ' page. Under the M32C sizes Block5 is 8000 hex, so
                                                ' raw pages 0 to 7F are in range, and the spill test
                                                ' fires only from page 7F.
                                                Case Is >= M32C_Block5_adress
                                                    Block5_Erase = True
                                                    For j = 0 To Start - 5
                                                        ' From Block5 down, no base is subtracted. The page
                                                        ' index is bits 8 to 15 of the address itself, so
                                                        ' these blocks' Data arrays are indexed by the raw
                                                        ' page number. Example: an address ending in 4A20
                                                        ' hex writes page 4A hex, byte 20 hex.
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block5_Size)) Then
                                                            ' A spill from Block5 goes to Block4, with the index
                                                            ' taken from the advanced page value minus 8000 hex.
                                                            temp_databyte = (temp_databyte + 256) - &H8000
                                                            temp_lowbyte -= 256
                                                            ' Example: raw page 7F, low byte FE, 4 data bytes. j
                                                            ' 0 and 1 fill bytes FE and FF of Block5 page 7F. j
                                                            ' 2 and 3 go to Block4 page 7F00+100-8000 = 0, bytes
                                                            ' 0 and 1.
                                                            Block4.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block4.Data(temp_databyte / 256).code = &H41 'A
                                                            Block4.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block5.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block5.Data(temp_databyte / 256).code = &H41 'A
                                                            Block5.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Under the M32C sizes, Block6 and every block below
                                                ' it are 10000 hex, all 256 raw pages. The spill
                                                ' test here can therefore fire only from raw page
                                                ' FF.
                                                Case Is >= M32C_Block6_adress
                                                    Block6_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block6_Size)) Then
                                                            ' The And FF00 wraps 10000 hex back to 0. Example:
                                                            ' raw page FF, low byte F8, 16 data bytes. j 8 to 15
                                                            ' go to Block5 page 0, bytes 0 to 7.
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block5.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block5.Data(temp_databyte / 256).code = &H41 'A
                                                            Block5.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block6.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block6.Data(temp_databyte / 256).code = &H41 'A
                                                            Block6.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block7 works like Block6. A record that starts on
                                                ' raw page FF and runs past its end continues at
                                                ' page 0 of Block6.
                                                Case Is >= M32C_Block7_adress
                                                    Block7_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block7_Size)) Then
                                                            ' FF00+100 is 10000 hex, and the mask makes it 0, so
                                                            ' Block6 page 0 receives the spilled bytes from
                                                            ' index 0 upward.
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block6.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block6.Data(temp_databyte / 256).code = &H41 'A
                                                            Block6.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block7.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block7.Data(temp_databyte / 256).code = &H41 'A
                                                            Block7.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block8 is another 10000 hex raw-page block under
                                                ' the M32C sizes. Its spill from raw page FF lands
                                                ' on page 0 of Block7.
                                                Case Is >= M32C_Block8_adress
                                                    Block8_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block8_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block7.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block7.Data(temp_databyte / 256).code = &H41 'A
                                                            Block7.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block8.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block8.Data(temp_databyte / 256).code = &H41 'A
                                                            Block8.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block9 works the same way. Bytes crossing past raw
                                                ' page FF are written to Block8 page 0.
                                                Case Is >= M32C_Block9_adress
                                                    Block9_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block9_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block8.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block8.Data(temp_databyte / 256).code = &H41 'A
                                                            Block8.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block9.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block9.Data(temp_databyte / 256).code = &H41 'A
                                                            Block9.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block10 works the same way. Bytes crossing past
                                                ' raw page FF are written to Block9 page 0.
                                                Case Is >= M32C_Block10_adress
                                                    Block10_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block10_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block9.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block9.Data(temp_databyte / 256).code = &H41 'A
                                                            Block9.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block10.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block10.Data(temp_databyte / 256).code = &H41 'A
                                                            Block10.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block11 works the same way. Bytes crossing past
                                                ' raw page FF are written to Block10 page 0.
                                                Case Is >= M32C_Block11_adress
                                                    Block11_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block11_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block10.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block10.Data(temp_databyte / 256).code = &H41 'A
                                                            Block10.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block11.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block11.Data(temp_databyte / 256).code = &H41 'A
                                                            Block11.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block12 is the last numbered block in this
                                                ' cascade, and its spill from raw page FF goes to
                                                ' Block11 page 0.
                                                Case Is >= M32C_Block12_adress
                                                    Block12_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block12_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block11.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block11.Data(temp_databyte / 256).code = &H41 'A
                                                            Block11.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block12.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block12.Data(temp_databyte / 256).code = &H41 'A
                                                            Block12.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' BlockA is the lowest M32C block, and its spill
                                                ' case writes into Block12.
                                                Case Is >= M32C_BlockA_Adress
                                                    ' Under the M32C sizes BlockA spans 10000 hex from
                                                    ' base 0, so the raw page number indexes it
                                                    ' directly. Example: low bits 4A20 hex write page
                                                    ' 4A, byte 20 hex.
                                                    BlockA_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= BlockA_Size)) Then
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                            Block12.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block12.Data(temp_databyte / 256).code = &H41 'A
                                                            Block12.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            BlockA.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            BlockA.Data(temp_databyte / 256).code = &H41 'A
                                                            BlockA.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' The address passed the family test but lies below
                                                ' the lowest M32C block, M32C_BlockA_Adress.
                                                Case Else
                                                    ' The same Adress text is used for the framing
                                                    ' failure at the end of the loop, so the message
                                                    ' alone does not tell an out-of-range address from a
                                                    ' misplaced byte.
                                                    RichTextBoxUpdateProgress.AppendText("Error Reading File: Adress")
                                                    Try
                                                        SerialPortFirmwareUpdate.Close()
                                                        UPDFilestream.Close()
                                                        Exit Function
                                                    Catch ex As Exception

                                                    End Try

                                            End Select
                                        End If

                                    ElseIf M16C Then
                                        ' For M16C the top test is inverted: bits 20 to 23 must be
                                        ' clear, or bits 8 to 15 must equal F0 hex. Example:
                                        ' 0F1234 hex passes, while 123456 hex fails both tests
                                        ' (100000 hex and 3400 hex). No offset is added for this
                                        ' family, so the M16C block bases are raw 24-bit
                                        ' addresses.
                                        If ((temp_adress And &HF00000) <> 0) And (temp_adress And &HFF00) <> &HF000 Then
                                            ' Unlike the other family checks, the steps on this
                                            ' path are not wrapped in a Try.
                                            ShowMessageBox("No DP Bridge CPU File", MsgBoxStyle.OkOnly, "")
                                            UPDFilename = ""
                                            TextboxUPDFilename.Text = ""
                                            ' The file is released before leaving. The name has
                                            ' already been cleared, so a further read needs a new
                                            ' choice of file.
                                            UPDFilestream.Close()
                                            ' This path returns False and leaves the serial port
                                            ' as it is.
                                            Exit Function

                                        Else
                                            ' This is the same highest-first cascade as for M32C,
                                            ' but on the raw address. Blocks 0 to 4 use the same
                                            ' base subtractions.
                                            Select Case temp_adress
                                                ' M16C adds no family offset, so the constants
                                                ' compared in this cascade are raw 24-bit addresses.
                                                ' Block0 still counts its pages from F000 hex, as
                                                ' the M32C cascade does.
                                                Case Is >= M16C_Block0_adress
                                                    Block0_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        ' Example: address FFF310 hex masks to F300, and
                                                        ' minus F000 that gives page 3, byte 10 hex. M16C
                                                        ' shares the M32C size list in SizeBlocks, so Block0
                                                        ' spans 1000 hex, pages 0 to F.
                                                        temp_databyte -= &HF000
                                                        temp_lowbyte = temp_adress And &HFF
                                                        ' Block0 has no spill case. A record crossing a page
                                                        ' boundary here always continues on the next page
                                                        ' index of Block0.
                                                        If (temp_lowbyte + j) > 255 Then
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                        End If
                                                        Block0.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                        Block0.Data(temp_databyte / 256).code = &H41 'A
                                                        Block0.Data(temp_databyte / 256).Ende = &H70 'p
                                                    Next
                                                ' Block1 to Block4 spill exactly as in the M32C
                                                ' cascade, with the same rebasing.
                                                Case Is >= M16C_Block1_adress
                                                    Block1_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_databyte -= &HE000
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block1_Size)) Then
                                                            ' Example, as for M32C: raw page EF with low byte F8
                                                            ' and 16 bytes sends j 8 to 15 to Block0 page
                                                            ' EF00+100-F000 = 0, bytes 0 to 7.
                                                            temp_databyte = ((temp_adress And &HFF00) + 256) - &HF000
                                                            temp_lowbyte -= 256
                                                            Block0.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block0.Data(temp_databyte / 256).code = &H41 'A
                                                            Block0.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block1.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block1.Data(temp_databyte / 256).code = &H41 'A
                                                            Block1.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Pages are counted from C000 hex. Block2 spans 2000
                                                ' hex under the shared size list, so a record
                                                ' crossing raw page DF continues at Block1 page 0.
                                                Case Is >= M16C_Block2_adress
                                                    Block2_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_databyte -= &HC000
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block2_Size)) Then
                                                            temp_databyte = ((temp_adress And &HFF00) + 256) - &HE000
                                                            temp_lowbyte -= 256
                                                            Block1.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block1.Data(temp_databyte / 256).code = &H41 'A
                                                            Block1.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block2.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block2.Data(temp_databyte / 256).code = &H41 'A
                                                            Block2.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Pages are counted from A000 hex. A record crossing
                                                ' raw page BF continues at Block2 page 0, since
                                                ' BF00+100-C000 is 0.
                                                Case Is >= M16C_Block3_adress
                                                    Block3_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_databyte -= &HA000
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block3_Size)) Then
                                                            temp_databyte = ((temp_adress And &HFF00) + 256) - &HC000
                                                            temp_lowbyte -= 256
                                                            Block2.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block2.Data(temp_databyte / 256).code = &H41 'A
                                                            Block2.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block3.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block3.Data(temp_databyte / 256).code = &H41 'A
                                                            Block3.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Pages are counted from 8000 hex. The spill from
                                                ' raw page 9F lands on Block3 page 0, through the
                                                ' raw rebuild two lines below.
                                                Case Is >= M16C_Block4_adress
                                                    Block4_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_databyte -= &H8000
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block4_Size)) Then
                                                            temp_databyte = (temp_adress And &HFF00)
                                                            temp_databyte = (temp_databyte + 256) - &HA000
                                                            temp_lowbyte -= 256
                                                            Block3.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block3.Data(temp_databyte / 256).code = &H41 'A
                                                            Block3.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block4.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block4.Data(temp_databyte / 256).code = &H41 'A
                                                            Block4.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Raw page indexes start here. Block5 spans 8000 hex
                                                ' under the shared size list, and raw page 7F spills
                                                ' into Block4 page 0 because 7F00+100-8000 is 0.
                                                Case Is >= M16C_Block5_adress
                                                    Block5_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block5_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) - &H8000
                                                            temp_lowbyte -= 256
                                                            Block4.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block4.Data(temp_databyte / 256).code = &H41 'A
                                                            Block4.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block5.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block5.Data(temp_databyte / 256).code = &H41 'A
                                                            Block5.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block6 to Block12 and BlockA span 10000 hex under
                                                ' the M16C sizes. Only a record crossing raw page FF
                                                ' spills, and it continues at page 0 of the block
                                                ' numbered one lower.
                                                Case Is >= M16C_Block6_adress
                                                    Block6_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block6_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block5.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block5.Data(temp_databyte / 256).code = &H41 'A
                                                            Block5.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block6.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block6.Data(temp_databyte / 256).code = &H41 'A
                                                            Block6.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block7 follows the Block6 pattern, spilling from
                                                ' raw page FF into Block6 page 0.
                                                Case Is >= M16C_Block7_adress
                                                    Block7_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block7_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block6.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block6.Data(temp_databyte / 256).code = &H41 'A
                                                            Block6.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block7.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block7.Data(temp_databyte / 256).code = &H41 'A
                                                            Block7.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block8 spills from raw page FF into Block7 page 0.
                                                Case Is >= M16C_Block8_adress
                                                    Block8_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block8_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block7.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block7.Data(temp_databyte / 256).code = &H41 'A
                                                            Block7.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block8.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block8.Data(temp_databyte / 256).code = &H41 'A
                                                            Block8.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block9 spills from raw page FF into Block8 page 0.
                                                Case Is >= M16C_Block9_adress
                                                    Block9_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block9_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block8.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block8.Data(temp_databyte / 256).code = &H41 'A
                                                            Block8.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block9.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block9.Data(temp_databyte / 256).code = &H41 'A
                                                            Block9.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block10 spills from raw page FF into Block9 page
                                                ' 0.
                                                Case Is >= M16C_Block10_adress
                                                    Block10_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block10_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block9.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block9.Data(temp_databyte / 256).code = &H41 'A
                                                            Block9.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block10.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block10.Data(temp_databyte / 256).code = &H41 'A
                                                            Block10.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block11 spills from raw page FF into Block10 page
                                                ' 0.
                                                Case Is >= M16C_Block11_adress
                                                    Block11_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block11_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block10.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block10.Data(temp_databyte / 256).code = &H41 'A
                                                            Block10.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block11.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block11.Data(temp_databyte / 256).code = &H41 'A
                                                            Block11.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block12 spills from raw page FF into Block11 page
                                                ' 0.
                                                Case Is >= M16C_Block12_adress
                                                    Block12_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block12_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block11.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block11.Data(temp_databyte / 256).code = &H41 'A
                                                            Block11.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block12.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block12.Data(temp_databyte / 256).code = &H41 'A
                                                            Block12.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' This mirrors the M32C BlockA case. Raw pages index
                                                ' a 10000 hex block from base 0, and the spill goes
                                                ' to Block12.
                                                Case Is >= M16C_BlockA_Adress
                                                    BlockA_Erase = True
                                                    For j = 0 To Start - 5
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= BlockA_Size)) Then
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                            Block12.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            Block12.Data(temp_databyte / 256).code = &H41 'A
                                                            Block12.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            BlockA.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 10)) & Chr(FileBuffer(i + (j * 2) + 11)))
                                                            BlockA.Data(temp_databyte / 256).code = &H41 'A
                                                            BlockA.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' An M16C address below M16C_BlockA_Adress ends the
                                                ' read here with the shared Adress message.
                                                Case Else
                                                    RichTextBoxUpdateProgress.AppendText("Error Reading File: Adress")
                                                    Try
                                                        SerialPortFirmwareUpdate.Close()
                                                        UPDFilestream.Close()
                                                        Exit Function
                                                    Catch ex As Exception

                                                    End Try

                                            End Select
                                        End If
                                    End If

                                    ' This advance is shared by every accepted S2 record, whether
                                    ' its bytes were stored or skipped because no S2 family flag
                                    ' is set. It moves i by the same 2*Start+4 as for the other
                                    ' record types.
                                    i += ((Start * 2) + 2)
                                    Calculated_CheckSum = 0
                                    CheckSum = 0
                                    Start = 0
                                    cytezo_cnt += 1
                                End If

                            ' S3 records carry a 32-bit address. Example: a count of 15 hex (21)
                            ' covers 4 address bytes, 16 data bytes and the checksum. The line is
                            ' 2+2+8+32+2 = 46 characters, and the advance at the end of this
                            ' branch moves i by 2*21+4 = 46.
                            Case "3"

                                Start = Val("&h" & Chr(FileBuffer(i + 2)) & "0")
                                Start += Val("&h" & Chr(FileBuffer(i + 3)))
                                ' For count 15 hex the loop sums 21 pairs, from i+2 to i+43: the
                                ' count, four address bytes and 16 data bytes. The checksum pair
                                ' follows at i+44.
                                For j = i + 2 To ((i + 2) + (Start * 2 - 1)) Step 2
                                    dummy = Val("&h" & Chr(FileBuffer(j)) & Chr(FileBuffer(j + 1)))
                                    Calculated_CheckSum += dummy

                                Next
                                Calculated_CheckSum = Calculated_CheckSum Or &HFFFFFF00
                                Calculated_CheckSum = Not Calculated_CheckSum
                                CheckSum = Val("&h" & Chr(FileBuffer(((i + 4) + ((Start - 1) * 2)))) & "0")
                                CheckSum += Val("&h" & Chr(FileBuffer(((i + 5) + ((Start - 1) * 2)))))
                                ' As for S2, nothing from this line is used until its checksum
                                ' matched.
                                If Calculated_CheckSum = CheckSum Then
                                    ' These are the eight hex digits of the 32-bit address of an
                                    ' S3 record.
                                    temp_adress = Val("&h" & Chr(FileBuffer(i + 4)) & Chr(FileBuffer(i + 5)) & Chr(FileBuffer(i + 6)) & Chr(FileBuffer(i + 7)) & Chr(FileBuffer(i + 8)) & Chr(FileBuffer(i + 9)) & Chr(FileBuffer(i + 10)) & Chr(FileBuffer(i + 11)))

                                    ' This is the same bit test as for M32C, now on a 32-bit
                                    ' address. Only bits 8 to 23 are looked at, so the top byte of
                                    ' the address plays no part in accepting the file.
                                    If R32C Then
                                        ' This is the same bit test as for M32C, but no F000000
                                        ' hex is added afterwards. The R32C block constants are
                                        ' therefore compared against the address as read.
                                        If (temp_adress And &HF00000) <> &HF00000 And (temp_adress And &HFF00) <> &HF000 Then
                                            ' Each family has its own message text. The clearing
                                            ' and closing steps that follow match the M32C path.
                                            ShowMessageBox("No R32C File", MsgBoxStyle.OkOnly, "")
                                            Try
                                                SerialPortFirmwareUpdate.Close()
                                                UPDFilename = ""
                                                TextboxUPDFilename.Text = ""
                                                UPDFilestream.Close()
                                                Exit Function
                                            Catch ex As Exception

                                            End Try

                                        Else

                                            Select Case temp_adress
                                                ' R32C Block0 pages are counted from 8000 hex.
                                                ' Example: an address ending in 9A10 hex gives 9A00
                                                ' - 8000 = 1A00 hex, so page 1A hex, byte 10 hex.
                                                Case Is >= R32C_Block0_adress
                                                    ' Under the R32C sizes from SizeBlocks, Block0 spans
                                                    ' 8000 hex, so the rebased pages 0 to 7F are in
                                                    ' range. There is no spill case, so a record
                                                    ' crossing a page boundary continues on the next
                                                    ' Block0 page.
                                                    Block0_Erase = True
                                                    ' S3 records have a 4-byte address, so they carry
                                                    ' Start-5 data bytes and the upper bound is Start-6.
                                                    ' Example: count 15 hex (21) gives j 0 to 15.
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_databyte -= &H8000
                                                        temp_lowbyte = temp_adress And &HFF
                                                        ' This is the ordinary page step. Example: low byte
                                                        ' F0 with 32 data bytes puts j 0 to 15 at F0 to FF
                                                        ' and j 16 to 31 at bytes 0 to 15 of the next page.
                                                        If (temp_lowbyte + j) > 255 Then
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                        End If
                                                        ' In S3 records the data starts at i+12, after the
                                                        ' 8-digit address.
                                                        Block0.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                        Block0.Data(temp_databyte / 256).code = &H41 'A
                                                        Block0.Data(temp_databyte / 256).Ende = &H70 'p
                                                    Next
                                                ' R32C Block1 uses the raw page. No base is
                                                ' subtracted here, unlike in Block0 and Block2.
                                                Case Is >= R32C_Block1_adress
                                                    ' Block1 is indexed by raw page and spans 8000 hex
                                                    ' under the R32C sizes, so raw pages 0 to 7F fit,
                                                    ' and the spill test fires from raw page 7F.
                                                    Block1_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block1_Size)) Then
                                                            ' Example: raw page 7F, low byte F0, 32 data bytes.
                                                            ' j 16 to 31 go to Block0 page 7F00+100-8000 = 0,
                                                            ' bytes 0 to 15.
                                                            temp_databyte = (temp_databyte + 256) - &H8000
                                                            temp_lowbyte -= 256
                                                            Block0.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block0.Data(temp_databyte / 256).code = &H41 'A
                                                            Block0.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block1.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block1.Data(temp_databyte / 256).code = &H41 'A
                                                            Block1.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Block2 is rebased by 8000 hex. Its spill into
                                                ' Block1 lands on page 0 there.
                                                Case Is >= R32C_Block2_adress
                                                    Block2_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        ' With Block2_Size at 8000 hex under the R32C sizes,
                                                        ' the spill test fires when the rebased page is
                                                        ' 7F00, which is raw page FF.
                                                        temp_databyte -= &H8000
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block2_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) - &H8000
                                                            temp_lowbyte -= 256
                                                            Block1.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block1.Data(temp_databyte / 256).code = &H41 'A
                                                            Block1.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block2.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block2.Data(temp_databyte / 256).code = &H41 'A
                                                            Block2.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Block3 uses the raw page and spans 8000 hex under
                                                ' the R32C sizes. A record crossing raw page 7F
                                                ' continues at Block2 page 0, because 7F00+100-8000
                                                ' is 0.
                                                Case Is >= R32C_Block3_adress
                                                    Block3_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block3_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) - &H8000
                                                            temp_lowbyte -= 256
                                                            Block2.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block2.Data(temp_databyte / 256).code = &H41 'A
                                                            Block2.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block3.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block3.Data(temp_databyte / 256).code = &H41 'A
                                                            Block3.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Block4 and the blocks below it, down to Block9,
                                                ' span 10000 hex under the R32C sizes and use raw
                                                ' pages. Their spill fires only from raw page FF.
                                                Case Is >= R32C_Block4_adress
                                                    Block4_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block4_Size)) Then
                                                            ' The page is rebuilt from the raw address and
                                                            ' wraps past page FF to page 0 of Block3.
                                                            temp_databyte = (temp_adress And &HFF00)
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block3.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block3.Data(temp_databyte / 256).code = &H41 'A
                                                            Block3.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block4.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block4.Data(temp_databyte / 256).code = &H41 'A
                                                            Block4.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block5 spills from raw page FF into Block4 page 0
                                                ' through the mask a few lines below.
                                                Case Is >= R32C_Block5_adress
                                                    Block5_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block5_Size)) Then
                                                            temp_databyte = (temp_databyte + 256)
                                                            ' The And keeps the page value to bits 8 to 15, so
                                                            ' stepping past page FF wraps to page 0 of Block4.
                                                            ' Example: FF00 + 256 = 10000 hex, which masks to 0.
                                                            temp_databyte = temp_databyte And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block4.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block4.Data(temp_databyte / 256).code = &H41 'A
                                                            Block4.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block5.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block5.Data(temp_databyte / 256).code = &H41 'A
                                                            Block5.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block6 spills from raw page FF into Block5 page 0.
                                                Case Is >= R32C_Block6_adress
                                                    Block6_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block6_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block5.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block5.Data(temp_databyte / 256).code = &H41 'A
                                                            Block5.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block6.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block6.Data(temp_databyte / 256).code = &H41 'A
                                                            Block6.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block7 spills from raw page FF into Block6 page 0.
                                                Case Is >= R32C_Block7_adress
                                                    Block7_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block7_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block6.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block6.Data(temp_databyte / 256).code = &H41 'A
                                                            Block6.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block7.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block7.Data(temp_databyte / 256).code = &H41 'A
                                                            Block7.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block8 spills from raw page FF into Block7 page 0.
                                                Case Is >= R32C_Block8_adress
                                                    Block8_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block8_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block7.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block7.Data(temp_databyte / 256).code = &H41 'A
                                                            Block7.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block8.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block8.Data(temp_databyte / 256).code = &H41 'A
                                                            Block8.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block9 spills from raw page FF into Block8 page 0.
                                                Case Is >= R32C_Block9_adress
                                                    Block9_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block9_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block8.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block8.Data(temp_databyte / 256).code = &H41 'A
                                                            Block8.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block9.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block9.Data(temp_databyte / 256).code = &H41 'A
                                                            Block9.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Under the R32C sizes Block10 spans 2000 hex from
                                                ' its address with bits 0 to 15 cleared, as
                                                ' SizeBlocks sets it up, so raw pages 0 to 1F fit.
                                                ' The spill test fires from raw page 1F.
                                                Case Is >= R32C_Block10_adress
                                                    Block10_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block10_Size)) Then
                                                            ' Example: raw page 1F plus one page is 2000 hex, so
                                                            ' the spilled bytes land on Block9 page 20 hex,
                                                            ' counted from byte 0. Block9 spans 10000 hex under
                                                            ' the R32C sizes, so that page is inside it.
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                            Block9.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block9.Data(temp_databyte / 256).code = &H41 'A
                                                            Block9.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block10.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block10.Data(temp_databyte / 256).code = &H41 'A
                                                            Block10.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block11 spans 1000 hex under the R32C sizes, pages
                                                ' 0 to F, so the spill fires from raw page F.
                                                Case Is >= R32C_Block11_adress
                                                    Block11_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block11_Size)) Then
                                                            ' Example: page F00 plus 100 is 1000 hex, so the
                                                            ' spilled bytes go to Block10 page 10 hex. Block10's
                                                            ' 2000 hex span covers pages 0 to 1F.
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                            Block10.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block10.Data(temp_databyte / 256).code = &H41 'A
                                                            Block10.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block11.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block11.Data(temp_databyte / 256).code = &H41 'A
                                                            Block11.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next

                                                ' The R32C cascade ends at Block11, so any address
                                                ' below R32C_Block11_adress is rejected here.
                                                Case Else
                                                    ' R32C addresses below R32C_Block11_adress end the
                                                    ' read here, with the same text as the M32C and M16C
                                                    ' address errors.
                                                    RichTextBoxUpdateProgress.AppendText("Error Reading File: Adress")
                                                    Try
                                                        SerialPortFirmwareUpdate.Close()
                                                        UPDFilestream.Close()
                                                        Exit Function
                                                    Catch ex As Exception

                                                    End Try

                                            End Select

                                        End If
                                    ElseIf RX63N Then
                                        ' The same bit test as for R32C applies. Which family the
                                        ' file is loaded for comes only from the flag, not from
                                        ' anything in the address.
                                        If (temp_adress And &HF00000) <> &HF00000 And (temp_adress And &HFF00) <> &HF000 Then
                                            ' The message names the family. As on the R32C path,
                                            ' the file name and text box are cleared so a file has
                                            ' to be picked again.
                                            ShowMessageBox("No RX63N File", MsgBoxStyle.OkOnly, "")
                                            Try
                                                SerialPortFirmwareUpdate.Close()
                                                UPDFilename = ""
                                                TextboxUPDFilename.Text = ""
                                                UPDFilestream.Close()
                                                Exit Function
                                            Catch ex As Exception

                                            End Try

                                        Else
                                            ' RX63N subtracts no base in any block, so every page
                                            ' index is bits 8 to 15 of the address.
                                            Select Case temp_adress
                                                ' RX63N Block0 spans 10000 hex under the RX63N
                                                ' sizes, and SizeBlocks bases it at its address with
                                                ' bits 0 to 15 cleared, so all 256 raw pages fit.
                                                ' There is no spill case here.
                                                Case Is >= RX63N_Block0_adress
                                                    Block0_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (temp_lowbyte + j) > 255 Then
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                        End If
                                                        Block0.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                        Block0.Data(temp_databyte / 256).code = &H41 'A
                                                        Block0.Data(temp_databyte / 256).Ende = &H70 'p
                                                    Next
                                                ' RX63N Block1 spills into Block0 at the advanced
                                                ' page number, without rebasing.
                                                Case Is >= RX63N_Block1_adress
                                                    Block1_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        ' Block1 spans 8000 hex under the RX63N sizes, raw
                                                        ' pages 0 to 7F, so the spill fires from raw page
                                                        ' 7F.
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block1_Size)) Then
                                                            ' Example: 7F00+100 is 8000 hex, so the spilled
                                                            ' bytes go to Block0 page 80 hex. Under the RX63N
                                                            ' sizes Block0 spans 10000 hex, so that page exists.
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                            Block0.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block0.Data(temp_databyte / 256).code = &H41 'A
                                                            Block0.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block1.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block1.Data(temp_databyte / 256).code = &H41 'A
                                                            Block1.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Block2 spans 10000 hex under the RX63N sizes, with
                                                ' its base cleared in bits 0 to 15. A record
                                                ' crossing raw page FF wraps to Block1 page 0.
                                                Case Is >= RX63N_Block2_adress
                                                    Block2_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block2_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block1.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block1.Data(temp_databyte / 256).code = &H41 'A
                                                            Block1.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block2.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block2.Data(temp_databyte / 256).code = &H41 'A
                                                            Block2.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Block3 spans 8000 hex under the RX63N sizes.
                                                ' Spilled bytes from raw page 7F go to Block2 page
                                                ' 80 hex, since 7F00+100 is 8000.
                                                Case Is >= RX63N_Block3_adress
                                                    Block3_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block3_Size)) Then
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                            Block2.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block2.Data(temp_databyte / 256).code = &H41 'A
                                                            Block2.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block3.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block3.Data(temp_databyte / 256).code = &H41 'A
                                                            Block3.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If

                                                    Next
                                                ' Block4 to Block9 span 10000 hex under the RX63N
                                                ' sizes. A record crossing raw page FF wraps to page
                                                ' 0 of the block numbered one lower.
                                                Case Is >= RX63N_Block4_adress
                                                    Block4_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block4_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block3.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block3.Data(temp_databyte / 256).code = &H41 'A
                                                            Block3.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block4.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block4.Data(temp_databyte / 256).code = &H41 'A
                                                            Block4.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block5 spills from raw page FF into Block4 page 0.
                                                Case Is >= RX63N_Block5_adress
                                                    Block5_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block5_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block4.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block4.Data(temp_databyte / 256).code = &H41 'A
                                                            Block4.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block5.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block5.Data(temp_databyte / 256).code = &H41 'A
                                                            Block5.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block6 spills from raw page FF into Block5 page 0.
                                                Case Is >= RX63N_Block6_adress
                                                    Block6_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block6_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block5.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block5.Data(temp_databyte / 256).code = &H41 'A
                                                            Block5.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block6.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block6.Data(temp_databyte / 256).code = &H41 'A
                                                            Block6.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block7 spills from raw page FF into Block6 page 0.
                                                Case Is >= RX63N_Block7_adress
                                                    Block7_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block7_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block6.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block6.Data(temp_databyte / 256).code = &H41 'A
                                                            Block6.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block7.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block7.Data(temp_databyte / 256).code = &H41 'A
                                                            Block7.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block8 spills from raw page FF into Block7 page 0.
                                                Case Is >= RX63N_Block8_adress
                                                    Block8_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block8_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block7.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block7.Data(temp_databyte / 256).code = &H41 'A
                                                            Block7.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block8.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block8.Data(temp_databyte / 256).code = &H41 'A
                                                            Block8.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block9 spills from raw page FF into Block8 page 0.
                                                Case Is >= RX63N_Block9_adress
                                                    Block9_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block9_Size)) Then
                                                            temp_databyte = (temp_databyte + 256) And &HFF00
                                                            temp_lowbyte -= 256
                                                            Block8.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block8.Data(temp_databyte / 256).code = &H41 'A
                                                            Block8.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block9.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block9.Data(temp_databyte / 256).code = &H41 'A
                                                            Block9.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block10 spans 2000 hex under the RX63N sizes. Raw
                                                ' page 1F spills into Block9 page 20 hex, because
                                                ' 1F00+100 is 2000.
                                                Case Is >= RX63N_Block10_adress
                                                    Block10_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block10_Size)) Then
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                            Block9.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block9.Data(temp_databyte / 256).code = &H41 'A
                                                            Block9.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block10.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block10.Data(temp_databyte / 256).code = &H41 'A
                                                            Block10.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' Block11 spans 1000 hex under the RX63N sizes. Raw
                                                ' page F spills into Block10 page 10 hex, because
                                                ' F00+100 is 1000.
                                                Case Is >= RX63N_Block11_adress
                                                    Block11_Erase = True
                                                    For j = 0 To Start - 6
                                                        temp_databyte = temp_adress And &HFF00
                                                        temp_lowbyte = temp_adress And &HFF
                                                        If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block11_Size)) Then
                                                            temp_databyte += 256
                                                            temp_lowbyte -= 256
                                                            Block10.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block10.Data(temp_databyte / 256).code = &H41 'A
                                                            Block10.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Else
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block11.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block11.Data(temp_databyte / 256).code = &H41 'A
                                                            Block11.Data(temp_databyte / 256).Ende = &H70 'p
                                                        End If
                                                    Next
                                                ' The RX63N cascade also ends at Block11.
                                                Case Else
                                                    ' RX63N addresses below RX63N_Block11_adress end the
                                                    ' read here.
                                                    RichTextBoxUpdateProgress.AppendText("Error Reading File: Adress")
                                                    Try
                                                        SerialPortFirmwareUpdate.Close()
                                                        UPDFilestream.Close()
                                                        Exit Function
                                                    Catch ex As Exception

                                                    End Try

                                            End Select
                                        End If
                                    ElseIf RX65N Then
                                        ' Records whose start address lies in this 128-byte window
                                        ' (FE7F5D00 to FE7F5D7F hex) pass the checksum and are
                                        ' counted. They skip the family check and the block
                                        ' select, so none of their bytes are stored and no Erase
                                        ' flag is set. Both bounds are 8-digit hex literals with
                                        ' the top bit set, which VB types as negative Integers.
                                        ' The test therefore compares signed 32-bit patterns
                                        ' against temp_adress.
                                        If temp_adress >= &HFE7F5D00 And temp_adress <= &HFE7F5D7F Then

                                        Else
                                            ' Outside the skipped window, the same bit test
                                            ' applies as for R32C and RX63N.
                                            If (temp_adress And &HF00000) <> &HF00000 And (temp_adress And &HFF00) <> &HF000 Then
                                                ' This is the RX65N counterpart of the other family
                                                ' checks. The dialog is followed by the same
                                                ' clearing and closing steps.
                                                ShowMessageBox("No RX65N File", MsgBoxStyle.OkOnly, "")
                                                Try
                                                    SerialPortFirmwareUpdate.Close()
                                                    UPDFilename = ""
                                                    TextboxUPDFilename.Text = ""
                                                    UPDFilestream.Close()
                                                    Exit Function
                                                Catch ex As Exception

                                                End Try

                                            Else
                                                ' RX65N uses raw page indexes like RX63N and reaches
                                                ' down to Block16. It has no BlockA case.
                                                Select Case temp_adress
                                                    ' Under the RX65N sizes every block that is used
                                                    ' spans 10000 hex: Block0 to Block12 and Block13 to
                                                    ' Block16. Each is indexed by raw page, and Block0
                                                    ' has no spill case.
                                                    Case Is >= RX65N_Block0_adress
                                                        Block0_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (temp_lowbyte + j) > 255 Then
                                                                temp_databyte += 256
                                                                temp_lowbyte -= 256
                                                            End If
                                                            Block0.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                            Block0.Data(temp_databyte / 256).code = &H41 'A
                                                            Block0.Data(temp_databyte / 256).Ende = &H70 'p
                                                        Next
                                                    Case Is >= RX65N_Block1_adress
                                                        Block1_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            ' The spill fires only from raw page FF, and the
                                                            ' mask wraps 10000 hex to 0, so the spilled bytes
                                                            ' start at Block0 page 0.
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block1_Size)) Then
                                                                temp_databyte = (temp_databyte + 256) And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block0.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block0.Data(temp_databyte / 256).code = &H41 'A
                                                                Block0.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block1.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block1.Data(temp_databyte / 256).code = &H41 'A
                                                                Block1.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If

                                                        Next
                                                    ' Block2 spills from raw page FF into Block1 page 0.
                                                    Case Is >= RX65N_Block2_adress
                                                        Block2_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block2_Size)) Then
                                                                temp_databyte = (temp_databyte + 256) And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block1.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block1.Data(temp_databyte / 256).code = &H41 'A
                                                                Block1.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block2.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block2.Data(temp_databyte / 256).code = &H41 'A
                                                                Block2.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If

                                                        Next
                                                    ' Block3 spills from raw page FF into Block2 page 0.
                                                    Case Is >= RX65N_Block3_adress
                                                        Block3_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block3_Size)) Then
                                                                temp_databyte = (temp_databyte + 256) And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block2.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block2.Data(temp_databyte / 256).code = &H41 'A
                                                                Block2.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block3.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block3.Data(temp_databyte / 256).code = &H41 'A
                                                                Block3.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If

                                                        Next
                                                    ' Block4 spills from raw page FF into Block3 page 0.
                                                    Case Is >= RX65N_Block4_adress
                                                        Block4_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block4_Size)) Then
                                                                temp_databyte = (temp_databyte + 256) And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block3.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block3.Data(temp_databyte / 256).code = &H41 'A
                                                                Block3.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block4.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block4.Data(temp_databyte / 256).code = &H41 'A
                                                                Block4.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    ' Block5 spills from raw page FF into Block4 page 0.
                                                    ' Here the step and the mask sit on separate lines.
                                                    Case Is >= RX65N_Block5_adress
                                                        Block5_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block5_Size)) Then
                                                                temp_databyte += 256
                                                                ' This is the same wrap as in the other spill cases.
                                                                ' A page value that steps from FF00 to 10000 hex
                                                                ' becomes page 0 of Block4.
                                                                temp_databyte = temp_databyte And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block4.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block4.Data(temp_databyte / 256).code = &H41 'A
                                                                Block4.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block5.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block5.Data(temp_databyte / 256).code = &H41 'A
                                                                Block5.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    ' Block6 spills from raw page FF into Block5 page 0.
                                                    Case Is >= RX65N_Block6_adress
                                                        Block6_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block6_Size)) Then
                                                                temp_databyte += 256
                                                                temp_databyte = temp_databyte And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block5.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block5.Data(temp_databyte / 256).code = &H41 'A
                                                                Block5.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block6.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block6.Data(temp_databyte / 256).code = &H41 'A
                                                                Block6.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    ' Block7 spills from raw page FF into Block6 page 0.
                                                    Case Is >= RX65N_Block7_adress
                                                        Block7_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block7_Size)) Then
                                                                temp_databyte += 256
                                                                temp_databyte = temp_databyte And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block6.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block6.Data(temp_databyte / 256).code = &H41 'A
                                                                Block6.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block7.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block7.Data(temp_databyte / 256).code = &H41 'A
                                                                Block7.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    ' Block8 spills from raw page FF into Block7 page 0.
                                                    Case Is >= RX65N_Block8_adress
                                                        Block8_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block8_Size)) Then
                                                                temp_databyte += 256
                                                                temp_databyte = temp_databyte And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block7.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block7.Data(temp_databyte / 256).code = &H41 'A
                                                                Block7.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block8.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block8.Data(temp_databyte / 256).code = &H41 'A
                                                                Block8.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    ' Block9 spills from raw page FF into Block8 page 0.
                                                    Case Is >= RX65N_Block9_adress
                                                        Block9_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block9_Size)) Then
                                                                temp_databyte += 256
                                                                temp_databyte = temp_databyte And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block8.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block8.Data(temp_databyte / 256).code = &H41 'A
                                                                Block8.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block9.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block9.Data(temp_databyte / 256).code = &H41 'A
                                                                Block9.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    ' Block10 spills from raw page FF into Block9 page
                                                    ' 0.
                                                    Case Is >= RX65N_Block10_adress
                                                        Block10_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block10_Size)) Then
                                                                temp_databyte = (temp_databyte + 256) And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block9.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block9.Data(temp_databyte / 256).code = &H41 'A
                                                                Block9.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block10.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block10.Data(temp_databyte / 256).code = &H41 'A
                                                                Block10.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    ' Block11 spills from raw page FF into Block10 page
                                                    ' 0.
                                                    Case Is >= RX65N_Block11_adress
                                                        Block11_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block11_Size)) Then
                                                                temp_databyte = (temp_databyte + 256) And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block10.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block10.Data(temp_databyte / 256).code = &H41 'A
                                                                Block10.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block11.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block11.Data(temp_databyte / 256).code = &H41 'A
                                                                Block11.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    ' Block12 spills from raw page FF into Block11 page
                                                    ' 0.
                                                    Case Is >= RX65N_Block12_adress
                                                        Block12_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block12_Size)) Then
                                                                temp_databyte = (temp_databyte + 256) And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block11.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block11.Data(temp_databyte / 256).code = &H41 'A
                                                                Block11.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block12.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block12.Data(temp_databyte / 256).code = &H41 'A
                                                                Block12.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    ' Blocks 13 to 16 exist only in the RX65N cascade.
                                                    Case Is >= RX65N_Block13_adress
                                                        Block13_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block13_Size)) Then
                                                                temp_databyte = (temp_databyte + 256) And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block12.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block12.Data(temp_databyte / 256).code = &H41 'A
                                                                Block12.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block13.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block13.Data(temp_databyte / 256).code = &H41 'A
                                                                Block13.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    Case Is >= RX65N_Block14_adress
                                                        ' Block14 spills from raw page FF into Block13 page
                                                        ' 0.
                                                        Block14_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block14_Size)) Then
                                                                temp_databyte = (temp_databyte + 256) And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block13.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block13.Data(temp_databyte / 256).code = &H41 'A
                                                                Block13.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block14.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block14.Data(temp_databyte / 256).code = &H41 'A
                                                                Block14.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    Case Is >= RX65N_Block15_adress
                                                        ' Block15 spills from raw page FF into Block14 page
                                                        ' 0.
                                                        Block15_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block15_Size)) Then
                                                                temp_databyte = (temp_databyte + 256) And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block14.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block14.Data(temp_databyte / 256).code = &H41 'A
                                                                Block14.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block15.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block15.Data(temp_databyte / 256).code = &H41 'A
                                                                Block15.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    Case Is >= RX65N_Block16_adress
                                                        ' Block16 is the lowest RX65N block. Its spill from
                                                        ' raw page FF goes to Block15 page 0.
                                                        Block16_Erase = True
                                                        For j = 0 To Start - 6
                                                            temp_databyte = temp_adress And &HFF00
                                                            temp_lowbyte = temp_adress And &HFF
                                                            If (((temp_lowbyte + j) > 255 And (temp_databyte + 256) >= Block16_Size)) Then
                                                                temp_databyte = (temp_databyte + 256) And &HFF00
                                                                temp_lowbyte -= 256
                                                                Block15.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block15.Data(temp_databyte / 256).code = &H41 'A
                                                                Block15.Data(temp_databyte / 256).Ende = &H70 'p
                                                            Else
                                                                If (temp_lowbyte + j) > 255 Then
                                                                    temp_databyte += 256
                                                                    temp_lowbyte -= 256
                                                                End If
                                                                Block16.Data(temp_databyte / 256).Data(temp_lowbyte + j) = Val("&h" & Chr(FileBuffer(i + (j * 2) + 12)) & Chr(FileBuffer(i + (j * 2) + 13)))
                                                                Block16.Data(temp_databyte / 256).code = &H41 'A
                                                                Block16.Data(temp_databyte / 256).Ende = &H70 'p
                                                            End If
                                                        Next
                                                    ' Reached for addresses below RX65N_Block16_adress.
                                                    Case Else
                                                        ' An RX65N address below RX65N_Block16_adress ends
                                                        ' the read with the shared Adress message.
                                                        RichTextBoxUpdateProgress.AppendText("Error Reading File: Adress")
                                                        Try
                                                            SerialPortFirmwareUpdate.Close()
                                                            UPDFilestream.Close()
                                                            Exit Function
                                                        Catch ex As Exception

                                                        End Try

                                                End Select
                                            End If
                                        End If
                                    End If

                                    ' This advance is shared by every accepted S3 record. That
                                    ' includes records in the RX65N skipped window and records
                                    ' skipped because no S3 family flag is set.
                                    i += ((Start * 2) + 2)
                                    Calculated_CheckSum = 0
                                    CheckSum = 0
                                    Start = 0
                                    cytezo_cnt += 1
                                End If

                        End Select
                    ' After a record, i sits on its CR, and the CR LF pair is taken in one step.
                    ' The inner Select does nothing in either case, so a CR followed by any other
                    ' byte is skipped just the same.
                    Case vbCr
                        ' i+1 is always inside FileBuffer here, because i is at most Length-1 and
                        ' the buffer has a spare last byte. For a file ending in CR LF, the last
                        ' CR sits at Length-2, and the Next makes i equal to Length, which ends
                        ' the loop. A last record with no line end leaves i at Length straight
                        ' after its Next.
                        Select Case Chr(FileBuffer(i + 1))
                            Case vbLf

                        End Select
                    ' Any byte at an even offset that is neither S nor CR ends the parse with this
                    ' message, even when the cause is framing rather than an address.
                    Case Else
                        ' A lone LF, a space or any other byte that lands on an even offset ends
                        ' the read here, and the message speaks of the address even though the
                        ' cause is framing.
                        RichTextBoxUpdateProgress.AppendText("Error Reading File: Adress")
                        Try
                            SerialPortFirmwareUpdate.Close()
                            UPDFilestream.Close()
                            Exit Function
                        Catch ex As Exception

                        End Try

                End Select
            Next
            ' Only an empty file gets here with Length below 1. For such a file the loop above did
            ' not run, and the file is treated as invalid.
            If UPDFilestream.Length < 1 Then
                ShowMessageBox("No valid update file", MsgBoxStyle.OkOnly, "")
                Try
                    SerialPortFirmwareUpdate.Close()
                    ' As with a wrong family, the name and text box are cleared, so a new file has
                    ' to be chosen before the next read.
                    UPDFilename = ""
                    TextboxUPDFilename.Text = ""
                    UPDFilestream.Close()
                    Exit Function
                Catch ex As Exception

                End Try

            End If
        End If
        ' The stream is closed on the normal path, and the parsed data stays in the block buffers.
        Try
            ' On a successful parse this is the only close. On the open-failure path it meets the
            ' stream already closed at the top, and a second Close has no effect. If there never
            ' was a stream, the exception lands in the empty Catch.
            UPDFilestream.Close()

        Catch ex As Exception

        End Try

        ' A parsed file returns True here, a file that could not be opened False. Each early Exit
        ' Function returns the default False as well.
        e = OpenFileSuccess
        Return e

    End Function

    ''' <summary>
    ''' Sizes the block buffers for the chosen controller before ReadFile fills them, and clears
    ''' the erase flags. Each block gets one page per 256 bytes, from the address its page index 0
    ''' stands for (the block's start where ReadFile subtracts the block's base, the start with
    ''' bits 0 to 15 cleared where it indexes by the raw page, 0 for BlockA) to the block's end;
    ''' a size of 0 leaves a block out. Every page starts erased (FF) and unmarked, so only pages
    ''' ReadFile marks are programmed. The order is Block0 to Block12, BlockA, Block13 to Block16.
    ''' </summary>
    Public Sub SizeBlocks()
        ' base is eighteen zeros, one slot per block in the order of the calls below. When no
        ' family flag is set, neither array is replaced, so every block gets size 0 and an empty
        ' Data array.
        Dim base() As Integer = New Integer(17) {}
        ' The sizes are byte counts. Each is a multiple of 256, so the page count computed in
        ' SizeBlock covers the block exactly.
        Dim size() As Integer = New Integer(17) {}
        ' M32C and M16C share one size list and differ only in their bases. M32C is tested first,
        ' the same precedence ReadFile's S2 branch uses.
        If M32C Or M16C Then
            If M32C Then
                ' Slot 13, BlockA, gets base 0, so its page n stands for address n*256, which
                ' matches ReadFile's raw page index for BlockA. Slots 14 to 17, for Block13 to
                ' Block16, stay 0 for this family.
                base = {M32C_Block0_adress, M32C_Block1_adress, M32C_Block2_adress, M32C_Block3_adress, M32C_Block4_adress, M32C_Block5_adress, M32C_Block6_adress, M32C_Block7_adress, M32C_Block8_adress, M32C_Block9_adress, M32C_Block10_adress, M32C_Block11_adress, M32C_Block12_adress, 0, 0, 0, 0, 0}
            Else
                base = {M16C_Block0_adress, M16C_Block1_adress, M16C_Block2_adress, M16C_Block3_adress, M16C_Block4_adress, M16C_Block5_adress, M16C_Block6_adress, M16C_Block7_adress, M16C_Block8_adress, M16C_Block9_adress, M16C_Block10_adress, M16C_Block11_adress, M16C_Block12_adress, 0, 0, 0, 0, 0}
            End If
            ' Slots 0 to 13 in bytes: Block0 and Block1 are 1000 hex (16 pages), Block2 to Block4
            ' are 2000 hex (32 pages), Block5 is 8000 hex (128 pages), and Block6 to Block12 and
            ' BlockA are 10000 hex (256 pages). These are the values ReadFile's spill tests
            ' compare against.
            size = {&H1000, &H1000, &H2000, &H2000, &H2000, &H8000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, 0, 0, 0, 0}
        ElseIf R32C Then
            ' Block10 is the one R32C base with bits 0 to 15 cleared. FFFF0000 hex is read by VB
            ' as a negative Integer, and And with it keeps bits 16 to 31. Slots 12 to 17 are 0, so
            ' Block12, BlockA and Block13 to Block16 come out empty.
            base = {R32C_Block0_adress, R32C_Block1_adress, R32C_Block2_adress, R32C_Block3_adress, R32C_Block4_adress, R32C_Block5_adress, R32C_Block6_adress, R32C_Block7_adress, R32C_Block8_adress, R32C_Block9_adress, R32C_Block10_adress And &HFFFF0000, R32C_Block11_adress, 0, 0, 0, 0, 0, 0}
            ' The R32C sizes are 8000 hex for Block0 to Block3 (128 pages), 10000 hex for Block4
            ' to Block9, 2000 hex for Block10 and 1000 hex for Block11.
            size = {&H8000, &H8000, &H8000, &H8000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, &H2000, &H1000, 0, 0, 0, 0, 0, 0}
        ElseIf RX63N Then
            ' The Block0, Block2 and Block10 bases are cleared in bits 0 to 15. Their page n then
            ' stands for that multiple of 10000 hex plus n*256, which matches the raw page index
            ' ReadFile uses for RX63N.
            base = {RX63N_Block0_adress And &HFFFF0000, RX63N_Block1_adress, RX63N_Block2_adress And &HFFFF0000, RX63N_Block3_adress, RX63N_Block4_adress, RX63N_Block5_adress, RX63N_Block6_adress, RX63N_Block7_adress, RX63N_Block8_adress, RX63N_Block9_adress, RX63N_Block10_adress And &HFFFF0000, RX63N_Block11_adress, 0, 0, 0, 0, 0, 0}
            ' The RX63N sizes alternate 10000 and 8000 hex for Block0 to Block3, then 10000 hex
            ' for Block4 to Block9, 2000 hex for Block10 and 1000 hex for Block11. Block12, BlockA
            ' and Block13 to Block16 stay empty.
            size = {&H10000, &H8000, &H10000, &H8000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, &H2000, &H1000, 0, 0, 0, 0, 0, 0}
        ElseIf RX65N Then
            ' RX65N is the only family that fills slots 14 to 17, for Block13 to Block16. Slot 13,
            ' BlockA, gets base and size 0, and the RX65N cascade in ReadFile has no BlockA case.
            base = {RX65N_Block0_adress, RX65N_Block1_adress, RX65N_Block2_adress, RX65N_Block3_adress, RX65N_Block4_adress, RX65N_Block5_adress, RX65N_Block6_adress, RX65N_Block7_adress, RX65N_Block8_adress, RX65N_Block9_adress, RX65N_Block10_adress, RX65N_Block11_adress, RX65N_Block12_adress, 0, RX65N_Block13_adress, RX65N_Block14_adress, RX65N_Block15_adress, RX65N_Block16_adress}
            ' Every RX65N block that is used spans 10000 hex, 256 pages, so each spill test in
            ' that cascade fires only from raw page FF.
            size = {&H10000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, &H10000, 0, &H10000, &H10000, &H10000, &H10000}
        End If
        ' Each call replaces the block's Data array and clears its flag. ReadFile clears neither,
        ' so this is what gives a fresh, fully erased image before a file is parsed.
        SizeBlock(Block0, Block0_Size, Block0_Erase, base(0), size(0))
        SizeBlock(Block1, Block1_Size, Block1_Erase, base(1), size(1))
        SizeBlock(Block2, Block2_Size, Block2_Erase, base(2), size(2))
        SizeBlock(Block3, Block3_Size, Block3_Erase, base(3), size(3))
        SizeBlock(Block4, Block4_Size, Block4_Erase, base(4), size(4))
        SizeBlock(Block5, Block5_Size, Block5_Erase, base(5), size(5))
        SizeBlock(Block6, Block6_Size, Block6_Erase, base(6), size(6))
        SizeBlock(Block7, Block7_Size, Block7_Erase, base(7), size(7))
        SizeBlock(Block8, Block8_Size, Block8_Erase, base(8), size(8))
        SizeBlock(Block9, Block9_Size, Block9_Erase, base(9), size(9))
        SizeBlock(Block10, Block10_Size, Block10_Erase, base(10), size(10))
        SizeBlock(Block11, Block11_Size, Block11_Erase, base(11), size(11))
        SizeBlock(Block12, Block12_Size, Block12_Erase, base(12), size(12))
        ' BlockA takes slot 13, between Block12 and Block13. From slot 13 onward the slot numbers
        ' therefore differ from the block numbers by one.
        SizeBlock(BlockA, BlockA_Size, BlockA_Erase, base(13), size(13))
        SizeBlock(Block13, Block13_Size, Block13_Erase, base(14), size(14))
        SizeBlock(Block14, Block14_Size, Block14_Erase, base(15), size(15))
        SizeBlock(Block15, Block15_Size, Block15_Erase, base(16), size(16))
        SizeBlock(Block16, Block16_Size, Block16_Erase, base(17), size(17))
    End Sub

    ''' <summary>
    ''' ByRef on blockSize and blockErase makes the writes reach the form's own fields rather than
    ''' local copies. The block is passed the same way, so its new Data array is the one ReadFile
    ''' later fills.
    ''' </summary>
    Private Sub SizeBlock(ByRef block As Memory_Block, ByRef blockSize As Integer, ByRef blockErase As Boolean, base As Integer, size As Integer)
        ' This is the value ReadFile compares in each spill test, temp_databyte + 256 >= size, so
        ' it matches the page count given to Data below.
        blockSize = size
        ' The flag starts False here and only ReadFile sets it, for each block that a record's
        ' start address selects.
        blockErase = False
        ' The array gets size \ 256 pages, with the upper bound one less. Example: 1000 hex gives
        ' 16 pages, indexes 0 to F, and size 0 gives an upper bound of -1, an empty array. ReDim
        ' without Preserve drops all earlier pages.
        ReDim block.Data(size \ 256 - 1)
        ' This runs once per page. With size 0 the bound is -1 and the loop body never runs.
        For n As Integer = 0 To size \ 256 - 1
            ' Each page records the address its first byte stands for. Example: a base of 20000
            ' hex gives page 3 the address 20300 hex.
            block.Data(n).Adress = base + n * 256
            ' Each page gets its own 256-byte array filled with FF hex. If one array were shared,
            ' every ReadFile write would show up on all pages of every block.
            block.Data(n).Data = Enumerable.Repeat(CByte(&HFF), 256).ToArray()
        Next
    End Sub


End Class
