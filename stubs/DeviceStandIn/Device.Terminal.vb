' Part of the device stand-in (see Program.vb): the device's terminal mode, as FormTerminal talks to
' it. AA 55 AA 66 enters it and any other mode entry (AA 55 AA xx) leaves it. In terminal mode the
' device echoes what it receives (a CR as CR LF) and answers a short menu of keys from its blocks.
Partial Public Class Device

    Private TerminalMode As Boolean

    ''' <summary>The menu, after ESC[H, which clears the terminal window.</summary>
    Private Sub ShowMenu()
        SendText(ChrW(27) & "[H" & "Terminal mode - " & BlockText(1, 6, 4) & vbCrLf &
                 "1: device type   2: serial number   3: software version   F1: this menu" & vbCrLf & "> ")
    End Sub

    ''' <summary>Takes one byte (three for an ESC sequence) typed in terminal mode; 0 while incomplete.</summary>
    Private Function Terminal(f As List(Of Byte)) As Integer
        If f(0) = 27 Then ' arrows ESC [ x and F1..F4 ESC O x: F1 shows the menu, the rest is not echoed
            If f.Count < 3 Then Return 0
            If f(1) = &H4F AndAlso f(2) = &H50 Then ShowMenu()
            Return 3
        End If
        Select Case ChrW(f(0))
            Case vbCr : SendText(vbCrLf & "> ")
            Case "1" : SendText("1" & vbCrLf & "Device type " & BlockText(1, 6, 4) & vbCrLf & "> ")
            Case "2" : SendText("2" & vbCrLf & "Serial number " & BlockText(9, 6, 7) & ", hardware " & BlockText(9, 4, 2) & vbCrLf & "> ")
            Case "3" : SendText("3" & vbCrLf & "Software version " & BlockText(9, 0, 4) & vbCrLf & "> ")
            Case " " To "~" : Send({f(0)})
        End Select
        Return 1
    End Function

    Private Function BlockText(block As Integer, offset As Integer, length As Integer) As String
        Return System.Text.Encoding.ASCII.GetString(Blocks(block), offset, length)
    End Function

    Private Sub SendText(text As String)
        Send(System.Text.Encoding.ASCII.GetBytes(text))
    End Sub
End Class
