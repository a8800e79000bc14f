<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlRadioXIO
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
        Me.DataGridViewBLEDeviceTable = New System.Windows.Forms.DataGridView()
        Me.ColumnActivate = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnBLEMACAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDeviceName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAddrType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnPairingCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnBLEDeviceType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnAdvancedSettings = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColumnStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FunkUpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxXIORadioSettings = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelRadioXIO = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelRole = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelRole = New System.Windows.Forms.Label()
        Me.ComboBoxRole = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanelBluetoothAddress = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelBluetoothAddress = New System.Windows.Forms.Label()
        Me.TextBoxBluetoothAddress = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanelConnectionMode = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelConnectionMode = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        CType(Me.DataGridViewBLEDeviceTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxXIORadioSettings.SuspendLayout()
        Me.FlowLayoutPanelRadioXIO.SuspendLayout()
        Me.TableLayoutPanelRole.SuspendLayout()
        Me.TableLayoutPanelBluetoothAddress.SuspendLayout()
        Me.TableLayoutPanelConnectionMode.SuspendLayout()
        Me.SuspendLayout()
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
        Me.DataGridViewBLEDeviceTable.Location = New System.Drawing.Point(3, 131)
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
        Me.ColumnBLEMACAddress.HeaderText = "Bluetooth MAC address"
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
        Me.ColumnDeviceName.Visible = False
        Me.ColumnDeviceName.Width = 152
        '
        'ColumnAddrType
        '
        Me.ColumnAddrType.FillWeight = 91.9897!
        Me.ColumnAddrType.HeaderText = "BLE Addr. Type"
        Me.ColumnAddrType.Items.AddRange(New Object() {"", "Fixed/Global", "Random/Static"})
        Me.ColumnAddrType.Name = "ColumnAddrType"
        Me.ColumnAddrType.ReadOnly = True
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
        Me.ColumnBLEDeviceType.Items.AddRange(New Object() {"None", "General", "OBDALIX X-treme IO", "Bosch CISS", "OBDALIX Beacon"})
        Me.ColumnBLEDeviceType.Name = "ColumnBLEDeviceType"
        Me.ColumnBLEDeviceType.Visible = False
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
        Me.ColumnAdvancedSettings.Visible = False
        '
        'ColumnStatus
        '
        Me.ColumnStatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnStatus.FillWeight = 68.18219!
        Me.ColumnStatus.HeaderText = "Status"
        Me.ColumnStatus.Name = "ColumnStatus"
        Me.ColumnStatus.ReadOnly = True
        '
        'FunkUpdateTimer
        '
        Me.FunkUpdateTimer.Interval = 1000
        '
        'GroupBoxXIORadioSettings
        '
        Me.GroupBoxXIORadioSettings.Controls.Add(Me.FlowLayoutPanelRadioXIO)
        Me.GroupBoxXIORadioSettings.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxXIORadioSettings.Name = "GroupBoxXIORadioSettings"
        Me.GroupBoxXIORadioSettings.Size = New System.Drawing.Size(808, 455)
        Me.GroupBoxXIORadioSettings.TabIndex = 1
        Me.GroupBoxXIORadioSettings.TabStop = False
        Me.GroupBoxXIORadioSettings.Text = "X-treme IO Radio Settings"
        '
        'FlowLayoutPanelRadioXIO
        '
        Me.FlowLayoutPanelRadioXIO.Controls.Add(Me.TableLayoutPanelRole)
        Me.FlowLayoutPanelRadioXIO.Controls.Add(Me.TableLayoutPanelBluetoothAddress)
        Me.FlowLayoutPanelRadioXIO.Controls.Add(Me.TableLayoutPanelConnectionMode)
        Me.FlowLayoutPanelRadioXIO.Controls.Add(Me.DataGridViewBLEDeviceTable)
        Me.FlowLayoutPanelRadioXIO.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelRadioXIO.Location = New System.Drawing.Point(17, 30)
        Me.FlowLayoutPanelRadioXIO.Name = "FlowLayoutPanelRadioXIO"
        Me.FlowLayoutPanelRadioXIO.Size = New System.Drawing.Size(781, 419)
        Me.FlowLayoutPanelRadioXIO.TabIndex = 2
        '
        'TableLayoutPanelRole
        '
        Me.TableLayoutPanelRole.ColumnCount = 2
        Me.TableLayoutPanelRole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.8885!))
        Me.TableLayoutPanelRole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.1115!))
        Me.TableLayoutPanelRole.Controls.Add(Me.LabelRole, 0, 0)
        Me.TableLayoutPanelRole.Controls.Add(Me.ComboBoxRole, 1, 0)
        Me.TableLayoutPanelRole.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelRole.Name = "TableLayoutPanelRole"
        Me.TableLayoutPanelRole.RowCount = 1
        Me.TableLayoutPanelRole.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelRole.Size = New System.Drawing.Size(287, 36)
        Me.TableLayoutPanelRole.TabIndex = 0
        '
        'LabelRole
        '
        Me.LabelRole.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRole.AutoSize = True
        Me.LabelRole.Location = New System.Drawing.Point(3, 11)
        Me.LabelRole.Name = "LabelRole"
        Me.LabelRole.Size = New System.Drawing.Size(29, 13)
        Me.LabelRole.TabIndex = 1
        Me.LabelRole.Text = "Role"
        '
        'ComboBoxRole
        '
        Me.ComboBoxRole.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRole.FormattingEnabled = True
        Me.ComboBoxRole.Items.AddRange(New Object() {"Master", "Slave"})
        Me.ComboBoxRole.Location = New System.Drawing.Point(105, 7)
        Me.ComboBoxRole.Name = "ComboBoxRole"
        Me.ComboBoxRole.Size = New System.Drawing.Size(155, 21)
        Me.ComboBoxRole.TabIndex = 3
        '
        'TableLayoutPanelBluetoothAddress
        '
        Me.TableLayoutPanelBluetoothAddress.ColumnCount = 2
        Me.TableLayoutPanelBluetoothAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.8885!))
        Me.TableLayoutPanelBluetoothAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.1115!))
        Me.TableLayoutPanelBluetoothAddress.Controls.Add(Me.LabelBluetoothAddress, 0, 0)
        Me.TableLayoutPanelBluetoothAddress.Controls.Add(Me.TextBoxBluetoothAddress, 1, 0)
        Me.TableLayoutPanelBluetoothAddress.Location = New System.Drawing.Point(3, 45)
        Me.TableLayoutPanelBluetoothAddress.Name = "TableLayoutPanelBluetoothAddress"
        Me.TableLayoutPanelBluetoothAddress.RowCount = 1
        Me.TableLayoutPanelBluetoothAddress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelBluetoothAddress.Size = New System.Drawing.Size(287, 36)
        Me.TableLayoutPanelBluetoothAddress.TabIndex = 1
        '
        'LabelBluetoothAddress
        '
        Me.LabelBluetoothAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBluetoothAddress.AutoSize = True
        Me.LabelBluetoothAddress.Location = New System.Drawing.Point(3, 11)
        Me.LabelBluetoothAddress.Name = "LabelBluetoothAddress"
        Me.LabelBluetoothAddress.Size = New System.Drawing.Size(92, 13)
        Me.LabelBluetoothAddress.TabIndex = 1
        Me.LabelBluetoothAddress.Text = "Bluetooth address"
        '
        'TextBoxBluetoothAddress
        '
        Me.TextBoxBluetoothAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxBluetoothAddress.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxBluetoothAddress.Location = New System.Drawing.Point(105, 8)
        Me.TextBoxBluetoothAddress.Name = "TextBoxBluetoothAddress"
        Me.TextBoxBluetoothAddress.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxBluetoothAddress.TabIndex = 2
        '
        'TableLayoutPanelConnectionMode
        '
        Me.TableLayoutPanelConnectionMode.ColumnCount = 2
        Me.TableLayoutPanelConnectionMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.8885!))
        Me.TableLayoutPanelConnectionMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.1115!))
        Me.TableLayoutPanelConnectionMode.Controls.Add(Me.LabelConnectionMode, 0, 0)
        Me.TableLayoutPanelConnectionMode.Controls.Add(Me.ComboBox1, 1, 0)
        Me.TableLayoutPanelConnectionMode.Location = New System.Drawing.Point(3, 87)
        Me.TableLayoutPanelConnectionMode.Name = "TableLayoutPanelConnectionMode"
        Me.TableLayoutPanelConnectionMode.RowCount = 1
        Me.TableLayoutPanelConnectionMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelConnectionMode.Size = New System.Drawing.Size(287, 38)
        Me.TableLayoutPanelConnectionMode.TabIndex = 2
        '
        'LabelConnectionMode
        '
        Me.LabelConnectionMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionMode.AutoSize = True
        Me.LabelConnectionMode.Location = New System.Drawing.Point(3, 12)
        Me.LabelConnectionMode.Name = "LabelConnectionMode"
        Me.LabelConnectionMode.Size = New System.Drawing.Size(90, 13)
        Me.LabelConnectionMode.TabIndex = 2
        Me.LabelConnectionMode.Text = "Connection mode"
        Me.LabelConnectionMode.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Point-to-Point", "Multipoint"})
        Me.ComboBox1.Location = New System.Drawing.Point(105, 8)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox1.TabIndex = 1
        Me.ComboBox1.Visible = False
        '
        'ControlRadioXIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.GroupBoxXIORadioSettings)
        Me.Name = "ControlRadioXIO"
        Me.Size = New System.Drawing.Size(821, 467)
        CType(Me.DataGridViewBLEDeviceTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxXIORadioSettings.ResumeLayout(False)
        Me.FlowLayoutPanelRadioXIO.ResumeLayout(False)
        Me.TableLayoutPanelRole.ResumeLayout(False)
        Me.TableLayoutPanelRole.PerformLayout()
        Me.TableLayoutPanelBluetoothAddress.ResumeLayout(False)
        Me.TableLayoutPanelBluetoothAddress.PerformLayout()
        Me.TableLayoutPanelConnectionMode.ResumeLayout(False)
        Me.TableLayoutPanelConnectionMode.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewBLEDeviceTable As DataGridView
    Friend WithEvents FunkUpdateTimer As Timer
    Friend WithEvents GroupBoxXIORadioSettings As GroupBox
    Friend WithEvents LabelConnectionMode As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents LabelRole As Label
    Friend WithEvents ComboBoxRole As ComboBox
    Friend WithEvents FlowLayoutPanelRadioXIO As FlowLayoutPanel
    Friend WithEvents TableLayoutPanelRole As TableLayoutPanel
    Friend WithEvents TableLayoutPanelBluetoothAddress As TableLayoutPanel
    Friend WithEvents LabelBluetoothAddress As Label
    Friend WithEvents TextBoxBluetoothAddress As TextBox
    Friend WithEvents TableLayoutPanelConnectionMode As TableLayoutPanel
    Friend WithEvents ColumnActivate As DataGridViewCheckBoxColumn
    Friend WithEvents ColumnBLEMACAddress As DataGridViewTextBoxColumn
    Friend WithEvents ColumnDeviceName As DataGridViewTextBoxColumn
    Friend WithEvents ColumnAddrType As DataGridViewComboBoxColumn
    Friend WithEvents ColumnPairingCode As DataGridViewTextBoxColumn
    Friend WithEvents ColumnBLEDeviceType As DataGridViewComboBoxColumn
    Friend WithEvents ColumnAdvancedSettings As DataGridViewButtonColumn
    Friend WithEvents ColumnStatus As DataGridViewTextBoxColumn
End Class
