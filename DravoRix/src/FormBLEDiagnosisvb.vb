''' <summary>
''' Drives the device on the shared serial port (SerialInterface(FormMainTemplate.CurrentForm)) into
''' a debug (sniffer) state or a diagnostic state, and shows and logs the text it then streams. On
''' load it reads the device configuration to learn the current mode, or else polls "at+dstat", and
''' enables the two mode buttons to match. Switching the sniffer on sends a short binary command
''' after Send_Break and checks a two-byte echo. Only then are SerialDataHandler and a 100 ms poll
''' timer attached, which feed incoming text to the terminal control and to WriteToLog. Logging
''' writes timestamped lines into a new folder per session and rolls files over at a chosen size.
''' The writer is shared between the UI thread and the serial event thread, so it is guarded by
''' logLock.
''' </summary>
Public Class FormBLEDiagnosisvb
    ''' <summary>
    ''' The members take the values 0 to 3 in order. They are compared with
    ''' ComboBoxRadioMode.SelectedIndex and with de_funk_status(0, ...), so the combo box items must
    ''' stay in this order. RADIO_MODE_DIAGNOSTIC (3) is also sent as the mode byte of the
    ''' activate-diagnostic command.
    ''' </summary>
    Private Enum RadioModes
        RADIO_MODE_GATEWAY
        RADIO_MODE_COMMAND
        RADIO_MODE_BEACON
        RADIO_MODE_DIAGNOSTIC
    End Enum
    Private Enum DiagCommands
        DIAG_DIAG_CLOSE
        DIAG_SCAN_COMMAND
        DIAG_GATT_TABLE
    End Enum

    ''' <summary>
    ''' Mirrors ComboBoxRadioMode.SelectedIndex and is written only by
    ''' ComboBoxRadioMode_SelectedIndexChanged, which is why code that sets the index also calls
    ''' that handler directly.
    ''' </summary>
    Private RadioMode As Integer
    ''' <summary>
    ''' Set once the device has echoed the sniffer-activate command; SerialDataHandler forwards
    ''' incoming text to the terminal only while it is True.
    ''' </summary>
    Private SnifferStatus As Boolean
    Private DiagnosticStatus As Boolean
    ''' <summary>
    ''' Read by SerialDataHandler off the UI thread and cleared under logLock by DeactivateLogging;
    ''' WriteToLog checks it again inside the lock before touching the writer.
    ''' </summary>
    Private LoggingStatus As Boolean
    ''' <summary>
    ''' Gates WriteTextToTerminal; sniffed text that arrives while this is False is dropped, not
    ''' buffered.
    ''' </summary>
    Private TerminalStatus As Boolean
    Private ThreadBusy As Threading.Thread
    Private BusyActive As Boolean
    ''' <summary>
    ''' Running byte count of the current log file, compared against MaxLogFileSize before each
    ''' write; a maximum of 0 turns rollover off.
    ''' </summary>
    Private CurrentLogFileSize As Integer
    Private MaxLogFileSize As Integer
    Private logFileWriter As System.IO.StreamWriter
    ''' <summary>
    ''' Serialises WriteToLog and DeactivateLogging, which may run on different threads, around
    ''' logFileWriter and LoggingStatus.
    ''' </summary>
    Private ReadOnly logLock As New Object
    ''' <summary>
    ''' Session folder that new rollover files are created in; CurrentLogFileName is the session's
    ''' first file and is the one truncated and reused in overwrite mode.
    ''' </summary>
    Private CurrentLogFolderPath As String
    Private CurrentLogFileName As String

    ''' <summary>
    ''' Used with BeginInvoke to carry text read on the serial event thread over to the UI thread.
    ''' </summary>
    Private Delegate Sub TerminalText(ByVal tWeight As String)
    Private Delegate Sub sDelegate()

    ''' <summary>
    ''' Controls start disabled and are enabled only after the device answers. Any exception,
    ''' including a failure to open the port, ends in the Catch with both mode buttons unavailable.
    ''' </summary>
    Private Sub FormRadioDiagnosisvb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.ProductIcon

            'Disable Sniffer controls
            ConfigSniffer(False)
            ConfigDiagnostics(False)
            DeactivateTerminal()
            DeactivateLogging()

            TextBoxFolderPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            RadioButtonAddNewFiles.Checked = True
            RadioButtonOverwriteExistingFile.Checked = False
            ComboBoxFileSizeLimit.SelectedIndex = 1

            ' The port is opened only for the probing below and closed again at the end of the
            ' Try.
            If SerialInterface(FormMainTemplate.CurrentForm).IsOpen = False Then SerialInterface(FormMainTemplate.CurrentForm).Open()
            ' When the configuration read returns 1, de_funk_status(0, ...) supplies the mode
            ' index. A value outside the combo box range makes the assignment throw, and the Catch
            ' turns that into disabled controls.
            If ReadConfiguration(&HF3, 0, 0) = 1 Then
                'Board responded to read configuration
                ComboBoxRadioMode.SelectedIndex = de_funk_status(0, FormMainTemplate.CurrentForm)
                ' Setting SelectedIndex to the value it already holds raises no
                ' SelectedIndexChanged event, so the handler is called directly to keep RadioMode
                ' in step.
                ComboBoxRadioMode_SelectedIndexChanged(Nothing, EventArgs.Empty)
            Else
                ' Without a configuration reply, the device is instead asked with "at+dstat"
                ' whether diagnostics are ready.
                Dim ScanStatus As String = ""
                Dim ExitCounter As Integer = 0
                ' Polls "at+dstat" until the reply contains "Ready". A "Busy" reply waits one
                ' second and then counts as a failure, as does no reply or any other reply; the
                ' sixth failure ends the loop with diagnostics shown OFF.
                While ScanStatus.Contains("Ready") = False
                    ScanStatus = ""
                    SerialInterface(FormMainTemplate.CurrentForm).Write("at+dstat" & vbCr)
                    ' The empty loop spins until the driver's output buffer is empty, so the reply
                    ' wait below starts only after the command has left.
                    While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0
                    End While

                    'Read response
                    For i = 0 To 5
                        ' The loop waits at most six 100 ms steps, about 0.6 s, and leaves as soon
                        ' as two bytes are waiting.
                        If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next
                    If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                        ' ReadExisting takes everything buffered at this moment; a reply that
                        ' arrives in pieces may lack "Ready" on this pass and then counts as a
                        ' failure.
                        ScanStatus = SerialInterface(FormMainTemplate.CurrentForm).ReadExisting
                        If ScanStatus.Contains("Ready") Then
                            ToggleDiagnosticButton(True)
                            DiagnosticStatus = True
                            ComboBoxRadioMode.SelectedIndex = RadioModes.RADIO_MODE_DIAGNOSTIC
                            ComboBoxRadioMode_SelectedIndexChanged(Nothing, EventArgs.Empty)
                            Exit While
                        ElseIf ScanStatus.Contains("Busy") Then
                            Threading.Thread.Sleep(1000)
                            'Wait and try again
                            ExitCounter += 1
                        Else
                            'Invalid response. Increment error counter
                            ExitCounter += 1
                        End If
                    Else
                        'No response. Increment error counter
                        ExitCounter += 1
                    End If

                    ' Six silent passes each wait about 0.6 s, so the loop gives up after roughly
                    ' 3.6 s; six "Busy" replies take about 6 s because each adds a one-second
                    ' sleep.
                    If ExitCounter > 5 Then
                        ToggleDiagnosticButton(False)
                        DiagnosticStatus = False
                        Exit While
                    End If
                End While
            End If

            ' Gateway mode enables both buttons in their OFF state. Diagnostic mode enables only
            ' the diagnostic button and then switches it ON; that call must come after
            ' ConfigDiagnostics, which resets DiagnosticStatus to False and colours the button
            ' red. Other modes leave both buttons unavailable.
            If ComboBoxRadioMode.SelectedIndex = RadioModes.RADIO_MODE_GATEWAY Then
                ConfigSniffer(True)
                ConfigDiagnostics(True)
            ElseIf ComboBoxRadioMode.SelectedIndex = RadioModes.RADIO_MODE_DIAGNOSTIC Then
                ConfigDiagnostics(True)
                ToggleDiagnosticButton(True)
            Else
            End If
            SerialInterface(FormMainTemplate.CurrentForm).Close()
        Catch ex As Exception
            'Disable Sniffer controls
            ConfigSniffer(False)
            ConfigDiagnostics(False)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the sniffer-off command whatever the current state and ignores its result, then closes
    ''' the log and the port. RemoveHandler inside DeactivateSniffer does nothing if the handler was
    ''' never added.
    ''' </summary>
    Private Sub FormRadioDiagnosisvb_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        DeactivateSniffer()
        DeactivateLogging()
        SnifferStatus = False
        If SerialInterface(FormMainTemplate.CurrentForm).IsOpen Then SerialInterface(FormMainTemplate.CurrentForm).Close()
    End Sub

    Private Sub ComboBoxRadioMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRadioMode.SelectedIndexChanged
        RadioMode = ComboBoxRadioMode.SelectedIndex
    End Sub

    Private Sub ButtonToggleSniffer_Click(sender As Object, e As EventArgs) Handles ButtonToggleSniffer.Click
        ' The button face is set to OFF even when DeactivateSniffer reports failure; on activation
        ' the face changes only when the device echoed the command.
        If SnifferStatus Then
            'Sniffer is active. Deactivate
            DeactivateSniffer()
            ToggleSnifferButton(False)
        Else
            'Sniffer not active. Activate
            If ActivateSniffer() Then ToggleSnifferButton(True)
        End If
    End Sub

    Private Sub ButtonDiagnosticMode_Click(sender As Object, e As EventArgs) Handles ButtonDiagnosticMode.Click
        Try
            ' The port is opened here and stays open after the toggle, because both diagnostic
            ' routines write to it without opening it themselves.
            If SerialInterface(FormMainTemplate.CurrentForm).IsOpen = False Then SerialInterface(FormMainTemplate.CurrentForm).Open()
            If DiagnosticStatus Then
                'Diagnostic mode is active. Deactivate
                DeactivateDiagnosticMode()
            Else
                ActivateDiagnosticMode()
            End If
        Catch ex As Exception
            MessageBox.Show("Error when accessing the serial port", "Diagnostic mode error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try

    End Sub
    ''' <summary>
    ''' This decides whether the button can be used at all, while ToggleSnifferButton only switches
    ''' an enabled button between its ON and OFF looks. Both write SnifferStatus, so this call
    ''' clears the flag without telling the device.
    ''' </summary>
    Private Sub ConfigSniffer(activate As Boolean)
        If activate Then
            'Activate Sniffer controls
            ButtonToggleSniffer.BackColor = Color.Red
            ButtonToggleSniffer.Text = "Debug mode OFF"
            ButtonToggleSniffer.Enabled = True
            SnifferStatus = False
        Else
            'Deactivate Sniffer controls
            ButtonToggleSniffer.BackColor = SystemColors.Control
            ButtonToggleSniffer.Text = "Debug mode unavailable"
            ButtonToggleSniffer.Enabled = False
            SnifferStatus = False
        End If
    End Sub
    Private Sub ConfigDiagnostics(activate As Boolean)
        If activate Then
            'Activate Diagnostic controls
            ButtonDiagnosticMode.BackColor = Color.Red
            ButtonDiagnosticMode.Text = "Diagnostic mode OFF"
            ButtonDiagnosticMode.Enabled = True
            DiagnosticStatus = False
        Else
            'Deactivate Diagnostic controls
            ButtonDiagnosticMode.BackColor = SystemColors.Control
            ButtonDiagnosticMode.Text = "Diagnostics unavailable"
            ButtonDiagnosticMode.Enabled = False
            DiagnosticStatus = False
        End If
    End Sub
    ''' <summary>
    ''' Colour, text and SnifferStatus change together; Enabled is left as ConfigSniffer set it.
    ''' </summary>
    Private Sub ToggleSnifferButton(onOff As Boolean)
        'True -> On
        'False -> Off
        If onOff Then
            'Activate Sniffer controls
            ButtonToggleSniffer.BackColor = Color.Green
            ButtonToggleSniffer.Text = "Debug mode ON"
            SnifferStatus = True
        Else
            'Deactivate Sniffer controls
            ButtonToggleSniffer.BackColor = Color.Red
            ButtonToggleSniffer.Text = "Debug mode OFF"
            SnifferStatus = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ToggleSnifferButton for the diagnostic button and DiagnosticStatus; Enabled
    ''' is left as ConfigDiagnostics set it.
    ''' </summary>
    Private Sub ToggleDiagnosticButton(onOff As Boolean)
        'True -> On
        'False -> Off
        If onOff Then
            'Activate Diagnostic controls
            ButtonDiagnosticMode.BackColor = Color.Green
            ButtonDiagnosticMode.Text = "Diagnostic mode ON"
            DiagnosticStatus = True
        Else
            'Deactivate Diagnostic controls
            ButtonDiagnosticMode.BackColor = Color.Red
            ButtonDiagnosticMode.Text = "Diagnostic mode OFF"
            DiagnosticStatus = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the two bytes left in de_rec by ProcessSerial are &amp;HAA followed
    ''' by the command's last byte &amp;H89. A missing reply, a different echo or any exception
    ''' returns False, and in that case no handler is attached.
    ''' </summary>
    Public Function ActivateSniffer() As Boolean
        Dim wByte(3) As Byte
        Dim [sByte] As Byte
        wByte(0) = &HAA And &HFF
        wByte(1) = &H55 And &HFF
        wByte(2) = &HAA And &HFF
        wByte(3) = &H89 And &HFF

        Try
            If SerialInterface(FormMainTemplate.CurrentForm).IsOpen = False Then SerialInterface(FormMainTemplate.CurrentForm).Open()

            'Transmit Activate Sniffer command
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToRead > 0
                [sByte] = SerialInterface(FormMainTemplate.CurrentForm).ReadByte
            End While
            ' Stale input was drained just above so that old bytes cannot be mistaken for the echo
            ' checked below.
            HostMode(FormMainTemplate.CurrentForm) = 1
            Send_Break()
            ' Among the sniffer-on (&H89), sniffer-off (&H8A) and diagnostic-on (&H88) commands,
            ' only the byte at index 3 differs, and each echo check compares de_rec(1) with that
            ' byte.
            SerialInterface(FormMainTemplate.CurrentForm).Write(wByte, 0, wByte.Length)

            'Check BytesToWrite to delay execution
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0
            End While

            'Read response. Proceed only if there are 2 characters in the buffer or timeout occurs
            For i = 0 To 5
                If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                    Exit For
                End If
                Threading.Thread.Sleep(100)
            Next

            'Proceed if there are at least 2 characters in the buffer. These characters contain the command echo
            'This means that either the transmission was successful or timeout occured
            'If there are not at least 2 characters in the transmit buffer after timeout occurs, exit function
            If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                ProcessSerial(2, False)
            Else
                Return False
            End If

            If de_rec(0, FormMainTemplate.CurrentForm) = &HAA And de_rec(1, FormMainTemplate.CurrentForm) = &H89 Then
                SnifferStatus = True
                'Activate serial event handler
                AddHandler SerialInterface(FormMainTemplate.CurrentForm).DataReceived, AddressOf SerialDataHandler
                ' From here on, both the DataReceived event and the timer tick can call
                ' SerialDataHandler, and whichever reads first takes the buffered text.
                SerialPollTimer.Start()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The handler is detached and the timer stopped before the command is sent; otherwise
    ''' SerialDataHandler could read away the two-byte echo this method waits for.
    ''' </summary>
    Public Function DeactivateSniffer() As Boolean
        Dim wByte(3) As Byte
        Dim [sByte] As Byte
        wByte(0) = &HAA And &HFF
        wByte(1) = &H55 And &HFF
        wByte(2) = &HAA And &HFF
        wByte(3) = &H8A And &HFF

        Try
            'Deactivate serial event
            RemoveHandler SerialInterface(FormMainTemplate.CurrentForm).DataReceived, AddressOf SerialDataHandler
            SerialPollTimer.Stop()

            If SerialInterface(FormMainTemplate.CurrentForm).IsOpen = False Then SerialInterface(FormMainTemplate.CurrentForm).Open()
            'Transmit Deactivate Sniffer command
            HostMode(FormMainTemplate.CurrentForm) = 1
            Send_Break()
            SerialInterface(FormMainTemplate.CurrentForm).Write(wByte, 0, wByte.Length)

            'Check BytesToWrite to delay execution
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0
            End While

            'Read response. Proceed only if there are 2 characters in the buffer or timeout occurs
            For i = 0 To 5
                If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                    Exit For
                End If
                Threading.Thread.Sleep(100)
            Next

            'Proceed if there are at least 2 characters in the buffer. These characters contain the command echo
            'This means that either the transmission was successful or timeout occured
            If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                ProcessSerial(2, False)
            Else
                Return False
            End If

            If de_rec(0, FormMainTemplate.CurrentForm) = &HAA And de_rec(1, FormMainTemplate.CurrentForm) = &H8A Then
                'Reset Receive buffer by reading all bytes
                While SerialInterface(FormMainTemplate.CurrentForm).BytesToRead > 0
                    ' After a matching echo, any sniffed text still queued is discarded so later
                    ' commands start from an empty input buffer.
                    [sByte] = SerialInterface(FormMainTemplate.CurrentForm).ReadByte
                End While
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Expects an open port, which ButtonDiagnosticMode_Click provides. It first refreshes the mode
    ''' from the device, and if the device already reports diagnostic mode it only shows a message.
    ''' Otherwise it sends the five-byte switch command, checks its echo, and polls "at+dstat" until
    ''' "Ready" or six failures.
    ''' </summary>
    Private Sub ActivateDiagnosticMode()
        Dim stringRead As String
        Dim ErrorCounter As Integer = 0

        If ReadConfiguration(&HF3, 0, 0) = 1 Then
            'Board responded to read configuration
            ComboBoxRadioMode.SelectedIndex = de_funk_status(0, FormMainTemplate.CurrentForm)
            ComboBoxRadioMode_SelectedIndexChanged(Nothing, EventArgs.Empty)
        Else
        End If


        If ComboBoxRadioMode.SelectedIndex <> RadioModes.RADIO_MODE_DIAGNOSTIC Then
            Dim [sByte] As Byte
            Dim wByte(4) As Byte
            wByte(0) = &HAA And &HFF
            wByte(1) = &H55 And &HFF
            wByte(2) = &HAA And &HFF
            wByte(3) = &H88 And &HFF
            ' The enum value 3 is sent as the requested mode byte, so reordering RadioModes
            ' changes what the device is asked for.
            wByte(4) = RadioModes.RADIO_MODE_DIAGNOSTIC 'Diagnostic mode ID

            'Transmit Activate Diagnostic command
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToRead > 0
                [sByte] = SerialInterface(FormMainTemplate.CurrentForm).ReadByte
            End While
            HostMode(FormMainTemplate.CurrentForm) = 1
            Send_Break()
            SerialInterface(FormMainTemplate.CurrentForm).Write(wByte, 0, wByte.Length)

            'Check BytesToWrite to delay execution
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0
            End While

            'Read response. Proceed only if there are 2 characters in the buffer or timeout occurs
            For i = 0 To 5
                If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                    Exit For
                End If
                Threading.Thread.Sleep(100)
            Next

            'Proceed if there are at least 2 characters in the buffer. These characters contain the command echo
            'This means that either the transmission was successful or timeout occured
            If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                ProcessSerial(2, False)
            Else
            End If

            If de_rec(0, FormMainTemplate.CurrentForm) = &HAA And de_rec(1, FormMainTemplate.CurrentForm) = &H88 Then

                stringRead = ""
                ErrorCounter = 0
                ' Same polling rule as in the Load handler: "Busy" waits a second, and six
                ' failures give up with a message.
                While (stringRead.Contains("Ready") = False)
                    stringRead = ""
                    SerialInterface(FormMainTemplate.CurrentForm).Write("at+dstat" & vbCr)
                    While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0
                    End While

                    'Read response
                    For i = 0 To 5
                        If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(100)
                    Next

                    If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                        stringRead = SerialInterface(FormMainTemplate.CurrentForm).ReadExisting
                        If stringRead.Contains("Ready") Then
                            ToggleDiagnosticButton(True)
                            DiagnosticStatus = True
                            ' This branch is reached only when the index was not diagnostic, so
                            ' setting it raises SelectedIndexChanged and updates RadioMode without
                            ' a direct call.
                            ComboBoxRadioMode.SelectedIndex = RadioModes.RADIO_MODE_DIAGNOSTIC
                            ButtonOpenUwTerminal.Enabled = True
                            BusyActive = True
                            Exit While
                        ElseIf stringRead.Contains("Busy") Then
                            Threading.Thread.Sleep(1000)
                            'Wait and try again
                            ErrorCounter += 1
                        Else
                            'Invalid response. Increment error counter
                            ErrorCounter += 1
                        End If
                    Else
                        'No response. Increment error counter
                        ErrorCounter += 1
                    End If

                    If ErrorCounter > 5 Then
                        ToggleDiagnosticButton(False)
                        DiagnosticStatus = False
                        BusyActive = True
                        MessageBox.Show("Error when activation Diagnostic mode", "Diagnostic mode error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        Exit While
                    End If
                End While
            Else
                BusyActive = True
                MessageBox.Show("Error when activation Diagnostic mode", "Diagnostic mode error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End If
        Else
            BusyActive = True
            MessageBox.Show("Device already in Diagnostic mode", "Diagnostic moder", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Sends "at+dclose" on every pass until a reply contains "End". There is no separate "Busy"
    ''' case here, so any other reply or silence counts as one failure, and the sixth failure shows
    ''' the error message. Expects an open port.
    ''' </summary>
    Private Sub DeactivateDiagnosticMode()
        Dim stringRead As String
        Dim ErrorCounter As Integer = 0

        stringRead = ""
        ErrorCounter = 0
        While (stringRead.Contains("End") = False)
            SerialInterface(FormMainTemplate.CurrentForm).Write("at+dclose" & vbCr)
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0
            End While

            'Read response
            For i = 0 To 5
                If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                    Exit For
                End If
                Threading.Thread.Sleep(100)
            Next

            If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                stringRead = SerialInterface(FormMainTemplate.CurrentForm).ReadExisting
                If stringRead.Contains("End") Then
                    ToggleDiagnosticButton(False)
                    DiagnosticStatus = False
                    ButtonOpenUwTerminal.Enabled = False
                    'Board responded to read configuration
                    If ReadConfiguration(&HF3, 0, 0) = 1 Then
                        ComboBoxRadioMode.SelectedIndex = de_funk_status(0, FormMainTemplate.CurrentForm)
                        ComboBoxRadioMode_SelectedIndexChanged(Nothing, EventArgs.Empty)
                    Else
                        'Board did not respond to read configuration. Perform manual changes
                    End If
                    Exit While
                Else
                    'Invalid response. Increment error counter
                    ErrorCounter += 1
                End If
            Else
                'No response. Increment error counter
                ErrorCounter += 1
            End If

            If ErrorCounter > 5 Then
                ' The button is set to OFF even on failure, so the next click attempts activation
                ' again.
                ToggleDiagnosticButton(False)
                DiagnosticStatus = False
                MessageBox.Show("Error when deactivating Diagnostic mode. Make sure the USB Cable is connected and Try again" & vbCrLf & vbCrLf & "If problem persists, restart OBDALIX Wizard and the OBDALIX device.", "Diagnostic mode error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit While
            End If
        End While

    End Sub

    ''' <summary>
    ''' Runs on the port's event thread when raised by DataReceived, and on the UI thread when
    ''' called from SerialPollTimer_Tick. For that reason terminal output goes through BeginInvoke
    ''' and log output through the lock in WriteToLog. The same chunk goes to both, but to the
    ''' terminal only while SnifferStatus is set.
    ''' </summary>
    Private Sub SerialDataHandler(sender As Object, e As EventArgs)
        Dim indata As String
        Dim comPort As IO.Ports.SerialPort = CType(sender, IO.Ports.SerialPort)

        indata = comPort.ReadExisting
        If SnifferStatus Then
            ' BeginInvoke queues the write without blocking the reading thread; TerminalStatus is
            ' checked when the queued call runs, not when it is queued.
            ShellControlTerminal.BeginInvoke(New TerminalText(AddressOf WriteTextToTerminal), indata)
        End If

        If LoggingStatus Then
            WriteToLog(indata)
        End If
    End Sub

    ''' <summary>
    ''' Mono never raises SerialPort.DataReceived, so while debug mode is on this timer hands the
    ''' waiting text to SerialDataHandler.
    ''' </summary>
    Private WithEvents SerialPollTimer As New System.Windows.Forms.Timer With {.Interval = 100}

    Private Sub SerialPollTimer_Tick(sender As Object, e As EventArgs) Handles SerialPollTimer.Tick
        ' The port is passed as sender because SerialDataHandler casts sender to SerialPort to
        ' read from it; a Windows Forms timer tick runs on the UI thread.
        If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead > 0 Then SerialDataHandler(SerialInterface(FormMainTemplate.CurrentForm), e)
    End Sub

    Private Sub WriteTextToTerminal(tText As String)
        If TerminalStatus Then
            ShellControlTerminal.WriteText(tText)
        End If
    End Sub

    ''' <summary>
    ''' Rollover is checked before writing, so a file can exceed the limit by one chunk. With the
    ''' 100 KiB limit (102400 bytes) and 102000 bytes already written, a 1000-byte chunk is still
    ''' appended to reach 103000, and the next call opens a new file.
    ''' </summary>
    Private Sub WriteToLog(logstring As String)
        Dim logLines As String()
        Dim lineHeader As String

        Try
            SyncLock logLock
                ' DeactivateLogging may have closed the writer between SerialDataHandler's check
                ' and this lock being taken, so the flag is tested again here.
                If Not LoggingStatus Then Return
                If MaxLogFileSize <> 0 Then
                    If (CurrentLogFileSize >= MaxLogFileSize) Then
                        logFileWriter.Close()

                        CurrentLogFileSize = 0
                        ' Add-new-files mode opens a fresh timestamped file in the session folder;
                        ' overwrite mode reopens CurrentLogFileName with append False, which
                        ' empties it.
                        If RadioButtonAddNewFiles.Checked Then
                            logFileWriter = New System.IO.StreamWriter((CurrentLogFolderPath & "\de_ble_log_" & Now.ToString("yy_MM_dd_HH_mm_ss") & ".txt"), False)
                        Else
                            logFileWriter = New System.IO.StreamWriter(CurrentLogFileName, False)
                        End If
                    End If
                End If

                ' Splitting on LF and trimming removes CR and surrounding spaces. Each non-blank
                ' line is ended with LF and followed by a timestamp that heads the next line, so
                ' "AB" CR LF "CD" becomes "AB" LF "[ts]" "CD" LF "[ts]". A chunk with no line
                ' break is written unchanged, with no timestamp, and continues the current line.
                If logstring.Contains(vbCrLf) Or logstring.Contains(vbLf) Then
                    logLines = logstring.Split(vbLf)
                    logstring = ""

                    For Each line As String In logLines
                        If line.Trim Is String.Empty Or line.Trim = vbLf Then
                        Else
                            logstring += line.Trim & vbLf
                            lineHeader = Now.ToString("[dd-MM-yy HH:mm:ss.fff]")
                            logstring += lineHeader
                        End If
                    Next
                End If

                ' Counts one byte per character, and the next call's size check uses this running
                ' total rather than the file's length on disk.
                CurrentLogFileSize += System.Text.Encoding.ASCII.GetByteCount(logstring)

                logFileWriter.Write(logstring)

                ' Flushing after every chunk keeps the file on disk up to date while logging is
                ' still running.
                logFileWriter.Flush()
            End SyncLock
        Catch ex As Exception
            ' Any failure, such as a rollover file that cannot be created, turns logging off and
            ' shows a message. The lock has already been released here, so DeactivateLogging can
            ' take it again.
            MessageBox.Show("Error when writing log file", "Logging Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            DeactivateLogging()
        End Try
    End Sub

    ''' <summary>
    ''' LoggingStatus is set only after the writer exists, so SerialDataHandler cannot write before
    ''' the file is open. Each activation creates a new folder, named from the current time, inside
    ''' the chosen folder.
    ''' </summary>
    Private Sub ActivateLogging()

        If Not IO.Directory.Exists(TextBoxFolderPath.Text.Trim) Then
            MessageBox.Show("The selected folder does not exist", "BLE Logging", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return
        End If

        CurrentLogFileSize = 0

        ' The last combo item means no limit and gives 0, as does index 4. Indexes 0 to 3 give 100
        ' KiB, 1 MiB, 8 MiB and 64 MiB.
        If ComboBoxFileSizeLimit.SelectedIndex <> ComboBoxFileSizeLimit.Items.Count - 1 Then
            Select Case ComboBoxFileSizeLimit.SelectedIndex
                Case 0
                    MaxLogFileSize = 100 * 1024
                Case 1
                    MaxLogFileSize = 1024 * 1024
                Case 2
                    MaxLogFileSize = 8 * 1024 * 1024
                Case 3
                    MaxLogFileSize = 64 * 1024 * 1024
                Case 4
                    MaxLogFileSize = 0
            End Select
        Else
            MaxLogFileSize = 0
        End If

        Try
            CurrentLogFolderPath = TextBoxFolderPath.Text & "\" & Date.Now.ToString("yy_MM_dd_HH_mm_ss")
            IO.Directory.CreateDirectory(CurrentLogFolderPath)

            CurrentLogFileName = CurrentLogFolderPath & "\de_ble_log_" & Now.ToString("yy_MM_dd_HH_mm_ss") & ".txt"
            ' Append False starts the file empty; if this or the folder creation throws, logging
            ' stays off.
            logFileWriter = New System.IO.StreamWriter(CurrentLogFileName, False)
        Catch ex As Exception
            MessageBox.Show("Error when initializing Logging system", "Logging error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            DeactivateLogging()
            Return
        End Try

        LoggingStatus = True
        ButtonToggleLogging.BackColor = Color.Green
        ButtonToggleLogging.Text = "Logging ON"

    End Sub

    ''' <summary>
    ''' Also called from Load before any writer exists, which the Nothing check covers. The button
    ''' update goes through Invoke so that WriteToLog's error path can call this from the serial
    ''' thread; on the UI thread, Invoke runs the lambda directly.
    ''' </summary>
    Private Sub DeactivateLogging()
        SyncLock logLock
            LoggingStatus = False

            If logFileWriter IsNot Nothing Then
                logFileWriter.Close()
            End If
        End SyncLock

        ButtonToggleLogging.Invoke(New sDelegate(Sub()
                                                     ButtonToggleLogging.BackColor = Color.Red
                                                     ButtonToggleLogging.Text = "Logging OFF"
                                                 End Sub))

    End Sub

    Private Sub ButtonToggleLogging_Click(sender As Object, e As EventArgs) Handles ButtonToggleLogging.Click
        If LoggingStatus Then
            DeactivateLogging()
        Else
            ActivateLogging()
        End If
    End Sub

    ''' <summary>
    ''' Enabling the controls and setting TerminalStatus lets queued WriteTextToTerminal calls
    ''' display text; nothing is sent to the device.
    ''' </summary>
    Private Sub ActivateTerminal()
        LabelTerminalCommand.Enabled = True
        ComboBoxTerminalCommand.Enabled = True
        ShellControlTerminal.Enabled = True

        ButtonShowTerminal.BackColor = Color.Green
        ButtonShowTerminal.Text = "Terminal ON"

        TerminalStatus = True

    End Sub
    ''' <summary>
    ''' Text arriving while this state holds is dropped by WriteTextToTerminal, so turning the
    ''' terminal back on shows only new output.
    ''' </summary>
    Private Sub DeactivateTerminal()
        LabelTerminalCommand.Enabled = False
        ComboBoxTerminalCommand.Enabled = False
        ShellControlTerminal.Enabled = False

        ButtonShowTerminal.BackColor = Color.Red
        ButtonShowTerminal.Text = "Terminal OFF"

        TerminalStatus = False

    End Sub

    Private Sub ButtonShowTerminal_Click(sender As Object, e As EventArgs) Handles ButtonShowTerminal.Click
        If TerminalStatus Then
            DeactivateTerminal()
        Else
            ActivateTerminal()
        End If
    End Sub

    Private Sub ButtonOpenUwTerminal_Click(sender As Object, e As EventArgs) Handles ButtonOpenUwTerminal.Click

    End Sub

    ''' <summary>
    ''' Only the text box changes; the folder is checked for existence when logging is switched on.
    ''' </summary>
    Private Sub ButtonBrowse_Click(sender As Object, e As EventArgs) Handles ButtonBrowse.Click
        Dim logFolderBrowser As New FolderBrowserDialog

        If logFolderBrowser.ShowDialog() = DialogResult.OK Then
            TextBoxFolderPath.Text = logFolderBrowser.SelectedPath
        End If

    End Sub

    Private Sub ComboBoxFileSizeLimit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxFileSizeLimit.SelectedIndexChanged
        ' The last item means no size limit, so the rollover choice is hidden. WriteToLog reads
        ' RadioButtonAddNewFiles.Checked at each rollover, so a change made while logging takes
        ' effect at the next rollover.
        If ComboBoxFileSizeLimit.SelectedIndex = ComboBoxFileSizeLimit.Items.Count - 1 Then
            RadioButtonAddNewFiles.Visible = False
            RadioButtonOverwriteExistingFile.Visible = False
        Else
            RadioButtonAddNewFiles.Visible = True
            RadioButtonOverwriteExistingFile.Visible = True
        End If

    End Sub


End Class
