' Turns button clicks and list checks into form state. The two buttons only raise the
' reset_counters and send_zone flags and do no work themselves, so another part of the form has to
' notice the flags. The checked list keeps ten group boxes and the matching checked_pages entries
' in step with the items the user has checked.
Partial Public Class FormDiagnose
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only sets reset_counters to True. Nothing here sets it back, so clicking again before
    ''' something clears it changes nothing.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        reset_counters = True
    End Sub

    ''' <summary>
    ''' Only sets send_zone to True. Like reset_counters, it stays set until other code clears it.
    ''' </summary>
    Private Sub B_Send_Click(sender As System.Object, e As System.EventArgs) Handles B_Send.Click
        send_zone = True
    End Sub

    ''' <summary>
    ''' Rebuilds all ten box states and checked_pages entries from the full set of checked items on
    ''' every call, so the order of earlier clicks never matters. Items are matched by their exact
    ''' text, so renaming a list item without changing its string here leaves that box disabled and
    ''' its flag False. For example, checking "PN Inits" enables GB_INITS and sets checked_pages(5).
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox1.SelectedIndexChanged

        ' checked_pages needs at least ten elements, indices 0 to 9, or these assignments throw.
        If CheckedListBox1.CheckedItems.Contains("Basic Infos") Then
            GB_Basic.Enabled = True
            checked_pages(0) = True
        Else
            GB_Basic.Enabled = False
            checked_pages(0) = False
        End If
        ' The spelling "IP adress" must match the list item text exactly.
        If CheckedListBox1.CheckedItems.Contains("IP adress") Then
            GB_IP.Enabled = True
            checked_pages(1) = True
        Else
            GB_IP.Enabled = False
            checked_pages(1) = False
        End If
        If CheckedListBox1.CheckedItems.Contains("State machine") Then
            GB_Statemachine.Enabled = True
            checked_pages(2) = True
        Else
            GB_Statemachine.Enabled = False
            checked_pages(2) = False
        End If
        If CheckedListBox1.CheckedItems.Contains("PN request counter") Then
            GB_REQ.Enabled = True
            checked_pages(3) = True
        Else
            GB_REQ.Enabled = False
            checked_pages(3) = False
        End If
        If CheckedListBox1.CheckedItems.Contains("PN response counter") Then
            GB_RES.Enabled = True
            checked_pages(4) = True
        Else
            GB_RES.Enabled = False
            checked_pages(4) = False
        End If
        If CheckedListBox1.CheckedItems.Contains("PN Inits") Then
            GB_INITS.Enabled = True
            checked_pages(5) = True
        Else
            GB_INITS.Enabled = False
            checked_pages(5) = False
        End If
        If CheckedListBox1.CheckedItems.Contains("Data exchange time") Then
            GB_DX.Enabled = True
            checked_pages(6) = True
        Else
            GB_DX.Enabled = False
            checked_pages(6) = False
        End If
        If CheckedListBox1.CheckedItems.Contains("Radio partner") Then
            GB_RADIO.Enabled = True
            checked_pages(7) = True
        Else
            GB_RADIO.Enabled = False
            checked_pages(7) = False
        End If
        If CheckedListBox1.CheckedItems.Contains("Retries radio partner") Then
            GB_RADIO_RET.Enabled = True
            checked_pages(8) = True
        Else
            GB_RADIO_RET.Enabled = False
            checked_pages(8) = False
        End If
        ' Index 9 is the last one used.
        If CheckedListBox1.CheckedItems.Contains("PROFINET Names") Then
            GB_PN_NAMES.Enabled = True
            checked_pages(9) = True
        Else
            GB_PN_NAMES.Enabled = False
            checked_pages(9) = False
        End If
    End Sub

End Class
