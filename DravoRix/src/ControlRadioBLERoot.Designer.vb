<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ControlRadioBLERoot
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
        Me.GroupBoxRadioParameterBLE = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelBLERoot = New System.Windows.Forms.FlowLayoutPanel()
        Me.ButtonShowDiagnosticFunctions = New System.Windows.Forms.Button()
        Me.TableLayoutPanelBLEInterfaceBasic = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelBluetoothAddressValue = New System.Windows.Forms.Label()
        Me.LabelBluetoothAddress = New System.Windows.Forms.Label()
        Me.LabelRadioDeviceName = New System.Windows.Forms.Label()
        Me.LabelRadioDeviceNameValue = New System.Windows.Forms.Label()
        Me.LabelHFPower = New System.Windows.Forms.Label()
        Me.ComboBoxBLEHFPower = New System.Windows.Forms.ComboBox()
        Me.LabelBLEDeviceRole = New System.Windows.Forms.Label()
        Me.ComboBoxBLEDeviceRole = New System.Windows.Forms.ComboBox()
        Me.LabelRangeMode = New System.Windows.Forms.Label()
        Me.ComboBoxBLERangeMode = New System.Windows.Forms.ComboBox()
        Me.LabelInterfaceMode = New System.Windows.Forms.Label()
        Me.ComboBoxBLEInterfaceMode = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanelBLEInterfaceAdvanced = New System.Windows.Forms.TableLayoutPanel()
        Me.NumericUpDownConnectionScanWindow = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownConnectionScanInterval = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCreateConnectionTimeout = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownConnectionLinkLossTimeout = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownConnectionLatency = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownConnectionIntervalMax = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownConnectionIntervalMin = New System.Windows.Forms.NumericUpDown()
        Me.LabelConnectionIntervalMin = New System.Windows.Forms.Label()
        Me.LabelConnectionScanWindow = New System.Windows.Forms.Label()
        Me.LabelConnectionLatency = New System.Windows.Forms.Label()
        Me.LabelConnectionScanInterval = New System.Windows.Forms.Label()
        Me.LabelConnectionLinkLossTimeout = New System.Windows.Forms.Label()
        Me.LabelCreateConnectionTimeout = New System.Windows.Forms.Label()
        Me.LabelConnectionIntervalMax = New System.Windows.Forms.Label()
        Me.LabelAdvertisingChannelMap = New System.Windows.Forms.Label()
        Me.NumericUpDownAdvertisingIntervalMax = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownAdvertisingIntervalMin = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxLLPDUType = New System.Windows.Forms.ComboBox()
        Me.LabelAdvertisingIntervalMax = New System.Windows.Forms.Label()
        Me.CheckBoxChannel37 = New System.Windows.Forms.CheckBox()
        Me.LabelAdvertisingIntervalMin = New System.Windows.Forms.Label()
        Me.LabelPDUMode = New System.Windows.Forms.Label()
        Me.CheckBoxChannel38 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxChannel39 = New System.Windows.Forms.CheckBox()
        Me.GroupBoxRadioParameterBLE.SuspendLayout()
        Me.FlowLayoutPanelBLERoot.SuspendLayout()
        Me.TableLayoutPanelBLEInterfaceBasic.SuspendLayout()
        Me.TableLayoutPanelBLEInterfaceAdvanced.SuspendLayout()
        CType(Me.NumericUpDownConnectionScanWindow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownConnectionScanInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownCreateConnectionTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownConnectionLinkLossTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownConnectionLatency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownConnectionIntervalMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownConnectionIntervalMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownAdvertisingIntervalMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownAdvertisingIntervalMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxRadioParameterBLE
        '
        Me.GroupBoxRadioParameterBLE.AutoSize = True
        Me.GroupBoxRadioParameterBLE.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxRadioParameterBLE.Controls.Add(Me.FlowLayoutPanelBLERoot)
        Me.GroupBoxRadioParameterBLE.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxRadioParameterBLE.Name = "GroupBoxRadioParameterBLE"
        Me.GroupBoxRadioParameterBLE.Size = New System.Drawing.Size(412, 648)
        Me.GroupBoxRadioParameterBLE.TabIndex = 0
        Me.GroupBoxRadioParameterBLE.TabStop = False
        Me.GroupBoxRadioParameterBLE.Text = "Radio Parameter - BLE"
        '
        'FlowLayoutPanelBLERoot
        '
        Me.FlowLayoutPanelBLERoot.AutoSize = True
        Me.FlowLayoutPanelBLERoot.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelBLERoot.Controls.Add(Me.ButtonShowDiagnosticFunctions)
        Me.FlowLayoutPanelBLERoot.Controls.Add(Me.TableLayoutPanelBLEInterfaceBasic)
        Me.FlowLayoutPanelBLERoot.Controls.Add(Me.TableLayoutPanelBLEInterfaceAdvanced)
        Me.FlowLayoutPanelBLERoot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelBLERoot.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelBLERoot.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanelBLERoot.Name = "FlowLayoutPanelBLERoot"
        Me.FlowLayoutPanelBLERoot.Size = New System.Drawing.Size(406, 629)
        Me.FlowLayoutPanelBLERoot.TabIndex = 51
        '
        'ButtonShowDiagnosticFunctions
        '
        Me.ButtonShowDiagnosticFunctions.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowDiagnosticFunctions.Location = New System.Drawing.Point(3, 6)
        Me.ButtonShowDiagnosticFunctions.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.ButtonShowDiagnosticFunctions.Name = "ButtonShowDiagnosticFunctions"
        Me.ButtonShowDiagnosticFunctions.Size = New System.Drawing.Size(400, 47)
        Me.ButtonShowDiagnosticFunctions.TabIndex = 50
        Me.ButtonShowDiagnosticFunctions.Text = "Interface diagnostics"
        Me.ButtonShowDiagnosticFunctions.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelBLEInterfaceBasic
        '
        Me.TableLayoutPanelBLEInterfaceBasic.ColumnCount = 2
        Me.TableLayoutPanelBLEInterfaceBasic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.75!))
        Me.TableLayoutPanelBLEInterfaceBasic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.25!))
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.LabelBluetoothAddressValue, 1, 1)
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.LabelBluetoothAddress, 0, 1)
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.LabelRadioDeviceName, 0, 0)
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.LabelRadioDeviceNameValue, 1, 0)
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.LabelHFPower, 0, 2)
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.ComboBoxBLEHFPower, 1, 2)
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.LabelBLEDeviceRole, 0, 3)
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.ComboBoxBLEDeviceRole, 1, 3)
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.LabelRangeMode, 0, 4)
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.ComboBoxBLERangeMode, 1, 4)
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.LabelInterfaceMode, 0, 5)
        Me.TableLayoutPanelBLEInterfaceBasic.Controls.Add(Me.ComboBoxBLEInterfaceMode, 1, 5)
        Me.TableLayoutPanelBLEInterfaceBasic.Location = New System.Drawing.Point(3, 56)
        Me.TableLayoutPanelBLEInterfaceBasic.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelBLEInterfaceBasic.Name = "TableLayoutPanelBLEInterfaceBasic"
        Me.TableLayoutPanelBLEInterfaceBasic.RowCount = 6
        Me.TableLayoutPanelBLEInterfaceBasic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceBasic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceBasic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceBasic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceBasic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceBasic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelBLEInterfaceBasic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelBLEInterfaceBasic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelBLEInterfaceBasic.Size = New System.Drawing.Size(400, 180)
        Me.TableLayoutPanelBLEInterfaceBasic.TabIndex = 47
        '
        'LabelBluetoothAddressValue
        '
        Me.LabelBluetoothAddressValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBluetoothAddressValue.AutoSize = True
        Me.LabelBluetoothAddressValue.Location = New System.Drawing.Point(170, 38)
        Me.LabelBluetoothAddressValue.Name = "LabelBluetoothAddressValue"
        Me.LabelBluetoothAddressValue.Size = New System.Drawing.Size(79, 13)
        Me.LabelBluetoothAddressValue.TabIndex = 46
        Me.LabelBluetoothAddressValue.Text = "000000000000"
        '
        'LabelBluetoothAddress
        '
        Me.LabelBluetoothAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBluetoothAddress.AutoSize = True
        Me.LabelBluetoothAddress.Location = New System.Drawing.Point(3, 38)
        Me.LabelBluetoothAddress.Name = "LabelBluetoothAddress"
        Me.LabelBluetoothAddress.Size = New System.Drawing.Size(92, 13)
        Me.LabelBluetoothAddress.TabIndex = 45
        Me.LabelBluetoothAddress.Text = "Bluetooth address"
        '
        'LabelRadioDeviceName
        '
        Me.LabelRadioDeviceName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRadioDeviceName.Location = New System.Drawing.Point(3, 8)
        Me.LabelRadioDeviceName.Name = "LabelRadioDeviceName"
        Me.LabelRadioDeviceName.Size = New System.Drawing.Size(95, 13)
        Me.LabelRadioDeviceName.TabIndex = 43
        Me.LabelRadioDeviceName.Text = "Device local name"
        '
        'LabelRadioDeviceNameValue
        '
        Me.LabelRadioDeviceNameValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRadioDeviceNameValue.AutoSize = True
        Me.LabelRadioDeviceNameValue.Location = New System.Drawing.Point(170, 8)
        Me.LabelRadioDeviceNameValue.Name = "LabelRadioDeviceNameValue"
        Me.LabelRadioDeviceNameValue.Size = New System.Drawing.Size(71, 13)
        Me.LabelRadioDeviceNameValue.TabIndex = 44
        Me.LabelRadioDeviceNameValue.Text = "OBDALIX"
        '
        'LabelHFPower
        '
        Me.LabelHFPower.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelHFPower.AutoSize = True
        Me.LabelHFPower.Location = New System.Drawing.Point(3, 68)
        Me.LabelHFPower.Name = "LabelHFPower"
        Me.LabelHFPower.Size = New System.Drawing.Size(87, 13)
        Me.LabelHFPower.TabIndex = 42
        Me.LabelHFPower.Text = "HF Power (dBm):"
        '
        'ComboBoxBLEHFPower
        '
        Me.ComboBoxBLEHFPower.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBLEHFPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBLEHFPower.FormattingEnabled = True
        Me.ComboBoxBLEHFPower.Items.AddRange(New Object() {"-40", "-20", "-16", "-12", "-8", "-4", "0", "2", "3", "5", "6", "7", "8"})
        Me.ComboBoxBLEHFPower.Location = New System.Drawing.Point(170, 64)
        Me.ComboBoxBLEHFPower.Name = "ComboBoxBLEHFPower"
        Me.ComboBoxBLEHFPower.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxBLEHFPower.TabIndex = 41
        '
        'LabelBLEDeviceRole
        '
        Me.LabelBLEDeviceRole.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBLEDeviceRole.AutoSize = True
        Me.LabelBLEDeviceRole.Location = New System.Drawing.Point(3, 98)
        Me.LabelBLEDeviceRole.Name = "LabelBLEDeviceRole"
        Me.LabelBLEDeviceRole.Size = New System.Drawing.Size(82, 13)
        Me.LabelBLEDeviceRole.TabIndex = 49
        Me.LabelBLEDeviceRole.Text = "BLE device role"
        '
        'ComboBoxBLEDeviceRole
        '
        Me.ComboBoxBLEDeviceRole.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBLEDeviceRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBLEDeviceRole.FormattingEnabled = True
        Me.ComboBoxBLEDeviceRole.Items.AddRange(New Object() {"Master", "Slave"})
        Me.ComboBoxBLEDeviceRole.Location = New System.Drawing.Point(170, 94)
        Me.ComboBoxBLEDeviceRole.Name = "ComboBoxBLEDeviceRole"
        Me.ComboBoxBLEDeviceRole.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxBLEDeviceRole.TabIndex = 50
        '
        'LabelRangeMode
        '
        Me.LabelRangeMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRangeMode.AutoSize = True
        Me.LabelRangeMode.Location = New System.Drawing.Point(3, 128)
        Me.LabelRangeMode.Name = "LabelRangeMode"
        Me.LabelRangeMode.Size = New System.Drawing.Size(68, 13)
        Me.LabelRangeMode.TabIndex = 47
        Me.LabelRangeMode.Text = "Range mode"
        '
        'ComboBoxBLERangeMode
        '
        Me.ComboBoxBLERangeMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBLERangeMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBLERangeMode.FormattingEnabled = True
        Me.ComboBoxBLERangeMode.Items.AddRange(New Object() {"Standard", "Long range", "Peripheral"})
        Me.ComboBoxBLERangeMode.Location = New System.Drawing.Point(170, 124)
        Me.ComboBoxBLERangeMode.Name = "ComboBoxBLERangeMode"
        Me.ComboBoxBLERangeMode.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxBLERangeMode.TabIndex = 51
        '
        'LabelInterfaceMode
        '
        Me.LabelInterfaceMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelInterfaceMode.AutoSize = True
        Me.LabelInterfaceMode.Location = New System.Drawing.Point(3, 158)
        Me.LabelInterfaceMode.Name = "LabelInterfaceMode"
        Me.LabelInterfaceMode.Size = New System.Drawing.Size(78, 13)
        Me.LabelInterfaceMode.TabIndex = 47
        Me.LabelInterfaceMode.Text = "Interface mode"
        '
        'ComboBoxBLEInterfaceMode
        '
        Me.ComboBoxBLEInterfaceMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBLEInterfaceMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBLEInterfaceMode.FormattingEnabled = True
        Me.ComboBoxBLEInterfaceMode.Items.AddRange(New Object() {"Automatic", "Command mode"})
        Me.ComboBoxBLEInterfaceMode.Location = New System.Drawing.Point(170, 154)
        Me.ComboBoxBLEInterfaceMode.Name = "ComboBoxBLEInterfaceMode"
        Me.ComboBoxBLEInterfaceMode.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxBLEInterfaceMode.TabIndex = 51
        '
        'TableLayoutPanelBLEInterfaceAdvanced
        '
        Me.TableLayoutPanelBLEInterfaceAdvanced.ColumnCount = 2
        Me.TableLayoutPanelBLEInterfaceAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.85464!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.14536!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.NumericUpDownConnectionScanWindow, 1, 12)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.NumericUpDownConnectionScanInterval, 1, 11)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.NumericUpDownCreateConnectionTimeout, 1, 10)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.NumericUpDownConnectionLinkLossTimeout, 1, 9)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.NumericUpDownConnectionLatency, 1, 8)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.NumericUpDownConnectionIntervalMax, 1, 7)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.NumericUpDownConnectionIntervalMin, 1, 6)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.LabelConnectionIntervalMin, 0, 6)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.LabelConnectionScanWindow, 0, 12)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.LabelConnectionLatency, 0, 8)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.LabelConnectionScanInterval, 0, 11)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.LabelConnectionLinkLossTimeout, 0, 9)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.LabelCreateConnectionTimeout, 0, 10)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.LabelConnectionIntervalMax, 0, 7)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.LabelAdvertisingChannelMap, 0, 4)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.NumericUpDownAdvertisingIntervalMax, 1, 2)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.NumericUpDownAdvertisingIntervalMin, 1, 1)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.ComboBoxLLPDUType, 1, 0)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.LabelAdvertisingIntervalMax, 0, 2)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.CheckBoxChannel37, 1, 3)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.LabelAdvertisingIntervalMin, 0, 1)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.LabelPDUMode, 0, 0)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.CheckBoxChannel38, 1, 4)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Controls.Add(Me.CheckBoxChannel39, 1, 5)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Location = New System.Drawing.Point(3, 239)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.TableLayoutPanelBLEInterfaceAdvanced.Name = "TableLayoutPanelBLEInterfaceAdvanced"
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowCount = 13
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEInterfaceAdvanced.Size = New System.Drawing.Size(400, 390)
        Me.TableLayoutPanelBLEInterfaceAdvanced.TabIndex = 49
        '
        'NumericUpDownConnectionScanWindow
        '
        Me.NumericUpDownConnectionScanWindow.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownConnectionScanWindow.BackColor = System.Drawing.SystemColors.Control
        Me.NumericUpDownConnectionScanWindow.DecimalPlaces = 2
        Me.NumericUpDownConnectionScanWindow.Increment = New Decimal(New Integer() {625, 0, 0, 196608})
        Me.NumericUpDownConnectionScanWindow.Location = New System.Drawing.Point(170, 365)
        Me.NumericUpDownConnectionScanWindow.Maximum = New Decimal(New Integer() {10240, 0, 0, 0})
        Me.NumericUpDownConnectionScanWindow.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownConnectionScanWindow.Name = "NumericUpDownConnectionScanWindow"
        Me.NumericUpDownConnectionScanWindow.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownConnectionScanWindow.TabIndex = 52
        Me.NumericUpDownConnectionScanWindow.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'NumericUpDownConnectionScanInterval
        '
        Me.NumericUpDownConnectionScanInterval.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownConnectionScanInterval.BackColor = System.Drawing.SystemColors.Control
        Me.NumericUpDownConnectionScanInterval.DecimalPlaces = 2
        Me.NumericUpDownConnectionScanInterval.Increment = New Decimal(New Integer() {625, 0, 0, 196608})
        Me.NumericUpDownConnectionScanInterval.Location = New System.Drawing.Point(170, 335)
        Me.NumericUpDownConnectionScanInterval.Maximum = New Decimal(New Integer() {10240, 0, 0, 0})
        Me.NumericUpDownConnectionScanInterval.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownConnectionScanInterval.Name = "NumericUpDownConnectionScanInterval"
        Me.NumericUpDownConnectionScanInterval.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownConnectionScanInterval.TabIndex = 52
        Me.NumericUpDownConnectionScanInterval.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'NumericUpDownCreateConnectionTimeout
        '
        Me.NumericUpDownCreateConnectionTimeout.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownCreateConnectionTimeout.BackColor = System.Drawing.SystemColors.Control
        Me.NumericUpDownCreateConnectionTimeout.Location = New System.Drawing.Point(170, 305)
        Me.NumericUpDownCreateConnectionTimeout.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDownCreateConnectionTimeout.Name = "NumericUpDownCreateConnectionTimeout"
        Me.NumericUpDownCreateConnectionTimeout.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownCreateConnectionTimeout.TabIndex = 52
        Me.NumericUpDownCreateConnectionTimeout.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'NumericUpDownConnectionLinkLossTimeout
        '
        Me.NumericUpDownConnectionLinkLossTimeout.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownConnectionLinkLossTimeout.BackColor = System.Drawing.SystemColors.Control
        Me.NumericUpDownConnectionLinkLossTimeout.Location = New System.Drawing.Point(170, 275)
        Me.NumericUpDownConnectionLinkLossTimeout.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.NumericUpDownConnectionLinkLossTimeout.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDownConnectionLinkLossTimeout.Name = "NumericUpDownConnectionLinkLossTimeout"
        Me.NumericUpDownConnectionLinkLossTimeout.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownConnectionLinkLossTimeout.TabIndex = 52
        Me.NumericUpDownConnectionLinkLossTimeout.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'NumericUpDownConnectionLatency
        '
        Me.NumericUpDownConnectionLatency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownConnectionLatency.BackColor = System.Drawing.SystemColors.Control
        Me.NumericUpDownConnectionLatency.Location = New System.Drawing.Point(170, 245)
        Me.NumericUpDownConnectionLatency.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownConnectionLatency.Name = "NumericUpDownConnectionLatency"
        Me.NumericUpDownConnectionLatency.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownConnectionLatency.TabIndex = 52
        '
        'NumericUpDownConnectionIntervalMax
        '
        Me.NumericUpDownConnectionIntervalMax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownConnectionIntervalMax.BackColor = System.Drawing.SystemColors.Control
        Me.NumericUpDownConnectionIntervalMax.DecimalPlaces = 2
        Me.NumericUpDownConnectionIntervalMax.Increment = New Decimal(New Integer() {125, 0, 0, 131072})
        Me.NumericUpDownConnectionIntervalMax.Location = New System.Drawing.Point(170, 215)
        Me.NumericUpDownConnectionIntervalMax.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.NumericUpDownConnectionIntervalMax.Minimum = New Decimal(New Integer() {75, 0, 0, 65536})
        Me.NumericUpDownConnectionIntervalMax.Name = "NumericUpDownConnectionIntervalMax"
        Me.NumericUpDownConnectionIntervalMax.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownConnectionIntervalMax.TabIndex = 52
        Me.NumericUpDownConnectionIntervalMax.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'NumericUpDownConnectionIntervalMin
        '
        Me.NumericUpDownConnectionIntervalMin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownConnectionIntervalMin.BackColor = System.Drawing.SystemColors.Control
        Me.NumericUpDownConnectionIntervalMin.DecimalPlaces = 2
        Me.NumericUpDownConnectionIntervalMin.Increment = New Decimal(New Integer() {125, 0, 0, 131072})
        Me.NumericUpDownConnectionIntervalMin.Location = New System.Drawing.Point(170, 185)
        Me.NumericUpDownConnectionIntervalMin.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.NumericUpDownConnectionIntervalMin.Minimum = New Decimal(New Integer() {75, 0, 0, 65536})
        Me.NumericUpDownConnectionIntervalMin.Name = "NumericUpDownConnectionIntervalMin"
        Me.NumericUpDownConnectionIntervalMin.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownConnectionIntervalMin.TabIndex = 52
        Me.NumericUpDownConnectionIntervalMin.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'LabelConnectionIntervalMin
        '
        Me.LabelConnectionIntervalMin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionIntervalMin.AutoSize = True
        Me.LabelConnectionIntervalMin.Location = New System.Drawing.Point(3, 188)
        Me.LabelConnectionIntervalMin.Name = "LabelConnectionIntervalMin"
        Me.LabelConnectionIntervalMin.Size = New System.Drawing.Size(143, 13)
        Me.LabelConnectionIntervalMin.TabIndex = 47
        Me.LabelConnectionIntervalMin.Text = "Connection interval Min. (ms)"
        '
        'LabelConnectionScanWindow
        '
        Me.LabelConnectionScanWindow.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionScanWindow.AutoSize = True
        Me.LabelConnectionScanWindow.Location = New System.Drawing.Point(3, 368)
        Me.LabelConnectionScanWindow.Name = "LabelConnectionScanWindow"
        Me.LabelConnectionScanWindow.Size = New System.Drawing.Size(148, 13)
        Me.LabelConnectionScanWindow.TabIndex = 47
        Me.LabelConnectionScanWindow.Text = "Connection scan window (ms)"
        '
        'LabelConnectionLatency
        '
        Me.LabelConnectionLatency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionLatency.AutoSize = True
        Me.LabelConnectionLatency.Location = New System.Drawing.Point(3, 248)
        Me.LabelConnectionLatency.Name = "LabelConnectionLatency"
        Me.LabelConnectionLatency.Size = New System.Drawing.Size(98, 13)
        Me.LabelConnectionLatency.TabIndex = 47
        Me.LabelConnectionLatency.Text = "Connection latency"
        '
        'LabelConnectionScanInterval
        '
        Me.LabelConnectionScanInterval.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionScanInterval.AutoSize = True
        Me.LabelConnectionScanInterval.Location = New System.Drawing.Point(3, 338)
        Me.LabelConnectionScanInterval.Name = "LabelConnectionScanInterval"
        Me.LabelConnectionScanInterval.Size = New System.Drawing.Size(146, 13)
        Me.LabelConnectionScanInterval.TabIndex = 47
        Me.LabelConnectionScanInterval.Text = "Connection scan interval (ms)"
        '
        'LabelConnectionLinkLossTimeout
        '
        Me.LabelConnectionLinkLossTimeout.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionLinkLossTimeout.AutoSize = True
        Me.LabelConnectionLinkLossTimeout.Location = New System.Drawing.Point(3, 278)
        Me.LabelConnectionLinkLossTimeout.Name = "LabelConnectionLinkLossTimeout"
        Me.LabelConnectionLinkLossTimeout.Size = New System.Drawing.Size(160, 13)
        Me.LabelConnectionLinkLossTimeout.TabIndex = 47
        Me.LabelConnectionLinkLossTimeout.Text = "Connection link loss timeout (ms)"
        '
        'LabelCreateConnectionTimeout
        '
        Me.LabelCreateConnectionTimeout.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelCreateConnectionTimeout.AutoSize = True
        Me.LabelCreateConnectionTimeout.Location = New System.Drawing.Point(3, 308)
        Me.LabelCreateConnectionTimeout.Name = "LabelCreateConnectionTimeout"
        Me.LabelCreateConnectionTimeout.Size = New System.Drawing.Size(153, 13)
        Me.LabelCreateConnectionTimeout.TabIndex = 47
        Me.LabelCreateConnectionTimeout.Text = "Create connection timeout (ms)"
        '
        'LabelConnectionIntervalMax
        '
        Me.LabelConnectionIntervalMax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionIntervalMax.AutoSize = True
        Me.LabelConnectionIntervalMax.Location = New System.Drawing.Point(3, 218)
        Me.LabelConnectionIntervalMax.Name = "LabelConnectionIntervalMax"
        Me.LabelConnectionIntervalMax.Size = New System.Drawing.Size(146, 13)
        Me.LabelConnectionIntervalMax.TabIndex = 47
        Me.LabelConnectionIntervalMax.Text = "Connection interval Max. (ms)"
        '
        'LabelAdvertisingChannelMap
        '
        Me.LabelAdvertisingChannelMap.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelAdvertisingChannelMap.AutoSize = True
        Me.LabelAdvertisingChannelMap.Location = New System.Drawing.Point(3, 128)
        Me.LabelAdvertisingChannelMap.Name = "LabelAdvertisingChannelMap"
        Me.LabelAdvertisingChannelMap.Size = New System.Drawing.Size(123, 13)
        Me.LabelAdvertisingChannelMap.TabIndex = 47
        Me.LabelAdvertisingChannelMap.Text = "Advertising channel map"
        '
        'NumericUpDownAdvertisingIntervalMax
        '
        Me.NumericUpDownAdvertisingIntervalMax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownAdvertisingIntervalMax.BackColor = System.Drawing.SystemColors.Control
        Me.NumericUpDownAdvertisingIntervalMax.DecimalPlaces = 3
        Me.NumericUpDownAdvertisingIntervalMax.Increment = New Decimal(New Integer() {625, 0, 0, 196608})
        Me.NumericUpDownAdvertisingIntervalMax.Location = New System.Drawing.Point(170, 65)
        Me.NumericUpDownAdvertisingIntervalMax.Maximum = New Decimal(New Integer() {10240, 0, 0, 0})
        Me.NumericUpDownAdvertisingIntervalMax.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDownAdvertisingIntervalMax.Name = "NumericUpDownAdvertisingIntervalMax"
        Me.NumericUpDownAdvertisingIntervalMax.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownAdvertisingIntervalMax.TabIndex = 50
        Me.NumericUpDownAdvertisingIntervalMax.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'NumericUpDownAdvertisingIntervalMin
        '
        Me.NumericUpDownAdvertisingIntervalMin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownAdvertisingIntervalMin.BackColor = System.Drawing.SystemColors.Control
        Me.NumericUpDownAdvertisingIntervalMin.DecimalPlaces = 3
        Me.NumericUpDownAdvertisingIntervalMin.Increment = New Decimal(New Integer() {625, 0, 0, 196608})
        Me.NumericUpDownAdvertisingIntervalMin.Location = New System.Drawing.Point(170, 35)
        Me.NumericUpDownAdvertisingIntervalMin.Maximum = New Decimal(New Integer() {10240, 0, 0, 0})
        Me.NumericUpDownAdvertisingIntervalMin.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDownAdvertisingIntervalMin.Name = "NumericUpDownAdvertisingIntervalMin"
        Me.NumericUpDownAdvertisingIntervalMin.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownAdvertisingIntervalMin.TabIndex = 50
        Me.NumericUpDownAdvertisingIntervalMin.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'ComboBoxLLPDUType
        '
        Me.ComboBoxLLPDUType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxLLPDUType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLLPDUType.FormattingEnabled = True
        Me.ComboBoxLLPDUType.Items.AddRange(New Object() {"Standard", "Long PDU"})
        Me.ComboBoxLLPDUType.Location = New System.Drawing.Point(170, 4)
        Me.ComboBoxLLPDUType.Name = "ComboBoxLLPDUType"
        Me.ComboBoxLLPDUType.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxLLPDUType.TabIndex = 49
        '
        'LabelAdvertisingIntervalMax
        '
        Me.LabelAdvertisingIntervalMax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelAdvertisingIntervalMax.AutoSize = True
        Me.LabelAdvertisingIntervalMax.Location = New System.Drawing.Point(3, 68)
        Me.LabelAdvertisingIntervalMax.Name = "LabelAdvertisingIntervalMax"
        Me.LabelAdvertisingIntervalMax.Size = New System.Drawing.Size(144, 13)
        Me.LabelAdvertisingIntervalMax.TabIndex = 47
        Me.LabelAdvertisingIntervalMax.Text = "Advertising interval Max. (ms)"
        '
        'CheckBoxChannel37
        '
        Me.CheckBoxChannel37.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxChannel37.AutoSize = True
        Me.CheckBoxChannel37.Location = New System.Drawing.Point(170, 96)
        Me.CheckBoxChannel37.Name = "CheckBoxChannel37"
        Me.CheckBoxChannel37.Size = New System.Drawing.Size(80, 17)
        Me.CheckBoxChannel37.TabIndex = 48
        Me.CheckBoxChannel37.Text = "Channel 37"
        Me.CheckBoxChannel37.UseVisualStyleBackColor = True
        '
        'LabelAdvertisingIntervalMin
        '
        Me.LabelAdvertisingIntervalMin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelAdvertisingIntervalMin.AutoSize = True
        Me.LabelAdvertisingIntervalMin.Location = New System.Drawing.Point(3, 38)
        Me.LabelAdvertisingIntervalMin.Name = "LabelAdvertisingIntervalMin"
        Me.LabelAdvertisingIntervalMin.Size = New System.Drawing.Size(141, 13)
        Me.LabelAdvertisingIntervalMin.TabIndex = 47
        Me.LabelAdvertisingIntervalMin.Text = "Advertising interval Min. (ms)"
        '
        'LabelPDUMode
        '
        Me.LabelPDUMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPDUMode.AutoSize = True
        Me.LabelPDUMode.Location = New System.Drawing.Point(3, 8)
        Me.LabelPDUMode.Name = "LabelPDUMode"
        Me.LabelPDUMode.Size = New System.Drawing.Size(72, 13)
        Me.LabelPDUMode.TabIndex = 47
        Me.LabelPDUMode.Text = "LL PDU Type"
        '
        'CheckBoxChannel38
        '
        Me.CheckBoxChannel38.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxChannel38.AutoSize = True
        Me.CheckBoxChannel38.Location = New System.Drawing.Point(170, 126)
        Me.CheckBoxChannel38.Name = "CheckBoxChannel38"
        Me.CheckBoxChannel38.Size = New System.Drawing.Size(80, 17)
        Me.CheckBoxChannel38.TabIndex = 48
        Me.CheckBoxChannel38.Text = "Channel 38"
        Me.CheckBoxChannel38.UseVisualStyleBackColor = True
        '
        'CheckBoxChannel39
        '
        Me.CheckBoxChannel39.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxChannel39.AutoSize = True
        Me.CheckBoxChannel39.Location = New System.Drawing.Point(170, 156)
        Me.CheckBoxChannel39.Name = "CheckBoxChannel39"
        Me.CheckBoxChannel39.Size = New System.Drawing.Size(80, 17)
        Me.CheckBoxChannel39.TabIndex = 48
        Me.CheckBoxChannel39.Text = "Channel 39"
        Me.CheckBoxChannel39.UseVisualStyleBackColor = True
        '
        'ControlRadioBLERoot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.GroupBoxRadioParameterBLE)
        Me.Name = "ControlRadioBLERoot"
        Me.Size = New System.Drawing.Size(421, 658)
        Me.GroupBoxRadioParameterBLE.ResumeLayout(False)
        Me.GroupBoxRadioParameterBLE.PerformLayout()
        Me.FlowLayoutPanelBLERoot.ResumeLayout(False)
        Me.TableLayoutPanelBLEInterfaceBasic.ResumeLayout(False)
        Me.TableLayoutPanelBLEInterfaceBasic.PerformLayout()
        Me.TableLayoutPanelBLEInterfaceAdvanced.ResumeLayout(False)
        Me.TableLayoutPanelBLEInterfaceAdvanced.PerformLayout()
        CType(Me.NumericUpDownConnectionScanWindow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownConnectionScanInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownCreateConnectionTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownConnectionLinkLossTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownConnectionLatency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownConnectionIntervalMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownConnectionIntervalMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownAdvertisingIntervalMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownAdvertisingIntervalMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBoxRadioParameterBLE As GroupBox
    Friend WithEvents ButtonShowDiagnosticFunctions As Button
    Friend WithEvents TableLayoutPanelBLEInterfaceBasic As TableLayoutPanel
    Friend WithEvents LabelBluetoothAddressValue As Label
    Friend WithEvents LabelBluetoothAddress As Label
    Friend WithEvents LabelRadioDeviceName As Label
    Friend WithEvents LabelRadioDeviceNameValue As Label
    Friend WithEvents LabelAdvertisingIntervalMax As Label
    Friend WithEvents LabelAdvertisingIntervalMin As Label
    Friend WithEvents LabelHFPower As Label
    Friend WithEvents ComboBoxBLEHFPower As ComboBox
    Friend WithEvents LabelPDUMode As Label
    Friend WithEvents ComboBoxLLPDUType As ComboBox
    Friend WithEvents NumericUpDownAdvertisingIntervalMin As NumericUpDown
    Friend WithEvents NumericUpDownAdvertisingIntervalMax As NumericUpDown
    Friend WithEvents TableLayoutPanelBLEInterfaceAdvanced As TableLayoutPanel
    Friend WithEvents LabelAdvertisingChannelMap As Label
    Friend WithEvents CheckBoxChannel37 As CheckBox
    Friend WithEvents CheckBoxChannel38 As CheckBox
    Friend WithEvents CheckBoxChannel39 As CheckBox
    Friend WithEvents LabelConnectionIntervalMin As Label
    Friend WithEvents NumericUpDownConnectionIntervalMin As NumericUpDown
    Friend WithEvents LabelConnectionIntervalMax As Label
    Friend WithEvents LabelConnectionLatency As Label
    Friend WithEvents LabelConnectionScanWindow As Label
    Friend WithEvents LabelConnectionLinkLossTimeout As Label
    Friend WithEvents LabelConnectionScanInterval As Label
    Friend WithEvents LabelCreateConnectionTimeout As Label
    Friend WithEvents NumericUpDownConnectionIntervalMax As NumericUpDown
    Friend WithEvents NumericUpDownConnectionLatency As NumericUpDown
    Friend WithEvents NumericUpDownConnectionLinkLossTimeout As NumericUpDown
    Friend WithEvents NumericUpDownCreateConnectionTimeout As NumericUpDown
    Friend WithEvents NumericUpDownConnectionScanInterval As NumericUpDown
    Friend WithEvents NumericUpDownConnectionScanWindow As NumericUpDown
    Friend WithEvents LabelBLEDeviceRole As Label
    Friend WithEvents ComboBoxBLEDeviceRole As ComboBox
    Friend WithEvents LabelRangeMode As Label
    Friend WithEvents FlowLayoutPanelBLERoot As FlowLayoutPanel
    Friend WithEvents ComboBoxBLERangeMode As ComboBox
    Friend WithEvents LabelInterfaceMode As Label
    Friend WithEvents ComboBoxBLEInterfaceMode As ComboBox
End Class
