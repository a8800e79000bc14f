' Runs a radio diagnostics window for a device on a serial port: it probes the device, starts and
' stops a radio test against a partner address, parses the streamed diagnostic frames, and either
' charts them live, logs them to time-rotated files, or replays a saved log. SerialDataHandler
' turns incoming text into DiagDataSet records and queues them on DiagDataBuffer.
' FunctionChartUpdater, on its own thread, drains that queue, batches records into ChartModel and
' writes change-only log lines through WriteToLog. TimerChartUpdate advances ChartUpdaterTick, and
' every tenth tick it refreshes the labels and slides the time axis.
Imports System.IO.Ports
Imports System.Globalization
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.IO
Imports LiveCharts.Wpf
Imports LiveCharts
Imports LiveCharts.Definitions.Series
Imports LiveCharts.Defaults
Imports System.Windows.Media
Imports LiveCharts.Dtos
Imports System.Drawing.Imaging
Imports System.Collections.Concurrent

''' <summary>
''' While open, the form sets FormMainTemplate.CurrentForm to 0. That makes the globals indexed by
''' CurrentForm and the ones indexed by slot 0 address the same serial interface.
''' </summary>
Public Class FormRadioDiagnostics

    ''' <summary>
    ''' Signature matches SetAxisLimits, so a marshalled call can carry the current time.
    ''' </summary>
    Private Delegate Sub AxisLimits(ByVal tTime As DateTime)
    ''' <summary>
    ''' Signature matches the five-argument WriteTextTLabel overload.
    ''' </summary>
    Private Delegate Sub LabelText(ByVal channel As Integer, ByVal counter As Integer, ByVal q As Integer, ByVal min As Integer, ByVal loss As Integer)

    ''' <summary>
    ''' Holds the CurrentForm value that was active before this form opened, so FormClosing can
    ''' restore it.
    ''' </summary>
    Private TempCurrentForm As Integer
    ''' <summary>
    ''' Set only after the device acknowledges the start command and cleared after it acknowledges
    ''' stop. Both the frame parser and the updater thread ignore data while it is False.
    ''' </summary>
    Private RadioTestStatus As Boolean
    ''' <summary>
    ''' True after ActivateLogging succeeds, in every mode including live. In live mode it therefore
    ''' also gates whether the updater thread feeds the chart at all.
    ''' </summary>
    Private LoggingStatus As Boolean

    ''' <summary>
    ''' Accumulates one frame across several DataReceived calls, because a frame can arrive split
    ''' over reads.
    ''' </summary>
    Private CurrentLine As String = String.Empty
    ''' <summary>
    ''' Set when CurrentLine holds a complete frame, either on reaching 37 characters or when the
    ''' next frame's start byte is seen.
    ''' </summary>
    Private LineStatus As Boolean = False

    Private DeviceType As String = ""
    Private DeviceSerialNumber As String = ""
    Private DeviceVersion As String = ""

    ''' <summary>
    ''' Reset when a log file is opened or rotated.
    ''' </summary>
    Private CurrentLogFileSize As Integer
    ''' <summary>
    ''' Rotation here is time-based, driven by MaxLogFilePeriod.
    ''' </summary>
    Private MaxLogFileSize As Integer
    Private MaxLogFilePeriod As TimeSpan

    ''' <summary>
    ''' Shared by the updater thread, which writes, and the UI thread, which opens and closes it.
    ''' Every use goes through LogWriterLock.
    ''' </summary>
    Private logFileWriter As StreamWriter
    Private LogWriterLock As New Object
    Private CurrentLogFolderPath As String
    Private CurrentLogFileName As String
    Private CurrentLogFileTime As DateTime

    Private LoggingMode As Integer
    ''' <summary>
    ''' The record seen just before the current one in file modes, used to write the closing point
    ''' of a flat run. The log viewer reuses it as the last accepted record.
    ''' </summary>
    Private LastDiag As DiagDataSet
    ''' <summary>
    ''' The last record queued by the parser, used to drop repeats that share a counter and
    ''' timestamp.
    ''' </summary>
    Private LastDiagRx As DiagDataSet

    ''' <summary>
    ''' The numeric values equal the item indices of ComboBoxLoggingMode, which lets the selection
    ''' handler compare SelectedIndex with them directly.
    ''' </summary>
    Private Enum LoggingModes
        LOG_MODE_LIVE = 0
        LOG_MODE_FILE = 1
        LOG_MODE_FILE_LIVE = 2
        LOG_MODE_VIEWER = 3
    End Enum

    ''' <summary>
    ''' True right after a log file is opened or rotated. The first record is then written
    ''' unconditionally, and later ones are written only on change.
    ''' </summary>
    Private IsFirstLogEntry As Boolean

    Private RSSISection As AxisSection
    ''' <summary>
    ''' 255 is the sentinel for "no sensitivity known yet". While it holds, the red section line is
    ''' hidden.
    ''' </summary>
    Private RSSISectionValue As Integer = 255
    Private RSSIYAxis As Axis
    ''' <summary>
    ''' Lower bound of the RSSI axis. It is changed per device type in
    ''' ComboBoxCOMPort_SelectedIndexChanged.
    ''' </summary>
    Private RSSIYAxisMin As Integer = -120

    ''' <summary>
    ''' Used as the RSSI marker value when DeviceType characters 1 and 2 are "7" and "3".
    ''' </summary>
    Public BLEReceiverSensitivity As Integer = -92
    ''' <summary>
    ''' Used as the RSSI marker value when DeviceType character 1 is "3".
    ''' </summary>
    Public AmberReceiverSensitivity As Integer = -110

    Public ChartModel As DiagDataModel

    ''' <summary>
    ''' Written by the updater thread and read by the UI timer for the value labels.
    ''' </summary>
    Private LatestDiagDataSet As DiagDataSet
    Private ChartUpdaterThread As Thread
    Private IsThreadActive As Boolean

    ' =====================================================
    ' Paramiters required for the chart update thread
    Private DiagDataBuffer As ConcurrentQueue(Of DiagDataSet)
    ''' <summary>
    ''' Touched only by the updater thread. It collects records until the tick condition allows a
    ''' batch push into ChartModel.
    ''' </summary>
    Private ChartDataBuffer As List(Of DiagDataSet)
    ''' <summary>
    ''' Incremented by TimerChartUpdate on the UI thread and also read by the updater thread to
    ''' decide when to flush ChartDataBuffer.
    ''' </summary>
    Private ChartUpdaterTick As Integer
    ' =====================================================


    Private Sub FormRadioDiagnostics_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Rebuilds the port list from the ports present when the form opens.
        ComboBoxCOMPort.Items.Clear()
        ComboBoxCOMPort.ResetText()

        LastDiag = New DiagDataSet
        LastDiagRx = New DiagDataSet

        ' Holds the string array returned by GetPortNames; it is iterated twice, once to fill the
        ' list and once to pre-select a port.
        Dim S As Object = Nothing
        S = System.IO.Ports.SerialPort.GetPortNames()

        For Each element As String In S
            ComboBoxCOMPort.Items().Add(element)
        Next

        ' Saves the caller's CurrentForm and switches to 0, so this form's calls through shared
        ' routines act on SerialInterface(0).
        TempCurrentForm = FormMainTemplate.CurrentForm
        FormMainTemplate.CurrentForm = 0

        NumericUpDownPartnerAddress.Enabled = False
        ButtonStartRadioTest.Enabled = False
        ButtonStopRadioTest.Enabled = False

        ' Pre-selects the port already used by the previous form's interface, if any.
        If SerialInterface(TempCurrentForm) IsNot Nothing Then
            If SerialInterface(TempCurrentForm).PortName <> String.Empty Then
                For Each element As String In S
                    If element = SerialInterface(TempCurrentForm).PortName Then
                        ' Setting SelectedItem raises SelectedIndexChanged, which immediately
                        ' opens and probes the device on that port.
                        ComboBoxCOMPort.SelectedItem = element
                    End If
                Next
            End If
        End If

        ChartModel = New DiagDataModel

        CartesianChartPacketLoss.DisableAnimations = True
        CartesianChartPacketLoss.Hoverable = False
        CartesianChartPacketLoss.DataTooltip = Nothing

        CartesianChartPacketLoss.Series = New SeriesCollection

        ' ============================================================================
        '' Packet Loss Value Axis
        ' ============================================================================
        CartesianChartPacketLoss.AxisX.Clear()
        CartesianChartPacketLoss.AxisY.Clear()

        ' Left-hand axis for the loss series, fixed to 0 to 255.
        Dim LossYAxis As New LiveCharts.Wpf.Axis
        LossYAxis.DisableAnimations = True
        LossYAxis.MinValue = 0
        LossYAxis.MaxValue = 255
        LossYAxis.Title = "Loss value"
        LossYAxis.DisableAnimations = True
        LossYAxis.Unit = 1

        ' ============================================================================
        '' RSSI Value axis
        ' ============================================================================
        RSSIYAxis = New LiveCharts.Wpf.Axis
        RSSIYAxis.DisableAnimations = True
        RSSIYAxis.MinValue = RSSIYAxisMin
        RSSIYAxis.Title = "RSSI (dBm)"
        RSSIYAxis.MinValue = RSSIYAxisMin
        RSSIYAxis.Position = AxisPosition.RightTop
        RSSIYAxis.DisableAnimations = True
        RSSIYAxis.Unit = 1

        ' Horizontal marker drawn at the receiver sensitivity on the RSSI axis.
        RSSISection = New Wpf.AxisSection
        RSSISection.Value = RSSISectionValue
        RSSISection.StrokeThickness = 0.5
        RSSISection.Stroke = New SolidColorBrush(System.Windows.Media.Color.FromRgb(255, 0, 0))

        ' With the 255 sentinel still in place no device has been identified, so the marker stays
        ' hidden until a master device is read.
        If RSSISectionValue = 255 Then
            RSSISection.Visibility = System.Windows.Visibility.Hidden
        End If

        RSSIYAxis.Sections.Add(RSSISection)

        ' ============================================================================
        '' Add axes to the cartesian chart
        ' ============================================================================
        CartesianChartPacketLoss.AxisY.Clear()
        CartesianChartPacketLoss.AxisY.Add(LossYAxis)
        CartesianChartPacketLoss.AxisY.Add(RSSIYAxis)

        ' ============================================================================
        '' Assign an updated chart series
        ' ============================================================================
        Dim YAxisTransparentColor As System.Windows.Media.Color = System.Windows.Media.Color.FromArgb(0, 255, 0, 0)

        ' Both series share ChartModel.ChartValues and differ only in mapper and axis. ScalesYAt 0
        ' plots on the loss axis and 1 on the RSSI axis.
        Dim LossSeries As New LiveCharts.Wpf.LineSeries(ChartModel.LossMapper)

        LossSeries.Values = ChartModel.ChartValues
        LossSeries.PointGeometry = Nothing
        LossSeries.StrokeThickness = 2
        LossSeries.ScalesYAt = 0
        ' Alpha 0 makes the area fill under the line invisible.
        LossSeries.Fill = New SolidColorBrush(YAxisTransparentColor)
        LossSeries.Title = "Loss value"

        Dim RSSISeries As New LiveCharts.Wpf.LineSeries(ChartModel.RSSIMapper)
        RSSISeries.Values = ChartModel.ChartValues
        RSSISeries.PointGeometry = Nothing
        RSSISeries.StrokeThickness = 2
        RSSISeries.Stroke = New SolidColorBrush(System.Windows.Media.Color.FromRgb(0, 255, 0))
        RSSISeries.ScalesYAt = 1
        RSSISeries.Fill = New SolidColorBrush(YAxisTransparentColor)
        RSSISeries.Title = "RSSI (dBm)"

        CartesianChartPacketLoss.Series.Add(LossSeries)
        CartesianChartPacketLoss.Series.Add(RSSISeries)

        ' ============================================================================
        '' X Axis format and master settings
        ' ============================================================================

        Dim XAxisSetup As New LiveCharts.Wpf.Axis
        XAxisSetup.DisableAnimations = True

        ' X values are DateTime ticks, so each axis value is turned back into a DateTime for an
        ' HH:mm:ss label.
        XAxisSetup.LabelFormatter = Function(value) New DateTime(CLng(value)).ToString("HH:mm:ss")
        XAxisSetup.Separator = New LiveCharts.Wpf.Separator
        ' A one-minute separator is 600,000,000 ticks, since one tick is 100 ns.
        XAxisSetup.Separator.Step = TimeSpan.FromMinutes(1).Ticks
        XAxisSetup.Title = "Local time"

        CartesianChartPacketLoss.AxisX.Clear()
        CartesianChartPacketLoss.AxisX.Add(XAxisSetup)

        ' ============= End of chart setup in the main diag windows thread ============

        SetAxisLimits(Date.Now)

        ' Matches the index 0 selection that follows; setting SelectedIndex raises the combo
        ' handlers.
        LoggingMode = LoggingModes.LOG_MODE_LIVE

        ComboBoxTimePeriod.SelectedIndex = 0
        ComboBoxLoggingMode.SelectedIndex = 0

        ' ===========================================================================
        ' Parameters and methods for the Chart updater thread
        ChartUpdaterThread = New Thread(New ThreadStart(AddressOf FunctionChartUpdater))
        ' A thread object is built here but not started. ButtonStartRadioTest_Click creates and
        ' starts a fresh one on each test start.
        DiagDataBuffer = New ConcurrentQueue(Of DiagDataSet)
        ChartDataBuffer = New List(Of DiagDataSet)
        ChartUpdaterTick = 0
        IsThreadActive = False
        LatestDiagDataSet = New DiagDataSet


        ' ==========================================================================

    End Sub

    ''' <summary>
    ''' Loops while IsThreadActive is True, polling the queue without sleeping. Each dequeued record
    ''' becomes LatestDiagDataSet. With logging on, live modes batch it for the chart, and file
    ''' modes write it to the log.
    ''' </summary>
    Private Sub FunctionChartUpdater()

        While IsThreadActive

            If RadioTestStatus = True Then

                If DiagDataBuffer.Count > 0 Then

                    Dim NewData As New DiagDataSet

                    ' TryDequeue leaves NewData as Nothing if another consumer emptied the queue
                    ' between the Count check and the dequeue.
                    DiagDataBuffer.TryDequeue(NewData)

                    If NewData Is Nothing Then Continue While

                    ' ==================================================
                    '   Chart Flow Control
                    ' ==================================================

                    LatestDiagDataSet = New DiagDataSet(NewData)

                    ' The copy is taken so the UI timer reads a record that the updater no longer
                    ' mutates.
                    If LatestDiagDataSet Is Nothing Then Continue While

                    If LoggingStatus Then

                        ' ==================================================
                        ' Chart creation
                        ' ==================================================

                        If LoggingMode = LoggingModes.LOG_MODE_LIVE Or LoggingMode = LoggingModes.LOG_MODE_FILE_LIVE Then

                            ' Records are pushed into ChartModel in batches instead of one at a
                            ' time. The flush happens on any record that arrives while
                            ' ChartUpdaterTick is a multiple of 10, for example while the tick is
                            ' 20. Records arriving at ticks 21 to 29 wait in the buffer.
                            ChartDataBuffer.Add(NewData)

                            If ChartUpdaterTick Mod 10 = 0 Then

                                ChartModel.AddRange(ChartDataBuffer)

                                ChartDataBuffer.Clear()

                            End If

                        End If

                        ' ==================================================
                        ' File Creation
                        ' ==================================================

                        If LoggingMode = LoggingModes.LOG_MODE_FILE Or LoggingMode = LoggingModes.LOG_MODE_FILE_LIVE Then

                            ' Each line is "seconds since 1970-01-01;qValue;loss" followed by
                            ' CRLF.
                            If IsFirstLogEntry Then
                                WriteToLog((NewData.time - New DateTime(1970, 1, 1, 0, 0, 0)).TotalSeconds.ToString & ";" & NewData.qValue.ToString & ";" & NewData.loss.ToString & vbCrLf)
                                IsFirstLogEntry = False
                            Else

                                ' Only changes are logged, and each change writes both the
                                ' previous record and the new one so the step keeps its shape. For
                                ' example, loss 5 at t1, t2, t3 and 9 at t4 gives t1;5, then t3;5
                                ' and t4;9. Either write may rotate the file.
                                If LastDiag.loss <> NewData.loss Or LastDiag.qValue <> NewData.qValue Then

                                    WriteToLog((LastDiag.time - New DateTime(1970, 1, 1, 0, 0, 0)).TotalSeconds.ToString & ";" & LastDiag.qValue.ToString & ";" & LastDiag.loss.ToString & vbCrLf)
                                    WriteToLog((NewData.time - New DateTime(1970, 1, 1, 0, 0, 0)).TotalSeconds.ToString & ";" & NewData.qValue.ToString & ";" & NewData.loss.ToString & vbCrLf)

                                End If

                            End If

                            ' Updated on every record, not only on written ones, so the line
                            ' before a change carries the latest timestamp of the flat run.
                            LastDiag = NewData

                        End If

                    End If

                End If

            End If

        End While

    End Sub


    ''' <summary>
    ''' Shows a sliding window from 180 seconds before the given time to 1 second after it,
    ''' expressed in ticks to match the X values.
    ''' </summary>
    Private Sub SetAxisLimits(ByVal now As DateTime)
        CartesianChartPacketLoss.AxisX(0).MaxValue = now.Ticks + TimeSpan.FromSeconds(1).Ticks
        CartesianChartPacketLoss.AxisX(0).MinValue = now.Ticks - TimeSpan.FromSeconds(180).Ticks
    End Sub

    ''' <summary>
    ''' Opens the selected port at 115200 baud and tries host mode up to four times with 500 ms
    ''' pauses. It then reads configuration blocks 1, 7 and 9, and each read must return 1. Any
    ''' failure throws into the catch, which shows the port error and closes the port.
    ''' </summary>
    Private Sub ComboBoxCOMPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCOMPort.SelectedIndexChanged

        Dim Counter As Integer = 0

        ButtonStartRadioTest.Enabled = False
        ButtonStopRadioTest.Enabled = False

        LabelDeviceTypeValue.Text = ""

        LabelDeviceTypeValue.Text = GlobalDeviceName

        ' A new SerialPort replaces whatever slot 0 held. ButtonStartRadioTest_Click reopens this
        ' same object.
        SerialInterface(0) = New SerialPort

        SerialInterface(0).BaudRate = 115200
        SerialInterface(0).PortName = ComboBoxCOMPort.SelectedItem

        Try
            SerialInterface(0).Open()

            For i As Integer = 0 To 3
                If EnableHostMode() Then
                    Exit For
                Else
                    Counter = i
                    System.Threading.Thread.Sleep(500)
                End If
            Next

            If Counter = 3 Then
            End If

            ' The three reads are nested so the first one that fails stops the probe.
            If ReadConfiguration(1, 0, 0) = 1 Then
                If ReadConfiguration(7, 0, 0) = 1 Then
                    If ReadConfiguration(9, 0, 0) = 1 Then
                    Else
                        MessageBox.Show("Error reading DATAEAGLE at " & SerialInterface(FormMainTemplate.CurrentForm).PortName)
                        LabelDiagStatus.Text = "Device read error"
                        Throw New Exception
                    End If
                Else
                    MessageBox.Show("Error reading DATAEAGLE at " & SerialInterface(FormMainTemplate.CurrentForm).PortName)
                    LabelDiagStatus.Text = "Device read error"
                    Throw New Exception
                End If
            Else
                MessageBox.Show("Error reading DATAEAGLE at " & SerialInterface(FormMainTemplate.CurrentForm).PortName)
                LabelDiagStatus.Text = "Device read error"
                Throw New Exception
            End If

            ' Builds the device type from bytes 6 to 9 of block 1. The serial number comes from
            ' bytes 6 to 12 of block 6, and the version from bytes 0 to 3 of block 6, each byte
            ' taken as a character.
            DeviceType = Chr(de_konfig_buf1(6, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf1(7, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf1(8, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf1(9, FormMainTemplate.CurrentForm))
            DeviceSerialNumber = Chr(de_konfig_buf6(6, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(7, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(8, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(9, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(10, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(11, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(12, FormMainTemplate.CurrentForm))
            DeviceVersion = Chr(de_konfig_buf6(0, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(1, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(2, FormMainTemplate.CurrentForm)) & Chr(de_konfig_buf6(3, FormMainTemplate.CurrentForm))

            LabelDeviceTypeValue.Text = ""
            LabelDeviceTypeValue.Text = GlobalDeviceName & " " & DeviceType

            ' Compares ASCII codes, where 49 is "1", 52 is "4", 55 is "7" and 56 is "8". A version
            ' whose first character is above "1" passes. So does one starting "1" followed by "8"
            ' or higher, or "1", "7" or higher with its fourth character at least "4"; the third
            ' character is not checked.
            If (Asc(DeviceVersion(0)) >= 49 And Asc(DeviceVersion(1)) >= 55 And Asc(DeviceVersion(3)) >= 52) Or (Asc(DeviceVersion(0)) >= 49 And Asc(DeviceVersion(1)) >= 56) Or Asc(DeviceVersion(0)) > 49 Then 'version ge 1.7.4
                ' Byte 5 of block 1 equal to 0 marks the master side, the only side on which the
                ' test can be started.
                If de_konfig_buf1(5, FormMainTemplate.CurrentForm) = 0 Then
                    LabelDeviceTypeValue.Text &= " Master"
                    LabelDeviceTypeValue.Text &= " " & DeviceSerialNumber

                    NumericUpDownPartnerAddress.Enabled = True
                    ButtonStartRadioTest.Enabled = True
                    ButtonStopRadioTest.Enabled = False
                    LabelDiagStatus.Text = "Ready"

                    ' Picks the sensitivity marker and axis floor from the device type characters.
                    ' Other types keep the current values.
                    If DeviceType(1) = "7" And DeviceType(2) = "3" Then

                        RSSISectionValue = BLEReceiverSensitivity
                        RSSIYAxisMin = -120

                    ElseIf DeviceType(1) = "3" Then

                        RSSISectionValue = AmberReceiverSensitivity
                        RSSIYAxisMin = -130

                    End If

                    ' The axis and section already exist from Load, so they are updated in place
                    ' to move the marker and lower bound.
                    If RSSIYAxis IsNot Nothing Then

                        If RSSIYAxis.Sections.Count > 0 Then
                            RSSIYAxis.Sections(0).Value = RSSISectionValue
                            RSSIYAxis.Sections(0).Visibility = System.Windows.Visibility.Visible
                        End If

                        If CartesianChartPacketLoss.AxisY.Count > 1 Then
                            CartesianChartPacketLoss.AxisY(1).MinValue = RSSIYAxisMin
                        End If
                    End If
                Else
                    LabelDeviceTypeValue.Text &= " Slave"
                    LabelDeviceTypeValue.Text &= " " & DeviceSerialNumber

                    MessageBox.Show("Radio diagnostics can be activated only on the master side")
                    LabelDiagStatus.Text = "Radio diagnostics unavailable on slave."
                    Throw New Exception
                End If
            Else
                MessageBox.Show("Radio diagnostics is not available for this version")
                LabelDiagStatus.Text = "Radio diagnostics unavailable."
                Throw New Exception
            End If

        Catch ex As Exception
            ' Also reached after the device-specific message boxes above, so those cases show two
            ' messages.
            MessageBox.Show("The selected COM Port is not available or the DATAEAGLE is not reachable!" & vbCrLf & vbCrLf & "Please select a different port")
            If SerialInterface(0) IsNot Nothing Then
                If SerialInterface(0).IsOpen Then
                    SerialInterface(0).Close()
                End If
            End If
        End Try

        ' The port is closed even after a successful probe. Start reopens it when needed.
        If SerialInterface(0) IsNot Nothing Then
            If SerialInterface(0).IsOpen Then
                SerialInterface(0).Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' With a test running, the user can cancel the close, or confirm it, which sends the stop
    ''' command, ends the updater thread, stops logging and restores CurrentForm. Without a test,
    ''' active logging blocks the close.
    ''' </summary>
    Private Sub FormRadioDiagnostics_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        If RadioTestStatus = True Then

            Dim Response = MessageBox.Show("Radio test in progress!!" & vbCrLf & vbCrLf & "Do you still want to close this window?", "Radio Test Active", MessageBoxButtons.YesNo, MessageBoxIcon.Error)

            If Response = DialogResult.No Then
                e.Cancel = True
            ElseIf Response = DialogResult.Yes Then

                ' Sends the stop command so the device is not left streaming diagnostics after the
                ' window closes.
                ButtonStopRadioTest_Click(Me, EventArgs.Empty)

                IsThreadActive = False
                If LoggingStatus Then DeactivateLogging()
                FormMainTemplate.CurrentForm = TempCurrentForm

                If SerialInterface(0) IsNot Nothing Then
                    If SerialInterface(0).IsOpen Then
                        SerialInterface(0).Close()
                    End If
                End If

            End If
        Else
            ' Logging must be switched off by the user first; the close is cancelled.
            If LoggingStatus = True Then
                MessageBox.Show("Logging in progress!! Please stop the logging to close the window", "Logging Active", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            Else
                IsThreadActive = False
                FormMainTemplate.CurrentForm = TempCurrentForm

                If SerialInterface(0) IsNot Nothing Then
                    If SerialInterface(0).IsOpen Then
                        SerialInterface(0).Close()
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends AA 23 01 plus the partner address and waits up to 600 ms for a 3-byte reply. The reply
    ''' must echo AA, 01 and the partner address. Only then are the data handler, the updater thread
    ''' and the chart timer started.
    ''' </summary>
    Private Sub ButtonStartRadioTest_Click(sender As Object, e As EventArgs) Handles ButtonStartRadioTest.Click

        Dim Counter As Integer
        Dim I As Integer
        Dim StartRadioTestCommand(3) As Byte

        StartRadioTestCommand(0) = &HAA
        StartRadioTestCommand(1) = &H23 '001 00 011 - 001 = 01 = con_Timer | 00 = VSC Diag Start  | 011 = DEDA_KOMMANDO
        StartRadioTestCommand(2) = &H1
        StartRadioTestCommand(3) = Convert.ToByte(NumericUpDownPartnerAddress.Value)

        Try

            ComboBoxCOMPort.Enabled = False

            ' The probe in ComboBoxCOMPort_SelectedIndexChanged leaves the port closed, so it is
            ' opened here.
            If SerialInterface(0).IsOpen = False Then
                SerialInterface(0).Open()
            End If

            For I = 0 To 3
                If EnableHostMode() Then
                    Exit For
                Else
                    Counter = I
                    System.Threading.Thread.Sleep(500)
                End If
            Next

            If Counter = 3 Then
            End If

            HostMode(0) = 2
            Send_Break()

            SerialInterface(0).Write(StartRadioTestCommand, 0, StartRadioTestCommand.Length)

            ' Spins until the output buffer is empty, so the reply wait below starts after the
            ' command has left.
            While SerialInterface(0).BytesToWrite > 0
            End While

            ' Polls up to six times at 100 ms for the three reply bytes.
            For I = 0 To 5
                If SerialInterface(0).BytesToRead < 3 Then
                    System.Threading.Thread.Sleep(100)
                Else
                    Exit For
                End If
            Next

            If SerialInterface(0).BytesToRead >= 3 Then
                ProcessSerial(3, False)
            Else
                Throw New Exception
            End If
            ' de_rec[0] = Start|CMD - de_rec[1] = Device ID High - de_rec[2] = Device ID Low - de_rec[3] = User number - de_rec[4] = Checksum high - de_rec[5] = Checksum Low
            If de_rec(0, 0) = &HAA And de_rec(1, 0) = &H1 And de_rec(2, 0) = NumericUpDownPartnerAddress.Value Then
                RadioTestStatus = True
                ' The handler is attached only after the reply has been read through
                ' ProcessSerial. Otherwise its ReadExisting could consume the acknowledgement
                ' bytes.
                AddHandler SerialInterface(0).DataReceived, New SerialDataReceivedEventHandler(AddressOf SerialDataHandler)
            Else
                Throw New Exception
            End If

            ' ===================================================================================
            ' New Chart updater thread flow control
            ' ===================================================================================

            IsThreadActive = True

            ' A Thread object cannot be restarted, so each test start gets a new one.
            ChartUpdaterThread = New Thread(New ThreadStart(AddressOf FunctionChartUpdater))
            ChartUpdaterThread.Start()

            TimerChartUpdate.Enabled = True

            ButtonStartRadioTest.Enabled = False
            ButtonStopRadioTest.Enabled = True
            NumericUpDownPartnerAddress.Enabled = False

        Catch ex As Exception
            MessageBox.Show("Error when starting Radio Test")
            If SerialInterface(0) IsNot Nothing Then
                If SerialInterface(0).IsOpen Then
                    SerialInterface(0).Close()
                End If
            End If

            ComboBoxCOMPort.Enabled = True
            IsThreadActive = False
            ' Abort stops an updater thread that may have started before the failure.
            If ChartUpdaterThread.IsAlive Then ChartUpdaterThread.Abort()
        End Try

    End Sub

    ''' <summary>
    ''' Cuts the incoming text into frames that begin with ESC (0x1B) and are complete at 37
    ''' characters or at the next ESC. Each frame's digit groups are parsed into a DiagDataSet and
    ''' queued on DiagDataBuffer. Parse errors are swallowed so one bad frame does not stop later
    ''' ones.
    ''' </summary>
    Private Sub SerialDataHandler(sender As Object, e As EventArgs)
        Dim indata As String
        Dim RxByteNo As Integer = -1
        Dim SerialPort As SerialPort

        SerialPort = CType(sender, SerialPort)

        ' ReadExisting takes everything buffered, which may hold part of a frame, one frame or
        ' several.
        indata = SerialPort.ReadExisting()

        If RadioTestStatus = True Then
            Try

                Dim i = 0
                While (i < indata.Length)
                    ' Position of the next frame start at or after i.
                    RxByteNo = indata.IndexOf(ChrW(&H1B), i)

                    ' When a frame is already in progress, text up to the next ESC completes it.
                    ' Without an ESC, the whole remainder is appended and the loop ends.
                    If CurrentLine.Length <> 0 Then 'This is not the first part of the string
                        If (RxByteNo <> -1) Then 'blocked
                            CurrentLine = CurrentLine + indata.Substring(i, RxByteNo - i)
                            ' Leaves i on the ESC, so after this frame is processed the next pass
                            ' starts the new frame there.
                            i = i + (RxByteNo - i)
                            LineStatus = True
                        Else
                            CurrentLine = CurrentLine + indata.Substring(i)
                            i = indata.Length
                        End If
                    Else
                        ' With no frame in progress, text before the first ESC is skipped. If a
                        ' second ESC follows, exactly one frame is cut out and i jumps to that
                        ' second ESC.
                        If (RxByteNo <> -1) Then
                            Dim rxByteNo2 = indata.IndexOf(ChrW(&H1B), RxByteNo + 1)

                            If rxByteNo2 <> -1 Then
                                CurrentLine = CurrentLine + indata.Substring(RxByteNo, rxByteNo2 - RxByteNo)
                                i = rxByteNo2 'simulate start of next frame
                            Else
                                CurrentLine = CurrentLine + indata.Substring(RxByteNo)
                                i = indata.Length
                            End If
                        Else
                            CurrentLine = CurrentLine + indata.Substring(i)
                            i = indata.Length
                        End If
                    End If

                    System.Diagnostics.Debug.WriteLine(Date.Now & CurrentLine)

                    ' A frame is complete at exactly 37 characters even if no following ESC has
                    ' arrived yet.
                    If CurrentLine.Length = 37 Then
                        LineStatus = True
                    End If

                    ' Over-long text cannot be a valid frame and is discarded.
                    If CurrentLine.Length > 37 Then
                        LineStatus = False
                        CurrentLine = String.Empty
                    End If


                    If LineStatus Then

                        'regular expression split by any non digit character
                        Dim dataParts = Regex.Split(CurrentLine, "\D+")
                        'end regular expression split

                        If (dataParts IsNot Nothing) Then
                            ' Splitting on non-digit runs yields an empty first element, because
                            ' the frame begins with ESC. The numbers therefore start at index 1,
                            ' and a frame ending in a non-digit adds an empty last element.
                            If (dataParts.Length <> 0 And dataParts.Length >= 4) Then 'at least 4 chunks in log

                                Dim HotDiag = New DiagDataSet

                                If dataParts.Length = 3 Then
                                    HotDiag.time = DateTime.Now
                                    HotDiag.kanal = -1
                                    HotDiag.counter = Integer.Parse(dataParts(1))
                                    HotDiag.qValue = -120
                                    HotDiag.min = -1
                                    HotDiag.loss = -1

                                ElseIf dataParts.Length = 5 Then
                                    HotDiag.time = DateTime.Now
                                    HotDiag.kanal = -1
                                    HotDiag.counter = Integer.Parse(dataParts(1))
                                    HotDiag.qValue = Integer.Parse(dataParts(2)) * -1
                                    HotDiag.min = Integer.Parse(dataParts(3))
                                    HotDiag.loss = Integer.Parse(dataParts(4))

                                ElseIf dataParts.Length = 6 Then
                                    ' For example, digit groups 12, 345, 67, 3 and 2 give six
                                    ' parts. That yields kanal 12, counter 345, qValue -67, min 3
                                    ' and loss 2; qValue is stored negated.
                                    HotDiag.time = DateTime.Now
                                    HotDiag.kanal = Integer.Parse(dataParts(1))
                                    HotDiag.counter = Integer.Parse(dataParts(2))
                                    HotDiag.qValue = Integer.Parse(dataParts(3)) * -1
                                    HotDiag.min = Integer.Parse(dataParts(4))
                                    HotDiag.loss = Integer.Parse(dataParts(5))

                                Else

                                    ' Any other part count produces a placeholder record with -1
                                    ' fields and qValue -120.
                                    HotDiag.time = DateTime.Now
                                    HotDiag.kanal = -1
                                    HotDiag.counter = -1
                                    HotDiag.qValue = -120
                                    HotDiag.min = -1
                                    HotDiag.loss = -1

                                End If


                                ' Queues the record if its counter differs from the last queued
                                ' one or its timestamp is later.
                                If LastDiagRx.counter <> HotDiag.counter Or LastDiagRx.time < HotDiag.time Then

                                    DiagDataBuffer.Enqueue(HotDiag)

                                    LastDiagRx = HotDiag

                                End If
                            End If

                            ' Also reached when there are fewer than four parts, so a short frame
                            ' is dropped and framing restarts.
                            LineStatus = False
                            CurrentLine = String.Empty
                        End If
                    End If
                End While

            Catch ex As Exception
                ' eat it
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Detaches the frame handler first so it cannot consume the reply. It then sends AA 23 00 00
    ''' and expects AA 00 00 back, after which RadioTestStatus and IsThreadActive are cleared and
    ''' the updater loop ends.
    ''' </summary>
    Private Sub ButtonStopRadioTest_Click(sender As Object, e As EventArgs) Handles ButtonStopRadioTest.Click

        Dim Counter As Integer
        Dim I As Integer
        Dim StopRadioTestCommand(3) As Byte

        StopRadioTestCommand(0) = &HAA
        StopRadioTestCommand(1) = &H23 '001 00 011 - 001 = 01 = con_Timer | 00 = VSC Diag Start  | 011 = DEDA_KOMMANDO
        StopRadioTestCommand(2) = &H0
        StopRadioTestCommand(3) = &H0

        Try

            ' CurrentForm is 0 while this form is open, so this is the same port object as
            ' SerialInterface(0).
            RemoveHandler SerialInterface(FormMainTemplate.CurrentForm).DataReceived, AddressOf SerialDataHandler

            If SerialInterface(0).IsOpen = False Then
                SerialInterface(0).Open()
            End If

            For I = 0 To 3
                If EnableHostMode() Then
                    Exit For
                Else
                    Counter = I
                    System.Threading.Thread.Sleep(500)
                End If
            Next

            If Counter = 3 Then
            End If

            HostMode(0) = 2
            Send_Break()

            SerialInterface(FormMainTemplate.CurrentForm).Write(StopRadioTestCommand, 0, StopRadioTestCommand.Length)

            While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0
            End While

            For I = 0 To 5
                If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead < 3 Then
                    System.Threading.Thread.Sleep(100)
                Else
                    Exit For
                End If
            Next

            If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 3 Then
                ProcessSerial(3, False)
            Else
                Throw New Exception
            End If

            ' The acknowledgement must be AA followed by two zero bytes; anything else is treated
            ' as a failed stop.
            If de_rec(0, 0) = &HAA And de_rec(1, 0) = &H0 And de_rec(2, 0) = &H0 Then
                RadioTestStatus = False
                IsThreadActive = False
            Else
                Throw New Exception
            End If

            ButtonStartRadioTest.Enabled = True
            ButtonStopRadioTest.Enabled = False

            LabelChannelValue.Text = "N/A"
            LabelPacketCounterValue.Text = "N/A"
            LabelQValue.Text = "N/A"
            LabelMinValue.Text = "N/A"
            LabelLossValue.Text = "N/A"

            NumericUpDownPartnerAddress.Enabled = True

            ' Stopping the timer also stops the timer-driven polling of the port.
            TimerChartUpdate.Enabled = False

        Catch ex As Exception
            MessageBox.Show("Error when stopping Radio test!. Please restart DATAEAGLE to resume normal operation")
            If SerialInterface(0).IsOpen Then
                SerialInterface(0).Close()
            End If
        End Try

        ComboBoxCOMPort.Enabled = True

    End Sub

    ''' <summary>
    ''' In viewer mode, choosing a folder immediately refreshes the list of log files.
    ''' </summary>
    Private Sub ButtonBrowse_Click(sender As Object, e As EventArgs) Handles ButtonBrowse.Click

        Dim FileDialog As New FolderBrowserDialog

        If FileDialog.ShowDialog = DialogResult.OK Then
            TextBoxFolderPath.Text = FileDialog.SelectedPath
            If LoggingMode = LoggingModes.LOG_MODE_VIEWER Then
                ButtonRefreshLogBrowser_Click(Nothing, EventArgs.Empty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' In the file modes, checks the folder and picks a rotation period: index 0 is 1 hour, index 1
    ''' is 4 hours, anything else 1 hour. It then opens a new log under a subfolder named after the
    ''' device serial number. In live mode it only switches LoggingStatus on.
    ''' </summary>
    Private Sub ActivateLogging()

        If LoggingMode = LoggingModes.LOG_MODE_FILE Or LoggingMode = LoggingModes.LOG_MODE_FILE_LIVE Then

            If Directory.Exists(TextBoxFolderPath.Text.Trim) = False Then
                MessageBox.Show("The selected folder does not exist", "Radio Diag Logging", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            CurrentLogFileSize = 0

            Select Case ComboBoxTimePeriod.SelectedIndex
                Case 0
                    MaxLogFilePeriod = TimeSpan.FromHours(1)
                Case 1
                    MaxLogFilePeriod = TimeSpan.FromHours(4)
                Case Else
                    MaxLogFilePeriod = TimeSpan.FromHours(1)
            End Select

            Try
                ' Logs go to <folder>\<serial number>\RadioTest_yyyy_MM_dd_HH_mm_ss.rdd, created
                ' when missing.
                CurrentLogFolderPath = TextBoxFolderPath.Text & "\" & DeviceSerialNumber

                If Directory.Exists(CurrentLogFolderPath) = False Then
                    Directory.CreateDirectory(CurrentLogFolderPath)
                End If

                CurrentLogFileTime = Now
                CurrentLogFileName = CurrentLogFolderPath & "\" & "RadioTest_" & CurrentLogFileTime.ToString("yyyy_MM_dd_HH_mm_ss") & ".rdd"

                logFileWriter = New StreamWriter(CurrentLogFileName, False)

                IsFirstLogEntry = True

                TextBoxFolderPath.Enabled = False
                ButtonBrowse.Enabled = False

            Catch ex As Exception
                MessageBox.Show("Error when initializing Logging system", "Logging error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Resets the button state and closes any writer already opened; LoggingStatus
                ' stays False.
                DeactivateLogging()
                Exit Sub
            End Try
        End If

        ' Not reached when the folder is missing or the writer cannot be created, which lets the
        ' caller test LoggingStatus for success.
        LoggingStatus = True

        ButtonToggleLogging.BackColor = Drawing.Color.Red
        ButtonToggleLogging.Text = "Logging ON"

    End Sub

    ''' <summary>
    ''' Called from the updater thread. Holding LogWriterLock keeps DeactivateLogging from closing
    ''' the writer mid-write. In file modes it rotates to a new file once MaxLogFilePeriod has
    ''' passed since the current file was opened.
    ''' </summary>
    Private Sub WriteToLog(ByVal logstring As String)
        Try
            SyncLock LogWriterLock
                ' Logging may have been switched off between the caller's check and taking the
                ' lock.
                If LoggingStatus = False Then Exit Sub

                If LoggingMode = LoggingModes.LOG_MODE_FILE Or LoggingMode = LoggingModes.LOG_MODE_FILE_LIVE Then

                    ' For example, with a 1-hour period, a file opened at 10:00:00 is closed on
                    ' the first write after 11:00:00, and the new file is named with that time.
                    If Now - CurrentLogFileTime > MaxLogFilePeriod Then
                        logFileWriter.Close()

                        CurrentLogFileSize = 0

                        CurrentLogFileTime = Now

                        ' Makes the next record start the new file unconditionally, so each file
                        ' opens with a data point.
                        IsFirstLogEntry = True

                        logFileWriter = New StreamWriter(CurrentLogFolderPath & "\" & "RadioTest_" & CurrentLogFileTime.ToString("yyyy_MM_dd_HH_mm_ss") & ".rdd", False)
                    End If
                End If

                logFileWriter.Write(logstring)
                logFileWriter.Flush()
            End SyncLock
        Catch ex As Exception

            ' Runs on the updater thread, so DeactivateLogging marshals its UI changes.
            MessageBox.Show("Error when writing log file", "Logging Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DeactivateLogging()

        End Try
    End Sub

    ''' <summary>
    ''' Clears LoggingStatus and closes the writer under the lock, then restores the logging button
    ''' and folder controls through Invoke. This works whether it is called from the UI thread or
    ''' the updater thread.
    ''' </summary>
    Private Sub DeactivateLogging()

        SyncLock LogWriterLock
            LoggingStatus = False

            If logFileWriter IsNot Nothing Then
                logFileWriter.Close()
            End If
        End SyncLock

        ' Invoke is needed because this method can run on the updater thread after a write error.
        ButtonToggleLogging.Invoke(New MethodInvoker(Sub()
                                                         ButtonToggleLogging.BackColor = Drawing.Color.Green
                                                         ButtonToggleLogging.Text = "Logging OFF"
                                                         If LoggingMode = LoggingModes.LOG_MODE_FILE Or LoggingMode = LoggingModes.LOG_MODE_FILE_LIVE Then
                                                             TextBoxFolderPath.Enabled = True
                                                             ButtonBrowse.Enabled = True
                                                         End If
                                                     End Sub))
    End Sub

    Private Sub ButtonToggleLogging_Click(sender As Object, e As EventArgs) Handles ButtonToggleLogging.Click
        If LoggingStatus Then
            DeactivateLogging()
            ComboBoxLoggingMode.Enabled = True
        Else
            ActivateLogging()
            ' The mode list stays locked only if ActivateLogging actually switched logging on.
            ComboBoxLoggingMode.Enabled = Not LoggingStatus
        End If
    End Sub

    ''' <summary>
    ''' Shows the panels for the chosen mode. Live modes reset the X separator to one minute. The
    ''' file modes call ChartModel.Reset, and viewer mode calls ChartModel.Clear and disables the
    ''' logging button.
    ''' </summary>
    Private Sub ComboBoxLoggingMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxLoggingMode.SelectedIndexChanged
        If ComboBoxLoggingMode.SelectedIndex = LoggingModes.LOG_MODE_LIVE Then
            LoggingMode = LoggingModes.LOG_MODE_LIVE
            TableLayoutPanelLogTimePeriod.Visible = False
            TableLayoutPanelLogFolder.Visible = False
            TableLayoutPanelLogBrowser.Visible = False
            PanelChart.Visible = True
            CartesianChartPacketLoss.AxisX(0).Separator.Step = TimeSpan.FromMinutes(1).Ticks
            ButtonToggleLogging.Enabled = True
            ChartModel.Reset()
        ElseIf ComboBoxLoggingMode.SelectedIndex = LoggingModes.LOG_MODE_FILE Then
            LoggingMode = LoggingModes.LOG_MODE_FILE
            TableLayoutPanelLogTimePeriod.Visible = True
            TableLayoutPanelLogFolder.Visible = True
            TableLayoutPanelLogBrowser.Visible = False
            PanelChart.Visible = False
            ButtonToggleLogging.Enabled = True
            ChartModel.Reset()
        ElseIf ComboBoxLoggingMode.SelectedIndex = LoggingModes.LOG_MODE_FILE_LIVE Then
            LoggingMode = LoggingModes.LOG_MODE_FILE_LIVE
            TableLayoutPanelLogTimePeriod.Visible = True
            TableLayoutPanelLogFolder.Visible = True
            TableLayoutPanelLogBrowser.Visible = True
            PanelChart.Visible = True
            CartesianChartPacketLoss.AxisX(0).Separator.Step = TimeSpan.FromMinutes(1).Ticks
            ButtonToggleLogging.Enabled = True
            ChartModel.Reset()
        ElseIf ComboBoxLoggingMode.SelectedIndex = LoggingModes.LOG_MODE_VIEWER Then
            LoggingMode = LoggingModes.LOG_MODE_VIEWER
            TableLayoutPanelLogTimePeriod.Visible = False
            TableLayoutPanelLogFolder.Visible = True
            TableLayoutPanelLogBrowser.Visible = True
            PanelChart.Visible = True
            ButtonToggleLogging.Enabled = False
            ChartModel.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Formats supplied values for the labels: a negative channel shows "--", negative counter, min
    ''' or loss show blank, and q is shown as given.
    ''' </summary>
    Private Sub WriteTextTLabel(ByVal channel As Integer, ByVal counter As Integer, ByVal q As Integer, ByVal min As Integer, ByVal loss As Integer)

        If channel >= 0 Then
            LabelChannelValue.Text = channel.ToString()
        Else
            LabelChannelValue.Text = "--"
        End If

        If counter >= 0 Then
            LabelPacketCounterValue.Text = counter.ToString()
        Else
            LabelPacketCounterValue.Text = ""
        End If

        If q >= 0 Then
            LabelQValue.Text = q.ToString()
        Else
            LabelQValue.Text = q.ToString()
        End If

        If min >= 0 Then
            LabelMinValue.Text = min.ToString()
        Else
            LabelMinValue.Text = ""
        End If

        If loss >= 0 Then
            LabelLossValue.Text = loss.ToString()
        Else
            LabelLossValue.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Same formatting as the overload, read from LatestDiagDataSet, which the updater thread
    ''' replaces with a fresh copy for each record.
    ''' </summary>
    Private Sub WriteTextTLabel()

        If LatestDiagDataSet Is Nothing Then Exit Sub

        If LatestDiagDataSet.kanal >= 0 Then
            LabelChannelValue.Text = LatestDiagDataSet.kanal.ToString()
        Else
            LabelChannelValue.Text = "--"
        End If

        If LatestDiagDataSet.counter >= 0 Then
            LabelPacketCounterValue.Text = LatestDiagDataSet.counter.ToString()
        Else
            LabelPacketCounterValue.Text = ""
        End If

        If LatestDiagDataSet.qValue >= 0 Then
            LabelQValue.Text = LatestDiagDataSet.qValue.ToString()
        Else
            LabelQValue.Text = LatestDiagDataSet.qValue.ToString()
        End If

        If LatestDiagDataSet.min >= 0 Then
            LabelMinValue.Text = LatestDiagDataSet.min.ToString()
        Else
            LabelMinValue.Text = ""
        End If

        If LatestDiagDataSet.loss >= 0 Then
            LabelLossValue.Text = LatestDiagDataSet.loss.ToString()
        Else
            LabelLossValue.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' Lists the *.rdd files directly in the chosen folder, not in the serial-number subfolders
    ''' that logging writes to. Item 0 is a prompt, and each file appears as its parsed timestamp.
    ''' </summary>
    Private Sub ButtonRefreshLogBrowser_Click(sender As Object, e As EventArgs) Handles ButtonRefreshLogBrowser.Click
        Dim searchLogPath As String = TextBoxFolderPath.Text
        ComboBoxLogBrowser.Enabled = True
        ComboBoxLogBrowser.Items.Clear()

        If Directory.Exists(searchLogPath) Then
            Dim files() As String = Directory.GetFiles(searchLogPath, "*.rdd")

            If files.Length = 0 Then
                ComboBoxLogBrowser.Items.Add("No Log files found")
                ComboBoxLogBrowser.SelectedIndex = 0
                ComboBoxLogBrowser.Enabled = False
            Else
                ComboBoxLogBrowser.Items.Add("Select a log file to view")
                For Each foundFile As String In files
                    'Parse files found
                    Dim fileName As String = Path.GetFileNameWithoutExtension(foundFile)

                    Dim foundDateTime As DateTime
                    ' Substring(10) drops the 10-character "RadioTest_" prefix. Both
                    ' four-digit-year and two-digit-year names are accepted, and names that fit
                    ' neither are left out of the list.
                    If DateTime.TryParseExact(fileName.Substring(10), "yyyy_MM_dd_HH_mm_ss", CultureInfo.CurrentUICulture, DateTimeStyles.None, foundDateTime) OrElse DateTime.TryParseExact(fileName.Substring(10), "yy_MM_dd_HH_mm_ss", CultureInfo.CurrentUICulture, DateTimeStyles.None, foundDateTime) Then
                        ComboBoxLogBrowser.Items.Add(foundDateTime.ToString("ddd dd MMM yyyy HH:mm:ss"))
                    End If

                Next
            End If
        Else
            ComboBoxLogBrowser.Items.Add("No Log files found")
            ComboBoxLogBrowser.SelectedIndex = 0
            ComboBoxLogBrowser.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turns the displayed timestamp back into a file name, trying the four-digit-year form and
    ''' then the two-digit-year form. It loads every valid line into ChartModel and fits the X axis
    ''' to the file's time span.
    ''' </summary>
    Private Sub ComboBoxLogBrowser_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxLogBrowser.SelectedIndexChanged

        ' Index 0 is the prompt or "No Log files found" item, not a file.
        If ComboBoxLogBrowser.SelectedIndex < 1 Then Exit Sub 'No file selected

        Dim LogFileSelected As String = CType(ComboBoxLogBrowser.SelectedItem, String)
        Dim selectedDateTime As DateTime

        ' The same format string that built the list item parses it back into the date used in the
        ' file name.
        Dim dateParseSuccess As Boolean = DateTime.TryParseExact(LogFileSelected, "ddd dd MMM yyyy HH:mm:ss", CultureInfo.CurrentUICulture, DateTimeStyles.None, selectedDateTime)

        Try

            If dateParseSuccess = True Then

                Dim LogFileName As String
                Dim LogFilePath As String
                Dim fullFilePath As String


                LogFileName = "RadioTest_" & selectedDateTime.ToString("yyyy_MM_dd_HH_mm_ss") & ".rdd"
                LogFilePath = TextBoxFolderPath.Text
                fullFilePath = Path.Combine(LogFilePath, LogFileName)

                If File.Exists(fullFilePath) = False Then 'Check old file name with 2 digits for the year
                    LogFileName = "RadioTest_" & selectedDateTime.ToString("yy_MM_dd_HH_mm_ss") & ".rdd"
                    fullFilePath = Path.Combine(LogFilePath, LogFileName)
                    If File.Exists(fullFilePath) = False Then
                        MessageBox.Show("Error finding selected file")
                        Exit Sub
                    End If
                End If

                ' LastDiag is reset here so the first line's loss and time comparisons start from
                ' a fresh record.
                ChartModel.Clear() ' Clear current model and load from file
                LastDiag = New DiagDataSet

                Using LogFileReader As New StreamReader(fullFilePath)

                Dim LogParts() As String
                Dim LogData As DiagDataSet

                Dim firstner As Boolean = True

                Dim startTime As DateTime

                Dim AddBuffer As New List(Of DiagDataSet)

                While LogFileReader.EndOfStream = False
                    Dim LineRead As String = LogFileReader.ReadLine()

                    ' Lines without exactly three fields are skipped.
                    LogParts = LineRead.Split(";"c)

                    If LogParts.Length = 3 Then

                        LogData = New DiagDataSet

                        ' Rebuilds the time by adding the logged seconds to 1970-01-01.
                        LogData.time = New DateTime(1970, 1, 1, 0, 0, 0, 0, DateTimeKind.Utc)
                        LogData.time = LogData.time.AddSeconds(Double.Parse(LogParts(0)))
                        LogData.qValue = Convert.ToInt32(LogParts(1))
                        LogData.loss = Convert.ToInt32(LogParts(2))

                        ' Lines repeating the previous loss at the same or an earlier time are
                        ' dropped.
                        If LastDiag.loss <> LogData.loss Or LastDiag.time < LogData.time Then
                            AddBuffer.Add(LogData)
                            LastDiag = LogData
                        End If

                        If firstner Then
                            startTime = LogData.time
                            firstner = False
                        End If
                    End If
                End While

                ' AppendRange runs once for the whole file, not per line.
                If AddBuffer.Count Then
                    ChartModel.AppendRange(AddBuffer)
                End If

                ' The axis is padded by 100 ms on each side of the first and last kept records.
                CartesianChartPacketLoss.AxisX(0).MaxValue = LastDiag.time.Ticks + TimeSpan.FromMilliseconds(100).Ticks
                CartesianChartPacketLoss.AxisX(0).MinValue = startTime.Ticks - TimeSpan.FromMilliseconds(100).Ticks

                Dim LogFileLength As TimeSpan = LastDiag.time - startTime

                ' Hours is the hour component of the span, not its total. For example, a file
                ' covering 2 h 40 min gives 2 and a 30-minute step, and one under an hour gives
                ' 10-minute steps.
                If LogFileLength.Hours = 0 Then
                    CartesianChartPacketLoss.AxisX(0).Separator.Step = TimeSpan.FromMinutes(10).Ticks
                ElseIf LogFileLength.Hours <= 3 Then
                    CartesianChartPacketLoss.AxisX(0).Separator.Step = TimeSpan.FromMinutes(30).Ticks
                ElseIf LogFileLength.Hours >= 4 Then
                    CartesianChartPacketLoss.AxisX(0).Separator.Step = TimeSpan.FromHours(1).Ticks
                End If
                End Using

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Draws the chart panel into a bitmap and saves it in the format chosen in the dialog.
    ''' </summary>
    Private Sub ToolStripMenuItemSaveAsImage_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemSaveAsImage.Click

        Dim img As Bitmap = New Bitmap(PanelChart.Width, PanelChart.Height)
        PanelChart.DrawToBitmap(img, New Rectangle(0, 0, img.Width, img.Height))

        Dim saveFileDialog As SaveFileDialog = New SaveFileDialog()
        saveFileDialog.Filter = "JPeg Image|*.jpg|Bitmap Image|*.bmp|Gif Image|*.gif"
        saveFileDialog.RestoreDirectory = True
        saveFileDialog.FileName = "UnknownPlot"

        If saveFileDialog.ShowDialog() = DialogResult.OK Then

            If saveFileDialog.FileName <> String.Empty Then

                Dim fs = CType(saveFileDialog.OpenFile(), FileStream)

                ' FilterIndex is 1-based: 1 is JPEG, 2 is BMP and 3 is GIF, in the order of the
                ' Filter string.
                Select Case saveFileDialog.FilterIndex
                    Case 1
                        img.Save(fs, ImageFormat.Jpeg)
                        Exit Select
                    Case 2
                        img.Save(fs, ImageFormat.Bmp)
                        Exit Select
                    Case 3
                        img.Save(fs, ImageFormat.Gif)
                        Exit Select
                End Select

                fs.Close()
            End If
        End If
        img.Dispose()
    End Sub

    ''' <summary>
    ''' Polls the port on each tick in addition to DataReceived, then advances ChartUpdaterTick.
    ''' Every tenth tick it updates the labels and, while live logging, slides the axis window to
    ''' the current time.
    ''' </summary>
    Private Sub TimerChartUpdate_Tick(sender As Object, e As EventArgs) Handles TimerChartUpdate.Tick
        If SerialInterface(0).IsOpen AndAlso SerialInterface(0).BytesToRead > 0 Then SerialDataHandler(SerialInterface(0), e) ' Mono raises no DataReceived
        ChartUpdaterTick += 1
        ' The same modulus decides when the updater thread flushes ChartDataBuffer, so chart data
        ' and display refresh move together.
        If ChartUpdaterTick Mod 10 = 0 Then
            ' ===================================================
            '   Chart Updater - Display update
            '   and buffer to chart model
            ' ===================================================
            WriteTextTLabel()
            If LoggingStatus Then
                If LoggingMode = LoggingModes.LOG_MODE_LIVE Or LoggingMode = LoggingModes.LOG_MODE_FILE_LIVE Then
                    SetAxisLimits(DateTime.Now)
                End If
            End If
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Calls ChartModel.Reset, the same call the mode selector makes for the live and file modes.
    ''' </summary>
    Private Sub ToolStripMenuItemClearData_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemClearData.Click
        ChartModel.Reset()
    End Sub
End Class
