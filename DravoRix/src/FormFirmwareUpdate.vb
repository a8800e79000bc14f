' Drives a serial firmware update from a form. The user picks a port, a controller type and a
' file, and the start button then opens the port, runs a handshake, loads the file, erases flash
' blocks and programs them, reporting each stage in a progress box. EraseMemoryBlocks sends one
' five-byte command for each selected block and waits for a two-byte reply. It reads controller
' and block flags that are fields set before it runs. The port's base stream is kept in a field so
' replies are read through it, and it is only usable while the start handler has the port open.
Imports System.IO
Imports System.IO.Ports
Imports System.Windows.Forms

Partial Public Class FormFirmwareUpdate
    Inherits Form

    ''' <summary>
    ''' Port used for the whole update. ButtonStart_Click sets its name, opens it and closes it
    ''' again at the end, so the erase code can only talk to the device inside that window.
    ''' </summary>
    Friend WithEvents SerialPortFirmwareUpdate As SerialPort

    ''' <summary>
    ''' Controller selection, set in ButtonStart_Click by comparing the target combo text with fixed
    ''' names, so at most one of the five is True. If none matches, EraseMemoryBlocks keeps its
    ''' default command bytes. IO comes from a checkbox and suppresses the three commands guarded by
    ''' Block10_Erase, Block11_Erase and Block12_Erase.
    ''' </summary>
    Private M16C, M32C, R32C, RX63N, RX65N, IO As Boolean
    ''' <summary>
    ''' Per-block selection flags read by EraseMemoryBlocks. A block whose flag is False gets no
    ''' command and still counts as erased in the final result.
    ''' </summary>
    Private Block16_Erase, Block15_Erase, Block14_Erase, Block13_Erase As Boolean
    Private BlockA_Erase, Block12_Erase, Block11_Erase, Block10_Erase, Block9_Erase, Block8_Erase, Block7_Erase, Block6_Erase, Block5_Erase, Block4_Erase, Block3_Erase, Block2_Erase, Block1_Erase, Block0_Erase As Boolean
    ''' <summary>
    ''' BaseStream of the open port, reassigned on each start. EraseMemoryBlocks reads every
    ''' two-byte reply through it, while it checks byte counts on the SerialPort object itself.
    ''' </summary>
    Private UPDstream As Stream
    Private UPDFilestream As FileStream
    Private UPDFilename As String
    Private dummy As Integer
    Private cytezo_cnt As Integer
#Region "FirmwareUpdateGUI"
    ''' <summary>
    ''' Erases the selected blocks one at a time and returns True only if every attempted erase got
    ''' a success reply. Each attempt writes a five-byte command, spins until the output buffer is
    ''' empty, then polls for two reply bytes. A timeout returns False at once, so later blocks are
    ''' not tried. It needs the port open and UPDstream set. An exception is swallowed and the
    ''' function falls off its end, which returns False.
    ''' </summary>
    Public Function EraseMemoryBlocks() As Boolean
#Region "variables in function"
        ' Command templates. Each one starts with &H20 and ends with &HD0, &H70, and only bytes 1
        ' and 2 are rewritten below for each controller. When no branch applies, including M32C,
        ' these initial values are sent unchanged.
        Dim b() As Byte = {&H20, &HFF, &HFF, &HD0, &H70}
        Dim c() As Byte = {&H20, &HEF, &HFF, &HD0, &H70}
        Dim a() As Byte = {&H20, &HDF, &HFF, &HD0, &H70}
        Dim d() As Byte = {&H20, &HBF, &HFF, &HD0, &H70}
        Dim e() As Byte = {&H20, &H9F, &HFF, &HD0, &H70}
        Dim f() As Byte = {&H20, &H7F, &HFF, &HD0, &H70}

        Dim j() As Byte = {&H20, &HFF, &HFE, &HD0, &H70}
        Dim k() As Byte = {&H20, &HFF, &HFD, &HD0, &H70}
        Dim l() As Byte = {&H20, &HFF, &HFC, &HD0, &H70}
        Dim m() As Byte = {&H20, &HFF, &HFB, &HD0, &H70}
        Dim n() As Byte = {&H20, &HFF, &HFA, &HD0, &H70}
        Dim o() As Byte = {&H20, &HFF, &HF9, &HD0, &H70}
        Dim p() As Byte = {&H20, &HFF, &HF8, &HD0, &H70}

        ' q, r, S and t start with the same bytes as p's initial value. Only the RX65N branch
        ' gives them distinct bytes.
        Dim q() As Byte = {&H20, &HFF, &HF8, &HD0, &H70}
        Dim r() As Byte = {&H20, &HFF, &HF8, &HD0, &H70}
        Dim S() As Byte = {&H20, &HFF, &HF8, &HD0, &H70}
        Dim t() As Byte = {&H20, &HFF, &HF8, &HD0, &H70}

        ' No branch rewrites u, so the same bytes are sent for BlockA_Erase on every controller.
        Dim u() As Byte = {&H20, &HFF, &H0, &HD0, &H70}

        ' Results start True so that a block that is not selected does not make the final AND
        ' fail.
        Dim Block0Erased As Boolean = True
        Dim Block1Erased As Boolean = True
        Dim Block2Erased As Boolean = True
        Dim Block3Erased As Boolean = True
        Dim Block4Erased As Boolean = True
        Dim Block5Erased As Boolean = True
        Dim Block6Erased As Boolean = True
        Dim Block7Erased As Boolean = True
        Dim Block8Erased As Boolean = True
        Dim Block9Erased As Boolean = True
        Dim BlockAErased As Boolean = True
        Dim Block11Erased As Boolean = True
        Dim Block12Erased As Boolean = True
        Dim BlockFErased As Boolean = True
        Dim BlockEErased As Boolean = True
        Dim BlockDErased As Boolean = True
        Dim BlockCErased As Boolean = True
        Dim BlockBErased As Boolean = True


        ' Only bytes 1 and 2 of each template change. For example, on M16C b becomes {&H20, &HF0,
        ' &HF, &HD0, &H70} and j becomes {&H20, &H0, &HE, &HD0, &H70}. The R32C and RX63N branches
        ' assign identical values.
        If M32C Then

        ElseIf M16C Then
            b(2) = &HF
            c(2) = &HF
            a(2) = &HF
            d(2) = &HF
            e(2) = &HF
            f(2) = &HF
            j(2) = &HE
            k(2) = &HD
            l(2) = &HC
            m(2) = &HB
            n(2) = &HA
            o(2) = &H9
            p(2) = &H8
            b(1) = &HF0
            c(1) = &HE0
            a(1) = &HC0
            d(1) = &HA0
            e(1) = &H80
            f(1) = &H0
            j(1) = &H0
            k(1) = &H0
            l(1) = &H0
            m(1) = &H0
            n(1) = &H0
            o(1) = &H0
            p(1) = &H0
        ElseIf R32C Then
            b(1) = &HFF
            c(1) = &H7F
            a(1) = &HFF
            a(2) = &HFE
            d(1) = &H7F
            d(2) = &HFE
            e(1) = &HFF
            e(2) = &HFD
            f(1) = &HFF
            f(2) = &HFC
            j(1) = &HFF
            j(2) = &HFB
            k(1) = &HFF
            k(2) = &HFA
            l(1) = &HFF
            l(2) = &HF9
            m(1) = &HFF
            m(2) = &HF8
            n(1) = &H1F
            n(2) = &H6
            o(1) = &HF
            o(2) = &H6
            p(1) = &H0
            p(2) = &H0
        ElseIf RX63N Then
            b(1) = &HFF
            c(1) = &H7F
            a(1) = &HFF
            a(2) = &HFE
            d(1) = &H7F
            d(2) = &HFE
            e(1) = &HFF
            e(2) = &HFD
            f(1) = &HFF
            f(2) = &HFC
            j(1) = &HFF
            j(2) = &HFB
            k(1) = &HFF
            k(2) = &HFA
            l(1) = &HFF
            l(2) = &HF9
            m(1) = &HFF
            m(2) = &HF8
            n(1) = &H1F
            n(2) = &H6
            o(1) = &HF
            o(2) = &H6
            p(1) = &H0
            p(2) = &H0
        ElseIf RX65N Then
            ' RX65N is the only branch that sets q, r, S and t. Byte 1 stays &HFF while byte 2
            ' steps down by one per command, from &HFF in b to &HEF in t.
            b(1) = &HFF
            b(2) = &HFF
            c(1) = &HFF
            c(2) = &HFE
            a(1) = &HFF
            a(2) = &HFD
            d(1) = &HFF
            d(2) = &HFC
            e(1) = &HFF
            e(2) = &HFB
            f(1) = &HFF
            f(2) = &HFA
            j(1) = &HFF
            j(2) = &HF9
            k(1) = &HFF
            k(2) = &HF8
            l(1) = &HFF
            l(2) = &HF7
            m(1) = &HFF
            m(2) = &HF6
            n(1) = &HFF
            n(2) = &HF5
            o(1) = &HFF
            o(2) = &HF4
            p(1) = &HFF
            p(2) = &HF3
            q(1) = &HFF
            q(2) = &HF2
            r(1) = &HFF
            r(2) = &HF1
            S(1) = &HFF
            S(2) = &HF0
            t(1) = &HFF
            t(2) = &HEF
        End If
#End Region
        ' Any exception inside this block lands in the empty Catch, so the caller only sees False
        ' and never the cause.
        Try
            'science RX64m //works, first byte in response(0) is &h80 and second byte response(1) AND &hC = &hC only bits 2 and 3 are set when block erase is succesful
            Dim Data(0 To 1) As Byte
            ' Drains stale input so that the first reply read after a command belongs to that
            ' command and not to earlier traffic.
            While SerialPortFirmwareUpdate.BytesToRead > 0
                Dim iread As Byte = CByte(SerialPortFirmwareUpdate.ReadByte)
            End While
            '-----block0---------------

            If Block0_Erase Then
                ' Each block repeats the same exchange: write the command, spin until BytesToWrite
                ' is 0, then poll for a reply.
                SerialPortFirmwareUpdate.Write(b, 0, b.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While
                ' Polls 41 times, breaking as soon as two bytes are waiting and otherwise sleeping
                ' 100 ms. The longest wait is therefore about 4.1 s before the check below gives
                ' up and returns False.
                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    ' Reads the reply through the base stream into Data, overwriting the previous
                    ' block's reply.
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                ' Success needs Data(0) = &H80 and both bits &H4 and &H8 set in Data(1). For
                ' example, &H8C AND &HC gives &HC and passes, while &H88 gives &H8 and fails. A
                ' failing reply only clears this block's result, and the method goes on to the
                ' next block, unlike a timeout.
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block0Erased = True
                Else
                    Block0Erased = False
                End If
            End If
            '-------------Block1-------------
            If Block1_Erase Then
                SerialPortFirmwareUpdate.Write(c, 0, c.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block1Erased = True
                Else
                    Block1Erased = False
                End If
            End If
            '-------------Block2-------------
            If Block2_Erase Then
                SerialPortFirmwareUpdate.Write(a, 0, a.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block2Erased = True
                Else
                    Block2Erased = False
                End If
            End If
            '-----------Block3---------
            If Block3_Erase Then
                SerialPortFirmwareUpdate.Write(d, 0, d.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block3Erased = True
                Else
                    Block3Erased = False
                End If
            End If
            '-------------Block4-------------
            If Block4_Erase Then
                SerialPortFirmwareUpdate.Write(e, 0, e.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block4Erased = True
                Else
                    Block4Erased = False
                End If
            End If
            '-------------Block5-------------
            If Block5_Erase Then
                SerialPortFirmwareUpdate.Write(f, 0, f.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block5Erased = True
                Else
                    Block5Erased = False
                End If
            End If

            '-------------Block6-------------
            If Block6_Erase Then
                SerialPortFirmwareUpdate.Write(j, 0, j.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block6Erased = True
                Else
                    Block6Erased = False
                End If
            End If

            '-------------Block7-------------
            If Block7_Erase Then
                SerialPortFirmwareUpdate.Write(k, 0, k.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block7Erased = True
                Else
                    Block7Erased = False
                End If
            End If

            '-------------Block8-------------
            If Block8_Erase Then
                SerialPortFirmwareUpdate.Write(l, 0, l.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block8Erased = True
                Else
                    Block8Erased = False
                End If
            End If

            '-------------Block9-------------
            If Block9_Erase Then
                SerialPortFirmwareUpdate.Write(m, 0, m.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block9Erased = True
                Else
                    Block9Erased = False
                End If
            End If
            '------------BlockA--------------
            If Block10_Erase And IO = False Then
                SerialPortFirmwareUpdate.Write(n, 0, n.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    BlockAErased = True
                Else
                    BlockAErased = False
                End If
            End If
            '------------Block11--------------
            If Block11_Erase And IO = False Then
                SerialPortFirmwareUpdate.Write(o, 0, o.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block11Erased = True
                Else
                    Block11Erased = False
                End If
            End If

            '------------Block12-----------
            If Block12_Erase And IO = False Then
                SerialPortFirmwareUpdate.Write(p, 0, p.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    Block12Erased = True
                Else
                    Block12Erased = False
                End If
            End If
            '---------------Block13--------------
            If BlockA_Erase Then
                ' BlockA_Erase sends u, and the result is stored in BlockBErased.
                SerialPortFirmwareUpdate.Write(u, 0, u.Length)
                While SerialPortFirmwareUpdate.BytesToWrite > 0
                End While

                For iSleep = 0 To 40
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        Exit For
                    Else
                        Threading.Thread.Sleep(100)
                    End If
                Next
                If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                    UPDstream.Read(Data, 0, 2)
                Else
                    Return False
                End If
                If Data(0) = &H80 And (Data(1) And &HC) = &HC Then
                    BlockBErased = True
                Else
                    BlockBErased = False
                End If

            End If
            '---------------Block13 to Block16--------------
            ' The same exchange with commands q, r, S and t, whose results go into BlockCErased to
            ' BlockFErased.
            Dim erase13() As Boolean = {Block13_Erase, Block14_Erase, Block15_Erase, Block16_Erase}
            ' Jagged array so the loop can pick each block's command by the same index as its flag
            ' in erase13.
            Dim command13()() As Byte = {q, r, S, t}
            Dim erased13() As Boolean = {True, True, True, True}
            ' Blocks are sent in the order 13 to 16, and a timeout on any of them returns False
            ' before the rest are tried.
            For iBlock As Integer = 0 To 3
                If erase13(iBlock) Then
                    SerialPortFirmwareUpdate.Write(command13(iBlock), 0, command13(iBlock).Length)
                    While SerialPortFirmwareUpdate.BytesToWrite > 0
                    End While

                    For iSleep = 0 To 40
                        If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                            Exit For
                        Else
                            Threading.Thread.Sleep(100)
                        End If
                    Next
                    If SerialPortFirmwareUpdate.BytesToRead >= 2 Then
                        UPDstream.Read(Data, 0, 2)
                    Else
                        Return False
                    End If
                    ' The first = assigns and the others compare, since comparison binds tighter
                    ' than And. This stores the same success test used for the earlier blocks.
                    erased13(iBlock) = Data(0) = &H80 And (Data(1) And &HC) = &HC
                End If
            Next
            ' Copies the loop's results back into the per-block variables so the final test can
            ' name every block.
            BlockCErased = erased13(0) : BlockDErased = erased13(1) : BlockEErased = erased13(2) : BlockFErased = erased13(3)
            ' All 18 results must be True. Blocks that were never attempted still hold their
            ' initial True.
            If BlockFErased And BlockEErased And BlockDErased And BlockCErased And BlockBErased And Block12Erased And Block11Erased And BlockAErased And Block9Erased And Block8Erased And Block7Erased And Block6Erased And Block5Erased And Block4Erased And Block3Erased And Block2Erased And Block1Erased And Block0Erased Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception

        End Try

    End Function

    Private Sub FormFirmwareUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.ProductIcon
        ' The port list is filled once, here at load.
        ComboBoxPort.Items.AddRange(SerialPort.GetPortNames())
        ' Preselects the second target entry. The start handler reads the combo's text, not its
        ' index.
        ComboBoxTarget.SelectedIndex = 1
    End Sub

    Private Sub ButtonFile_Click(sender As Object, e As EventArgs) Handles ButtonFile.Click
        ' Only the text box is updated. The start handler takes the file name from the text box,
        ' so a typed path works as well.
        If OpenFileDialogUPD.ShowDialog() = DialogResult.OK Then TextboxUPDFilename.Text = OpenFileDialogUPD.FileName
    End Sub

    ''' <summary>
    ''' Runs the update with the chosen port, controller and file: opens the port, puts the device
    ''' into its loader (HostFreigabe), reads the file into the block buffers (ReadFile), erases the
    ''' blocks the file touches and programs its pages, then closes the port and reports the result
    ''' in the progress box.
    ''' </summary>
    Private Sub ButtonStart_Click(sender As Object, e As EventArgs) Handles ButtonStart.Click
        ' Stays False unless ProgramBlocks runs and returns True, so any earlier failure or
        ' exception ends with the failed message.
        Dim success As Boolean = False
        ' Exact text comparisons. A target whose text matches none of these names leaves all five
        ' flags False.
        M16C = ComboBoxTarget.Text = "M16C"
        M32C = ComboBoxTarget.Text = "M32C"
        R32C = ComboBoxTarget.Text = "R32C"
        RX63N = ComboBoxTarget.Text = "RX63N"
        RX65N = ComboBoxTarget.Text = "RX65N"
        IO = CheckBoxIO.Checked
        DP = CheckBoxDP.Checked
        UPDFilename = TextboxUPDFilename.Text
        SizeBlocks()
        RichTextBoxUpdateProgress.Clear()
        ' The timer runs for the whole update and is stopped after the Try, whether or not the
        ' update succeeded.
        FirmwareUpdateTimer.Start()
        Try
            SerialPortFirmwareUpdate.PortName = ComboBoxPort.Text
            SerialPortFirmwareUpdate.Open()
            ' Must be assigned before EraseMemoryBlocks runs, because it reads replies through
            ' this stream.
            UPDstream = SerialPortFirmwareUpdate.BaseStream
            ' The stages run in order, and each runs only if the previous one succeeded. A False
            ' from ReadFile adds no message of its own here, only the final failed line.
            If HostFreigabe() = False Then
                RichTextBoxUpdateProgress.AppendText("No answer from the device")
            ElseIf ReadFile() Then
                RichTextBoxUpdateProgress.AppendText("Erasing" & vbNewLine)
                If EraseMemoryBlocks() = False Then
                    RichTextBoxUpdateProgress.AppendText("Erase failed")
                Else
                    RichTextBoxUpdateProgress.AppendText("Programming")
                    success = ProgramBlocks()
                End If
            End If
        Catch ex As Exception
            ' Exceptions from opening the port or from HostFreigabe, ReadFile or ProgramBlocks are
            ' shown as text. EraseMemoryBlocks catches its own exceptions and reports False
            ' instead.
            RichTextBoxUpdateProgress.AppendText(ex.Message)
        End Try
        FirmwareUpdateTimer.Stop()
        ' Reached on every path, so the port is released and a later start can open it again.
        SerialPortFirmwareUpdate.Close()
        ' Always ends the log with one outcome line, and only a True from ProgramBlocks makes it
        ' the success message.
        RichTextBoxUpdateProgress.AppendText(vbNewLine & If(success, "Firmware update successful", "Firmware update failed"))
    End Sub
#End Region
End Class
