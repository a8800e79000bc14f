' A serial terminal window. The user picks a COM port and an optional log file, and Connect opens
' the port at 115200 baud, sends a break-like zero byte and a fixed start sequence. Keystrokes go
' out as characters or escape sequences. Serialread decodes incoming bytes with a small state
' machine whose state lives in terminal_pos between calls, writing into the shared Display buffer
' and, when logging, into Filestream. Timer1_Tick moves Display into RichTextBox1 on the UI thread
' and calls Serialread itself, both under SyncLock Display.
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.IO.Pipes
Imports System.IO
Imports System.Runtime.CompilerServices

Public Class FormTerminal

    ''' <summary>
    ''' Name handed to SerialPort1.PortName on connect; it is replaced on load, on refresh and when
    ''' a combo item is chosen.
    ''' </summary>
    Private Port As String = "COM1"
    Private Data As Byte
    ''' <summary>
    ''' Decoder state kept between calls, so an escape or CR LF pair split across two reads is still
    ''' recognized: 0 plain text, 1 after ESC, 2 after ESC [, 3 after CR, 4 after ESC [ d, 5 after
    ''' 0xAA.
    ''' </summary>
    Private terminal_pos As Integer = 0
    ''' <summary>
    ''' Slots 0 to 9999 hold decoded characters; slot 10000 is a flag that a clear-screen sequence
    ''' arrived, so Timer1_Tick replaces the box's text instead of appending.
    ''' </summary>
    Private Display(10000) As Char
    ''' <summary>
    ''' Next free slot in Display; reset to 0 by a clear sequence and after each timer pass.
    ''' </summary>
    Private Display_pos As Integer = 0
    Private Display_del As Boolean = False


    ''' <summary>
    ''' A save dialog, so the user can name a new log file.
    ''' </summary>
    Private OpenFileDialog1 As New System.Windows.Forms.SaveFileDialog
    Private Filename As String
    ''' <summary>
    ''' Set only by a successful logged connect. Example: connect with log.txt sets it, disconnect,
    ''' connect again with log.txt, and the overwrite prompt appears.
    ''' </summary>
    Private Filename_old As String
    Private Filestream As FileStream
    ''' <summary>
    ''' Set by CheckBox1; Serialread writes to Filestream only while it is True.
    ''' </summary>
    Private Log As Boolean

    Delegate Sub SetTextCallback(ByVal [text] As String)
    ''' <summary>
    ''' Called from another thread, this re-invokes itself on the UI thread through Invoke and
    ''' waits, since the RichTextBox may only be touched by its own thread.
    ''' </summary>
    Private Sub SetText(ByVal [text] As String)
        If Me.RichTextBox1.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.Invoke(d, New Object() {[text]})
        Else
            Me.RichTextBox1.AppendText([text])
        End If
    End Sub

    Delegate Sub Setcoursorhomecallback()
    ''' <summary>
    ''' Same marshalling as SetText, but it clears the box.
    ''' </summary>
    Private Sub SetCursorhome()
        If Me.RichTextBox1.InvokeRequired Then
            Dim d As New Setcoursorhomecallback(AddressOf SetCursorhome)
            Me.Invoke(d)
        Else
            Me.RichTextBox1.Clear()
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'errechnen und setzen der Version
        Me.Text = String.Format(Me.Text, My.Application.Info.ProductName, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        'Laden des Icon
        Me.Icon = My.Resources.ProductIcon


        'verfügbare Schnittstellen abfragen
        Dim ports As String() = SerialPort.GetPortNames()
        'Combobox leeren
        Me.CB_Ports.Items.Clear()
        'verfügbare Schnittsellen an Combobox übergeben
        For Each port As String In ports
            Me.CB_Ports.Items.Add(port)
        Next
        'Combobox aktualisierung 
        'kontrolle ob vorherige com port noch vorhanden ist
        Me.Button2.Enabled = False
        ' With no selected text, the port suggested by DravoRix.testPort goes into both the box
        ' and Port; otherwise the stored Port is shown again.
        If CB_Ports.SelectedText = Nothing Then
            'Wenn nicht vorhanden erste com port aktivieren
            Me.CB_Ports.Text = DravoRix.testPort(FormMainTemplate.CurrentForm)
            Me.Port = DravoRix.testPort(FormMainTemplate.CurrentForm)
        Else
            'wenn vorhanden mit vorherigem aktivieren
            Me.CB_Ports.Text = Me.Port
            Me.Port = Me.Port
        End If

        'Festlegen der BaudRate
        Me.SerialPort1.BaudRate = 115200
        'StatusLabel im StatusStrip säubern und auf Standard setzen
        Me.ToolStripStatusLabel1.Text = "Please select COM Port"

    End Sub

    Private Sub Form1_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        'wen Formular close schließen wir die com schnittstelle
        Me.SerialPort1.Close()
        ' The log stream exists only after a file was chosen or a logged connect, hence the check.
        If Filestream IsNot Nothing Then Filestream.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Öffnen der COM Schnittstelle zum CVM 
        Dim Set_Sys As Boolean = False
        Dim Port_set As Boolean = False
        Dim Syscmd() As Byte = New Byte() {&HAA, &H1}
        Dim Syscmd2() As Byte = New Byte() {&HAA, &H55, &HAA, &H66}
        Dim porte() As String = SerialPort.GetPortNames()
        Dim data(1) As Byte
        Dim error_message As Boolean
        ' In Visual Basic a string also equals Nothing when it is empty, so an empty Port stops
        ' here too.
        If Port = Nothing Then
            ShowMessageBox("Please select COM Port!", MsgBoxStyle.OkOnly, "")


        Else
            Try
                ' A bad name shows a message but does not end the method; the loop below decides
                ' whether to go on.
                SerialPort1.PortName = Port 'kontrolle ob com port angesprochen werden kann
            Catch ex As Exception
                ShowMessageBox(ex.Message.ToString(), MsgBoxStyle.OkOnly, "")
            End Try


            ' Connect proceeds only if the port name is among those present right now.
            For Each PortName In porte
                If PortName = SerialPort1.PortName Then
                    Port_set = True
                End If
            Next


            If (CheckBox1.Checked = True) And (Filename = Nothing) Then 'datei auswahl kontrolle
                Port_set = False
                ShowMessageBox("Please select logfile", MsgBoxStyle.OkOnly, "")
            End If
            ' Filename_old equals Filename only after an earlier connect logged to this same file;
            ' Cancel here blocks the connect.
            If (CheckBox1.Checked = True) And (Filename <> Nothing) And (Filename_old = Filename) Then 'kontrollle ob datei überschrieben werden kann
                If Windows.Forms.DialogResult.Cancel = ShowMessageBox("File exists! Overwrite?", MsgBoxStyle.OkCancel, "") Then

                    Port_set = False
                End If
            End If
            If Port_set = True Then
                If (CheckBox1.Checked = True And Filename <> Nothing) Then
                    ' The stream from B_File_Click or an earlier connect is closed and the file
                    ' deleted, so the log restarts empty; errors, such as no stream yet, are
                    ' ignored.
                    Try
                        Filestream.Close()
                        File.Delete(Filename)
                    Catch ex As Exception
                    End Try


                    Try
                        ' If the log file cannot be opened the method returns before the port is
                        ' opened, so nothing is left half connected.
                        Filestream = File.OpenWrite(Filename)
                        Filename_old = Filename
                        Filestream.Position = 0
                    Catch ex As Exception


                        ShowMessageBox("Error" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "")
                        Exit Sub
                    End Try
                End If
                Try
                    ' The timer starts only once the port is open, because Timer1_Tick reads from
                    ' it.
                    Me.SerialPort1.Open()
                    Set_Sys = True
                    Timer1.Start()
                Catch ex As Exception
                    Beep()
                    ShowMessageBox("Error opening COM Port" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "")
                    error_message = True
                End Try
                ' Controls are locked only after a successful open, so a failed open leaves the
                ' form ready for another try.
                If Set_Sys = True Then 'erst wenn der Port erfolgreich geöffnet wurde keine Lust mehr abzufragen
                    Button1.Enabled = False
                    Button2.Enabled = True
                    CheckBox1.Enabled = False
                    TB_Filename.Enabled = False
                    B_File.Enabled = False
                    ' Break goes out first, then the fixed four-byte sequence at 115200, since
                    ' Send_Break restores the rate before returning.
                    Send_Break()
                    SerialPort1.Write(Syscmd2, 0, Syscmd2.Length)
                    Me.ToolStripStatusLabel1.Text = "Connected"
                    Me.RichTextBox1.Clear()
                    Me.RichTextBox1.AppendText("Waiting for keypress")
                End If
            End If
        End If


    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Ports.SelectedIndexChanged
        ' SelectedItem is an Object and is converted to String here.
        Port = CB_Ports.SelectedItem ' Gewählte com port
        ToolStripStatusLabel1.Text = "Please connect " & GlobalDeviceName & " to PC and press <Connect>" ' Info ins Status Label
    End Sub

    ''' <summary>
    ''' Runs on a worker thread, not the UI thread. It only fills Display; Timer1_Tick moves that
    ''' buffer into the RichTextBox. Both hold the lock on Display while they use it.
    ''' </summary>
    Private Sub Serialread(ByVal sender As Object, ByVal e As System.EventArgs) Handles SerialPort1.DataReceived 'routine die ausgelöst wird wenn com daten ankommen
        ' Any exception is swallowed, which ends the rest of this read pass; characters already
        ' decoded stay in Display.
        Try ' auffangen von überlauf bzw falscher zuwesenheit vom serialport
            ' Held for the whole drain so Timer1_Tick never copies or zeroes Display halfway
            ' through a write.
            SyncLock Display
                While (SerialPort1.BytesToRead > 0) ' solange daten am Serialport ankommen

                    ' Only bytes already buffered are read, so the loop does not wait for more.
                    Dim _data As Byte = SerialPort1.ReadByte
                    Select Case terminal_pos
                        Case 0
                            If _data = &H1B Then
                                terminal_pos = 1
                            ElseIf _data = &HD Then
                                terminal_pos = 3
                            ElseIf _data = &H84 Then
                                If Log = True Then
                                    Filestream.WriteByte(&HE4)
                                End If
                                Display(Display_pos) = Chr(&HE4)
                                Display_pos += 1
                            ElseIf _data = &HAA Then
                                _data = 0
                                terminal_pos = 5
                            Else
                                If Log = True Then
                                    Filestream.WriteByte(_data)
                                End If
                                ' Chr maps bytes above 0x7F through the system's ANSI code page.
                                Display(Display_pos) = Chr(_data)
                                Display_pos += 1
                                _data = 0
                                terminal_pos = 0
                            End If
                        Case 1
                            If _data = &H5B Then
                                terminal_pos = 2
                            Else
                                _data = 0
                                terminal_pos = 0
                            End If
                        Case 2
                            ' ESC [ H resets the write position and raises the clear flag, so text
                            ' decoded earlier in this pass is dropped and the box will be
                            ' replaced.
                            If _data = &H48 Then
                                Display_pos = 0

                                Display(10000) = "1"
                                terminal_pos = 0
                            ElseIf _data = &H64 Then
                                terminal_pos = 4
                            Else
                                _data = 0
                                terminal_pos = 0
                            End If
                        ' Only CR LF becomes a line break. It is stored as one vbLf and logged as CR
                        ' LF. A byte after a lone CR is dropped.
                        Case 3
                            If _data = &HA Then
                                Display(Display_pos) = vbLf
                                If Log = True Then
                                    Filestream.WriteByte(&HD)
                                    Filestream.WriteByte(&HA)
                                End If
                                Display_pos += 1
                            End If
                            terminal_pos = 0
                        Case 4
                            ' ESC [ d J gives the same clear as ESC [ H.
                            If _data = &H4A Then
                                Display_pos = 0
                                Display(10000) = "1"
                                terminal_pos = 0
                            End If
                        Case 5
                            ' Both branches do the same: the byte after 0xAA is discarded and
                            ' decoding returns to plain text.
                            If _data = &H55 Then
                                _data = 0
                                terminal_pos = 0
                            Else
                                _data = 0
                                terminal_pos = 0
                            End If

                        ' Covers any state value outside 0 to 5.
                        Case Else
                            terminal_pos = 0
                    End Select
                End While
            End SyncLock
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' At 57600 baud one bit lasts about 17.4 µs, so a start bit plus eight zero bits holds the
    ''' line low for roughly 156 µs, about twice as long as the same byte at 115200.
    ''' </summary>
    Private Sub Send_Break()
        Dim buff(0) As Byte, baudset As String
        ' The rate is saved as a string and converted back on restore.
        baudset = SerialPort1.BaudRate
        SerialPort1.BaudRate = "57600"
        SerialPort1.Write(buff, 0, 1)
        ' Busy-waits until the driver's output buffer is empty, so the rate is not switched back
        ' while the zero byte is still queued.
        While (SerialPort1.BytesToWrite > 0)
        End While
        SerialPort1.BaudRate = baudset
    End Sub

    Private Sub Eingabe(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RichTextBox1.KeyPress
        If SerialPort1.IsOpen Then
            Dim key As Char = e.KeyChar
            ' The character goes out through the port's text encoding; clearing KeyChar stops the
            ' box from inserting it, so the box shows only what the device sends.
            SerialPort1.Write(key)
            e.KeyChar = vbNullChar
        End If
    End Sub

    Private Sub Eingabe_pfeil(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RichTextBox1.KeyDown
        If SerialPort1.IsOpen Then
            Dim key As Byte
            Dim Syscmd1() As Byte = New Byte() {&H1B, &H5B, &H44} ' pfeil links
            Dim Syscmd2() As Byte = New Byte() {&H1B, &H5B, &H41} ' pfeil hoch
            Dim Syscmd3() As Byte = New Byte() {&H1B, &H5B, &H43} ' pfeil rechts
            Dim Syscmd4() As Byte = New Byte() {&H1B, &H5B, &H42} ' pfeil runter
            Dim Syscmd5() As Byte = New Byte() {&H1B, &H4F, &H50} ' F1
            Dim Syscmd6() As Byte = New Byte() {&H1B, &H4F, &H51} ' F2
            Dim Syscmd7() As Byte = New Byte() {&H5C}             ' F3
            Dim Syscmd8() As Byte = New Byte() {&H1B, &H4F, &H53} ' F4
            ' KeyCode is narrowed to a Byte and compared with numeric strings; in the Keys
            ' enumeration 37 to 40 are Left, Up, Right, Down and 112 to 115 are F1 to F4.
            key = e.KeyCode
            ' Each branch blocks the UI thread until the output buffer has drained.
            Select Case key
                Case Is = "37"
                    SerialPort1.Write(Syscmd1, 0, Syscmd1.Length)
                    While (SerialPort1.BytesToWrite > 0)
                    End While

                Case Is = "38"
                    SerialPort1.Write(Syscmd2, 0, Syscmd2.Length)
                    While (SerialPort1.BytesToWrite > 0)
                    End While
                Case Is = "39"
                    SerialPort1.Write(Syscmd3, 0, Syscmd3.Length)
                    While (SerialPort1.BytesToWrite > 0)
                    End While
                Case Is = "40"
                    SerialPort1.Write(Syscmd4, 0, Syscmd4.Length)
                    While (SerialPort1.BytesToWrite > 0)
                    End While

                Case Is = "112" 'Syscmd5
                    SerialPort1.Write(Syscmd5, 0, Syscmd5.Length)
                    While (SerialPort1.BytesToWrite > 0)
                    End While
                Case Is = "113" 'Syscmd6
                    SerialPort1.Write(Syscmd6, 0, Syscmd6.Length)
                    While (SerialPort1.BytesToWrite > 0)
                    End While
                Case Is = "114" 'Syscmd7
                    SerialPort1.Write(Syscmd7, 0, Syscmd7.Length)
                    While (SerialPort1.BytesToWrite > 0)
                    End While
                Case Is = "115" 'Syscmd8
                    SerialPort1.Write(Syscmd8, 0, Syscmd8.Length)
                    While (SerialPort1.BytesToWrite > 0)
                    End While

            End Select
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.SerialPort1.Close()
        ' Closing fails silently when no stream exists.
        Try
            Filestream.Close()

        Catch ex As Exception

        End Try

        Me.CheckBox1.Enabled = True
        ' The filename box comes back only if logging is still selected, matching
        ' CheckBox1_CheckedChanged.
        If Me.CheckBox1.Checked = True Then
            Me.TB_Filename.Enabled = True
        Else
            Me.TB_Filename.Enabled = False
        End If
        Me.B_File.Enabled = True

        ' Stops the polling read in Timer1_Tick; that read also checks IsOpen.
        Timer1.Stop()
        Me.ToolStripStatusLabel1.Text = "Please connect " & GlobalDeviceName & " to PC and press <Connect>"
        Me.Button1.Enabled = True
        Me.Button2.Enabled = False
    End Sub
    ''' <summary>
    ''' Runs every 200 ms on the UI thread. After each pass the whole buffer, flag included, is
    ''' zeroed and writing restarts at slot 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick ' Programm für CLS Funktionen und Anzeigen
        ' Serialread runs here too, before the lock is taken, so bytes are decoded even when
        ' DataReceived never fires.
        If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then Serialread(SerialPort1, e) ' Mono raises no DataReceived
        SyncLock Display
            ' Flag set: the box is replaced by the buffer, which acts as a clear screen, because
            ' Display_pos was reset when the clear sequence arrived.
            If Display(10000) <> Nothing Then
                RichTextBox1.Clear()
                RichTextBox1.AppendText(New String(Display))
                ' Zeroing every slot, the flag too, means the next pass starts empty and with no
                ' pending clear.
                For i As Integer = 0 To Display.Length - 1
                    Display(i) = Chr(0)
                Next
                Display_pos = 0
            Else
                ' Once the box passes 1,000,000 characters it is emptied before appending, so it
                ' cannot grow without limit.
                If RichTextBox1.TextLength > 1000000 Then
                    RichTextBox1.Clear()
                End If
                RichTextBox1.AppendText(New String(Display))
                For i As Integer = 0 To Display.Length - 1
                    Display(i) = Chr(0)
                Next
                Display_pos = 0
            End If
        End SyncLock
        ' Forces the box to repaint now rather than on the next idle message.
        RichTextBox1.Refresh()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Only sets the Log flag and control states; the file itself is opened by B_File_Click or
        ' on connect.
        If CheckBox1.Checked = True Then 'kontrolle von log anzeige und evt denn label/textbox freigeben , das die Datei geloggt wird 
            Label3.Enabled = True
            TB_Filename.Enabled = True
            B_File.Enabled = True
            Log = True
        Else
            Label3.Enabled = False
            TB_Filename.Enabled = False
            B_File.Enabled = False
            Log = False
        End If
    End Sub

    Private Sub B_File_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_File.Click
        ' FileName "*.txt" preseeds the dialog's name box.
        OpenFileDialog1.DefaultExt = "*.txt"
        OpenFileDialog1.Title = "Choose txt File ..."                   'choose File 
        OpenFileDialog1.FileName = "*.txt"
        OpenFileDialog1.Filter = "txt Files|*.txt"

        ' And evaluates both sides here; FileName is read after the dialog has closed.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK And OpenFileDialog1.FileName.Length > 0 Then
            Try
                ' The chosen file is deleted at once, so picking an existing file empties it even
                ' if no connect follows.
                File.Delete(OpenFileDialog1.FileName)
            Catch ex As Exception
            End Try
            Filename = OpenFileDialog1.FileName
            Me.TB_Filename.Text = Filename

            Try
                ' Closes any previous log stream; errors, such as no stream yet, are ignored.
                Filestream.Close()
            Catch ex As Exception
            End Try

            Try
                File.Delete(Filename)
                ' The stream is opened at selection time and is reopened, after another delete, by
                ' the next connect.
                Filestream = File.OpenWrite(Filename)
                Filestream.Position = 0
            Catch ex As Exception
                ShowMessageBox("Error" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "")
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Same port listing and selection as Form1_Load, without the title, icon or baud setup.
    ''' </summary>
    Private Sub ButtonRefresh_Click(sender As Object, e As EventArgs) Handles ButtonRefresh.Click
        'verfügbare Schnittstellen abfragen
        Dim ports As String() = SerialPort.GetPortNames()
        'Combobox leeren
        Me.CB_Ports.Items.Clear()
        'verfügbare Schnittsellen an Combobox übergeben
        For Each port As String In ports
            Me.CB_Ports.Items.Add(port)
        Next
        'Combobox aktualisierung 
        'kontrolle ob vorherige com port noch vorhanden ist
        Me.Button2.Enabled = False
        If CB_Ports.SelectedText = Nothing Then
            'Wenn nicht vorhanden erste com port aktivieren
            Me.CB_Ports.Text = DravoRix.testPort(FormMainTemplate.CurrentForm)
            Me.Port = DravoRix.testPort(FormMainTemplate.CurrentForm)
        Else
            'wenn vorhanden mit vorherigem aktivieren
            Me.CB_Ports.Text = Me.Port
            Me.Port = Me.Port
        End If
    End Sub
End Class
