' Shows the stored settings of one backplane module slot in a configuration dialog and writes the
' user's edits back into that slot's byte table. The caller sets ModuleType and ModuleIdx before
' showing the form. Load then picks one of five tables by ModuleIdx and fills the controls through
' a setup routine chosen by module type. The Leave and SelectedIndexChanged handlers write each
' edited value back into the same table, in the column CurrentForm. Row layout: 0 device, 1-2
' input size, 3-4 output size, 5 address, 6-9 baud rate, 10-11 receive timeout, multi-byte values
' high byte first.
Imports System.Runtime.CompilerServices
Imports DravoRix.FormMainTemplate

Public Class FormBackplaneConfigurevb
    ''' <summary>
    ''' Labels for the IO module device combo box, in the order of the index stored in row 0.
    ''' </summary>
    Private ModuleDeviceIO() As String = {
        "6IO/2AI/2AO (0-10V)",
        "4PI,6IO,2AI,2AO",
        "8IO Relais",
        "6IO,2AI,2AO (4-20mA)"
    }
    ''' <summary>
    ''' The position in this list is the module type number, so ModuleType 4 selects "IO Module".
    ''' </summary>
    Private ModuleTypeString() As String = {
        "Undefined",
        "Option Radio",
        "Option Cloud",
        "Option Pi",
        "IO Module",
        "Modbus RTU Server",
        "Custom"
    }
    ''' <summary>
    ''' Baud rates as text, so a decoded rate can be picked by matching its ToString form.
    ''' </summary>
    Private BaudrateString() As String = {
        "None",
        "1200",
        "2400",
        "4800",
        "9600",
        "19200",
        "38400",
        "57600",
        "115200",
        "187500",
        "230400",
        "500000",
        "750000",
        "1000000",
        "1500000"
    }
    Private FunctionCodeTable As DataTable
    Public ModuleType As Byte
    Public ModuleIdx As Byte
    ''' <summary>
    ''' The table chosen for ModuleIdx. It stays Nothing if Load exits early, and then every write
    ''' below fails inside its Try and is dropped.
    ''' </summary>
    Private source(,) As Byte

    Private Sub FormBackplaneConfigurevb_Load(sender As Object, e As EventArgs) Handles Me.Load
        ComboBoxModuleType.Items.Clear()
        ComboBoxModuleType.Items.AddRange(ModuleTypeString)
        ComboBoxBaudrate.Items.Clear()
        ComboBoxBaudrate.Items.AddRange(BaudrateString)

        ' Selecting a type here sets the SelectedIndex that the second Select Case below uses to
        ' choose a setup routine.
        If ModuleType <> -1 Then
            ComboBoxModuleType.SelectedIndex = ModuleType

        End If

        'dis neeeded form cloud config
        ComboBoxModuleType.Enabled = False
        ComboBoxModuleDevice.Enabled = False

        ' ModuleIdx 0 to 4 maps to the tables tbus1 to tbus5. Any other index leaves the controls
        ' as designed.
        Select Case ModuleIdx
            Case 0
                source = de_konfig_tbus1
            Case 1
                source = de_konfig_tbus2
            Case 2
                source = de_konfig_tbus3
            Case 3
                source = de_konfig_tbus4
            Case 4
                source = de_konfig_tbus5
            Case Else
                Exit Sub
        End Select

        ' Types 0 to 2 and types above 4 get no setup.
        Select Case ComboBoxModuleType.SelectedIndex
            Case 0
            Case 1
            Case 2
            Case 3
                SetupRPIDevice(source)
            Case 4
                SetupIODevice(source)


        End Select
    End Sub
    ''' <summary>
    ''' IO modules run with a fixed layout, so the sizes are zeroed and the baud rate, timeout and
    ''' Modbus grid are shown read-only.
    ''' </summary>
    Private Sub SetupIODevice(config As Byte(,))

        ComboBoxModuleDevice.Items.Clear()
        ComboBoxModuleDevice.Enabled = True
        ComboBoxModuleDevice.Items.Clear()

        ComboBoxModuleDevice.Items.AddRange(ModuleDeviceIO)
        ' Assigning the index raises SelectedIndexChanged, which writes the same value back to row
        ' 0.
        ComboBoxModuleDevice.SelectedIndex = config(0, CurrentForm)
        CheckBoxAutoConfig.Checked = True
        CheckBoxAutoConfig.Enabled = False
        CheckBoxAutoConfig_CheckedChanged(Me, EventArgs.Empty)

        NumericUpDownInputDataSize.Value = 0
        NumericUpDownInputDataSize.Enabled = False
        NumericUpDownOutputDataSize.Value = 0
        NumericUpDownOutputDataSize.Enabled = False

        ' An unset address defaults to the slot number. For example, ModuleIdx 2 gives address 3,
        ' and it is stored back into the table.
        If config(5, CurrentForm) = 0 Then config(5, CurrentForm) = ModuleIdx + 1
        NumericUpDownModuleAddress.Value = config(5, CurrentForm)

        ' Four bytes form a big-endian rate. The bytes 0, 1, 194, 0 give 65536 + 49664 = 115200.
        Dim _baudrate As Integer = (CUInt(config(6, CurrentForm)) << 24) + (CUInt(config(7, CurrentForm)) << 16) + (CUInt(config(8, CurrentForm)) << 8) + CUShort(config(9, CurrentForm))
        ' Zero means no rate stored, so 115200 is shown instead.
        If _baudrate = 0 Then _baudrate = 115200
        ComboBoxBaudrate.SelectedItem = _baudrate.ToString
        ComboBoxBaudrate.Enabled = False
        NumericUpDownRXTimoutMS.Value = 3000
        NumericUpDownRXTimoutMS.Enabled = False

        DataGridViewModbus.Enabled = False
        DataGridViewModbus.Visible = False

    End Sub

    ''' <summary>
    ''' Pi modules take their sizes, address, rate and timeout from the table. Any exception leaves
    ''' the controls partly filled.
    ''' </summary>
    Private Sub SetupRPIDevice(config As Byte(,))
        Try


            ComboBoxModuleDevice.Items.Clear()
            ComboBoxModuleDevice.Enabled = False

            ' Each size is two bytes, high byte first. The bytes 2, 0 give 512. A value above the
            ' box maximum is shown as that maximum.
            NumericUpDownInputDataSize.Value = ClampToBox(NumericUpDownInputDataSize, (CUShort(config(1, CurrentForm)) << 8) + CUShort(config(2, CurrentForm)))
            NumericUpDownOutputDataSize.Value = ClampToBox(NumericUpDownOutputDataSize, (CUShort(config(3, CurrentForm)) << 8) + CUShort(config(4, CurrentForm)))
            If config(5, CurrentForm) = 0 Then config(5, CurrentForm) = ModuleIdx + 1
            NumericUpDownModuleAddress.Value = config(5, CurrentForm)
            Dim _baudrate As Integer = (CUInt(config(6, CurrentForm)) << 24) + (CUInt(config(7, CurrentForm)) << 16) + (CUInt(config(8, CurrentForm)) << 8) + CUShort(config(9, CurrentForm))
            If _baudrate = 0 Then _baudrate = 115200
            ComboBoxBaudrate.SelectedItem = _baudrate.ToString

            ComboBoxBaudrate.Enabled = False

            ' The box accepts only 1000 to 10000 ms. A stored value outside that range is shown
            ' as the nearest limit.
            Dim _timeoutMS = (CUShort(config(10, CurrentForm)) << 8) + CUShort(config(11, CurrentForm))
            ' A stored zero means no timeout stored and is shown as 3000 ms.
            If _timeoutMS = 0 Then _timeoutMS = 3000
            NumericUpDownRXTimoutMS.Value = ClampToBox(NumericUpDownRXTimoutMS, _timeoutMS)
            NumericUpDownRXTimoutMS.Enabled = False
            CheckBoxAutoConfig.Checked = True
            CheckBoxAutoConfig_CheckedChanged(Me, EventArgs.Empty)
            CheckBoxAutoConfig.Enabled = False
            DataGridViewModbus.Enabled = False
            DataGridViewModbus.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Limits a value to the box's own Minimum and Maximum so that setting Value cannot raise an
    ''' out-of-range error.
    ''' </summary>
    Private Function ClampToBox(box As NumericUpDown, value As Decimal) As Decimal
        Return Math.Max(box.Minimum, Math.Min(box.Maximum, value))
    End Function

    Private Sub CheckBoxAutoConfig_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAutoConfig.CheckedChanged
        Try

            If CheckBoxAutoConfig.Checked Then
                NumericUpDownInputDataSize.Enabled = True
                NumericUpDownOutputDataSize.Enabled = True
            Else
                NumericUpDownInputDataSize.Enabled = False
                NumericUpDownOutputDataSize.Enabled = False

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub NumericUpDownInputDataSize_Leave(sender As Object, e As EventArgs) Handles NumericUpDownInputDataSize.Leave
        Try
            ' Splits the value into a high and a low byte. For example, 300 is stored as 1, 44.
            source(1, CurrentForm) = Convert.ToByte((Convert.ToInt64(NumericUpDownInputDataSize.Value) >> 8) And &HFF)
            source(2, CurrentForm) = Convert.ToByte(Convert.ToInt64(NumericUpDownInputDataSize.Value) And &HFF)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub NumericUpDownOutputDataSize_Leave(sender As Object, e As EventArgs) Handles NumericUpDownOutputDataSize.Leave
        Try
            source(3, CurrentForm) = Convert.ToByte((Convert.ToInt64(NumericUpDownOutputDataSize.Value) >> 8) And &HFF)
            source(4, CurrentForm) = Convert.ToByte(Convert.ToInt64(NumericUpDownOutputDataSize.Value) And &HFF)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub NumericUpDownModuleAddress_Leave(sender As Object, e As EventArgs) Handles NumericUpDownModuleAddress.Leave
        Try
            ' An address above 255 cannot become a byte. The conversion then fails and the old
            ' address stays in the table.
            source(5, CurrentForm) = Convert.ToByte(NumericUpDownModuleAddress.Value)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBoxModuleDevice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxModuleDevice.SelectedIndexChanged
        Try
            ' Clearing the list raises this event with index -1, which does not fit a byte. That
            ' write fails and is swallowed.
            source(0, CurrentForm) = ComboBoxModuleDevice.SelectedIndex

        Catch ex As Exception

        End Try
    End Sub

End Class
