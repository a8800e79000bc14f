<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ControlRadioBLEScan
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBoxBLEScanMode = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelBLEScanMode = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonGetStatus = New System.Windows.Forms.Button()
        Me.LabelScanStatus = New System.Windows.Forms.Label()
        Me.LabelScanDeviceFilterMode = New System.Windows.Forms.Label()
        Me.ComboBoxScanDeviceFilterMode = New System.Windows.Forms.ComboBox()
        Me.LabelConnectionMode = New System.Windows.Forms.Label()
        Me.ComboBoxConnectionMode = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanelScanConnection = New System.Windows.Forms.TableLayoutPanel()
        Me.NumericUpDownConnectionDuration = New System.Windows.Forms.NumericUpDown()
        Me.LabelConnectionDuration = New System.Windows.Forms.Label()
        Me.NumericUpDownConnectionFrequency = New System.Windows.Forms.NumericUpDown()
        Me.LabelConnectionInterval = New System.Windows.Forms.Label()
        Me.TableLayoutPanelScanDevice = New System.Windows.Forms.TableLayoutPanel()
        Me.NumericUpDownDeviceCountMAX = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxScanDeviceType = New System.Windows.Forms.ComboBox()
        Me.LabelMaxDeviceCount = New System.Windows.Forms.Label()
        Me.LabelDeviceType = New System.Windows.Forms.Label()
        Me.TableLayoutPanelIntervalConnection = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelNumberRecordsToDisconnect = New System.Windows.Forms.Label()
        Me.LabelRecordCharacteristic = New System.Windows.Forms.Label()
        Me.NumericUpDownRecordCounter = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRecordCharacteristic = New System.Windows.Forms.NumericUpDown()
        Me.GroupBoxMACAddressFilter = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBoxMACFilterType = New System.Windows.Forms.ComboBox()
        Me.LabelMACAddressFilterType = New System.Windows.Forms.Label()
        Me.TableLayoutPanelMACAddressPattern = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxAddressPattern = New System.Windows.Forms.TextBox()
        Me.GroupBoxScanNameFilter = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelDeviceNamePattern = New System.Windows.Forms.Label()
        Me.TextBoxDeviceNamePattern = New System.Windows.Forms.TextBox()
        Me.GroupBoxScanMACFilterList = New System.Windows.Forms.GroupBox()
        Me.DataGridViewBLEDeviceFilterTable = New System.Windows.Forms.DataGridView()
        Me.ColumnActivate = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnBLEMACAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnBLEDeviceType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnAdvancedSettings = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColumnStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBoxBLEScanMode.SuspendLayout()
        Me.FlowLayoutPanelBLEScanMode.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanelScanConnection.SuspendLayout()
        CType(Me.NumericUpDownConnectionDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownConnectionFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelScanDevice.SuspendLayout()
        CType(Me.NumericUpDownDeviceCountMAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelIntervalConnection.SuspendLayout()
        CType(Me.NumericUpDownRecordCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRecordCharacteristic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxMACAddressFilter.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanelMACAddressPattern.SuspendLayout()
        Me.GroupBoxScanNameFilter.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBoxScanMACFilterList.SuspendLayout()
        CType(Me.DataGridViewBLEDeviceFilterTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxBLEScanMode
        '
        Me.GroupBoxBLEScanMode.Controls.Add(Me.FlowLayoutPanelBLEScanMode)
        Me.GroupBoxBLEScanMode.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxBLEScanMode.Name = "GroupBoxBLEScanMode"
        Me.GroupBoxBLEScanMode.Size = New System.Drawing.Size(807, 1174)
        Me.GroupBoxBLEScanMode.TabIndex = 0
        Me.GroupBoxBLEScanMode.TabStop = False
        Me.GroupBoxBLEScanMode.Text = "BLE - Scan mode"
        '
        'FlowLayoutPanelBLEScanMode
        '
        Me.FlowLayoutPanelBLEScanMode.Controls.Add(Me.TableLayoutPanel1)
        Me.FlowLayoutPanelBLEScanMode.Controls.Add(Me.TableLayoutPanelScanConnection)
        Me.FlowLayoutPanelBLEScanMode.Controls.Add(Me.TableLayoutPanelScanDevice)
        Me.FlowLayoutPanelBLEScanMode.Controls.Add(Me.TableLayoutPanelIntervalConnection)
        Me.FlowLayoutPanelBLEScanMode.Controls.Add(Me.GroupBoxMACAddressFilter)
        Me.FlowLayoutPanelBLEScanMode.Controls.Add(Me.GroupBoxScanNameFilter)
        Me.FlowLayoutPanelBLEScanMode.Controls.Add(Me.GroupBoxScanMACFilterList)
        Me.FlowLayoutPanelBLEScanMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelBLEScanMode.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelBLEScanMode.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanelBLEScanMode.Name = "FlowLayoutPanelBLEScanMode"
        Me.FlowLayoutPanelBLEScanMode.Size = New System.Drawing.Size(801, 1155)
        Me.FlowLayoutPanelBLEScanMode.TabIndex = 3
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 157.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 484.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonGetStatus, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelScanStatus, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelScanDeviceFilterMode, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxScanDeviceFilterMode, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelConnectionMode, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxConnectionMode, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(788, 60)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'ButtonGetStatus
        '
        Me.ButtonGetStatus.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ButtonGetStatus.Location = New System.Drawing.Point(677, 3)
        Me.ButtonGetStatus.Name = "ButtonGetStatus"
        Me.ButtonGetStatus.Size = New System.Drawing.Size(108, 23)
        Me.ButtonGetStatus.TabIndex = 3
        Me.ButtonGetStatus.Text = "Read status"
        Me.ButtonGetStatus.UseVisualStyleBackColor = True
        '
        'LabelScanStatus
        '
        Me.LabelScanStatus.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelScanStatus.AutoSize = True
        Me.LabelScanStatus.Location = New System.Drawing.Point(694, 38)
        Me.LabelScanStatus.Name = "LabelScanStatus"
        Me.LabelScanStatus.Size = New System.Drawing.Size(91, 13)
        Me.LabelScanStatus.TabIndex = 4
        Me.LabelScanStatus.Text = "No devices found"
        '
        'LabelScanDeviceFilterMode
        '
        Me.LabelScanDeviceFilterMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelScanDeviceFilterMode.AutoSize = True
        Me.LabelScanDeviceFilterMode.Location = New System.Drawing.Point(3, 8)
        Me.LabelScanDeviceFilterMode.Name = "LabelScanDeviceFilterMode"
        Me.LabelScanDeviceFilterMode.Size = New System.Drawing.Size(118, 13)
        Me.LabelScanDeviceFilterMode.TabIndex = 2
        Me.LabelScanDeviceFilterMode.Text = "Scan device filter mode"
        '
        'ComboBoxScanDeviceFilterMode
        '
        Me.ComboBoxScanDeviceFilterMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxScanDeviceFilterMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxScanDeviceFilterMode.FormattingEnabled = True
        Me.ComboBoxScanDeviceFilterMode.Items.AddRange(New Object() {"Device name", "Bluetooth address"})
        Me.ComboBoxScanDeviceFilterMode.Location = New System.Drawing.Point(160, 4)
        Me.ComboBoxScanDeviceFilterMode.Name = "ComboBoxScanDeviceFilterMode"
        Me.ComboBoxScanDeviceFilterMode.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxScanDeviceFilterMode.TabIndex = 3
        '
        'LabelConnectionMode
        '
        Me.LabelConnectionMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionMode.AutoSize = True
        Me.LabelConnectionMode.Location = New System.Drawing.Point(3, 38)
        Me.LabelConnectionMode.Name = "LabelConnectionMode"
        Me.LabelConnectionMode.Size = New System.Drawing.Size(90, 13)
        Me.LabelConnectionMode.TabIndex = 5
        Me.LabelConnectionMode.Text = "Connection mode"
        '
        'ComboBoxConnectionMode
        '
        Me.ComboBoxConnectionMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxConnectionMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxConnectionMode.FormattingEnabled = True
        Me.ComboBoxConnectionMode.Items.AddRange(New Object() {"Off", "Automatic", "Command", "Interval"})
        Me.ComboBoxConnectionMode.Location = New System.Drawing.Point(160, 34)
        Me.ComboBoxConnectionMode.Name = "ComboBoxConnectionMode"
        Me.ComboBoxConnectionMode.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxConnectionMode.TabIndex = 6
        '
        'TableLayoutPanelScanConnection
        '
        Me.TableLayoutPanelScanConnection.ColumnCount = 2
        Me.TableLayoutPanelScanConnection.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.15947!))
        Me.TableLayoutPanelScanConnection.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.84053!))
        Me.TableLayoutPanelScanConnection.Controls.Add(Me.NumericUpDownConnectionDuration, 1, 1)
        Me.TableLayoutPanelScanConnection.Controls.Add(Me.LabelConnectionDuration, 0, 1)
        Me.TableLayoutPanelScanConnection.Controls.Add(Me.NumericUpDownConnectionFrequency, 1, 0)
        Me.TableLayoutPanelScanConnection.Controls.Add(Me.LabelConnectionInterval, 0, 0)
        Me.TableLayoutPanelScanConnection.Location = New System.Drawing.Point(3, 69)
        Me.TableLayoutPanelScanConnection.Name = "TableLayoutPanelScanConnection"
        Me.TableLayoutPanelScanConnection.RowCount = 2
        Me.TableLayoutPanelScanConnection.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelScanConnection.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelScanConnection.Size = New System.Drawing.Size(301, 64)
        Me.TableLayoutPanelScanConnection.TabIndex = 9
        '
        'NumericUpDownConnectionDuration
        '
        Me.NumericUpDownConnectionDuration.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownConnectionDuration.Location = New System.Drawing.Point(160, 37)
        Me.NumericUpDownConnectionDuration.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NumericUpDownConnectionDuration.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownConnectionDuration.Name = "NumericUpDownConnectionDuration"
        Me.NumericUpDownConnectionDuration.Size = New System.Drawing.Size(63, 20)
        Me.NumericUpDownConnectionDuration.TabIndex = 10
        Me.NumericUpDownConnectionDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownConnectionDuration.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'LabelConnectionDuration
        '
        Me.LabelConnectionDuration.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionDuration.AutoSize = True
        Me.LabelConnectionDuration.Location = New System.Drawing.Point(3, 40)
        Me.LabelConnectionDuration.Name = "LabelConnectionDuration"
        Me.LabelConnectionDuration.Size = New System.Drawing.Size(128, 13)
        Me.LabelConnectionDuration.TabIndex = 9
        Me.LabelConnectionDuration.Text = "Connection duration (sec)"
        '
        'NumericUpDownConnectionFrequency
        '
        Me.NumericUpDownConnectionFrequency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownConnectionFrequency.Location = New System.Drawing.Point(160, 5)
        Me.NumericUpDownConnectionFrequency.Maximum = New Decimal(New Integer() {10080, 0, 0, 0})
        Me.NumericUpDownConnectionFrequency.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownConnectionFrequency.Name = "NumericUpDownConnectionFrequency"
        Me.NumericUpDownConnectionFrequency.Size = New System.Drawing.Size(63, 20)
        Me.NumericUpDownConnectionFrequency.TabIndex = 8
        Me.NumericUpDownConnectionFrequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownConnectionFrequency.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'LabelConnectionInterval
        '
        Me.LabelConnectionInterval.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionInterval.AutoSize = True
        Me.LabelConnectionInterval.Location = New System.Drawing.Point(3, 8)
        Me.LabelConnectionInterval.Name = "LabelConnectionInterval"
        Me.LabelConnectionInterval.Size = New System.Drawing.Size(136, 13)
        Me.LabelConnectionInterval.TabIndex = 7
        Me.LabelConnectionInterval.Text = "Connection frequency (min)"
        '
        'TableLayoutPanelScanDevice
        '
        Me.TableLayoutPanelScanDevice.ColumnCount = 2
        Me.TableLayoutPanelScanDevice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.15947!))
        Me.TableLayoutPanelScanDevice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.84053!))
        Me.TableLayoutPanelScanDevice.Controls.Add(Me.NumericUpDownDeviceCountMAX, 1, 1)
        Me.TableLayoutPanelScanDevice.Controls.Add(Me.ComboBoxScanDeviceType, 1, 0)
        Me.TableLayoutPanelScanDevice.Controls.Add(Me.LabelMaxDeviceCount, 0, 1)
        Me.TableLayoutPanelScanDevice.Controls.Add(Me.LabelDeviceType, 0, 0)
        Me.TableLayoutPanelScanDevice.Location = New System.Drawing.Point(3, 139)
        Me.TableLayoutPanelScanDevice.Name = "TableLayoutPanelScanDevice"
        Me.TableLayoutPanelScanDevice.RowCount = 2
        Me.TableLayoutPanelScanDevice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelScanDevice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelScanDevice.Size = New System.Drawing.Size(301, 68)
        Me.TableLayoutPanelScanDevice.TabIndex = 10
        '
        'NumericUpDownDeviceCountMAX
        '
        Me.NumericUpDownDeviceCountMAX.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownDeviceCountMAX.Location = New System.Drawing.Point(160, 39)
        Me.NumericUpDownDeviceCountMAX.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownDeviceCountMAX.Name = "NumericUpDownDeviceCountMAX"
        Me.NumericUpDownDeviceCountMAX.Size = New System.Drawing.Size(63, 20)
        Me.NumericUpDownDeviceCountMAX.TabIndex = 10
        Me.NumericUpDownDeviceCountMAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownDeviceCountMAX.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'ComboBoxScanDeviceType
        '
        Me.ComboBoxScanDeviceType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxScanDeviceType.FormattingEnabled = True
        Me.ComboBoxScanDeviceType.Location = New System.Drawing.Point(160, 4)
        Me.ComboBoxScanDeviceType.Name = "ComboBoxScanDeviceType"
        Me.ComboBoxScanDeviceType.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxScanDeviceType.TabIndex = 12
        '
        'LabelMaxDeviceCount
        '
        Me.LabelMaxDeviceCount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelMaxDeviceCount.AutoSize = True
        Me.LabelMaxDeviceCount.Location = New System.Drawing.Point(3, 42)
        Me.LabelMaxDeviceCount.Name = "LabelMaxDeviceCount"
        Me.LabelMaxDeviceCount.Size = New System.Drawing.Size(103, 13)
        Me.LabelMaxDeviceCount.TabIndex = 11
        Me.LabelMaxDeviceCount.Text = "Device count (MAX)"
        '
        'LabelDeviceType
        '
        Me.LabelDeviceType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelDeviceType.AutoSize = True
        Me.LabelDeviceType.Location = New System.Drawing.Point(3, 8)
        Me.LabelDeviceType.Name = "LabelDeviceType"
        Me.LabelDeviceType.Size = New System.Drawing.Size(64, 13)
        Me.LabelDeviceType.TabIndex = 11
        Me.LabelDeviceType.Text = "Device type"
        '
        'TableLayoutPanelIntervalConnection
        '
        Me.TableLayoutPanelIntervalConnection.ColumnCount = 2
        Me.TableLayoutPanelIntervalConnection.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.14754!))
        Me.TableLayoutPanelIntervalConnection.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.85246!))
        Me.TableLayoutPanelIntervalConnection.Controls.Add(Me.LabelNumberRecordsToDisconnect, 0, 0)
        Me.TableLayoutPanelIntervalConnection.Controls.Add(Me.LabelRecordCharacteristic, 0, 1)
        Me.TableLayoutPanelIntervalConnection.Controls.Add(Me.NumericUpDownRecordCounter, 1, 0)
        Me.TableLayoutPanelIntervalConnection.Controls.Add(Me.NumericUpDownRecordCharacteristic, 1, 1)
        Me.TableLayoutPanelIntervalConnection.Location = New System.Drawing.Point(3, 213)
        Me.TableLayoutPanelIntervalConnection.Name = "TableLayoutPanelIntervalConnection"
        Me.TableLayoutPanelIntervalConnection.RowCount = 2
        Me.TableLayoutPanelIntervalConnection.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelIntervalConnection.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelIntervalConnection.Size = New System.Drawing.Size(305, 63)
        Me.TableLayoutPanelIntervalConnection.TabIndex = 8
        '
        'LabelNumberRecordsToDisconnect
        '
        Me.LabelNumberRecordsToDisconnect.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelNumberRecordsToDisconnect.AutoSize = True
        Me.LabelNumberRecordsToDisconnect.Location = New System.Drawing.Point(3, 8)
        Me.LabelNumberRecordsToDisconnect.Name = "LabelNumberRecordsToDisconnect"
        Me.LabelNumberRecordsToDisconnect.Size = New System.Drawing.Size(113, 13)
        Me.LabelNumberRecordsToDisconnect.TabIndex = 13
        Me.LabelNumberRecordsToDisconnect.Text = "Record counter (MAX)"
        '
        'LabelRecordCharacteristic
        '
        Me.LabelRecordCharacteristic.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRecordCharacteristic.AutoSize = True
        Me.LabelRecordCharacteristic.Location = New System.Drawing.Point(3, 40)
        Me.LabelRecordCharacteristic.Name = "LabelRecordCharacteristic"
        Me.LabelRecordCharacteristic.Size = New System.Drawing.Size(108, 13)
        Me.LabelRecordCharacteristic.TabIndex = 15
        Me.LabelRecordCharacteristic.Text = "Record characteristic"
        '
        'NumericUpDownRecordCounter
        '
        Me.NumericUpDownRecordCounter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownRecordCounter.Location = New System.Drawing.Point(159, 5)
        Me.NumericUpDownRecordCounter.Maximum = New Decimal(New Integer() {4294967, 0, 0, 0})
        Me.NumericUpDownRecordCounter.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownRecordCounter.Name = "NumericUpDownRecordCounter"
        Me.NumericUpDownRecordCounter.Size = New System.Drawing.Size(63, 20)
        Me.NumericUpDownRecordCounter.TabIndex = 14
        Me.NumericUpDownRecordCounter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownRecordCounter.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NumericUpDownRecordCharacteristic
        '
        Me.NumericUpDownRecordCharacteristic.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownRecordCharacteristic.Location = New System.Drawing.Point(159, 36)
        Me.NumericUpDownRecordCharacteristic.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownRecordCharacteristic.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownRecordCharacteristic.Name = "NumericUpDownRecordCharacteristic"
        Me.NumericUpDownRecordCharacteristic.Size = New System.Drawing.Size(63, 20)
        Me.NumericUpDownRecordCharacteristic.TabIndex = 14
        Me.NumericUpDownRecordCharacteristic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownRecordCharacteristic.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'GroupBoxMACAddressFilter
        '
        Me.GroupBoxMACAddressFilter.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxMACAddressFilter.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBoxMACAddressFilter.Location = New System.Drawing.Point(3, 285)
        Me.GroupBoxMACAddressFilter.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.GroupBoxMACAddressFilter.Name = "GroupBoxMACAddressFilter"
        Me.GroupBoxMACAddressFilter.Size = New System.Drawing.Size(352, 98)
        Me.GroupBoxMACAddressFilter.TabIndex = 7
        Me.GroupBoxMACAddressFilter.TabStop = False
        Me.GroupBoxMACAddressFilter.Text = "BLE Address filter"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanelMACAddressPattern)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(346, 79)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.83278!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.16722!))
        Me.TableLayoutPanel3.Controls.Add(Me.ComboBoxMACFilterType, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelMACAddressFilterType, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(299, 30)
        Me.TableLayoutPanel3.TabIndex = 4
        '
        'ComboBoxMACFilterType
        '
        Me.ComboBoxMACFilterType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxMACFilterType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMACFilterType.FormattingEnabled = True
        Me.ComboBoxMACFilterType.Items.AddRange(New Object() {"Address pattern", "Address list"})
        Me.ComboBoxMACFilterType.Location = New System.Drawing.Point(152, 4)
        Me.ComboBoxMACFilterType.Name = "ComboBoxMACFilterType"
        Me.ComboBoxMACFilterType.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxMACFilterType.TabIndex = 4
        '
        'LabelMACAddressFilterType
        '
        Me.LabelMACAddressFilterType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelMACAddressFilterType.AutoSize = True
        Me.LabelMACAddressFilterType.Location = New System.Drawing.Point(3, 8)
        Me.LabelMACAddressFilterType.Name = "LabelMACAddressFilterType"
        Me.LabelMACAddressFilterType.Size = New System.Drawing.Size(90, 13)
        Me.LabelMACAddressFilterType.TabIndex = 0
        Me.LabelMACAddressFilterType.Text = "Address filter type"
        '
        'TableLayoutPanelMACAddressPattern
        '
        Me.TableLayoutPanelMACAddressPattern.ColumnCount = 2
        Me.TableLayoutPanelMACAddressPattern.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.49833!))
        Me.TableLayoutPanelMACAddressPattern.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.50167!))
        Me.TableLayoutPanelMACAddressPattern.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanelMACAddressPattern.Controls.Add(Me.TextBoxAddressPattern, 1, 0)
        Me.TableLayoutPanelMACAddressPattern.Location = New System.Drawing.Point(3, 39)
        Me.TableLayoutPanelMACAddressPattern.Name = "TableLayoutPanelMACAddressPattern"
        Me.TableLayoutPanelMACAddressPattern.RowCount = 1
        Me.TableLayoutPanelMACAddressPattern.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelMACAddressPattern.Size = New System.Drawing.Size(299, 30)
        Me.TableLayoutPanelMACAddressPattern.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Address pattern"
        '
        'TextBoxAddressPattern
        '
        Me.TextBoxAddressPattern.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxAddressPattern.Location = New System.Drawing.Point(151, 5)
        Me.TextBoxAddressPattern.Name = "TextBoxAddressPattern"
        Me.TextBoxAddressPattern.Size = New System.Drawing.Size(145, 20)
        Me.TextBoxAddressPattern.TabIndex = 1
        '
        'GroupBoxScanNameFilter
        '
        Me.GroupBoxScanNameFilter.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBoxScanNameFilter.Location = New System.Drawing.Point(3, 389)
        Me.GroupBoxScanNameFilter.Name = "GroupBoxScanNameFilter"
        Me.GroupBoxScanNameFilter.Size = New System.Drawing.Size(352, 72)
        Me.GroupBoxScanNameFilter.TabIndex = 4
        Me.GroupBoxScanNameFilter.TabStop = False
        Me.GroupBoxScanNameFilter.Text = "Device name filter"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.16611!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.83389!))
        Me.TableLayoutPanel2.Controls.Add(Me.LabelDeviceNamePattern, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBoxDeviceNamePattern, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(4, 19)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(301, 37)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'LabelDeviceNamePattern
        '
        Me.LabelDeviceNamePattern.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelDeviceNamePattern.AutoSize = True
        Me.LabelDeviceNamePattern.Location = New System.Drawing.Point(3, 12)
        Me.LabelDeviceNamePattern.Name = "LabelDeviceNamePattern"
        Me.LabelDeviceNamePattern.Size = New System.Drawing.Size(106, 13)
        Me.LabelDeviceNamePattern.TabIndex = 0
        Me.LabelDeviceNamePattern.Text = "Device name pattern"
        '
        'TextBoxDeviceNamePattern
        '
        Me.TextBoxDeviceNamePattern.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxDeviceNamePattern.Location = New System.Drawing.Point(153, 8)
        Me.TextBoxDeviceNamePattern.Name = "TextBoxDeviceNamePattern"
        Me.TextBoxDeviceNamePattern.Size = New System.Drawing.Size(144, 20)
        Me.TextBoxDeviceNamePattern.TabIndex = 1
        '
        'GroupBoxScanMACFilterList
        '
        Me.GroupBoxScanMACFilterList.Controls.Add(Me.DataGridViewBLEDeviceFilterTable)
        Me.GroupBoxScanMACFilterList.Location = New System.Drawing.Point(3, 467)
        Me.GroupBoxScanMACFilterList.Name = "GroupBoxScanMACFilterList"
        Me.GroupBoxScanMACFilterList.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.GroupBoxScanMACFilterList.Size = New System.Drawing.Size(788, 681)
        Me.GroupBoxScanMACFilterList.TabIndex = 6
        Me.GroupBoxScanMACFilterList.TabStop = False
        Me.GroupBoxScanMACFilterList.Text = "Bluetooth address filter"
        '
        'DataGridViewBLEDeviceFilterTable
        '
        Me.DataGridViewBLEDeviceFilterTable.AllowUserToAddRows = False
        Me.DataGridViewBLEDeviceFilterTable.AllowUserToDeleteRows = False
        Me.DataGridViewBLEDeviceFilterTable.AllowUserToResizeColumns = False
        Me.DataGridViewBLEDeviceFilterTable.AllowUserToResizeRows = False
        Me.DataGridViewBLEDeviceFilterTable.ColumnHeadersHeight = 40
        Me.DataGridViewBLEDeviceFilterTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewBLEDeviceFilterTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnActivate, Me.ColumnBLEMACAddress, Me.ColumnBLEDeviceType, Me.ColumnAdvancedSettings, Me.ColumnStatus})
        Me.DataGridViewBLEDeviceFilterTable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewBLEDeviceFilterTable.Location = New System.Drawing.Point(6, 25)
        Me.DataGridViewBLEDeviceFilterTable.MultiSelect = False
        Me.DataGridViewBLEDeviceFilterTable.Name = "DataGridViewBLEDeviceFilterTable"
        Me.DataGridViewBLEDeviceFilterTable.RowHeadersVisible = False
        Me.DataGridViewBLEDeviceFilterTable.RowTemplate.Height = 30
        Me.DataGridViewBLEDeviceFilterTable.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridViewBLEDeviceFilterTable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewBLEDeviceFilterTable.Size = New System.Drawing.Size(768, 640)
        Me.DataGridViewBLEDeviceFilterTable.TabIndex = 2
        '
        'ColumnActivate
        '
        Me.ColumnActivate.FillWeight = 47.94521!
        Me.ColumnActivate.HeaderText = "Active?"
        Me.ColumnActivate.Name = "ColumnActivate"
        Me.ColumnActivate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnActivate.Width = 50
        '
        'ColumnBLEMACAddress
        '
        Me.ColumnBLEMACAddress.FillWeight = 155.9996!
        Me.ColumnBLEMACAddress.HeaderText = "Bluetooth address"
        Me.ColumnBLEMACAddress.Name = "ColumnBLEMACAddress"
        Me.ColumnBLEMACAddress.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnBLEMACAddress.Width = 163
        '
        'ColumnBLEDeviceType
        '
        Me.ColumnBLEDeviceType.DropDownWidth = 200
        Me.ColumnBLEDeviceType.HeaderText = "Device type"
        Me.ColumnBLEDeviceType.Items.AddRange(New Object() {"None", "General", "OBDALIX 2730 Slave", "OBDALIX X-treme IO", "Bosch CISS", "Bosch XDK Acc Sensor", "Bosch SCD", "Bosch SCD Shock counter", "TE U5600", "Kallisto", "OBDALIX Beacon"})
        Me.ColumnBLEDeviceType.Name = "ColumnBLEDeviceType"
        '
        'ColumnAdvancedSettings
        '
        Me.ColumnAdvancedSettings.FillWeight = 95.85704!
        Me.ColumnAdvancedSettings.HeaderText = ""
        Me.ColumnAdvancedSettings.Name = "ColumnAdvancedSettings"
        Me.ColumnAdvancedSettings.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnAdvancedSettings.Text = "Configuration"
        Me.ColumnAdvancedSettings.ToolTipText = "Click here to view/edit the device configuration"
        Me.ColumnAdvancedSettings.UseColumnTextForButtonValue = True
        '
        'ColumnStatus
        '
        Me.ColumnStatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnStatus.FillWeight = 68.18219!
        Me.ColumnStatus.HeaderText = "Status"
        Me.ColumnStatus.Name = "ColumnStatus"
        Me.ColumnStatus.ReadOnly = True
        '
        'ControlRadioBLEScan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxBLEScanMode)
        Me.Name = "ControlRadioBLEScan"
        Me.Size = New System.Drawing.Size(820, 1200)
        Me.GroupBoxBLEScanMode.ResumeLayout(False)
        Me.FlowLayoutPanelBLEScanMode.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanelScanConnection.ResumeLayout(False)
        Me.TableLayoutPanelScanConnection.PerformLayout()
        CType(Me.NumericUpDownConnectionDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownConnectionFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelScanDevice.ResumeLayout(False)
        Me.TableLayoutPanelScanDevice.PerformLayout()
        CType(Me.NumericUpDownDeviceCountMAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelIntervalConnection.ResumeLayout(False)
        Me.TableLayoutPanelIntervalConnection.PerformLayout()
        CType(Me.NumericUpDownRecordCounter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRecordCharacteristic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxMACAddressFilter.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanelMACAddressPattern.ResumeLayout(False)
        Me.TableLayoutPanelMACAddressPattern.PerformLayout()
        Me.GroupBoxScanNameFilter.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.GroupBoxScanMACFilterList.ResumeLayout(False)
        CType(Me.DataGridViewBLEDeviceFilterTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBoxBLEScanMode As GroupBox
    Friend WithEvents FlowLayoutPanelBLEScanMode As FlowLayoutPanel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents LabelScanDeviceFilterMode As Label
    Friend WithEvents ComboBoxScanDeviceFilterMode As ComboBox
    Friend WithEvents GroupBoxScanNameFilter As GroupBox
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents LabelDeviceNamePattern As Label
    Friend WithEvents TextBoxDeviceNamePattern As TextBox
    Friend WithEvents GroupBoxScanMACFilterList As GroupBox
    Friend WithEvents ButtonGetStatus As Button
    Friend WithEvents DataGridViewBLEDeviceFilterTable As DataGridView
    Friend WithEvents LabelScanStatus As Label
    Friend WithEvents GroupBoxMACAddressFilter As GroupBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents ComboBoxMACFilterType As ComboBox
    Friend WithEvents LabelMACAddressFilterType As Label
    Friend WithEvents TableLayoutPanelMACAddressPattern As TableLayoutPanel
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxAddressPattern As TextBox
    Friend WithEvents ColumnActivate As DataGridViewCheckBoxColumn
    Friend WithEvents ColumnBLEMACAddress As DataGridViewTextBoxColumn
    Friend WithEvents ColumnBLEDeviceType As DataGridViewComboBoxColumn
    Friend WithEvents ColumnAdvancedSettings As DataGridViewButtonColumn
    Friend WithEvents ColumnStatus As DataGridViewTextBoxColumn
    Friend WithEvents LabelConnectionMode As Label
    Friend WithEvents ComboBoxConnectionMode As ComboBox
    Friend WithEvents LabelConnectionInterval As Label
    Friend WithEvents NumericUpDownConnectionFrequency As NumericUpDown
    Friend WithEvents LabelConnectionDuration As Label
    Friend WithEvents NumericUpDownConnectionDuration As NumericUpDown
    Friend WithEvents LabelDeviceType As Label
    Friend WithEvents ComboBoxScanDeviceType As ComboBox
    Friend WithEvents LabelNumberRecordsToDisconnect As Label
    Friend WithEvents NumericUpDownRecordCounter As NumericUpDown
    Friend WithEvents LabelRecordCharacteristic As Label
    Friend WithEvents TableLayoutPanelIntervalConnection As TableLayoutPanel
    Friend WithEvents TableLayoutPanelScanConnection As TableLayoutPanel
    Friend WithEvents TableLayoutPanelScanDevice As TableLayoutPanel
    Friend WithEvents LabelMaxDeviceCount As Label
    Friend WithEvents NumericUpDownDeviceCountMAX As NumericUpDown
    Friend WithEvents NumericUpDownRecordCharacteristic As NumericUpDown
End Class
