' Drives a diagnostics form that puts a serial-attached BLE radio into a debug (sniffer) mode or a
' text-driven diagnostic mode, and streams what the device sends to an on-screen terminal and to
' size-limited log files. Every device exchange follows the same synchronous pattern on the UI
' thread: write a command, spin until the output buffer drains, poll up to about 600 ms for at
' least two reply bytes, then check the reply. Sniffer mode uses binary frames sent after
' Send_Break, while diagnostic mode repeats "at+dstat" or "at+dclose" until "Ready" or "End"
' appears, giving up after six failed attempts. Once the sniffer is on, SerialDataHandler receives
' the incoming data on the serial event thread and fans it out to the terminal via BeginInvoke and
' to WriteToLog under LogLock. The Boolean status fields mirror the button states and decide which
' action each toggle button takes.
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Public Class FormBLEDiagnostics


#Region "Private Variables"
    ''' <summary>
    ''' Mirrors ComboBoxRadioMode.SelectedIndex and is updated only through
    ''' ComboBoxRadioMode_SelectedIndexChanged.
    ''' </summary>
    Private RadioMode As Integer
    ''' <summary>
    ''' True only while the device has acknowledged the sniffer ON frame; it also gates terminal
    ''' output in SerialDataHandler.
    ''' </summary>
    Private SnifferStatus As Boolean
    Private DiagnosticStatus As Boolean
    ''' <summary>
    ''' Read without the lock by SerialDataHandler and again inside LogLock by WriteToLog, because
    ''' logging can be switched off between the two reads.
    ''' </summary>
    Private LoggingStatus As Boolean
    Private TerminalStatus As Boolean
    Private ThreadBusy As Thread
    Private BusyActive As Boolean
    ''' <summary>
    ''' Count of ASCII bytes written to the current log file; it is reset to 0 whenever a file is
    ''' opened or rotated.
    ''' </summary>
    Private CurrentLogFileSize As Integer
    ''' <summary>
    ''' Byte limit per log file, where 0 means no limit and no rotation.
    ''' </summary>
    Private MaxLogFileSize As Integer
    Private logFileWriter As StreamWriter
    ''' <summary>
    ''' Serializes the serial-thread writes in WriteToLog with DeactivateLogging closing
    ''' logFileWriter.
    ''' </summary>
    Private ReadOnly LogLock As New Object
    Private CurrentLogFolderPath As String
    Private CurrentLogFileName As String

    Private Enum DiagCommands
        DIAG_DIAG_CLOSE = 0
        DIAG_SCAN_COMMAND = 1
        DIAG_GATT_TABLE = 2
    End Enum

    ''' <summary>
    ''' Values match the item order of ComboBoxRadioMode, because the code assigns them straight to
    ''' SelectedIndex and compares them with it.
    ''' </summary>
    Private Enum RadioModes
        RADIO_MODE_GATEWAY = 0
        RADIO_MODE_COMMAND = 1
        RADIO_MODE_BEACON = 2
        RADIO_MODE_DIAGNOSTIC = 3
    End Enum

#End Region


    ''' <summary>
    ''' Decides which mode buttons are usable for the current device, then closes the port again so
    ''' that the other handlers reopen it when they need it.
    ''' </summary>
    Private Sub FormRadioDiagnosisvb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Icon = My.Resources.ProductIcon

            ' Initialize UI status
            ConfigSniffer(False)
            ConfigDiagnostics(False)
            DeactivateTerminal()

            DeactivateLogging()
            ' Defaults: logging goes under My Documents into new rotated files, and index 1
            ' selects the 1 MB limit in ActivateLogging.
            TextBoxFolderPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            RadioButtonAddNewFiles.Checked = True
            RadioButtonOverwriteExistingFile.Checked = False
            ComboBoxFileSizeLimit.SelectedIndex = 1

            ' Open Serial Interface
            If Not SerialInterface(CurrentForm).IsOpen Then SerialInterface(CurrentForm).Open()

            ' Check if Radio dignostic mode was activated by hardware
            If ReadConfiguration(243, 0, 0) = 1 Then

                ' Debugger mode initilization
                ConfigSniffer(True)

            Else

                ' When the hardware flag is not set, the device is polled with "at+dstat": each
                ' pass waits up to six 100 ms sleeps for two bytes, a "Busy" reply adds a 1 s
                ' pause, and the sixth failed pass gives up.
                Dim response As String = ""
                Dim threadTimerCounter As Integer = 0
                ' Diagnostic mode initialization
                While Not response.Contains("Ready")
                    response = ""

                    ' Send diagnostic status command
                    SerialInterface(CurrentForm).Write("at+dstat" + vbCr)

                    ' Wait for serial OutputBuffer to complete sending
                    While SerialInterface(CurrentForm).BytesToWrite > 0
                    End While

                    ' Wait for response within timeout
                    Dim timeoutCounter As Integer = 0
                    While SerialInterface(CurrentForm).BytesToRead < 2
                        Thread.Sleep(100)
                        timeoutCounter += 1
                        If timeoutCounter > 5 Then
                            Exit While
                        End If
                    End While

                    ' Receive serial data
                    If SerialInterface(CurrentForm).BytesToRead > 1 Then
                        response = SerialInterface(CurrentForm).ReadExisting()

                        ' Check for "Ready" status  
                        If response.Contains("Ready") Then

                            ' Diagnostic mode initilization
                            ToggleDiagnosticButton(True)
                            DiagnosticStatus = True
                            ComboBoxRadioMode.SelectedIndex = RadioModes.RADIO_MODE_DIAGNOSTIC
                            ' Called explicitly so RadioMode is updated even when the index was
                            ' already 3 and no change event fires.
                            ComboBoxRadioMode_SelectedIndexChanged(Nothing, EventArgs.Empty)
                            Exit While

                        ElseIf response.Contains("Busy") Then
                            Thread.Sleep(1000)  ' Allow functionality to complete execution
                            threadTimerCounter += 1
                        Else
                            threadTimerCounter += 1
                        End If

                    Else
                        threadTimerCounter += 1
                    End If

                    ' Try only 5 times, otherwise error status and stop trying
                    If threadTimerCounter > 5 Then
                        ToggleDiagnosticButton(False)
                        DiagnosticStatus = False
                        Exit While
                    End If
                End While


            End If

            ' Update control status
            If ComboBoxRadioMode.SelectedIndex = RadioModes.RADIO_MODE_GATEWAY Then
                ConfigSniffer(True)
                ConfigDiagnostics(True)
            ElseIf ComboBoxRadioMode.SelectedIndex = RadioModes.RADIO_MODE_DIAGNOSTIC Then
                ConfigDiagnostics(True)
                ToggleDiagnosticButton(True)
            Else
                ' Don't allow other modes for now
            End If

            ' Close serial interface
            SerialInterface(CurrentForm).Close()


        Catch ex As Exception
            ' Initialize UI status
            ConfigSniffer(False)
            ConfigDiagnostics(False)

        End Try

    End Sub


    ''' <summary>
    ''' DeactivateSniffer reopens the port if needed and sends the OFF frame even when the sniffer
    ''' was never activated, and any failure is swallowed by its own Catch.
    ''' </summary>
    Private Sub FormRadioDiagnosisvb_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DeactivateSniffer()
        DeactivateLogging()
        SnifferStatus = False
        If SerialInterface(CurrentForm).IsOpen Then SerialInterface(CurrentForm).Close()
    End Sub


    Private Sub ComboBoxRadioMode_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxRadioMode.SelectedIndexChanged
        ' Update radio mode state, logic handles via buttons.
        RadioMode = ComboBoxRadioMode.SelectedIndex
    End Sub

    ''' <summary>
    ''' The button only turns green when ActivateSniffer confirms the device's acknowledgement; a
    ''' failed attempt leaves the red OFF state unchanged.
    ''' </summary>
    Private Sub ButtonToggleSniffer_Click(sender As Object, e As System.EventArgs) Handles ButtonToggleSniffer.Click
        If SnifferStatus Then
            ' Sniffer ON, so turn OFF and update UI
            DeactivateSniffer()
            ToggleSnifferButton(False)
        Else
            ' Sniffer OFF, so turn ON and update UI
            If ActivateSniffer() Then ToggleSnifferButton(True)
        End If
    End Sub

    ''' <summary>
    ''' The port is opened here because both Activate and DeactivateDiagnosticMode write to it
    ''' without checking, and any exception they raise is reported in a message box.
    ''' </summary>
    Private Sub ButtonDiagnosticMode_Click(sender As Object, e As System.EventArgs) Handles ButtonDiagnosticMode.Click
        Dim readCfgResult As Byte
        Try

            ' Open Serial Interface
            If Not SerialInterface(CurrentForm).IsOpen Then SerialInterface(CurrentForm).Open()

            ' Check current status
            If DiagnosticStatus Then
                ' Diagnostic mode ON, so turn OFF and update UI
                DeactivateDiagnosticMode()
            Else
                ' Diagnostic mode OFF, so turn ON and update UI
                ActivateDiagnosticMode()
            End If

        Catch ex As Exception
            MessageBox.Show("Error when changing Diagnostic mode: " & ex.Message, "Diagnostic mode error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Enables the sniffer button in its OFF state (red) or disables it entirely, and in both cases
    ''' clears SnifferStatus so the next click always starts from OFF.
    ''' </summary>
    Private Sub ConfigSniffer(activate As Boolean)
        If activate Then
            ButtonToggleSniffer.BackColor = Color.Red
            ButtonToggleSniffer.Text = "Debug mode OFF"
            ButtonToggleSniffer.Enabled = True
            SnifferStatus = False
        Else
            ButtonToggleSniffer.BackColor = SystemColors.Control
            ButtonToggleSniffer.Text = "Debug mode unavailable"
            ButtonToggleSniffer.Enabled = False
            SnifferStatus = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ConfigSniffer for the diagnostic button: DiagnosticStatus is always cleared,
    ''' so callers must use ToggleDiagnosticButton afterwards to show ON.
    ''' </summary>
    Private Sub ConfigDiagnostics(activate As Boolean)
        If activate Then
            ButtonDiagnosticMode.BackColor = Color.Red
            ButtonDiagnosticMode.Text = "Diagnostic mode OFF"
            ButtonDiagnosticMode.Enabled = True
            DiagnosticStatus = False
        Else
            ButtonDiagnosticMode.BackColor = SystemColors.Control
            ButtonDiagnosticMode.Text = "Diagnostics unavailable"
            ButtonDiagnosticMode.Enabled = False
            DiagnosticStatus = False
        End If
    End Sub

    ''' <summary>
    ''' Changes only colour, text and the status flag, and leaves Enabled as ConfigSniffer set it.
    ''' </summary>
    Private Sub ToggleSnifferButton(onOff As Boolean)
        If onOff Then
            ButtonToggleSniffer.BackColor = Color.Green
            ButtonToggleSniffer.Text = "Debug mode ON"
            SnifferStatus = True
        Else
            ButtonToggleSniffer.BackColor = Color.Red
            ButtonToggleSniffer.Text = "Debug mode OFF"
            SnifferStatus = False
        End If
    End Sub


    Private Sub ToggleDiagnosticButton(onOff As Boolean)
        If onOff Then
            ButtonDiagnosticMode.BackColor = Color.Green
            ButtonDiagnosticMode.Text = "Diagnostic mode ON"
            DiagnosticStatus = True
        Else
            ButtonDiagnosticMode.BackColor = Color.Red
            ButtonDiagnosticMode.Text = "Diagnostic mode OFF"
            DiagnosticStatus = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the device answers with two bytes whose first is &amp;HAA and whose
    ''' second repeats the last command byte (&amp;H89); a timeout, a mismatch or any exception
    ''' returns False.
    ''' </summary>
    Public Function ActivateSniffer() As Boolean
        Dim cmdString() As Byte = {&HAA, &H55, &HAA, &H89}
        Try
            ' Open Serial Interface
            If Not SerialInterface(CurrentForm).IsOpen Then SerialInterface(CurrentForm).Open()

            ' Empty potential junk before beginning
            While SerialInterface(CurrentForm).BytesToRead > 0
                ' Leftover bytes would otherwise be taken as the two-byte reply read by
                ' ProcessSerial below.
                Dim dumpByte As Byte = SerialInterface(CurrentForm).ReadByte()
            End While

            ' Set device in config mode before sending command
            HostMode(CurrentForm) = OperationalMode.CONFIG_MODE

            ' Send Break frame
            Send_Break()

            ' Now send sniffer ON command
            SerialInterface(CurrentForm).Write(cmdString, 0, cmdString.Length)

            ' Wait for serial OutputBuffer to complete sending
            While SerialInterface(CurrentForm).BytesToWrite > 0
            End While

            ' Wait for response within timeout
            Dim timeoutCounter As Integer = 0
            While SerialInterface(CurrentForm).BytesToRead < 2
                Thread.Sleep(100)
                timeoutCounter += 1
                If timeoutCounter > 5 Then
                    Exit While
                End If
            End While

            ' Receive serial data
            If SerialInterface(CurrentForm).BytesToRead > 1 Then
                ' ProcessSerial is asked for two bytes, and the check below reads them back from
                ' de_rec indexes 0 and 1 for CurrentForm.
                ProcessSerial(2, False)
            Else
                Return False
            End If

            ' Check response
            If de_rec(0, CurrentForm) = &HAA And de_rec(1, CurrentForm) = &H89 Then

                SnifferStatus = True

                ' Subscribe for serial events
                AddHandler SerialInterface(CurrentForm).DataReceived, AddressOf SerialDataHandler

                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Mirrors ActivateSniffer with the OFF frame, expecting &amp;HAA followed by &amp;H8A, and
    ''' returns False on timeout, mismatch or exception.
    ''' </summary>
    Public Function DeactivateSniffer() As Boolean
        Dim cmdstring() As Byte = {&HAA, &H55, &HAA, &H8A}
        Try
            ' Unsubscribe from receive events
            RemoveHandler SerialInterface(CurrentForm).DataReceived, AddressOf SerialDataHandler

            ' Open Serial Interface
            If Not SerialInterface(CurrentForm).IsOpen Then SerialInterface(CurrentForm).Open()

            ' Set device in config mode before sending command
            HostMode(CurrentForm) = OperationalMode.CONFIG_MODE

            ' Send Break
            Send_Break()

            ' Send sniffer OFF command
            SerialInterface(CurrentForm).Write(cmdstring, 0, cmdstring.Length)

            ' Wait for serial OutputBuffer to complete sending
            While SerialInterface(CurrentForm).BytesToWrite > 0
            End While

            ' Wait for response within timeout
            Dim timeoutCounter As Integer = 0
            While SerialInterface(CurrentForm).BytesToRead < 2
                Thread.Sleep(100)
                timeoutCounter += 1
                If timeoutCounter > 5 Then
                    Exit While
                End If
            End While

            ' Receive serial data
            If SerialInterface(CurrentForm).BytesToRead > 1 Then
                ProcessSerial(2, False)
            Else
                Return False
            End If

            ' Check response for valid sniffer structure
            If de_rec(0, CurrentForm) = &HAA And de_rec(1, CurrentForm) = &H8A Then

                ' Empty potential junk
                Dim dumpByte As Byte
                ' After a valid acknowledgement, any remaining sniffer traffic is discarded so the
                ' next command starts with an empty input buffer.
                While SerialInterface(CurrentForm).BytesToRead > 0
                    dumpByte = SerialInterface(CurrentForm).ReadByte()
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
    ''' Has three outcomes: the device is already in diagnostic mode and only a notice is shown; a
    ''' binary switch-mode frame is acknowledged and then "at+dstat" is polled until "Ready"; or an
    ''' error box is shown.
    ''' </summary>
    Private Sub ActivateDiagnosticMode()

        Dim response As String
        Dim threadTimerCounter As Integer = 0

        ' Read the diag open state
        If ReadConfiguration(243, 0, 0) = 1 Then
            ComboBoxRadioMode.SelectedIndex = de_funk_status(0, CurrentForm)
            ComboBoxRadioMode_SelectedIndexChanged(Nothing, EventArgs.Empty)
        Else
        End If

        ' Send Activate command only if currently not in Diagnostic mode
        If Not ComboBoxRadioMode.SelectedIndex = RadioModes.RADIO_MODE_DIAGNOSTIC Then
            ' The combo box is set to diagnostic before the device confirms; a failed attempt does
            ' not restore the previous index.
            ComboBoxRadioMode.SelectedIndex = RadioModes.RADIO_MODE_DIAGNOSTIC

            ' Construct command and send break
            Dim cmdstring() As Byte = {&HAA, &H55, &HAA, &H88, RadioModes.RADIO_MODE_DIAGNOSTIC}
            Dim dumpbyte As Byte

            ' Empty potential junk before beginning
            While SerialInterface(CurrentForm).BytesToRead > 0
                dumpbyte = SerialInterface(CurrentForm).ReadByte()
            End While

            ' Set device in config mode
            HostMode(CurrentForm) = OperationalMode.CONFIG_MODE
            Send_Break()

            ' Now send the activate command
            SerialInterface(CurrentForm).Write(cmdstring, 0, cmdstring.Length)

            ' Wait for serial OutputBuffer to complete sending
            While SerialInterface(CurrentForm).BytesToWrite > 0
            End While

            ' Wait for response within timeout
            Dim timeoutCounter As Integer = 0
            While SerialInterface(CurrentForm).BytesToRead < 2
                Thread.Sleep(100)
                timeoutCounter += 1
                If timeoutCounter > 5 Then
                    Exit While
                End If
            End While

            ' Receive serial data
            If SerialInterface(CurrentForm).BytesToRead > 1 Then
                ' If fewer than two bytes arrived, ProcessSerial is skipped and the de_rec check
                ' below runs on whatever it already holds.
                ProcessSerial(2, False)
            Else

            End If

            ' Check response for valid activation structure
            If de_rec(0, CurrentForm) = &HAA And de_rec(1, CurrentForm) = &H88 Then

                response = ""
                threadTimerCounter = 0
                ' Send status commands until ready
                While Not response.Contains("Ready")
                    response = ""

                    ' Send diagnostic status command
                    SerialInterface(CurrentForm).Write("at+dstat" + vbCr)

                    ' Wait for serial OutputBuffer to complete sending
                    While SerialInterface(CurrentForm).BytesToWrite > 0
                    End While

                    ' Wait for response within timeout
                    Dim statusTimeoutCounter As Integer = 0
                    While SerialInterface(CurrentForm).BytesToRead < 2
                        Thread.Sleep(100)
                        statusTimeoutCounter += 1
                        If statusTimeoutCounter > 5 Then
                            Exit While
                        End If
                    End While


                    ' Receive serial data
                    If SerialInterface(CurrentForm).BytesToRead > 1 Then
                        response = SerialInterface(CurrentForm).ReadExisting()

                        ' Check for "Ready" status  
                        If response.Contains("Ready") Then
                            ToggleDiagnosticButton(True)
                            DiagnosticStatus = True
                            ' The uw terminal button is enabled only while diagnostic mode is
                            ' confirmed ON, and DeactivateDiagnosticMode disables it again.
                            ButtonOpenUwTerminal.Enabled = True
                            BusyActive = True
                            Exit While
                        ElseIf response.Contains("Busy") Then
                            Thread.Sleep(1000)  ' Allow functionality to complete execution
                            threadTimerCounter += 1
                        Else
                            threadTimerCounter += 1
                        End If

                    Else
                        threadTimerCounter += 1
                    End If

                    ' Try only 5 times, otherwise error status and exit
                    If threadTimerCounter > 5 Then
                        ToggleDiagnosticButton(False)
                        DiagnosticStatus = False
                        BusyActive = True
                        MessageBox.Show("Error when activation Diagnostic mode", "Diagnostic mode error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                End While

            Else
                BusyActive = True
                MessageBox.Show("Error when activation Diagnostic mode", "Diagnostic mode error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            BusyActive = True
            MessageBox.Show("Device already in Diagnostic mode", "Diagnostic moder", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub


    ''' <summary>
    ''' Sends "at+dclose" until a reply contains "End". Failed passes are counted, and the sixth one
    ''' resets the button to OFF and shows an error, with no extra wait on "Busy" as in activation.
    ''' </summary>
    Private Sub DeactivateDiagnosticMode()

        Dim response As String
        Dim threadTimerCounter As Integer = 0

        ' Send close commands until ended
        response = ""
        threadTimerCounter = 0
        While Not response.Contains("End")

            ' Send diagnostic close command
            SerialInterface(CurrentForm).Write("at+dclose" + vbCr)

            ' Wait for serial OutputBuffer to complete sending
            While SerialInterface(CurrentForm).BytesToWrite > 0
            End While

            ' Wait for response within timeout
            Dim timeoutCounter As Integer = 0
            While SerialInterface(CurrentForm).BytesToRead < 2
                Thread.Sleep(100)
                timeoutCounter += 1
                If timeoutCounter > 5 Then
                    Exit While
                End If
            End While

            ' Receive serial data
            If SerialInterface(CurrentForm).BytesToRead > 1 Then
                response = SerialInterface(CurrentForm).ReadExisting()

                ' Check for "End" status  
                If response.Contains("End") Then
                    ToggleDiagnosticButton(False)
                    DiagnosticStatus = False
                    ButtonOpenUwTerminal.Enabled = False

                    ' Get Radio Diagnostic mode
                    If ReadConfiguration(243, 0, 0) = 1 Then
                        ComboBoxRadioMode.SelectedIndex = de_funk_status(0, CurrentForm)
                        ComboBoxRadioMode_SelectedIndexChanged(Nothing, EventArgs.Empty)
                    Else
                    End If


                    Exit While
                Else
                    threadTimerCounter += 1
                End If

            Else
                threadTimerCounter += 1
            End If

            ' Try only 5 times, otherwise error status and exit
            If threadTimerCounter > 5 Then
                ToggleDiagnosticButton(False)
                DiagnosticStatus = False
                MessageBox.Show("Error when deactivating Diagnostic mode. Make sure the USB Cable is connected and Try again" & vbCrLf & vbCrLf & " " & _
                    "If problem persists, restart OBDALIX Wizard and the OBDALIX device.", "Diagnostic mode error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

        End While

    End Sub

    ''' <summary>
    ''' Runs on the SerialPort event thread, so the terminal update is posted to the UI thread with
    ''' BeginInvoke, while logging runs here directly under LogLock.
    ''' </summary>
    Private Sub SerialDataHandler(sender As Object, e As System.EventArgs)
        ' Handle serial events that are expected and update UI based on Sniffer status
        Dim sp As SerialPort = CType(sender, SerialPort)
        ' ReadExisting returns whatever text is buffered, so a single device line may be split
        ' across several calls and several log writes.
        Dim rawStringData As String = sp.ReadExisting()
        If SnifferStatus Then
            ' Write to terminal if enabled
            ShellControlTerminal.BeginInvoke(New TerminalText(AddressOf WriteTextToTerminal), rawStringData)
        End If

        ' Write to log file if enabled
        If LoggingStatus Then
            WriteToLog(rawStringData)
        End If


    End Sub

    Private Delegate Sub TerminalText(ByVal tWeight As String)

    ''' <summary>
    ''' Runs on the UI thread and drops the text when the terminal is switched off, so nothing is
    ''' queued while it is hidden.
    ''' </summary>
    Private Sub WriteTextToTerminal(ByVal text As String)
        If TerminalStatus Then
            ShellControlTerminal.WriteText(text)
        End If
    End Sub


    ''' <summary>
    ''' Rotates the file when needed, stamps each line, then appends and flushes the chunk. Any
    ''' failure turns logging off, and it runs from the serial event thread.
    ''' </summary>
    Private Sub WriteToLog(logstring As String)
        Try
            SyncLock LogLock
                ' Logging may have been turned off after SerialDataHandler read the flag
                If Not LoggingStatus Then Exit Sub

                ' Check if current file size is above max size threshold
                If MaxLogFileSize <> 0 Then
                    ' Rotation happens before writing, so a file can exceed the limit by one
                    ' chunk; with a 102400 byte limit and 102300 bytes written, a 500 byte chunk
                    ' still goes in (102800), and only the next chunk opens a new file.
                    If CurrentLogFileSize >= MaxLogFileSize Then

                        ' Reset UI options regardless of method chosen.. this is to create new file
                        logFileWriter.Close()
                        CurrentLogFileSize = 0


                        ' Add-new mode creates another timestamped file in the session folder,
                        ' while overwrite mode truncates and reuses the session's first file name.
                        If RadioButtonAddNewFiles.Checked = True Then
                            ' Create a new file as current file is full
                            logFileWriter = New StreamWriter(CurrentLogFolderPath + "\de_ble_log_" + Now.ToString("yy_MM_dd_HH_mm_ss") + ".txt", False)
                        Else
                            ' Overwrite the same existing file
                            logFileWriter = New StreamWriter(CurrentLogFileName, False)
                        End If

                    End If
                End If

                ' Strip leading and trailling whitespaces if any
                Dim tokens() As String
                ' The chunk is split on LF and each token is trimmed, which removes the CR as
                ' well; each kept token is followed by LF and a timestamp that prefixes the next
                ' line, so "abc" CR LF "def" LF becomes "abc" LF "[ts]def" LF "[ts]".
                If logstring.Contains(vbCrLf) Or logstring.Contains(vbLf) Then
                    tokens = logstring.Split(vbLf)
                    logstring = ""
                    For Each token As String In tokens
                        If token.Trim Is String.Empty Or token.Trim = vbLf Then
                            'Do nothing
                        Else
                            logstring = logstring + token.Trim + vbLf
                            Dim localTime As String = Now.ToString("[dd-MM-yy HH:mm:ss.fff]")
                            logstring = logstring + localTime
                        End If
                    Next
                End If

                ' Write to log
                CurrentLogFileSize += System.Text.Encoding.ASCII.GetByteCount(logstring)
                ' Flushing after every chunk keeps the file current on disk if the application
                ' stops without DeactivateLogging.
                logFileWriter.Write(logstring)
                logFileWriter.Flush()
            End SyncLock


        Catch ex As Exception
            ' An error occurred, so deactivate logging
            MessageBox.Show("Error when writing log file", "Logging Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DeactivateLogging()
        End Try

    End Sub


    ''' <summary>
    ''' Maps the size combo index to a byte limit, creates a timestamped session folder under the
    ''' chosen path and opens the first log file in it. LoggingStatus is set only after the writer
    ''' exists, so SerialDataHandler never writes to a missing writer.
    ''' </summary>
    Private Sub ActivateLogging()

        ' Display invalid folder path
        If Not Directory.Exists(TextBoxFolderPath.Text.Trim) Then
            MessageBox.Show("The selected folder does not exist", "BLE Logging", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            ' Set initial condition
            CurrentLogFileSize = 0
            ' The last combo item always means unlimited, whatever the number of items, and this
            ' matches ComboBoxFileSizeLimit_SelectedIndexChanged hiding the rotation options for
            ' it.
            If ComboBoxFileSizeLimit.SelectedIndex <> ComboBoxFileSizeLimit.Items.Count - 1 Then
                ' File limit is based on MB Converstion
                Select Case ComboBoxFileSizeLimit.SelectedIndex
                    Case 0
                        MaxLogFileSize = 102400     ' 100 KB
                    Case 1
                        MaxLogFileSize = 1048576    ' 1 MB
                    Case 2
                        MaxLogFileSize = 8388608    ' 8MB
                    Case 3
                        MaxLogFileSize = 67108864   ' 64 MB
                    Case 4
                        MaxLogFileSize = 0          ' unlimited
                End Select
            Else
                ' File size is unlimited
                MaxLogFileSize = 0
            End If

            Try
                ' Create folder for current logging session
                CurrentLogFolderPath = TextBoxFolderPath.Text + "\" + DateTime.Now.ToString("yy_MM_dd_HH_mm_ss")
                Directory.CreateDirectory(CurrentLogFolderPath)
                CurrentLogFileName = CurrentLogFolderPath + "\de_ble_log_" + Now.ToString("yy_MM_dd_HH_mm_ss") + ".txt"

                ' Create log file
                logFileWriter = New StreamWriter(CurrentLogFileName, False)

            Catch ex As Exception
                MessageBox.Show("Error when initializing Logging system", "Logging error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                DeactivateLogging()
                Exit Sub
            End Try

            LoggingStatus = True
            ButtonToggleLogging.BackColor = Color.Green
            ButtonToggleLogging.Text = "Logging ON"

        End If
    End Sub

    ''' <summary>
    ''' Can be called from the serial thread through WriteToLog's Catch, so the button update uses
    ''' Invoke, and the writer is closed under LogLock so no write is in progress at the time.
    ''' </summary>
    Private Sub DeactivateLogging()
        LoggingStatus = False
        SyncLock LogLock
            ' The Nothing check covers the calls made at form load and after a failed
            ' ActivateLogging, before any writer has been created.
            If logFileWriter IsNot Nothing Then logFileWriter.Close()
        End SyncLock
        ButtonToggleLogging.Invoke(Sub()
                                       ButtonToggleLogging.BackColor = Color.Red
                                       ButtonToggleLogging.Text = "Logging OFF"
                                   End Sub)
    End Sub

    Private Sub ButtonToggleLogging_Click(sender As Object, e As EventArgs) Handles ButtonToggleLogging.Click
        If LoggingStatus Then
            DeactivateLogging()
        Else
            ActivateLogging()
        End If
    End Sub


    ''' <summary>
    ''' TerminalStatus is what WriteTextToTerminal checks, so setting it last lets incoming sniffer
    ''' data reach the shell control from here on.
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
    ''' Incoming data that arrives while the terminal is off is not buffered; WriteTextToTerminal
    ''' simply discards it.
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

    Private Sub ButtonBrowse_Click(sender As Object, e As EventArgs) Handles ButtonBrowse.Click
        ' The folder is only checked to exist when logging starts, not when it is picked.
        Dim FolderInput = New FolderBrowserDialog
        If FolderInput.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBoxFolderPath.Text = FolderInput.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' With the unlimited item selected, MaxLogFileSize becomes 0 and rotation never happens, so
    ''' the new-file and overwrite choices are hidden.
    ''' </summary>
    Private Sub ComboBoxFileSizeLimit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxFileSizeLimit.SelectedIndexChanged
        If ComboBoxFileSizeLimit.SelectedIndex = ComboBoxFileSizeLimit.Items.Count - 1 Then
            RadioButtonAddNewFiles.Visible = False
            RadioButtonOverwriteExistingFile.Visible = False
        Else
            RadioButtonAddNewFiles.Visible = True
            RadioButtonOverwriteExistingFile.Visible = True
        End If
    End Sub
End Class
