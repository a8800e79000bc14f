' Part of the device stand-in (see Program.vb): the radio test that FormRadioDiagnostics starts and
' stops. AA 23 01 <partner> starts it (answer AA 01 <partner>), AA 23 00 00 stops it (answer
' AA 00 00). While it runs, each pause on the line (see Idle) brings one ESC-led text frame
' "channel;counter;Q;min;loss" from a simulated link: the counter rises, the quality Q (a magnitude
' in dBm) and the loss wander, and min is the worst Q since the start.
Partial Public Class Device

    Private RadioTestRunning As Boolean
    Private ReadOnly Link As New Random(7)
    Private LinkCounter, LinkQ, LinkMin, LinkLoss As Integer

    Private Function RadioTest(f As List(Of Byte)) As Integer
        If f.Count < 4 Then Return 0
        RadioTestRunning = f(2) = 1
        If RadioTestRunning Then
            LinkCounter = 0 : LinkQ = 60 : LinkMin = 60 : LinkLoss = 0
            Send({&HAA, 1, f(3)})
        Else
            Send({&HAA, 0, 0})
        End If
        Return 4
    End Function

    Private Sub StreamRadioTest()
        If Not RadioTestRunning Then Return
        LinkCounter += 1
        LinkQ = Math.Max(40, Math.Min(100, LinkQ + Link.Next(-4, 5)))
        LinkMin = Math.Max(LinkMin, LinkQ)
        LinkLoss = Math.Max(0, Math.Min(60, LinkLoss + Link.Next(-3, 4)))
        SendText(ChrW(27) & String.Join(";", Link.Next(0, 40), LinkCounter, LinkQ, LinkMin, LinkLoss))
    End Sub
End Class
