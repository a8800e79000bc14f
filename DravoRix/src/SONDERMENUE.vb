''' <summary>
''' Lets the user view and edit device configuration bytes held in the shared arrays de_konfig_buf1
''' to de_konfig_buf10, each indexed by a position and by FormMainTemplate.CurrentForm.
''' SONDERMENUE_Load rebuilds every combo box and text box from those arrays. Each edit handler runs
''' on Leave, writes the chosen value back into the arrays and then calls SONDERMENUE_Load again, so
''' the screen shows what was actually stored. A generic editor (ComboBox1 to ComboBox3) reaches any
''' byte of the ten buffers, while fixed fields map single settings, and 12-character text fields
''' map onto de_konfig_buf8. Which text layout applies depends on de_konfig_buf1 positions 7 and 8,
''' so those bytes must be set before the form loads.
''' </summary>
Public Class SONDERMENUE

    ''' <summary>
    ''' Keeps the ComboBox1 index (buffer number minus one) across reloads, because Load clears the
    ''' items and reselects this index afterwards; the default 0 opens the editor on buffer 1.
    ''' </summary>
    Private CB1_Value As Integer = 0 'Save value vor repaint
    ''' <summary>
    ''' Same for the ComboBox2 position, so after an edit and reload the editor still points at the
    ''' byte just written; the default 0 opens on position 0.
    ''' </summary>
    Private CB2_Value As Integer = 0

    ''' <summary>
    ''' Clears and refills every list and text box from the buffers. The edit handlers call it after
    ''' each write, so it must stay correct when run many times in a row. Any exception, for example
    ''' a stored value beyond a list's last index, ends it silently in the empty Catch and leaves
    ''' the later controls unfilled.
    ''' </summary>
    Private Sub SONDERMENUE_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox4.Items.Clear()
            ComboBox7.Items.Clear()
            ComboBox8.Items.Clear()
            ComboBox9.Items.Clear()
            ComboBox1.ResetText()
            ComboBox2.ResetText()
            ComboBox3.ResetText()
            ComboBox4.ResetText()
            ComboBox7.ResetText()
            ComboBox8.ResetText()
            ComboBox9.ResetText()

            ' ComboBox1 lists 1 to 10, so SelectedIndex + 1 is the buffer number used by the
            ' Select Case blocks below.
            For ii1 As Integer = 1 To 10 Step 1
                ComboBox1.Items.Add(ii1)
            Next
            ' ComboBox2 lists positions 0 to 155 and ComboBox3 lists values 0 to 255; both start
            ' at 0, so an index equals the number it shows.
            For ii2 As Integer = 0 To 155 Step 1
                ComboBox2.Items.Add(ii2)
            Next
            For ii3 As Integer = 0 To 255 Step 1
                ComboBox3.Items.Add(ii3)
            Next
            ' ComboBox2 is restored before ComboBox1 because selecting ComboBox1 raises its change
            ' handler, which reads ComboBox2.SelectedIndex to load ComboBox3, so the position must
            ' already be set. Example: CB1_Value 3 and CB2_Value 17 end with ComboBox3 showing
            ' de_konfig_buf4(17).
            ComboBox2.SelectedIndex = CB2_Value
            ComboBox1.SelectedIndex = CB1_Value


            'Baudrate Item Add 
            ComboBox4.Items.Add("1200 Bit/s")
            ComboBox4.Items.Add("2400 Bit/s")
            ComboBox4.Items.Add("4800 Bit/s")
            ComboBox4.Items.Add("9600 Bit/s")
            ComboBox4.Items.Add("19200 Bit/s")
            ComboBox4.Items.Add("38400 Bit/s")
            ComboBox4.Items.Add("57600 Bit/s")
            ComboBox4.Items.Add("93750 Bit/s")
            ComboBox4.Items.Add("115200 Bit/s")
            ComboBox4.Items.Add("187500 Bit/s")
            ComboBox4.Items.Add("230400 Bit/s")
            ComboBox4.Items.Add("500 kBit/s")
            ComboBox4.Items.Add("750 kBit/s")
            ComboBox4.Items.Add("1 MBit/s")
            ComboBox4.Items.Add("1,5 MBit/s")


            'Seemless Item Add NO YES
            ComboBox7.Items.Add("NO")
            ComboBox7.Items.Add("YES")

            'Timeout Add 0.2-10 sek
            For ia As Integer = 0 To 50 Step 1
                ' Entry ia reads ia times 0.2, so index 7 shows 1.4 and index 50 shows 10. The
                ' number is formatted with the current culture's decimal separator, and the byte
                ' kept in de_konfig_buf1(28) is the index, not the time.
                ComboBox8.Items.Add(ia * 0.2 & " ms")
            Next
            'max.Byte count add 0-1000
            For ia As Integer = 0 To 1000 Step 1
                ' The list has 1001 entries, so index 0 to 1000 equals the count shown;
                ' ComboBox9's Leave handler splits this index over two buffers.
                ComboBox9.Items.Add(ia)
            Next

            ' Each stored byte is used directly as a list index, so de_konfig_buf1(21) picks one
            ' of the 15 rate entries, indexes 0 to 14, and the rate text is never stored. A value
            ' past the end of a list throws, which ends Load in the Catch before the text boxes
            ' are refilled.
            ComboBox4.SelectedIndex = de_konfig_buf1(21, FormMainTemplate.CurrentForm)
            ' Byte 26 holds 0 for NO and 1 for YES.
            ComboBox7.SelectedIndex = de_konfig_buf1(26, FormMainTemplate.CurrentForm)
            ComboBox8.SelectedIndex = de_konfig_buf1(28, FormMainTemplate.CurrentForm)
            ' The count is split into a high byte at de_konfig_buf4(17) and a low byte at
            ' de_konfig_buf1(19). Example: high 1 and low 44 give 1 * 256 + 44 = 300; a stored
            ' total above 1000 has no list entry and throws.
            ComboBox9.SelectedIndex = de_konfig_buf4(17, FormMainTemplate.CurrentForm) * 256 + de_konfig_buf1(19, FormMainTemplate.CurrentForm)

            Dim sy1 As String = ""
            Dim sy2 As String = ""
            Dim sy3 As String = ""
            Dim sy4 As String = ""
            ' The text boxes are emptied first so that fields not filled by the branch below stay
            ' blank rather than keep stale text. When byte 7 is not 55, every text box stays
            ' blank.
            TB_Bluetoothnr.Clear()
            TextBox1.Clear()
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox6.Clear()
            TextBox7.Clear()
            TB_Bluetoothnr.ResetText()
            TextBox1.ResetText()
            TextBox2.ResetText()
            TextBox3.ResetText()
            TextBox4.ResetText()
            TextBox5.ResetText()
            TextBox6.ResetText()
            TextBox7.ResetText()
            ' Positions 7 and 8 of de_konfig_buf1 select the layout. With 55 in position 7, a 50
            ' in position 8 shows bytes of de_konfig_buf8 as hex pairs and a 49 shows them as
            ' characters; any other combination leaves every text box empty.
            If de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 55 Then
                If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 50 Then ' Promag Special
                    'Bluetooth Nr
                    For ia As Integer = 1 To 6 Step 1
                        ' Values below 16 get a leading zero so that each byte becomes exactly two
                        ' hex digits; 10 becomes 0A. Six bytes, 1 to 6, then give the 12
                        ' characters the Leave handler requires.
                        If de_konfig_buf8(ia, FormMainTemplate.CurrentForm) < 16 Then
                            TB_Bluetoothnr.AppendText("0")
                        End If
                        TB_Bluetoothnr.AppendText(Hex(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                    Next
                    'Modell type
                    For ia As Integer = 11 To 16 Step 1
                        ' Bytes 11 to 16 get the same two-digit hex rendering; TextBox1_Leave
                        ' writes them back from position 11.
                        If de_konfig_buf8(ia, FormMainTemplate.CurrentForm) < 16 Then
                            TextBox1.AppendText("0")
                        End If
                        TextBox1.AppendText(Hex(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                    Next
                    'Serial Nr
                    For ia As Integer = 21 To 26 Step 1
                        ' Bytes 21 to 26 fill TextBox2, matching the write-back start of 21 in
                        ' TextBox2_Leave.
                        If de_konfig_buf8(ia, FormMainTemplate.CurrentForm) < 16 Then
                            TextBox2.AppendText("0")
                        End If
                        TextBox2.AppendText(Hex(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                    Next
                    'Message counter
                    If de_konfig_buf8(31, FormMainTemplate.CurrentForm) < 16 Then
                        ' Byte 31 forms the first two characters of TextBox3 and bytes 41 to 45
                        ' the remaining ten, 12 in all. TextBox3_Leave skips those first two
                        ' characters, so byte 31 is shown here but never written from this field.
                        TextBox3.AppendText("0")
                    End If
                    TextBox3.AppendText(Hex(de_konfig_buf8(31, FormMainTemplate.CurrentForm)))
                    'PIN 
                    For ia As Integer = 41 To 45 Step 1
                        If de_konfig_buf8(ia, FormMainTemplate.CurrentForm) < 16 Then
                            TextBox3.AppendText("0")
                        End If
                        TextBox3.AppendText(Hex(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                    Next
                Else
                    ' In this layout each byte is shown as the character with that code via Chr,
                    ' one character per byte, with no padding. The index ranges below are the same
                    ' ones each field's Leave handler writes back.
                    If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 49 Then ' PICOMAG
                        'Bluetooth Nr
                        For ia As Integer = 0 To 11 Step 1
                            ' Bytes 0 to 11 give 12 characters, mirrored by TB_Bluetoothnr_Leave.
                            TB_Bluetoothnr.AppendText(Chr(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                        Next
                        'Batch ID
                        For ia As Integer = 12 To 23 Step 1
                            TextBox1.AppendText(Chr(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                        Next
                        'Serial Nr
                        For ia As Integer = 24 To 31 Step 1
                            ' TextBox2 joins two ranges: bytes 24 to 31 give its first 8
                            ' characters and bytes 41 to 44 its last 4, 12 in all.
                            TextBox2.AppendText(Chr(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                        Next
                        'MAC ID
                        For ia As Integer = 41 To 44 Step 1
                            TextBox2.AppendText(Chr(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                        Next
                        'MAC ID
                        For ia As Integer = 45 To 56 Step 1
                            ' Bytes 45 to 56 fill TextBox3 in this layout, while the hex layout
                            ' uses bytes 31 and 41 to 45 for the same box.
                            TextBox3.AppendText(Chr(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                        Next
                        'Device Name
                        For ia As Integer = 57 To 68 Step 1
                            TextBox7.AppendText(Chr(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                        Next
                        'Date For firmware
                        For ia As Integer = 69 To 72 Step 1
                            ' TextBox6 joins bytes 69 to 72 (4 characters) and bytes 82 to 89 (8
                            ' characters), again 12 in all, which TextBox6_Leave splits at the
                            ' same point.
                            TextBox6.AppendText(Chr(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                        Next
                        'Forware Version
                        For ia As Integer = 82 To 89 Step 1
                            TextBox6.AppendText(Chr(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                        Next
                        'Date For Hardware
                        For ia As Integer = 90 To 101 Step 1
                            ' TextBox5 and TextBox4 each take 12 consecutive bytes, 90 to 101 and
                            ' 102 to 113.
                            TextBox5.AppendText(Chr(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                        Next
                        'Hardware Version
                        For ia As Integer = 102 To 113 Step 1
                            TextBox4.AppendText(Chr(de_konfig_buf8(ia, FormMainTemplate.CurrentForm)))
                        Next

                    End If
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs when the buffer choice changes. It saves the index for the next reload and shows the
    ''' byte at the current ComboBox2 position of the chosen buffer. A stored value outside 0 to
    ''' 255, or no position selected (-1), throws and is swallowed by the empty Catch, leaving
    ''' ComboBox3 as it was.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try

            CB1_Value = ComboBox1.SelectedIndex
            ' SelectedIndex + 1 turns index 0 to 9 into buffer 1 to 10. With nothing selected (-1)
            ' the sum is 0, no Case matches and nothing happens.
            Select Case ComboBox1.SelectedIndex + 1
                Case 1
                    ' ComboBox3 lists 0 to 255 from index 0, so the byte value itself serves as
                    ' the index.
                    ComboBox3.SelectedIndex = de_konfig_buf1(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 2
                    ComboBox3.SelectedIndex = de_konfig_buf2(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 3
                    ComboBox3.SelectedIndex = de_konfig_buf3(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 4
                    ComboBox3.SelectedIndex = de_konfig_buf4(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 5
                    ComboBox3.SelectedIndex = de_konfig_buf5(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 6
                    ComboBox3.SelectedIndex = de_konfig_buf6(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 7
                    ComboBox3.SelectedIndex = de_konfig_buf7(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 8
                    ComboBox3.SelectedIndex = de_konfig_buf8(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 9
                    ComboBox3.SelectedIndex = de_konfig_buf9(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 10
                    ComboBox3.SelectedIndex = de_konfig_buf10(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs the same lookup as the ComboBox1 handler, triggered by a new position instead. The two
    ''' blocks must stay identical so the view agrees whichever box the user changes.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try

            CB2_Value = ComboBox2.SelectedIndex
            Select Case ComboBox1.SelectedIndex + 1
                Case 1
                    ComboBox3.SelectedIndex = de_konfig_buf1(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 2
                    ComboBox3.SelectedIndex = de_konfig_buf2(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 3
                    ComboBox3.SelectedIndex = de_konfig_buf3(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 4
                    ComboBox3.SelectedIndex = de_konfig_buf4(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 5
                    ComboBox3.SelectedIndex = de_konfig_buf5(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 6
                    ComboBox3.SelectedIndex = de_konfig_buf6(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 7
                    ComboBox3.SelectedIndex = de_konfig_buf7(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 8
                    ComboBox3.SelectedIndex = de_konfig_buf8(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 9
                    ComboBox3.SelectedIndex = de_konfig_buf9(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)
                Case 10
                    ComboBox3.SelectedIndex = de_konfig_buf10(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm)

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles Leave, so the chosen value is written once when focus moves away, not on each
    ''' selection change.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.Leave
        Try

            ' Writes the ComboBox3 index, which equals the value 0 to 255, into the buffer and
            ' position that ComboBox1 and ComboBox2 point at.
            Select Case ComboBox1.SelectedIndex + 1
                Case 1
                    de_konfig_buf1(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm) = ComboBox3.SelectedIndex
                Case 2
                    de_konfig_buf2(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm) = ComboBox3.SelectedIndex
                Case 3
                    de_konfig_buf3(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm) = ComboBox3.SelectedIndex
                Case 4
                    de_konfig_buf4(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm) = ComboBox3.SelectedIndex
                Case 5
                    de_konfig_buf5(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm) = ComboBox3.SelectedIndex
                Case 6
                    de_konfig_buf6(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm) = ComboBox3.SelectedIndex
                Case 7
                    de_konfig_buf7(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm) = ComboBox3.SelectedIndex
                Case 8
                    de_konfig_buf8(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm) = ComboBox3.SelectedIndex
                Case 9
                    de_konfig_buf9(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm) = ComboBox3.SelectedIndex
                Case 10
                    de_konfig_buf10(ComboBox2.SelectedIndex, FormMainTemplate.CurrentForm) = ComboBox3.SelectedIndex
            End Select
            ' The reload redraws every control from the buffers. CB1_Value and CB2_Value bring the
            ' editor back to the same buffer and position, so the user sees the value now stored.
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each fixed-setting handler checks the index against its list size before storing, so an
    ''' empty selection (-1) stores nothing. It then reloads to show what the buffer now holds.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.Leave
        Try
            If ComboBox7.SelectedIndex >= 0 And ComboBox7.SelectedIndex <= 1 Then
                de_konfig_buf1(26, FormMainTemplate.CurrentForm) = ComboBox7.SelectedIndex
            End If
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBox8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox8.Leave
        Try
            ' 0 to 50 matches the 51 timeout entries; the index itself is stored.
            If ComboBox8.SelectedIndex >= 0 And ComboBox8.SelectedIndex <= 50 Then
                de_konfig_buf1(28, FormMainTemplate.CurrentForm) = ComboBox8.SelectedIndex
            End If
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the count 0 to 1000 as two bytes in two different buffers.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox9.Leave
        Try
            If ComboBox9.SelectedIndex >= 0 And ComboBox9.SelectedIndex <= 1000 Then
                ' Example: index 300 gives the low byte 300 And &HFF = 44 in de_konfig_buf1(19)
                ' and the high byte (300 And &HFF00) >> 8 = 1 in de_konfig_buf4(17). Load joins
                ' them back as 1 * 256 + 44.
                de_konfig_buf1(19, FormMainTemplate.CurrentForm) = ComboBox9.SelectedIndex And &HFF
                de_konfig_buf4(17, FormMainTemplate.CurrentForm) = (ComboBox9.SelectedIndex And &HFF00) >> 8
            End If
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.Leave
        Try
            ' 14 is the index of the last of the 15 rate entries.
            If ComboBox4.SelectedIndex >= 0 And ComboBox4.SelectedIndex <= 14 Then
                de_konfig_buf1(21, FormMainTemplate.CurrentForm) = ComboBox4.SelectedIndex
            End If
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Validates and writes the 12-character field filled first by Load. Each text field handler
    ''' below follows the same pattern: a letter-and-digit check over 12 characters, a length check,
    ''' a layout choice by de_konfig_buf1 bytes 7 and 8, write-back to de_konfig_buf8, and a final
    ''' reload that replaces the box text with the buffer contents.
    ''' </summary>
    Private Sub TB_Bluetoothnr_Leave(sender As Object, e As EventArgs) Handles TB_Bluetoothnr.Leave
        Dim ax1 As Boolean = True
        Try
            ' Reading Text(ia) for ia up to 11 throws when the entry is shorter than 12
            ' characters, and the Catch then shows the same message, so short and empty entries
            ' are rejected too. Only the first 12 characters are checked here; longer text fails
            ' the length test below.
            For ia As Integer = 0 To 11 Step 1
                ' And binds tighter than Or, so this accepts exactly ASCII digits, lowercase
                ' letters and uppercase letters; any other character clears ax1.
                If TB_Bluetoothnr.Text(ia) >= "0" And TB_Bluetoothnr.Text(ia) <= "9" Or TB_Bluetoothnr.Text(ia) >= "a" And TB_Bluetoothnr.Text(ia) <= "z" Or TB_Bluetoothnr.Text(ia) >= "A" And TB_Bluetoothnr.Text(ia) <= "Z" Then
                Else
                    ax1 = False
                End If
            Next

            If TB_Bluetoothnr.Text.Length = 12 And ax1 Then
                Dim ax2 As Integer = 1
                If de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 55 Then
                    If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 50 Then ' Promag Special
                        ' Letters beyond F pass the check above but are not hex. IsHexText rejects
                        ' them, and the FormatException routes to the Catch before any byte is
                        ' written, so the buffer is never partly updated.
                        If Not IsHexText(TB_Bluetoothnr.Text) Then Throw New FormatException()
                        ' Each pair of characters becomes one byte, written to positions 1 to 6
                        ' through ax2. Example: 0A1B2C3D4E5F gives 10, 27, 44, 61, 78 and 95.
                        For ia As Integer = 0 To 11 Step 2
                            Dim hx1 As String = ""
                            hx1 = TB_Bluetoothnr.Text(ia) & TB_Bluetoothnr.Text(ia + 1)
                            ' Val with the &h prefix reads the pair as hex, so ff gives 255, which
                            ' still fits CByte.
                            de_konfig_buf8(ax2, FormMainTemplate.CurrentForm) = CByte(Val("&h" & hx1))
                            ax2 += 1
                        Next
                    Else
                        If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 49 Then 'PICOMAG 
                            For ia As Integer = 0 To 11 Step 1
                                ' The character codes of the 12 characters go unchanged to bytes 0
                                ' to 11. The earlier check limits them to digits and ASCII
                                ' letters.
                                de_konfig_buf8(ia, FormMainTemplate.CurrentForm) = Asc(TB_Bluetoothnr.Text(ia))
                            Next
                        End If
                    End If
                End If
            Else
                ' Rejected input leaves the buffer untouched, and the reload puts the stored value
                ' back into the box.
                ShowMessageBox("Wrong input", 0, "")
                SONDERMENUE_Load(Me, System.EventArgs.Empty)
            End If
        Catch ex As Exception
            ShowMessageBox("Wrong input", 0, "")
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        End Try

        ' This call runs on every path, so the box always ends up showing the buffer contents.
        ' That includes success, where the typed text is re-rendered; lowercase hex, for example,
        ' comes back as uppercase.
        SONDERMENUE_Load(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Follows the TB_Bluetoothnr_Leave pattern, writing to bytes 11 to 16 in the hex layout or to
    ''' bytes 12 to 23 in the character layout.
    ''' </summary>
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        Dim ax1 As Boolean = True
        Try
            For ia As Integer = 0 To 11 Step 1
                If TextBox1.Text(ia) >= "0" And TextBox1.Text(ia) <= "9" Or TextBox1.Text(ia) >= "a" And TextBox1.Text(ia) <= "z" Or TextBox1.Text(ia) >= "A" And TextBox1.Text(ia) <= "Z" Then
                Else
                    ax1 = False
                End If
            Next

            If TextBox1.Text.Length = 12 And ax1 Then
                Dim ax2 As Integer = 11
                If de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 55 Then
                    If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 50 Then ' Promag Special
                        If Not IsHexText(TextBox1.Text) Then Throw New FormatException()
                        For ia As Integer = 0 To 11 Step 2
                            Dim hx1 As String = ""
                            hx1 = TextBox1.Text(ia) & TextBox1.Text(ia + 1)
                            de_konfig_buf8(ax2, FormMainTemplate.CurrentForm) = CByte(Val("&h" & hx1))
                            ax2 += 1
                        Next
                    Else
                        If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 49 Then 'PICOMAG 
                            For ia As Integer = 12 To 23 Step 1
                                ' ia - 12 maps buffer positions 12 to 23 onto text positions 0 to
                                ' 11.
                                de_konfig_buf8(ia, FormMainTemplate.CurrentForm) = Asc(TextBox1.Text(ia - 12))
                            Next
                        End If
                    End If
                End If
            Else
                ShowMessageBox("Wrong input", 0, "")
                SONDERMENUE_Load(Me, System.EventArgs.Empty)
            End If
        Catch ex As Exception
            ShowMessageBox("Wrong input", 0, "")
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        End Try

        SONDERMENUE_Load(Me, System.EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Follows the same pattern; the hex layout writes bytes 21 to 26, and the character layout
    ''' splits the text over two byte ranges.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Dim ax1 As Boolean = True
        Try
            For ia As Integer = 0 To 11 Step 1
                If TextBox2.Text(ia) >= "0" And TextBox2.Text(ia) <= "9" Or TextBox2.Text(ia) >= "a" And TextBox2.Text(ia) <= "z" Or TextBox2.Text(ia) >= "A" And TextBox2.Text(ia) <= "Z" Then
                Else
                    ax1 = False
                End If
            Next

            If TextBox2.Text.Length = 12 And ax1 Then
                Dim hx1 As String = ""
                Dim ax2 As Integer = 21
                If de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 55 Then
                    If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 50 Then ' Promag Special
                        If Not IsHexText(TextBox2.Text) Then Throw New FormatException()
                        For ia As Integer = 0 To 11 Step 2
                            hx1 = TextBox2.Text(ia) & TextBox2.Text(ia + 1)
                            de_konfig_buf8(ax2, FormMainTemplate.CurrentForm) = CByte(Val("&h" & hx1))
                            ax2 += 1
                        Next
                    Else
                        If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 49 Then 'PICOMAG 
                            ' Both ranges are rebuilt from one string: text 0 to 7 goes to bytes
                            ' 24 to 31 (ia - 24) and text 8 to 11 to bytes 41 to 44 (ia - 33), the
                            ' same split Load uses to show them.
                            For ia As Integer = 24 To 31 Step 1
                                de_konfig_buf8(ia, FormMainTemplate.CurrentForm) = Asc(TextBox2.Text(ia - 24))
                            Next
                            For ia As Integer = 41 To 44 Step 1
                                de_konfig_buf8(ia, FormMainTemplate.CurrentForm) = Asc(TextBox2.Text(ia - 33))
                            Next
                        End If
                    End If
                End If
            Else
                ShowMessageBox("Wrong input", 0, "")
                SONDERMENUE_Load(Me, System.EventArgs.Empty)
            End If
        Catch ex As Exception
            ShowMessageBox("Wrong input", 0, "")
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        End Try

        SONDERMENUE_Load(Me, System.EventArgs.Empty)
    End Sub

    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
        Dim ax1 As Boolean = True
        Try
            For ia As Integer = 0 To 11 Step 1
                If TextBox3.Text(ia) >= "0" And TextBox3.Text(ia) <= "9" Or TextBox3.Text(ia) >= "a" And TextBox3.Text(ia) <= "z" Or TextBox3.Text(ia) >= "A" And TextBox3.Text(ia) <= "Z" Then
                Else
                    ax1 = False
                End If
            Next

            If TextBox3.Text.Length = 12 And ax1 Then
                Dim hx1 As String = ""
                Dim ax2 As Integer = 41
                If de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 55 Then
                    If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 50 Then ' Promag Special
                        If Not IsHexText(TextBox3.Text) Then Throw New FormatException()
                        ' Starts at character 2 because the first pair is byte 31, shown by Load
                        ' but not written here; the remaining five pairs go to bytes 41 to 45.
                        For ia As Integer = 2 To 11 Step 2
                            hx1 = TextBox3.Text(ia) & TextBox3.Text(ia + 1)
                            de_konfig_buf8(ax2, FormMainTemplate.CurrentForm) = CByte(Val("&h" & hx1))
                            ax2 += 1
                        Next

                    Else
                        If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 49 Then 'PICOMAG 
                            ' ia - 45 maps bytes 45 to 56 onto text positions 0 to 11.
                            For ia As Integer = 45 To 56 Step 1
                                de_konfig_buf8(ia, FormMainTemplate.CurrentForm) = Asc(TextBox3.Text(ia - 45))
                            Next
                        End If
                    End If
                End If
            Else
                ShowMessageBox("Wrong input", 0, "")
                SONDERMENUE_Load(Me, System.EventArgs.Empty)
            End If
        Catch ex As Exception
            ShowMessageBox("Wrong input", 0, "")
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        End Try
        SONDERMENUE_Load(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes only in the character layout. With byte 8 equal to 50 the check still runs, but
    ''' nothing is stored and the reload restores the box.
    ''' </summary>
    Private Sub TextBox7_Leave(sender As Object, e As EventArgs) Handles TextBox7.Leave
        Dim ax1 As Boolean = True
        Try
            For ia As Integer = 0 To 11 Step 1
                If TextBox7.Text(ia) >= "0" And TextBox7.Text(ia) <= "9" Or TextBox7.Text(ia) >= "a" And TextBox7.Text(ia) <= "z" Or TextBox7.Text(ia) >= "A" And TextBox7.Text(ia) <= "Z" Then
                Else
                    ax1 = False
                End If
            Next

            If TextBox7.Text.Length = 12 And ax1 Then
                Dim hx1 As String = ""
                Dim ax2 As Integer = 41
                If de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 55 Then
                    If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 50 Then ' Promag Special
                    Else
                        If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 49 Then 'PICOMAG 
                            ' Bytes 57 to 68 take characters 0 to 11.
                            For ia As Integer = 57 To 68 Step 1
                                de_konfig_buf8(ia, FormMainTemplate.CurrentForm) = Asc(TextBox7.Text(ia - 57))
                            Next
                        End If
                    End If
                End If
            Else
                ShowMessageBox("Wrong input", 0, "")
                SONDERMENUE_Load(Me, System.EventArgs.Empty)
            End If
        Catch ex As Exception
            ShowMessageBox("Wrong input", 0, "")
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        End Try
        SONDERMENUE_Load(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes only in the character layout, like TextBox7_Leave, splitting 12 characters over two
    ''' byte ranges.
    ''' </summary>
    Private Sub TextBox6_Leave(sender As Object, e As EventArgs) Handles TextBox6.Leave
        Dim ax1 As Boolean = True
        Try
            For ia As Integer = 0 To 11 Step 1
                If TextBox6.Text(ia) >= "0" And TextBox6.Text(ia) <= "9" Or TextBox6.Text(ia) >= "a" And TextBox6.Text(ia) <= "z" Or TextBox6.Text(ia) >= "A" And TextBox6.Text(ia) <= "Z" Then
                Else
                    ax1 = False
                End If
            Next

            If TextBox6.Text.Length = 12 And ax1 Then
                Dim hx1 As String = ""
                Dim ax2 As Integer = 41
                If de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 55 Then
                    If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 50 Then ' Promag Special
                    Else
                        If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 49 Then 'PICOMAG 
                            For ia As Integer = 69 To 72 Step 1
                                de_konfig_buf8(ia, FormMainTemplate.CurrentForm) = Asc(TextBox6.Text(ia - 69))
                            Next
                            ' ia - 78 maps bytes 82 to 89 onto text positions 4 to 11, after the
                            ' four characters stored in bytes 69 to 72.
                            For ia As Integer = 82 To 89 Step 1
                                de_konfig_buf8(ia, FormMainTemplate.CurrentForm) = Asc(TextBox6.Text(ia - 78))
                            Next
                        End If
                    End If
                End If
            Else
                ShowMessageBox("Wrong input", 0, "")
                SONDERMENUE_Load(Me, System.EventArgs.Empty)
            End If
        Catch ex As Exception
            ShowMessageBox("Wrong input", 0, "")
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        End Try
        SONDERMENUE_Load(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes only in the character layout; 12 characters go to bytes 90 to 101 through ia - 90.
    ''' </summary>
    Private Sub TextBox5_Leave(sender As Object, e As EventArgs) Handles TextBox5.Leave
        Dim ax1 As Boolean = True
        Try
            For ia As Integer = 0 To 11 Step 1
                If TextBox5.Text(ia) >= "0" And TextBox5.Text(ia) <= "9" Or TextBox5.Text(ia) >= "a" And TextBox5.Text(ia) <= "z" Or TextBox5.Text(ia) >= "A" And TextBox5.Text(ia) <= "Z" Then
                Else
                    ax1 = False
                End If
            Next

            If TextBox5.Text.Length = 12 And ax1 Then
                Dim hx1 As String = ""
                Dim ax2 As Integer = 41
                If de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 55 Then
                    If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 50 Then ' Promag Special
                    Else
                        If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 49 Then 'PICOMAG 
                            For ia As Integer = 90 To 101 Step 1
                                de_konfig_buf8(ia, FormMainTemplate.CurrentForm) = Asc(TextBox5.Text(ia - 90))
                            Next

                        End If
                    End If
                End If
            Else
                ShowMessageBox("Wrong input", 0, "")
                SONDERMENUE_Load(Me, System.EventArgs.Empty)
            End If
        Catch ex As Exception
            ShowMessageBox("Wrong input", 0, "")
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        End Try
        SONDERMENUE_Load(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes only in the character layout; 12 characters go to bytes 102 to 113 through ia - 102.
    ''' </summary>
    Private Sub TextBox4_Leave(sender As Object, e As EventArgs) Handles TextBox4.Leave
        Dim ax1 As Boolean = True
        Try
            For ia As Integer = 0 To 11 Step 1
                If TextBox4.Text(ia) >= "0" And TextBox4.Text(ia) <= "9" Or TextBox4.Text(ia) >= "a" And TextBox4.Text(ia) <= "z" Or TextBox4.Text(ia) >= "A" And TextBox4.Text(ia) <= "Z" Then
                Else
                    ax1 = False
                End If
            Next

            If TextBox4.Text.Length = 12 And ax1 Then
                Dim hx1 As String = ""
                Dim ax2 As Integer = 41
                If de_konfig_buf1(7, FormMainTemplate.CurrentForm) = 55 Then
                    If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 50 Then ' Promag Special
                    Else
                        If de_konfig_buf1(8, FormMainTemplate.CurrentForm) = 49 Then 'PICOMAG 
                            For ia As Integer = 102 To 113 Step 1
                                de_konfig_buf8(ia, FormMainTemplate.CurrentForm) = Asc(TextBox4.Text(ia - 102))
                            Next
                        End If
                    End If
                End If
            Else
                ShowMessageBox("Wrong input", 0, "")
                SONDERMENUE_Load(Me, System.EventArgs.Empty)
            End If
        Catch ex As Exception
            ShowMessageBox("Wrong input", 0, "")
            SONDERMENUE_Load(Me, System.EventArgs.Empty)
        End Try
        SONDERMENUE_Load(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Returns True when the whole string parses as one hexadecimal number, and the parsed value is
    ''' discarded. Twelve hex digits reach at most FFFFFFFFFFFF, which is 48 bits and fits in a
    ''' Long, so a valid 12-character field never fails for size.
    ''' </summary>
    Private Function IsHexText(text As String) As Boolean
        Dim hv As Long
        Return Long.TryParse(text, System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, hv)
    End Function
End Class
