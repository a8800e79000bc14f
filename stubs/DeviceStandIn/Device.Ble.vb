' Part of the device stand-in (see Program.vb): the BLE radio's diagnostics side, as the program's BLE
' diagnostics window (FormBLEDiagnosisvb) sends and expects it. AA 55 AA 89 turns debug mode on and
' AA 55 AA 8A off, each echoed as AA 89 / AA 8A; while debug mode is on the radio sends a line of text
' each second. AA 55 AA 88 <mode> sets the radio mode, echoed AA 88 and kept in byte 0 of block 243;
' in diagnostic mode (3) the radio answers the text commands "at+dstat" CR ("Busy" once after the
' switch, then "Ready") and "at+dclose" CR ("End", back to gateway mode 0).
Partial Public Class Device

    Private DebugText As Threading.Timer
    Private DebugLines As Integer
    Private DiagnosticBusy As Integer

    ''' <summary>Answers AA 55 AA 88/89/8A; returns the bytes it took, 0 while the frame is incomplete.</summary>
    Private Function HandleBleMode(f As List(Of Byte)) As Integer
        Select Case f(3)
            Case &H89
                If DebugText Is Nothing Then DebugText = New Threading.Timer(AddressOf SendDebugLine, Nothing, 1000, 1000)
            Case &H8A
                If DebugText IsNot Nothing Then DebugText.Dispose()
                DebugText = Nothing
            Case &H88
                If f.Count < 5 Then Return 0
                Dim status As Byte() = Nothing
                If Blocks.TryGetValue(243, status) Then status(0) = f(4)
                DiagnosticBusy = 1
        End Select
        Send({&HAA, f(3)})
        Return If(f(3) = &H88, 5, 4)
    End Function

    ''' <summary>
    ''' Answers a text command that ends in CR, in diagnostic mode only; returns the bytes it took, 0
    ''' while the line is incomplete.
    ''' </summary>
    Private Function HandleText(f As List(Of Byte)) As Integer
        Dim lineEnd As Integer = f.IndexOf(13)
        If lineEnd < 0 Then Return If(f.Count < 64, 0, 1)
        Dim status As Byte() = Nothing
        If Blocks.TryGetValue(243, status) AndAlso status(0) = 3 Then
            Select Case Text.Encoding.ASCII.GetString(f.ToArray(), 0, lineEnd)
                Case "at+dstat"
                    If DiagnosticBusy > 0 Then
                        DiagnosticBusy -= 1
                        SendText("Busy" & vbCrLf)
                    Else
                        SendText("Ready" & vbCrLf)
                    End If
                Case "at+dclose"
                    status(0) = 0
                    SendText("End" & vbCrLf)
            End Select
        End If
        Return lineEnd + 1
    End Function

    ''' <summary>One line of debug text, from the radio's status block.</summary>
    Private Sub SendDebugLine(state As Object)
        Dim status As Byte() = Nothing
        Blocks.TryGetValue(243, status)
        DebugLines += 1
        SendText("BLE debug " & DebugLines & ": radio mode " & If(status Is Nothing, 0, status(0)) & ", " & If(status Is Nothing, 0, status(2)) & " devices found" & vbCrLf)
    End Sub
End Class
