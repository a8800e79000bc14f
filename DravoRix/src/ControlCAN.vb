''' <summary>
''' The CAN Parameter page: the CAN ID whitelist of single IDs and ID ranges, kept per device window
''' in de_konfig_canid and de_konfig_canrange, with the ID width in de_konfig_canidoption. Entries
''' are added through FormCANWhitelistAdd, which fills these arrays in place.
''' </summary>
Public Class ControlCAN

    ''' <summary>
    ''' The whitelist slot of each list line: 0 to 64 for a single ID, -1 - i for range slot i.
    ''' </summary>
    Private ListedSlots As New List(Of Integer)

    Private Sub ControlCAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The dialog compares against every slot, so the arrays are made in full on first use: 65
        ' IDs (0 marks a free slot) and 17 ranges (IDMin 0 marks a free slot).
        If de_konfig_canid(FormMainTemplate.CurrentForm) Is Nothing Then
            de_konfig_canid(FormMainTemplate.CurrentForm) = New UInt32(64) {}
            de_konfig_canrange(FormMainTemplate.CurrentForm) = New WhitelistRange(16) {}
            For i = 0 To 16
                de_konfig_canrange(FormMainTemplate.CurrentForm)(i) = New WhitelistRange
            Next
        End If
        ComboBoxCANIDOption.SelectedIndex = de_konfig_canidoption(FormMainTemplate.CurrentForm)
        ShowWhitelist()
    End Sub

    ''' <summary>
    ''' Lists the single IDs, without the flag bits the dialog may add (bit 15 send on change, bit
    ''' 31), then the ranges, in the dialog's own "0x0100 - 0x01FF" form.
    ''' </summary>
    Private Sub ShowWhitelist()
        Dim idMask As UInt32 = If(de_konfig_canidoption(FormMainTemplate.CurrentForm) = 0, &H7FFUI, &H1FFFFFFFUI)
        ListBoxWhitelist.Items.Clear()
        ListedSlots.Clear()
        For i = 0 To 64
            If de_konfig_canid(FormMainTemplate.CurrentForm)(i) <> 0 Then
                ListBoxWhitelist.Items.Add("0x" & (de_konfig_canid(FormMainTemplate.CurrentForm)(i) And idMask).ToString("X4"))
                ListedSlots.Add(i)
            End If
        Next
        For i = 0 To 16
            If de_konfig_canrange(FormMainTemplate.CurrentForm)(i).IDMin <> 0 Then
                ListBoxWhitelist.Items.Add("0x" & de_konfig_canrange(FormMainTemplate.CurrentForm)(i).IDMin.ToString("X4") & " - 0x" & de_konfig_canrange(FormMainTemplate.CurrentForm)(i).IDMax.ToString("X4"))
                ListedSlots.Add(-1 - i)
            End If
        Next
    End Sub

    Private Sub ComboBoxCANIDOption_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCANIDOption.SelectedIndexChanged
        de_konfig_canidoption(FormMainTemplate.CurrentForm) = ComboBoxCANIDOption.SelectedIndex
        ShowWhitelist()
    End Sub

    ''' <summary>
    ''' WhitelistOption 0 adds a single ID, 1 a range. The dialog gets this window's arrays, so an
    ''' OK has already changed them; 63 allows 64 single IDs.
    ''' </summary>
    Private Sub AddToWhitelist(whitelistOption As Integer)
        Dim dialog As New FormCANWhitelistAdd
        dialog.CANIDOption = de_konfig_canidoption(FormMainTemplate.CurrentForm)
        dialog.CANIDListMax = 63
        dialog.WhiteListCANIDs = de_konfig_canid(FormMainTemplate.CurrentForm)
        dialog.WhiteListCANIDRanges = de_konfig_canrange(FormMainTemplate.CurrentForm)
        dialog.IsWhiteListRangeActive = True
        dialog.WhitelistOption = whitelistOption
        dialog.ShowDialog()
        ShowWhitelist()
    End Sub

    Private Sub ButtonAddID_Click(sender As Object, e As EventArgs) Handles ButtonAddID.Click
        AddToWhitelist(0)
    End Sub

    Private Sub ButtonAddRange_Click(sender As Object, e As EventArgs) Handles ButtonAddRange.Click
        AddToWhitelist(1)
    End Sub

    ''' <summary>
    ''' Frees the selected entry's slot, which the dialog then takes as the next free one.
    ''' </summary>
    Private Sub ButtonRemove_Click(sender As Object, e As EventArgs) Handles ButtonRemove.Click
        If ListBoxWhitelist.SelectedIndex < 0 Then Exit Sub
        Dim slot As Integer = ListedSlots(ListBoxWhitelist.SelectedIndex)
        If slot >= 0 Then
            de_konfig_canid(FormMainTemplate.CurrentForm)(slot) = 0
        Else
            de_konfig_canrange(FormMainTemplate.CurrentForm)(-1 - slot).IDMin = 0
            de_konfig_canrange(FormMainTemplate.CurrentForm)(-1 - slot).IDMax = 0
        End If
        ShowWhitelist()
    End Sub
End Class
