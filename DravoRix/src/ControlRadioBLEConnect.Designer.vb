<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlRadioBLEConnect
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBoxBluetooth = New System.Windows.Forms.GroupBox()
        Me.DataGridViewBLEDeviceTable = New System.Windows.Forms.DataGridView()
        Me.ColumnActivate = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnBLEMACAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDeviceName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAddrType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnPairingCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnBLEDeviceType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnAdvancedSettings = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColumnStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonGetStatus = New System.Windows.Forms.Button()
        Me.FunkUpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxBLEConnectModeSettings = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelConnectionMode = New System.Windows.Forms.Label()
        Me.NumericUpDownStartupScanTime = New System.Windows.Forms.NumericUpDown()
        Me.LabelConnectVisibleDevices = New System.Windows.Forms.Label()
        Me.LabelDeviceScanTime = New System.Windows.Forms.Label()
        Me.ComboBoxConnectionMode = New System.Windows.Forms.ComboBox()
        Me.CheckBoxConnectOnlyFoundDevices = New System.Windows.Forms.CheckBox()
        Me.LabelStartupDeviceScan = New System.Windows.Forms.Label()
        Me.CheckBoxStartupScanActive = New System.Windows.Forms.CheckBox()
        Me.GroupBoxBluetooth.SuspendLayout()
        CType(Me.DataGridViewBLEDeviceTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxBLEConnectModeSettings.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.NumericUpDownStartupScanTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxBluetooth
        '
        Me.GroupBoxBluetooth.Controls.Add(Me.DataGridViewBLEDeviceTable)
        Me.GroupBoxBluetooth.Location = New System.Drawing.Point(0, 200)
        Me.GroupBoxBluetooth.Name = "GroupBoxBluetooth"
        Me.GroupBoxBluetooth.Size = New System.Drawing.Size(807, 332)
        Me.GroupBoxBluetooth.TabIndex = 0
        Me.GroupBoxBluetooth.TabStop = False
        Me.GroupBoxBluetooth.Text = "Device table"
        '
        'DataGridViewBLEDeviceTable
        '
        Me.DataGridViewBLEDeviceTable.AllowUserToAddRows = False
        Me.DataGridViewBLEDeviceTable.AllowUserToDeleteRows = False
        Me.DataGridViewBLEDeviceTable.AllowUserToResizeColumns = False
        Me.DataGridViewBLEDeviceTable.AllowUserToResizeRows = False
        Me.DataGridViewBLEDeviceTable.ColumnHeadersHeight = 40
        Me.DataGridViewBLEDeviceTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewBLEDeviceTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnActivate, Me.ColumnBLEMACAddress, Me.ColumnDeviceName, Me.ColumnAddrType, Me.ColumnPairingCode, Me.ColumnBLEDeviceType, Me.ColumnAdvancedSettings, Me.ColumnStatus})
        Me.DataGridViewBLEDeviceTable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewBLEDeviceTable.Location = New System.Drawing.Point(21, 29)
        Me.DataGridViewBLEDeviceTable.MultiSelect = False
        Me.DataGridViewBLEDeviceTable.Name = "DataGridViewBLEDeviceTable"
        Me.DataGridViewBLEDeviceTable.RowHeadersVisible = False
        Me.DataGridViewBLEDeviceTable.RowTemplate.Height = 30
        Me.DataGridViewBLEDeviceTable.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridViewBLEDeviceTable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewBLEDeviceTable.Size = New System.Drawing.Size(768, 280)
        Me.DataGridViewBLEDeviceTable.TabIndex = 0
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
        Me.ColumnBLEDeviceType.Items.AddRange(New Object() {"None", "General", "OBDALIX 2730 Slave", "OBDALIX X-treme IO", "Bosch CISS", "Bosch XDK Acc Sensor", "Bosch SCD", "Bosch SCD Shock counter", "TE U5600", "Kallisto", "Perma", "OBDALIX Beacon", "RehaStim"})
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
        'ButtonGetStatus
        '
        Me.ButtonGetStatus.Location = New System.Drawing.Point(681, 37)
        Me.ButtonGetStatus.Name = "ButtonGetStatus"
        Me.ButtonGetStatus.Size = New System.Drawing.Size(108, 23)
        Me.ButtonGetStatus.TabIndex = 1
        Me.ButtonGetStatus.Text = "Update status"
        Me.ButtonGetStatus.UseVisualStyleBackColor = True
        '
        'FunkUpdateTimer
        '
        Me.FunkUpdateTimer.Interval = 1000
        '
        'GroupBoxBLEConnectModeSettings
        '
        Me.GroupBoxBLEConnectModeSettings.Controls.Add(Me.ButtonGetStatus)
        Me.GroupBoxBLEConnectModeSettings.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxBLEConnectModeSettings.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxBLEConnectModeSettings.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.GroupBoxBLEConnectModeSettings.Name = "GroupBoxBLEConnectModeSettings"
        Me.GroupBoxBLEConnectModeSettings.Size = New System.Drawing.Size(807, 175)
        Me.GroupBoxBLEConnectModeSettings.TabIndex = 1
        Me.GroupBoxBLEConnectModeSettings.TabStop = False
        Me.GroupBoxBLEConnectModeSettings.Text = "Connect settings"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.48864!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.51136!))
        Me.TableLayoutPanel1.Controls.Add(Me.LabelConnectionMode, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownStartupScanTime, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelConnectVisibleDevices, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDeviceScanTime, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxConnectionMode, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxConnectOnlyFoundDevices, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelStartupDeviceScan, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxStartupScanActive, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(21, 34)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(352, 120)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'LabelConnectionMode
        '
        Me.LabelConnectionMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionMode.AutoSize = True
        Me.LabelConnectionMode.Location = New System.Drawing.Point(3, 8)
        Me.LabelConnectionMode.Name = "LabelConnectionMode"
        Me.LabelConnectionMode.Size = New System.Drawing.Size(90, 13)
        Me.LabelConnectionMode.TabIndex = 0
        Me.LabelConnectionMode.Text = "Connection mode"
        '
        'NumericUpDownStartupScanTime
        '
        Me.NumericUpDownStartupScanTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownStartupScanTime.Location = New System.Drawing.Point(142, 95)
        Me.NumericUpDownStartupScanTime.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.NumericUpDownStartupScanTime.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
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
        'ComboBoxConnectionMode
        '
        Me.ComboBoxConnectionMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxConnectionMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxConnectionMode.FormattingEnabled = True
        Me.ComboBoxConnectionMode.Items.AddRange(New Object() {"Automatic", "Command", "Custom"})
        Me.ComboBoxConnectionMode.Location = New System.Drawing.Point(142, 4)
        Me.ComboBoxConnectionMode.Name = "ComboBoxConnectionMode"
        Me.ComboBoxConnectionMode.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxConnectionMode.TabIndex = 1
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
        'ControlRadioBLEConnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.GroupBoxBLEConnectModeSettings)
        Me.Controls.Add(Me.GroupBoxBluetooth)
        Me.Name = "ControlRadioBLEConnect"
        Me.Size = New System.Drawing.Size(807, 533)
        Me.GroupBoxBluetooth.ResumeLayout(False)
        CType(Me.DataGridViewBLEDeviceTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxBLEConnectModeSettings.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.NumericUpDownStartupScanTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBoxBluetooth As Windows.Forms.GroupBox
    Friend WithEvents DataGridViewBLEDeviceTable As Windows.Forms.DataGridView
    Friend WithEvents FunkUpdateTimer As Windows.Forms.Timer
    Friend WithEvents ButtonGetStatus As Windows.Forms.Button
    Friend WithEvents GroupBoxBLEConnectModeSettings As Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelConnectionMode As Windows.Forms.Label
    Friend WithEvents NumericUpDownStartupScanTime As Windows.Forms.NumericUpDown
    Friend WithEvents LabelConnectVisibleDevices As Windows.Forms.Label
    Friend WithEvents LabelDeviceScanTime As Windows.Forms.Label
    Friend WithEvents ComboBoxConnectionMode As Windows.Forms.ComboBox
    Friend WithEvents CheckBoxConnectOnlyFoundDevices As Windows.Forms.CheckBox
    Friend WithEvents LabelStartupDeviceScan As Windows.Forms.Label
    Friend WithEvents CheckBoxStartupScanActive As Windows.Forms.CheckBox
    Friend WithEvents ColumnActivate As Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColumnBLEMACAddress As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDeviceName As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnAddrType As Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnPairingCode As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnBLEDeviceType As Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnAdvancedSettings As Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColumnStatus As Windows.Forms.DataGridViewTextBoxColumn
End Class
