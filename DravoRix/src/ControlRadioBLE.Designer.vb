<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlRadioBLE
    Inherits System.Windows.Forms.UserControl

    'Das UserControl überschreibt die Dispose-Methode, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBoxBLEDeviceTable = New System.Windows.Forms.GroupBox()
        Me.ButtonGetStatus = New System.Windows.Forms.Button()
        Me.DataGridViewBLEDeviceTable = New System.Windows.Forms.DataGridView()
        Me.GroupBoxBLEControlPanel = New System.Windows.Forms.GroupBox()
        Me.TextBoxInterfaceStatus = New System.Windows.Forms.TextBox()
        Me.LabelInterfaceStatus = New System.Windows.Forms.Label()
        Me.ComboBoxOperationMode = New System.Windows.Forms.ComboBox()
        Me.ButtonSettingsDiagnostics = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FunkUpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.FlowLayoutPanelBLE = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBoxBLEApplicationSettings = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelApplicationSettings = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelBLEApplicationType = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelApplicationType = New System.Windows.Forms.Label()
        Me.ComboBoxBLEApplicationBaseMode = New System.Windows.Forms.ComboBox()
        Me.LabelApplicationBaseMode = New System.Windows.Forms.Label()
        Me.ComboBoxBLEApplicationType = New System.Windows.Forms.ComboBox()
        Me.GroupBoxScanMode = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelScanSettings = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelScanFilterMode = New System.Windows.Forms.TableLayoutPanel()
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
        Me.FlowLayoutPanelBLEAddressFilter = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBoxMACFilterType = New System.Windows.Forms.ComboBox()
        Me.LabelMACAddressFilterType = New System.Windows.Forms.Label()
        Me.TableLayoutPanelMACAddressPattern = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxAddressPattern = New System.Windows.Forms.TextBox()
        Me.GroupBoxScanNameFilter = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanelScanDeviceNamePattern = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelDeviceNamePattern = New System.Windows.Forms.Label()
        Me.TextBoxDeviceNamePattern = New System.Windows.Forms.TextBox()
        Me.GroupBoxConnectionMode = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDownStartupScanTime = New System.Windows.Forms.NumericUpDown()
        Me.LabelConnectVisibleDevices = New System.Windows.Forms.Label()
        Me.LabelDeviceScanTime = New System.Windows.Forms.Label()
        Me.ComboBoxConnectionModeConnect = New System.Windows.Forms.ComboBox()
        Me.CheckBoxConnectOnlyFoundDevices = New System.Windows.Forms.CheckBox()
        Me.LabelStartupDeviceScan = New System.Windows.Forms.Label()
        Me.CheckBoxStartupScanActive = New System.Windows.Forms.CheckBox()
        Me.ColumnActivate = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnBLEMACAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDeviceName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAddrType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnPairingCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnBLEDeviceType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnAdvancedSettings = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColumnStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBoxBLE = New System.Windows.Forms.GroupBox()
        Me.GroupBoxBLEDeviceTable.SuspendLayout()
        CType(Me.DataGridViewBLEDeviceTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxBLEControlPanel.SuspendLayout()
        Me.FlowLayoutPanelBLE.SuspendLayout()
        Me.GroupBoxBLEApplicationSettings.SuspendLayout()
        Me.FlowLayoutPanelApplicationSettings.SuspendLayout()
        Me.TableLayoutPanelBLEApplicationType.SuspendLayout()
        Me.GroupBoxScanMode.SuspendLayout()
        Me.FlowLayoutPanelScanSettings.SuspendLayout()
        Me.TableLayoutPanelScanFilterMode.SuspendLayout()
        Me.TableLayoutPanelScanConnection.SuspendLayout()
        CType(Me.NumericUpDownConnectionDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownConnectionFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelScanDevice.SuspendLayout()
        CType(Me.NumericUpDownDeviceCountMAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelIntervalConnection.SuspendLayout()
        CType(Me.NumericUpDownRecordCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRecordCharacteristic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxMACAddressFilter.SuspendLayout()
        Me.FlowLayoutPanelBLEAddressFilter.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanelMACAddressPattern.SuspendLayout()
        Me.GroupBoxScanNameFilter.SuspendLayout()
        Me.TableLayoutPanelScanDeviceNamePattern.SuspendLayout()
        Me.GroupBoxConnectionMode.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.NumericUpDownStartupScanTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxBLE.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxBLEDeviceTable
        '
        Me.GroupBoxBLEDeviceTable.AutoSize = True
        Me.GroupBoxBLEDeviceTable.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxBLEDeviceTable.Controls.Add(Me.ButtonGetStatus)
        Me.GroupBoxBLEDeviceTable.Controls.Add(Me.DataGridViewBLEDeviceTable)
        Me.GroupBoxBLEDeviceTable.Location = New System.Drawing.Point(3, 822)
        Me.GroupBoxBLEDeviceTable.Name = "GroupBoxBLEDeviceTable"
        Me.GroupBoxBLEDeviceTable.Size = New System.Drawing.Size(795, 344)
        Me.GroupBoxBLEDeviceTable.TabIndex = 0
        Me.GroupBoxBLEDeviceTable.TabStop = False
        Me.GroupBoxBLEDeviceTable.Text = "Bluetooth Device Table"
        '
        'ButtonGetStatus
        '
        Me.ButtonGetStatus.Location = New System.Drawing.Point(681, 16)
        Me.ButtonGetStatus.Name = "ButtonGetStatus"
        Me.ButtonGetStatus.Size = New System.Drawing.Size(108, 23)
        Me.ButtonGetStatus.TabIndex = 1
        Me.ButtonGetStatus.Text = "Update status"
        Me.ButtonGetStatus.UseVisualStyleBackColor = True
        '
        'DataGridViewBLEDeviceTable
        '
        Me.DataGridViewBLEDeviceTable.AllowUserToAddRows = False
        Me.DataGridViewBLEDeviceTable.AllowUserToDeleteRows = False
        Me.DataGridViewBLEDeviceTable.AllowUserToResizeColumns = False
        Me.DataGridViewBLEDeviceTable.AllowUserToResizeRows = False
        Me.DataGridViewBLEDeviceTable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewBLEDeviceTable.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewBLEDeviceTable.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.DataGridViewBLEDeviceTable.ColumnHeadersHeight = 40
        Me.DataGridViewBLEDeviceTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewBLEDeviceTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnActivate, Me.ColumnBLEMACAddress, Me.ColumnDeviceName, Me.ColumnAddrType, Me.ColumnPairingCode, Me.ColumnBLEDeviceType, Me.ColumnAdvancedSettings, Me.ColumnStatus})
        Me.DataGridViewBLEDeviceTable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewBLEDeviceTable.Location = New System.Drawing.Point(21, 45)
        Me.DataGridViewBLEDeviceTable.MultiSelect = False
        Me.DataGridViewBLEDeviceTable.Name = "DataGridViewBLEDeviceTable"
        Me.DataGridViewBLEDeviceTable.RowHeadersVisible = False
        Me.DataGridViewBLEDeviceTable.RowTemplate.Height = 30
        Me.DataGridViewBLEDeviceTable.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridViewBLEDeviceTable.Size = New System.Drawing.Size(768, 280)
        Me.DataGridViewBLEDeviceTable.TabIndex = 0
        '
        'GroupBoxBLEControlPanel
        '
        Me.GroupBoxBLEControlPanel.AutoSize = True
        Me.GroupBoxBLEControlPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxBLEControlPanel.Controls.Add(Me.TextBoxInterfaceStatus)
        Me.GroupBoxBLEControlPanel.Controls.Add(Me.LabelInterfaceStatus)
        Me.GroupBoxBLEControlPanel.Controls.Add(Me.ComboBoxOperationMode)
        Me.GroupBoxBLEControlPanel.Controls.Add(Me.ButtonSettingsDiagnostics)
        Me.GroupBoxBLEControlPanel.Controls.Add(Me.Label1)
        Me.GroupBoxBLEControlPanel.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxBLEControlPanel.Name = "GroupBoxBLEControlPanel"
        Me.GroupBoxBLEControlPanel.Size = New System.Drawing.Size(795, 67)
        Me.GroupBoxBLEControlPanel.TabIndex = 1
        Me.GroupBoxBLEControlPanel.TabStop = False
        Me.GroupBoxBLEControlPanel.Text = "Control Panel"
        '
        'TextBoxInterfaceStatus
        '
        Me.TextBoxInterfaceStatus.Location = New System.Drawing.Point(659, 27)
        Me.TextBoxInterfaceStatus.Name = "TextBoxInterfaceStatus"
        Me.TextBoxInterfaceStatus.ReadOnly = True
        Me.TextBoxInterfaceStatus.Size = New System.Drawing.Size(130, 20)
        Me.TextBoxInterfaceStatus.TabIndex = 7
        '
        'LabelInterfaceStatus
        '
        Me.LabelInterfaceStatus.AutoSize = True
        Me.LabelInterfaceStatus.Location = New System.Drawing.Point(573, 30)
        Me.LabelInterfaceStatus.Name = "LabelInterfaceStatus"
        Me.LabelInterfaceStatus.Size = New System.Drawing.Size(80, 13)
        Me.LabelInterfaceStatus.TabIndex = 6
        Me.LabelInterfaceStatus.Text = "Interface status"
        '
        'ComboBoxOperationMode
        '
        Me.ComboBoxOperationMode.FormattingEnabled = True
        Me.ComboBoxOperationMode.Items.AddRange(New Object() {"Gateway", "Beacon", "Diagnostic"})
        Me.ComboBoxOperationMode.Location = New System.Drawing.Point(116, 27)
        Me.ComboBoxOperationMode.Name = "ComboBoxOperationMode"
        Me.ComboBoxOperationMode.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxOperationMode.TabIndex = 5
        '
        'ButtonSettingsDiagnostics
        '
        Me.ButtonSettingsDiagnostics.Location = New System.Drawing.Point(243, 25)
        Me.ButtonSettingsDiagnostics.Name = "ButtonSettingsDiagnostics"
        Me.ButtonSettingsDiagnostics.Size = New System.Drawing.Size(132, 23)
        Me.ButtonSettingsDiagnostics.TabIndex = 2
        Me.ButtonSettingsDiagnostics.Text = "Settings and Diagnostics"
        Me.ButtonSettingsDiagnostics.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Operation Mode: "
        '
        'FunkUpdateTimer
        '
        Me.FunkUpdateTimer.Interval = 1000
        '
        'FlowLayoutPanelBLE
        '
        Me.FlowLayoutPanelBLE.AutoSize = True
        Me.FlowLayoutPanelBLE.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelBLE.Controls.Add(Me.GroupBoxBLEControlPanel)
        Me.FlowLayoutPanelBLE.Controls.Add(Me.GroupBoxBLEApplicationSettings)
        Me.FlowLayoutPanelBLE.Controls.Add(Me.GroupBoxBLEDeviceTable)
        Me.FlowLayoutPanelBLE.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelBLE.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanelBLE.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanelBLE.Name = "FlowLayoutPanelBLE"
        Me.FlowLayoutPanelBLE.Size = New System.Drawing.Size(804, 1169)
        Me.FlowLayoutPanelBLE.TabIndex = 2
        '
        'GroupBoxBLEApplicationSettings
        '
        Me.GroupBoxBLEApplicationSettings.AutoSize = True
        Me.GroupBoxBLEApplicationSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxBLEApplicationSettings.Controls.Add(Me.FlowLayoutPanelApplicationSettings)
        Me.GroupBoxBLEApplicationSettings.Location = New System.Drawing.Point(3, 76)
        Me.GroupBoxBLEApplicationSettings.Name = "GroupBoxBLEApplicationSettings"
        Me.GroupBoxBLEApplicationSettings.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.GroupBoxBLEApplicationSettings.Size = New System.Drawing.Size(798, 740)
        Me.GroupBoxBLEApplicationSettings.TabIndex = 2
        Me.GroupBoxBLEApplicationSettings.TabStop = False
        Me.GroupBoxBLEApplicationSettings.Text = "Application settings"
        '
        'FlowLayoutPanelApplicationSettings
        '
        Me.FlowLayoutPanelApplicationSettings.AutoSize = True
        Me.FlowLayoutPanelApplicationSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelApplicationSettings.Controls.Add(Me.TableLayoutPanelBLEApplicationType)
        Me.FlowLayoutPanelApplicationSettings.Controls.Add(Me.GroupBoxScanMode)
        Me.FlowLayoutPanelApplicationSettings.Controls.Add(Me.GroupBoxConnectionMode)
        Me.FlowLayoutPanelApplicationSettings.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelApplicationSettings.Location = New System.Drawing.Point(21, 19)
        Me.FlowLayoutPanelApplicationSettings.Name = "FlowLayoutPanelApplicationSettings"
        Me.FlowLayoutPanelApplicationSettings.Size = New System.Drawing.Size(771, 705)
        Me.FlowLayoutPanelApplicationSettings.TabIndex = 2
        '
        'TableLayoutPanelBLEApplicationType
        '
        Me.TableLayoutPanelBLEApplicationType.ColumnCount = 3
        Me.TableLayoutPanelBLEApplicationType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.94872!))
        Me.TableLayoutPanelBLEApplicationType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.02564!))
        Me.TableLayoutPanelBLEApplicationType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 61.02564!))
        Me.TableLayoutPanelBLEApplicationType.Controls.Add(Me.LabelApplicationType, 0, 0)
        Me.TableLayoutPanelBLEApplicationType.Controls.Add(Me.ComboBoxBLEApplicationBaseMode, 1, 1)
        Me.TableLayoutPanelBLEApplicationType.Controls.Add(Me.LabelApplicationBaseMode, 0, 1)
        Me.TableLayoutPanelBLEApplicationType.Controls.Add(Me.ComboBoxBLEApplicationType, 1, 0)
        Me.TableLayoutPanelBLEApplicationType.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelBLEApplicationType.Name = "TableLayoutPanelBLEApplicationType"
        Me.TableLayoutPanelBLEApplicationType.RowCount = 2
        Me.TableLayoutPanelBLEApplicationType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 47.22222!))
        Me.TableLayoutPanelBLEApplicationType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 52.77778!))
        Me.TableLayoutPanelBLEApplicationType.Size = New System.Drawing.Size(765, 67)
        Me.TableLayoutPanelBLEApplicationType.TabIndex = 1
        '
        'LabelApplicationType
        '
        Me.LabelApplicationType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelApplicationType.AutoSize = True
        Me.LabelApplicationType.Location = New System.Drawing.Point(3, 9)
        Me.LabelApplicationType.Name = "LabelApplicationType"
        Me.LabelApplicationType.Size = New System.Drawing.Size(85, 13)
        Me.LabelApplicationType.TabIndex = 50
        Me.LabelApplicationType.Text = "Application type:"
        '
        'ComboBoxBLEApplicationBaseMode
        '
        Me.ComboBoxBLEApplicationBaseMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBLEApplicationBaseMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBLEApplicationBaseMode.FormattingEnabled = True
        Me.ComboBoxBLEApplicationBaseMode.Items.AddRange(New Object() {"Scan mode", "Connect mode"})
        Me.ComboBoxBLEApplicationBaseMode.Location = New System.Drawing.Point(102, 38)
        Me.ComboBoxBLEApplicationBaseMode.Name = "ComboBoxBLEApplicationBaseMode"
        Me.ComboBoxBLEApplicationBaseMode.Size = New System.Drawing.Size(120, 21)
        Me.ComboBoxBLEApplicationBaseMode.TabIndex = 51
        '
        'LabelApplicationBaseMode
        '
        Me.LabelApplicationBaseMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelApplicationBaseMode.AutoSize = True
        Me.LabelApplicationBaseMode.Location = New System.Drawing.Point(3, 42)
        Me.LabelApplicationBaseMode.Name = "LabelApplicationBaseMode"
        Me.LabelApplicationBaseMode.Size = New System.Drawing.Size(63, 13)
        Me.LabelApplicationBaseMode.TabIndex = 49
        Me.LabelApplicationBaseMode.Text = "Base mode:"
        '
        'ComboBoxBLEApplicationType
        '
        Me.ComboBoxBLEApplicationType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBLEApplicationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBLEApplicationType.FormattingEnabled = True
        Me.ComboBoxBLEApplicationType.Items.AddRange(New Object() {"01 - Presence detection", "02 - Scan data", "Reserved", "81 - Bluetooth LE Central", "82 - Master - Slave(s)", "Reserved", "83 - OBDALIX CMS", "Reserved", "C1 - OBDALIX Relay", "FF - Custom"})
        Me.ComboBoxBLEApplicationType.Location = New System.Drawing.Point(102, 5)
        Me.ComboBoxBLEApplicationType.Name = "ComboBoxBLEApplicationType"
        Me.ComboBoxBLEApplicationType.Size = New System.Drawing.Size(174, 21)
        Me.ComboBoxBLEApplicationType.TabIndex = 52
        '
        'GroupBoxScanMode
        '
        Me.GroupBoxScanMode.AutoSize = True
        Me.GroupBoxScanMode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxScanMode.Controls.Add(Me.FlowLayoutPanelScanSettings)
        Me.GroupBoxScanMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxScanMode.Location = New System.Drawing.Point(3, 76)
        Me.GroupBoxScanMode.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.GroupBoxScanMode.Name = "GroupBoxScanMode"
        Me.GroupBoxScanMode.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.GroupBoxScanMode.Size = New System.Drawing.Size(765, 475)
        Me.GroupBoxScanMode.TabIndex = 3
        Me.GroupBoxScanMode.TabStop = False
        '
        'FlowLayoutPanelScanSettings
        '
        Me.FlowLayoutPanelScanSettings.AutoSize = True
        Me.FlowLayoutPanelScanSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelScanSettings.Controls.Add(Me.TableLayoutPanelScanFilterMode)
        Me.FlowLayoutPanelScanSettings.Controls.Add(Me.TableLayoutPanelScanConnection)
        Me.FlowLayoutPanelScanSettings.Controls.Add(Me.TableLayoutPanelScanDevice)
        Me.FlowLayoutPanelScanSettings.Controls.Add(Me.TableLayoutPanelIntervalConnection)
        Me.FlowLayoutPanelScanSettings.Controls.Add(Me.GroupBoxMACAddressFilter)
        Me.FlowLayoutPanelScanSettings.Controls.Add(Me.GroupBoxScanNameFilter)
        Me.FlowLayoutPanelScanSettings.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelScanSettings.Location = New System.Drawing.Point(1, 10)
        Me.FlowLayoutPanelScanSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.FlowLayoutPanelScanSettings.Name = "FlowLayoutPanelScanSettings"
        Me.FlowLayoutPanelScanSettings.Size = New System.Drawing.Size(317, 452)
        Me.FlowLayoutPanelScanSettings.TabIndex = 0
        '
        'TableLayoutPanelScanFilterMode
        '
        Me.TableLayoutPanelScanFilterMode.ColumnCount = 2
        Me.TableLayoutPanelScanFilterMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 157.0!))
        Me.TableLayoutPanelScanFilterMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelScanFilterMode.Controls.Add(Me.LabelScanDeviceFilterMode, 0, 0)
        Me.TableLayoutPanelScanFilterMode.Controls.Add(Me.ComboBoxScanDeviceFilterMode, 1, 0)
        Me.TableLayoutPanelScanFilterMode.Controls.Add(Me.LabelConnectionMode, 0, 1)
        Me.TableLayoutPanelScanFilterMode.Controls.Add(Me.ComboBoxConnectionMode, 1, 1)
        Me.TableLayoutPanelScanFilterMode.Location = New System.Drawing.Point(0, 3)
        Me.TableLayoutPanelScanFilterMode.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.TableLayoutPanelScanFilterMode.Name = "TableLayoutPanelScanFilterMode"
        Me.TableLayoutPanelScanFilterMode.RowCount = 2
        Me.TableLayoutPanelScanFilterMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelScanFilterMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelScanFilterMode.Size = New System.Drawing.Size(305, 60)
        Me.TableLayoutPanelScanFilterMode.TabIndex = 16
        '
        'LabelScanDeviceFilterMode
        '
        Me.LabelScanDeviceFilterMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelScanDeviceFilterMode.AutoSize = True
        Me.LabelScanDeviceFilterMode.Location = New System.Drawing.Point(3, 8)
        Me.LabelScanDeviceFilterMode.Name = "LabelScanDeviceFilterMode"
        Me.LabelScanDeviceFilterMode.Size = New System.Drawing.Size(83, 13)
        Me.LabelScanDeviceFilterMode.TabIndex = 2
        Me.LabelScanDeviceFilterMode.Text = "Scan filter mode"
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
        Me.TableLayoutPanelScanConnection.TabIndex = 20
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
        Me.TableLayoutPanelScanDevice.TabIndex = 21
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
        Me.TableLayoutPanelIntervalConnection.TabIndex = 19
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
        Me.GroupBoxMACAddressFilter.AutoSize = True
        Me.GroupBoxMACAddressFilter.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxMACAddressFilter.Controls.Add(Me.FlowLayoutPanelBLEAddressFilter)
        Me.GroupBoxMACAddressFilter.Location = New System.Drawing.Point(3, 282)
        Me.GroupBoxMACAddressFilter.Name = "GroupBoxMACAddressFilter"
        Me.GroupBoxMACAddressFilter.Size = New System.Drawing.Size(311, 91)
        Me.GroupBoxMACAddressFilter.TabIndex = 18
        Me.GroupBoxMACAddressFilter.TabStop = False
        Me.GroupBoxMACAddressFilter.Text = "BLE Address filter"
        '
        'FlowLayoutPanelBLEAddressFilter
        '
        Me.FlowLayoutPanelBLEAddressFilter.AutoSize = True
        Me.FlowLayoutPanelBLEAddressFilter.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelBLEAddressFilter.Controls.Add(Me.TableLayoutPanel3)
        Me.FlowLayoutPanelBLEAddressFilter.Controls.Add(Me.TableLayoutPanelMACAddressPattern)
        Me.FlowLayoutPanelBLEAddressFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelBLEAddressFilter.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelBLEAddressFilter.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanelBLEAddressFilter.Name = "FlowLayoutPanelBLEAddressFilter"
        Me.FlowLayoutPanelBLEAddressFilter.Size = New System.Drawing.Size(305, 72)
        Me.FlowLayoutPanelBLEAddressFilter.TabIndex = 0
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
        Me.GroupBoxScanNameFilter.AutoSize = True
        Me.GroupBoxScanNameFilter.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxScanNameFilter.Controls.Add(Me.TableLayoutPanelScanDeviceNamePattern)
        Me.GroupBoxScanNameFilter.Location = New System.Drawing.Point(3, 379)
        Me.GroupBoxScanNameFilter.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.GroupBoxScanNameFilter.Name = "GroupBoxScanNameFilter"
        Me.GroupBoxScanNameFilter.Size = New System.Drawing.Size(311, 72)
        Me.GroupBoxScanNameFilter.TabIndex = 17
        Me.GroupBoxScanNameFilter.TabStop = False
        Me.GroupBoxScanNameFilter.Text = "Device name filter"
        '
        'TableLayoutPanelScanDeviceNamePattern
        '
        Me.TableLayoutPanelScanDeviceNamePattern.ColumnCount = 2
        Me.TableLayoutPanelScanDeviceNamePattern.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.16611!))
        Me.TableLayoutPanelScanDeviceNamePattern.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.83389!))
        Me.TableLayoutPanelScanDeviceNamePattern.Controls.Add(Me.LabelDeviceNamePattern, 0, 0)
        Me.TableLayoutPanelScanDeviceNamePattern.Controls.Add(Me.TextBoxDeviceNamePattern, 1, 0)
        Me.TableLayoutPanelScanDeviceNamePattern.Location = New System.Drawing.Point(4, 19)
        Me.TableLayoutPanelScanDeviceNamePattern.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.TableLayoutPanelScanDeviceNamePattern.Name = "TableLayoutPanelScanDeviceNamePattern"
        Me.TableLayoutPanelScanDeviceNamePattern.RowCount = 1
        Me.TableLayoutPanelScanDeviceNamePattern.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelScanDeviceNamePattern.Size = New System.Drawing.Size(301, 37)
        Me.TableLayoutPanelScanDeviceNamePattern.TabIndex = 3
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
        'GroupBoxConnectionMode
        '
        Me.GroupBoxConnectionMode.AutoSize = True
        Me.GroupBoxConnectionMode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxConnectionMode.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBoxConnectionMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxConnectionMode.Location = New System.Drawing.Point(3, 554)
        Me.GroupBoxConnectionMode.Name = "GroupBoxConnectionMode"
        Me.GroupBoxConnectionMode.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.GroupBoxConnectionMode.Size = New System.Drawing.Size(765, 148)
        Me.GroupBoxConnectionMode.TabIndex = 4
        Me.GroupBoxConnectionMode.TabStop = False
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.48864!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.51136!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.NumericUpDownStartupScanTime, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.LabelConnectVisibleDevices, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.LabelDeviceScanTime, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.ComboBoxConnectionModeConnect, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBoxConnectOnlyFoundDevices, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.LabelStartupDeviceScan, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBoxStartupScanActive, 1, 1)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(1, 15)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(352, 120)
        Me.TableLayoutPanel5.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Connection mode"
        '
        'NumericUpDownStartupScanTime
        '
        Me.NumericUpDownStartupScanTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownStartupScanTime.Location = New System.Drawing.Point(142, 95)
        Me.NumericUpDownStartupScanTime.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.NumericUpDownStartupScanTime.Name = "NumericUpDownStartupScanTime"
        Me.NumericUpDownStartupScanTime.Size = New System.Drawing.Size(49, 20)
        Me.NumericUpDownStartupScanTime.TabIndex = 5
        Me.NumericUpDownStartupScanTime.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'LabelConnectVisibleDevices
        '
        Me.LabelConnectVisibleDevices.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectVisibleDevices.AutoSize = True
        Me.LabelConnectVisibleDevices.Location = New System.Drawing.Point(3, 68)
        Me.LabelConnectVisibleDevices.Name = "LabelConnectVisibleDevices"
        Me.LabelConnectVisibleDevices.Size = New System.Drawing.Size(119, 13)
        Me.LabelConnectVisibleDevices.TabIndex = 6
        Me.LabelConnectVisibleDevices.Text = "Connect visible devices"
        '
        'LabelDeviceScanTime
        '
        Me.LabelDeviceScanTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelDeviceScanTime.AutoSize = True
        Me.LabelDeviceScanTime.Location = New System.Drawing.Point(3, 98)
        Me.LabelDeviceScanTime.Name = "LabelDeviceScanTime"
        Me.LabelDeviceScanTime.Size = New System.Drawing.Size(103, 13)
        Me.LabelDeviceScanTime.TabIndex = 4
        Me.LabelDeviceScanTime.Text = "Startup scan time (s)"
        '
        'ComboBoxConnectionModeConnect
        '
        Me.ComboBoxConnectionModeConnect.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxConnectionModeConnect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxConnectionModeConnect.FormattingEnabled = True
        Me.ComboBoxConnectionModeConnect.Items.AddRange(New Object() {"Automatic", "Command", "Custom"})
        Me.ComboBoxConnectionModeConnect.Location = New System.Drawing.Point(142, 4)
        Me.ComboBoxConnectionModeConnect.Name = "ComboBoxConnectionModeConnect"
        Me.ComboBoxConnectionModeConnect.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxConnectionModeConnect.TabIndex = 1
        '
        'CheckBoxConnectOnlyFoundDevices
        '
        Me.CheckBoxConnectOnlyFoundDevices.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxConnectOnlyFoundDevices.AutoSize = True
        Me.CheckBoxConnectOnlyFoundDevices.Location = New System.Drawing.Point(142, 68)
        Me.CheckBoxConnectOnlyFoundDevices.Name = "CheckBoxConnectOnlyFoundDevices"
        Me.CheckBoxConnectOnlyFoundDevices.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxConnectOnlyFoundDevices.TabIndex = 3
        Me.CheckBoxConnectOnlyFoundDevices.UseVisualStyleBackColor = True
        '
        'LabelStartupDeviceScan
        '
        Me.LabelStartupDeviceScan.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelStartupDeviceScan.AutoSize = True
        Me.LabelStartupDeviceScan.Location = New System.Drawing.Point(3, 38)
        Me.LabelStartupDeviceScan.Name = "LabelStartupDeviceScan"
        Me.LabelStartupDeviceScan.Size = New System.Drawing.Size(117, 13)
        Me.LabelStartupDeviceScan.TabIndex = 6
        Me.LabelStartupDeviceScan.Text = "Device scan on startup"
        '
        'CheckBoxStartupScanActive
        '
        Me.CheckBoxStartupScanActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxStartupScanActive.AutoSize = True
        Me.CheckBoxStartupScanActive.Location = New System.Drawing.Point(142, 38)
        Me.CheckBoxStartupScanActive.Name = "CheckBoxStartupScanActive"
        Me.CheckBoxStartupScanActive.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStartupScanActive.TabIndex = 2
        Me.CheckBoxStartupScanActive.UseVisualStyleBackColor = True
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
        'ColumnDeviceName
        '
        Me.ColumnDeviceName.FillWeight = 145.9607!
        Me.ColumnDeviceName.HeaderText = "Device name"
        Me.ColumnDeviceName.Name = "ColumnDeviceName"
        Me.ColumnDeviceName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnDeviceName.Width = 152
        '
        'ColumnAddrType
        '
        Me.ColumnAddrType.FillWeight = 91.9897!
        Me.ColumnAddrType.HeaderText = "BLE Addr. type"
        Me.ColumnAddrType.Items.AddRange(New Object() {"", "Fixed/Global", "Random/Static"})
        Me.ColumnAddrType.Name = "ColumnAddrType"
        Me.ColumnAddrType.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnAddrType.Width = 96
        '
        'ColumnPairingCode
        '
        Me.ColumnPairingCode.FillWeight = 94.06555!
        Me.ColumnPairingCode.HeaderText = "Pairing code"
        Me.ColumnPairingCode.MaxInputLength = 10
        Me.ColumnPairingCode.Name = "ColumnPairingCode"
        Me.ColumnPairingCode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnPairingCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnPairingCode.Visible = False
        Me.ColumnPairingCode.Width = 98
        '
        'ColumnBLEDeviceType
        '
        Me.ColumnBLEDeviceType.DropDownWidth = 200
        Me.ColumnBLEDeviceType.HeaderText = "Device type"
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
        'GroupBoxBLE
        '
        Me.GroupBoxBLE.AutoSize = True
        Me.GroupBoxBLE.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxBLE.Controls.Add(Me.FlowLayoutPanelBLE)
        Me.GroupBoxBLE.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxBLE.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBoxBLE.Name = "GroupBoxBLE"
        Me.GroupBoxBLE.Size = New System.Drawing.Size(807, 1185)
        Me.GroupBoxBLE.TabIndex = 3
        Me.GroupBoxBLE.TabStop = False
        '
        'ControlRadioBLE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.GroupBoxBLE)
        Me.Name = "ControlRadioBLE"
        Me.Size = New System.Drawing.Size(807, 1185)
        Me.GroupBoxBLEDeviceTable.ResumeLayout(False)
        CType(Me.DataGridViewBLEDeviceTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxBLEControlPanel.ResumeLayout(False)
        Me.GroupBoxBLEControlPanel.PerformLayout()
        Me.FlowLayoutPanelBLE.ResumeLayout(False)
        Me.FlowLayoutPanelBLE.PerformLayout()
        Me.GroupBoxBLEApplicationSettings.ResumeLayout(False)
        Me.GroupBoxBLEApplicationSettings.PerformLayout()
        Me.FlowLayoutPanelApplicationSettings.ResumeLayout(False)
        Me.FlowLayoutPanelApplicationSettings.PerformLayout()
        Me.TableLayoutPanelBLEApplicationType.ResumeLayout(False)
        Me.TableLayoutPanelBLEApplicationType.PerformLayout()
        Me.GroupBoxScanMode.ResumeLayout(False)
        Me.GroupBoxScanMode.PerformLayout()
        Me.FlowLayoutPanelScanSettings.ResumeLayout(False)
        Me.FlowLayoutPanelScanSettings.PerformLayout()
        Me.TableLayoutPanelScanFilterMode.ResumeLayout(False)
        Me.TableLayoutPanelScanFilterMode.PerformLayout()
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
        Me.GroupBoxMACAddressFilter.PerformLayout()
        Me.FlowLayoutPanelBLEAddressFilter.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanelMACAddressPattern.ResumeLayout(False)
        Me.TableLayoutPanelMACAddressPattern.PerformLayout()
        Me.GroupBoxScanNameFilter.ResumeLayout(False)
        Me.TableLayoutPanelScanDeviceNamePattern.ResumeLayout(False)
        Me.TableLayoutPanelScanDeviceNamePattern.PerformLayout()
        Me.GroupBoxConnectionMode.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.NumericUpDownStartupScanTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxBLE.ResumeLayout(False)
        Me.GroupBoxBLE.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBoxBLEDeviceTable As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewBLEDeviceTable As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxBLEControlPanel As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonSettingsDiagnostics As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOperationMode As System.Windows.Forms.ComboBox
    Friend WithEvents FunkUpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents TextBoxInterfaceStatus As System.Windows.Forms.TextBox
    Friend WithEvents LabelInterfaceStatus As System.Windows.Forms.Label
    Friend WithEvents ButtonGetStatus As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanelBLE As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GroupBoxBLEApplicationSettings As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanelBLEApplicationType As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelApplicationType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxBLEApplicationBaseMode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelApplicationBaseMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxBLEApplicationType As System.Windows.Forms.ComboBox
    Friend WithEvents FlowLayoutPanelApplicationSettings As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GroupBoxScanMode As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanelScanSettings As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanelScanConnection As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents NumericUpDownConnectionDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelConnectionDuration As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownConnectionFrequency As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelConnectionInterval As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanelScanDevice As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents NumericUpDownDeviceCountMAX As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBoxScanDeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelMaxDeviceCount As System.Windows.Forms.Label
    Friend WithEvents LabelDeviceType As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanelIntervalConnection As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelNumberRecordsToDisconnect As System.Windows.Forms.Label
    Friend WithEvents LabelRecordCharacteristic As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRecordCounter As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRecordCharacteristic As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBoxMACAddressFilter As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanelBLEAddressFilter As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ComboBoxMACFilterType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelMACAddressFilterType As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanelMACAddressPattern As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddressPattern As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxScanNameFilter As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanelScanDeviceNamePattern As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelDeviceNamePattern As System.Windows.Forms.Label
    Friend WithEvents TextBoxDeviceNamePattern As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanelScanFilterMode As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelScanDeviceFilterMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxScanDeviceFilterMode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelConnectionMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxConnectionMode As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxConnectionMode As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownStartupScanTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelConnectVisibleDevices As System.Windows.Forms.Label
    Friend WithEvents LabelDeviceScanTime As System.Windows.Forms.Label
    Friend WithEvents ComboBoxConnectionModeConnect As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxConnectOnlyFoundDevices As System.Windows.Forms.CheckBox
    Friend WithEvents LabelStartupDeviceScan As System.Windows.Forms.Label
    Friend WithEvents CheckBoxStartupScanActive As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnActivate As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColumnBLEMACAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDeviceName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnAddrType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnPairingCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnBLEDeviceType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnAdvancedSettings As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColumnStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBoxBLE As System.Windows.Forms.GroupBox

End Class
