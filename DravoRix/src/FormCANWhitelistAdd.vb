''' <summary>
''' A modal dialog that validates a hexadecimal CAN ID, or a pair of IDs forming a range, typed by
''' the user and adds it to whitelist arrays that the caller fills and reads back. Before showing
''' the form, the caller sets the public option fields and arrays. Load uses those fields to pick
''' the ID limit and which input panel appears. ButtonAdd_Click parses the input, rejects duplicates
''' and overlaps, writes the entry into the first free slot, and closes with DialogResult.OK. The
''' caller then reads the updated arrays and IDMinValue/IDMaxValue.
''' </summary>
Public Class FormCANWhitelistAdd
    ''' <summary>
    ''' Set only when an entry is accepted and reset to 0 at each click. In single-ID mode it holds
    ''' the stored value, including any flag bits, and IDMaxValue stays 0.
    ''' </summary>
    Public IDMinValue As UInt32
    Public IDMaxValue As UInt32
    ''' <summary>
    ''' 0 selects 11-bit IDs (limit 0x7FF), and 1 or 2 select 29-bit IDs (limit 0x1FFFFFFF). With
    ''' any other value CANIDMax keeps 0, so every nonzero ID is rejected as too large.
    ''' </summary>
    Public CANIDOption As Integer
    ''' <summary>
    ''' Highest index in WhiteListCANIDs that a new single ID may be written to. The value 31 also
    ''' suppresses the send-on-change prompt.
    ''' </summary>
    Public CANIDListMax As Integer
    Public CANBlockZero As Boolean
    ''' <summary>
    ''' Declared with upper bound 64, so it has 65 slots. A 0 marks a free slot, and the duplicate
    ''' check scans all 65 regardless of CANIDListMax.
    ''' </summary>
    Public WhiteListCANIDs(64) As UInt32
    ''' <summary>
    ''' Loops here only use indices 0 to 15. A slot whose IDMin is 0 counts as empty.
    ''' </summary>
    Public WhiteListCANIDRanges(16) As WhitelistRange
    ''' <summary>
    ''' 0 shows the single-ID panel and validates TextBoxCANID; any other value works on the min/max
    ''' range pair.
    ''' </summary>
    Public WhitelistOption As Integer
    ''' <summary>
    ''' Only gates the range-membership check for single IDs; range mode always checks the ranges.
    ''' </summary>
    Public IsWhiteListRangeActive As Boolean
    Private CANIDMax As Integer
    Private CANIDMaxStr As String
    Private IDMinValueStr As String
    Private IDMaxValueStr As String

    Private Sub FormCANWhitelistAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Must run before any validation, because every limit check and message uses CANIDMax and
        ' CANIDMaxStr.
        If CANIDOption = 0 Then
            CANIDMax = 2047
            CANIDMaxStr = "0x7FF"
        ElseIf CANIDOption = 1 Or CANIDOption = 2 Then
            CANIDMax = 536870911
            CANIDMaxStr = "0x1FFFFFFF"
        End If

        If WhitelistOption = 0 Then
            PanelAddWhitelistIndex.Visible = True
            PanelAddWhitelistRange.Visible = False
            LabelAddWhitelistIndex.Text = String.Format("Please enter CAN ID." & vbCrLf & "Range: 0x0001 to {0}", CANIDMaxStr)
            ' The prefilled "0x0000" keeps the required 0x prefix visible, but it is rejected as
            ' zero if submitted unchanged.
            TextBoxCANID.Text = "0x0000"
        Else
            PanelAddWhitelistIndex.Visible = False
            PanelAddWhitelistRange.Visible = True
            LabelAddWhitelistRange.Text = String.Format("Please enter CAN ID." & vbCrLf & "Range: 0x0001 to {0}", CANIDMaxStr)
            TextBoxCANIDMin.Text = "0x0000"
            TextBoxCANIDMax.Text = "0x0000"

        End If
    End Sub

    Private Sub TextBoxCANID_Leave(sender As Object, e As EventArgs) Handles TextBoxCANID.Leave

    End Sub

    Private Sub TextBoxCANIDMin_Leave(sender As Object, e As EventArgs) Handles TextBoxCANIDMin.Leave

    End Sub

    Private Sub TextBoxCANIDMax_Leave(sender As Object, e As EventArgs) Handles TextBoxCANIDMax.Leave

    End Sub

    ''' <summary>
    ''' Every failure path shows a message and returns without touching the arrays. Only a fully
    ''' validated entry is written, and the form closes with OK only then.
    ''' </summary>
    Private Sub ButtonAdd_Click(sender As Object, e As EventArgs) Handles ButtonAdd.Click
        Dim id As UInt32
        Dim idmax As UInt32

        ' Cleared first so a failed or abandoned attempt never leaves a previous result for the
        ' caller to read.
        IDMinValue = 0
        IDMaxValue = 0

        If (WhitelistOption = 0) Then
            IDMinValueStr = TextBoxCANID.Text
            If (IDMinValueStr <> "") Then
                If IDMinValueStr.StartsWith("0x") Then
                    Try
                        ' Convert.ToUInt32 with base 16 accepts the 0x prefix. Non-hex text throws
                        ' FormatException, and more than 32 bits throws OverflowException; both
                        ' land in the Catch below.
                        id = Convert.ToUInt32(IDMinValueStr, 16)

                        If id = 0 Then
                            MessageBox.Show("The entered ID cannot be 0x0000")
                            Exit Sub
                        End If

                        ' For example, 0x800 with CANIDOption 0 exceeds 0x7FF and is refused,
                        ' while the same value passes with a 29-bit limit.
                        If id > CANIDMax Then
                            MessageBox.Show("The entered ID cannot be greater than " & CANIDMaxStr)
                            Exit Sub
                        End If

                        ' Stored entries can carry flag bits (0x8000 and bit 31), so each entry is
                        ' masked with CANIDMax before comparing. For example, a stored 0x8123 with
                        ' CANIDMax 0x7FF compares as 0x123. The 29-bit mask keeps bit 15, so there
                        ' the id is also compared with that flag set. Empty slots hold 0 and id is
                        ' never 0 here, so they never match.
                        If WhiteListCANIDs.Any(Function(x) (x And CANIDMax) = id Or (x And CANIDMax) = (id Or &H8000UI)) Then
                            MessageBox.Show("The entered ID already exists in the whitelist")
                            Exit Sub
                        End If

                        If (IsWhiteListRangeActive = True) Then
                            For i = 0 To 15
                                ' Empty range slots have IDMin and IDMax of 0, and id is at least
                                ' 1 here, so they can never match.
                                If (WhiteListCANIDRanges(i).IDMin <= id And id <= WhiteListCANIDRanges(i).IDMax) = True Then
                                    MessageBox.Show("The entered ID already exists in" & vbCrLf & vbCrLf & "a whitelist range: 0x" & WhiteListCANIDRanges(i).IDMin.ToString("X4") & " - 0x" & WhiteListCANIDRanges(i).IDMax.ToString("X4"), "Whitelist index", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Exit Sub
                                End If
                            Next
                        End If

                        IDMinValue = id
                        If IDMinValue <> 0 Then
                            ' A Yes answer sets bit 15 (0x8000) on the stored value. The duplicate
                            ' check above strips or allows for this bit.
                            If CANIDListMax <> 31 Then
                                If DialogResult.Yes = DravoRix.ShowMessageBox("Sending data only on change?", MsgBoxStyle.YesNo, "") Then
                                    IDMinValue = IDMinValue Or &H8000
                                End If
                            End If

                            ' Bit 31 is added when CANBlockZero is set, so a stored entry can
                            ' carry both flags. For example, 0x123 becomes 0x80008123.
                            If CANBlockZero = True Then
                                IDMinValue = IDMinValue Or &H80000000UI
                            End If

                            ' Only indices 0 through CANIDListMax are offered, and the first zero
                            ' slot receives the entry.
                            For i = 0 To CANIDListMax
                                If WhiteListCANIDs(i) = 0 Then
                                    WhiteListCANIDs(i) = IDMinValue
                                    Exit For
                                End If
                            Next
                            Me.DialogResult = DialogResult.OK
                            Me.Close()
                        End If
                    Catch ex As Exception
                        ' This also catches exceptions thrown from within the block after parsing,
                        ' not only parse errors.
                        MessageBox.Show("Input has an invalid format. Input must be a HEX Value which startes with 0x")
                    End Try
                Else
                    MessageBox.Show("Format error!! CAN ID must start with 0x")
                End If
            Else
                MessageBox.Show("CAN ID field cannot be empty")
            End If
        Else
            ' Each bound is parsed with its own Try, and every failure exits at once, so the
            ' checks below always see two nonzero parsed values.
            IDMinValueStr = TextBoxCANIDMin.Text
            IDMaxValueStr = TextBoxCANIDMax.Text
            If (IDMinValueStr <> "") Then
                If IDMinValueStr.StartsWith("0x") Then
                    Try
                        id = Convert.ToUInt32(IDMinValueStr, 16)

                        If id = 0 Then
                            MessageBox.Show("The Min ID in range cannot be 0x0000")
                            Exit Sub
                        End If

                    Catch ex As Exception
                        MessageBox.Show("Input has an invalid format. Input must be a HEX Value which startes with 0x")
                        Exit Sub
                    End Try
                Else
                    MessageBox.Show("Format error!! CAN ID must start with 0x")
                    Exit Sub
                End If
            Else
                MessageBox.Show("CAN ID field cannot be empty")
                Exit Sub
            End If

            If (IDMaxValueStr <> "") Then
                If IDMaxValueStr.StartsWith("0x") Then
                    Try
                        idmax = Convert.ToUInt32(IDMaxValueStr, 16)

                        If idmax = 0 Then
                            MessageBox.Show("The Max ID in range cannot be 0x0000")
                            Exit Sub
                        End If

                    Catch ex As Exception
                        MessageBox.Show("Input has an invalid format. Input must be a HEX Value which startes with 0x")
                        Exit Sub
                    End Try
                Else
                    MessageBox.Show("Format error!! CAN ID must start with 0x")
                    Exit Sub
                End If
            Else
                MessageBox.Show("CAN ID field cannot be empty")
                Exit Sub
            End If

            ' Equal bounds are rejected as well, so a stored range always spans at least two IDs.
            ' For example, 0x100 to 0x100 is refused.
            If (id >= idmax) Then
                MessageBox.Show("The Min CAN ID cannot be greater than the Max CAN ID in range")
                Exit Sub
            End If

            ' Both bounds are checked against the same limit, since id < idmax does not by itself
            ' keep idmax in range.
            If id > CANIDMax Or idmax > CANIDMax Then
                MessageBox.Show("The CAN IDs in range cannot be greater than " & CANIDMaxStr)
                Exit Sub
            End If

            ' Single IDs are compared without flag bits. Empty slots hold 0 and never match.
            If WhiteListCANIDs.Any(Function(x) (x And CANIDMax) >= id And (x And CANIDMax) <= idmax) Then
                MessageBox.Show("The input range contains an ID that already exists in the whitelist")
                Exit Sub
            End If

            ' An IDMin of 0 marks an empty range slot. Every slot is examined, and any conflict
            ' ends the check before the whitelist is changed.
            Dim replaceContained As Boolean = False
            For i = 0 To 15
                If (WhiteListCANIDRanges(i).IDMin = 0) Then
                    Continue For
                ElseIf (WhiteListCANIDRanges(i).IDMin <= id And idmax <= WhiteListCANIDRanges(i).IDMax) = True Then
                    MessageBox.Show("The input range: 0x" & id.ToString("X4") & " - 0x" & idmax.ToString("X4") & vbCrLf & vbCrLf & "already exists or is a subset of" & vbCrLf & vbCrLf & "an existing range: 0x" & WhiteListCANIDRanges(i).IDMin.ToString("X4") & " - 0x" & WhiteListCANIDRanges(i).IDMax.ToString("X4"), "Whitelist range", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                ElseIf (id < WhiteListCANIDRanges(i).IDMin And WhiteListCANIDRanges(i).IDMax < idmax) = True Then
                    Dim result As DialogResult = MessageBox.Show("The input range: 0x" & id.ToString("X4") & " - 0x" & idmax.ToString("X4") & vbCrLf & vbCrLf & "is superset of" & vbCrLf & vbCrLf & "an existing range: 0x" & WhiteListCANIDRanges(i).IDMin.ToString("X4") & " - 0x" & WhiteListCANIDRanges(i).IDMax.ToString("X4") & vbCrLf & vbCrLf & "Would like to replace the existing range?", "Whitelist range", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If result = DialogResult.Yes Then
                        ' Contained ranges are cleared after every slot has been checked, and the
                        ' input range then takes the first free slot.
                        replaceContained = True
                    Else
                        Exit Sub
                    End If
                ElseIf (id < WhiteListCANIDRanges(i).IDMin And (idmax >= WhiteListCANIDRanges(i).IDMin And idmax <= WhiteListCANIDRanges(i).IDMax)) = True Then
                    MessageBox.Show("The input range: 0x" & id.ToString("X4") & " - 0x" & idmax.ToString("X4") & vbCrLf & vbCrLf & "is a partial subset of" & vbCrLf & vbCrLf & "an existing range: 0x" & WhiteListCANIDRanges(i).IDMin.ToString("X4") & " - 0x" & WhiteListCANIDRanges(i).IDMax.ToString("X4") & vbCrLf & vbCrLf & "Please check the input range", "Whitelist range", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                ElseIf (idmax > WhiteListCANIDRanges(i).IDMax And (id >= WhiteListCANIDRanges(i).IDMin And id <= WhiteListCANIDRanges(i).IDMax)) = True Then
                    MessageBox.Show("The input range: 0x" & id.ToString("X4") & " - 0x" & idmax.ToString("X4") & vbCrLf & vbCrLf & "is a partial subset of" & vbCrLf & vbCrLf & "an existing range: 0x" & WhiteListCANIDRanges(i).IDMin.ToString("X4") & " - 0x" & WhiteListCANIDRanges(i).IDMax.ToString("X4") & vbCrLf & vbCrLf & "Please check the input range", "Whitelist range", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next

            If replaceContained Then
                For i = 0 To 15
                    ' The same strict-superset test as in the check loop. Every stored range the
                    ' user agreed to replace is freed, which can free several slots at once.
                    If WhiteListCANIDRanges(i).IDMin <> 0 And id < WhiteListCANIDRanges(i).IDMin And WhiteListCANIDRanges(i).IDMax < idmax Then
                        WhiteListCANIDRanges(i).IDMin = 0
                        WhiteListCANIDRanges(i).IDMax = 0
                    End If
                Next
            End If

            'wihtelist RangeCan ID valid
            IDMinValue = id
            IDMaxValue = idmax
            ' Both values were confirmed nonzero above, so this branch is always taken once
            ' execution reaches it.
            If IDMinValue <> 0 And IDMaxValue <> 0 Then
                ' The first free slot may be one just freed by the replacement step or an earlier
                ' empty one, so stored ranges are not kept in any order.
                For i = 0 To 15
                    If WhiteListCANIDRanges(i).IDMin = 0 Then
                        WhiteListCANIDRanges(i).IDMin = IDMinValue
                        WhiteListCANIDRanges(i).IDMax = IDMaxValue
                        Exit For
                    End If
                Next
                ' Returning OK tells the caller to read back the modified WhiteListCANIDRanges and
                ' the IDMinValue/IDMaxValue pair.
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If

    End Sub
End Class
