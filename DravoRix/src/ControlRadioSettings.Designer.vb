Partial Class ControlRadioSettings
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridViewRadioPartners = New System.Windows.Forms.DataGridView()
        Me.ColumnPartnerIDX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAdd = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColumnRemove = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColumnEdit = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColumnActive = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnIOCardSlotIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnPartnerAddress = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnBluetoothMAC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnConnectionMode = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GroupBoxPartnerList = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelPartnerList = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanelConnectionSettings = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelConnectionSettings = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanelConnectionOrigin = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelConnectionOrigin = New System.Windows.Forms.Label()
        Me.ComboBoxConnectionOrigin = New System.Windows.Forms.ComboBox()
        Me.PictureBoxShowHelpConnectionInitiator = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanelConnectionMode = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelConnectionMode = New System.Windows.Forms.Label()
        Me.ComboBoxAddressDiscovery = New System.Windows.Forms.ComboBox()
        Me.GroupBoxRadioAppSettings = New System.Windows.Forms.GroupBox()
        Me.PanelRadioSettings = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanelRadioAppSettings = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanelStationHF = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBoxStationSettings = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelStationSettings = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelStationSettingsBasic = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelStationAddress = New System.Windows.Forms.Label()
        Me.PanelRadioRole = New System.Windows.Forms.Panel()
        Me.RadioButtonRoleMaster = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRoleSlave = New System.Windows.Forms.RadioButton()
        Me.NumericUpDownStationAddress = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanelStationBLEMAC = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelLocalAddress = New System.Windows.Forms.Label()
        Me.TextBoxStationMAC = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelNetworkID = New System.Windows.Forms.Label()
        Me.NumericUpDownRadioNetworkID = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelWatchdog = New System.Windows.Forms.Label()
        Me.NumericUpDownBLEWatchdog = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanelRadioMonitoring = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelRadioMonitoringRelay = New System.Windows.Forms.Label()
        Me.ComboBoxRelais = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanelDeviceSupport = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelDeviceSupport = New System.Windows.Forms.Label()
        Me.TableLayoutPanelAllowInterfaceCommands = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckBoxAllowExternalInterface = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanelHFSecurity = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBoxRadioHFSettings = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelRadioHFSettings = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanelAmber = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelAmberHFSettings = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelAmberHFRate = New System.Windows.Forms.Label()
        Me.ComboBoxHFPowerLevel = New System.Windows.Forms.ComboBox()
        Me.ComboBoxHFRate = New System.Windows.Forms.ComboBox()
        Me.LabelAmberHFPowerLevel = New System.Windows.Forms.Label()
        Me.LabelHFRateInformation = New System.Windows.Forms.Label()
        Me.TableLayoutPanelHFRetries = New System.Windows.Forms.TableLayoutPanel()
        Me.NumericUpDownHFRetries = New System.Windows.Forms.NumericUpDown()
        Me.LabelHFRetries = New System.Windows.Forms.Label()
        Me.TableLayoutPanelAmberRadioChannel = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelAmberRadioChannel = New System.Windows.Forms.Label()
        Me.ComboBoxRadioChannel = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanelBLEHFSettings = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelRadioModuleVersionValue = New System.Windows.Forms.Label()
        Me.LabelFunkSWVersion = New System.Windows.Forms.Label()
        Me.LabelConnectionIntervalMS = New System.Windows.Forms.Label()
        Me.NumericUpDownConnectionInterval = New System.Windows.Forms.NumericUpDown()
        Me.LabelConnectionInterval = New System.Windows.Forms.Label()
        Me.ComboBoxLinkPolicy = New System.Windows.Forms.ComboBox()
        Me.LabelLinkPolicyPHY = New System.Windows.Forms.Label()
        Me.LabelHFPower = New System.Windows.Forms.Label()
        Me.NumericUpDownHFPowerBLE = New System.Windows.Forms.NumericUpDown()
        Me.ToolTipRadioSettings = New System.Windows.Forms.ToolTip(Me.components)
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        CType(Me.DataGridViewRadioPartners, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPartnerList.SuspendLayout()
        Me.FlowLayoutPanelPartnerList.SuspendLayout()
        Me.FlowLayoutPanelConnectionSettings.SuspendLayout()
        Me.TableLayoutPanelConnectionSettings.SuspendLayout()
        Me.TableLayoutPanelConnectionOrigin.SuspendLayout()
        CType(Me.PictureBoxShowHelpConnectionInitiator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelConnectionMode.SuspendLayout()
        Me.GroupBoxRadioAppSettings.SuspendLayout()
        Me.PanelRadioSettings.SuspendLayout()
        Me.FlowLayoutPanelRadioAppSettings.SuspendLayout()
        Me.FlowLayoutPanelStationHF.SuspendLayout()
        Me.GroupBoxStationSettings.SuspendLayout()
        Me.FlowLayoutPanelStationSettings.SuspendLayout()
        Me.TableLayoutPanelStationSettingsBasic.SuspendLayout()
        Me.PanelRadioRole.SuspendLayout()
        CType(Me.NumericUpDownStationAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelStationBLEMAC.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.NumericUpDownRadioNetworkID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.NumericUpDownBLEWatchdog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelRadioMonitoring.SuspendLayout()
        Me.TableLayoutPanelDeviceSupport.SuspendLayout()
        Me.TableLayoutPanelAllowInterfaceCommands.SuspendLayout()
        Me.FlowLayoutPanelHFSecurity.SuspendLayout()
        Me.GroupBoxRadioHFSettings.SuspendLayout()
        Me.FlowLayoutPanelRadioHFSettings.SuspendLayout()
        Me.FlowLayoutPanelAmber.SuspendLayout()
        Me.TableLayoutPanelAmberHFSettings.SuspendLayout()
        Me.TableLayoutPanelHFRetries.SuspendLayout()
        CType(Me.NumericUpDownHFRetries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelAmberRadioChannel.SuspendLayout()
        Me.TableLayoutPanelBLEHFSettings.SuspendLayout()
        CType(Me.NumericUpDownConnectionInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownHFPowerBLE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewRadioPartners
        '
        Me.DataGridViewRadioPartners.AllowUserToAddRows = False
        Me.DataGridViewRadioPartners.AllowUserToDeleteRows = False
        Me.DataGridViewRadioPartners.AllowUserToResizeColumns = False
        Me.DataGridViewRadioPartners.AllowUserToResizeRows = False
        Me.DataGridViewRadioPartners.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewRadioPartners.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewRadioPartners.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewRadioPartners.ColumnHeadersHeight = 40
        Me.DataGridViewRadioPartners.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewRadioPartners.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnPartnerIDX, Me.ColumnAdd, Me.ColumnRemove, Me.ColumnEdit, Me.ColumnActive, Me.ColumnIOCardSlotIndex, Me.ColumnPartnerAddress, Me.ColumnBluetoothMAC, Me.ColumnConnectionMode})
        Me.DataGridViewRadioPartners.Location = New System.Drawing.Point(3, 55)
        Me.DataGridViewRadioPartners.Name = "DataGridViewRadioPartners"
        Me.DataGridViewRadioPartners.RowHeadersVisible = False
        Me.DataGridViewRadioPartners.RowTemplate.Height = 30
        Me.DataGridViewRadioPartners.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridViewRadioPartners.Size = New System.Drawing.Size(758, 280)
        Me.DataGridViewRadioPartners.TabIndex = 0
        '
        'ColumnPartnerIDX
        '
        Me.ColumnPartnerIDX.Frozen = True
        Me.ColumnPartnerIDX.HeaderText = "IDX"
        Me.ColumnPartnerIDX.Name = "ColumnPartnerIDX"
        Me.ColumnPartnerIDX.ReadOnly = True
        Me.ColumnPartnerIDX.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnPartnerIDX.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ColumnPartnerIDX.Visible = False
        Me.ColumnPartnerIDX.Width = 30
        '
        'ColumnAdd
        '
        Me.ColumnAdd.Frozen = True
        Me.ColumnAdd.HeaderText = ""
        Me.ColumnAdd.Image = My.Resources.Resources.add_partner_icon
        Me.ColumnAdd.Name = "ColumnAdd"
        Me.ColumnAdd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnAdd.Visible = False
        Me.ColumnAdd.Width = 35
        '
        'ColumnRemove
        '
        Me.ColumnRemove.Frozen = True
        Me.ColumnRemove.HeaderText = ""
        Me.ColumnRemove.Image = My.Resources.Resources.remove_partner_icon
        Me.ColumnRemove.Name = "ColumnRemove"
        Me.ColumnRemove.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnRemove.Width = 35
        '
        'ColumnEdit
        '
        Me.ColumnEdit.Frozen = True
        Me.ColumnEdit.HeaderText = ""
        Me.ColumnEdit.Image = My.Resources.Resources.edit_partner_icon
        Me.ColumnEdit.Name = "ColumnEdit"
        Me.ColumnEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnEdit.Width = 35
        '
        'ColumnActive
        '
        Me.ColumnActive.Frozen = True
        Me.ColumnActive.HeaderText = "Active?"
        Me.ColumnActive.Name = "ColumnActive"
        Me.ColumnActive.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnActive.Width = 50
        '
        'ColumnIOCardSlotIndex
        '
        Me.ColumnIOCardSlotIndex.Frozen = True
        Me.ColumnIOCardSlotIndex.HeaderText = ""
        Me.ColumnIOCardSlotIndex.Name = "ColumnIOCardSlotIndex"
        Me.ColumnIOCardSlotIndex.ReadOnly = True
        Me.ColumnIOCardSlotIndex.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnIOCardSlotIndex.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnIOCardSlotIndex.Width = 60
        '
        'ColumnPartnerAddress
        '
        Me.ColumnPartnerAddress.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnPartnerAddress.HeaderText = "Partner Address"
        Me.ColumnPartnerAddress.Name = "ColumnPartnerAddress"
        Me.ColumnPartnerAddress.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'ColumnBluetoothMAC
        '
        Me.ColumnBluetoothMAC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnBluetoothMAC.HeaderText = "Bluetooth MAC"
        Me.ColumnBluetoothMAC.Name = "ColumnBluetoothMAC"
        Me.ColumnBluetoothMAC.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnBluetoothMAC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnConnectionMode
        '
        Me.ColumnConnectionMode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnConnectionMode.HeaderText = "Connection mode"
        Me.ColumnConnectionMode.Items.AddRange(New Object() {"0 - Default", "1 - Slave connect"})
        Me.ColumnConnectionMode.Name = "ColumnConnectionMode"
        Me.ColumnConnectionMode.ReadOnly = True
        Me.ColumnConnectionMode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnConnectionMode.Visible = False
        '
        'GroupBoxPartnerList
        '
        Me.GroupBoxPartnerList.AutoSize = True
        Me.GroupBoxPartnerList.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxPartnerList.Controls.Add(Me.FlowLayoutPanelPartnerList)
        Me.GroupBoxPartnerList.Location = New System.Drawing.Point(6, 340)
        Me.GroupBoxPartnerList.Name = "GroupBoxPartnerList"
        Me.GroupBoxPartnerList.Size = New System.Drawing.Size(780, 370)
        Me.GroupBoxPartnerList.TabIndex = 1
        Me.GroupBoxPartnerList.TabStop = False
        Me.GroupBoxPartnerList.Text = "Partner List"
        '
        'FlowLayoutPanelPartnerList
        '
        Me.FlowLayoutPanelPartnerList.AutoSize = True
        Me.FlowLayoutPanelPartnerList.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelPartnerList.Controls.Add(Me.FlowLayoutPanelConnectionSettings)
        Me.FlowLayoutPanelPartnerList.Controls.Add(Me.DataGridViewRadioPartners)
        Me.FlowLayoutPanelPartnerList.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelPartnerList.Location = New System.Drawing.Point(10, 13)
        Me.FlowLayoutPanelPartnerList.Name = "FlowLayoutPanelPartnerList"
        Me.FlowLayoutPanelPartnerList.Size = New System.Drawing.Size(764, 338)
        Me.FlowLayoutPanelPartnerList.TabIndex = 2
        '
        'FlowLayoutPanelConnectionSettings
        '
        Me.FlowLayoutPanelConnectionSettings.AutoSize = True
        Me.FlowLayoutPanelConnectionSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelConnectionSettings.Controls.Add(Me.TableLayoutPanelConnectionSettings)
        Me.FlowLayoutPanelConnectionSettings.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanelConnectionSettings.Name = "FlowLayoutPanelConnectionSettings"
        Me.FlowLayoutPanelConnectionSettings.Size = New System.Drawing.Size(754, 46)
        Me.FlowLayoutPanelConnectionSettings.TabIndex = 55
        '
        'TableLayoutPanelConnectionSettings
        '
        Me.TableLayoutPanelConnectionSettings.ColumnCount = 2
        Me.TableLayoutPanelConnectionSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.47403!))
        Me.TableLayoutPanelConnectionSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.52597!))
        Me.TableLayoutPanelConnectionSettings.Controls.Add(Me.TableLayoutPanelConnectionOrigin, 1, 0)
        Me.TableLayoutPanelConnectionSettings.Controls.Add(Me.TableLayoutPanelConnectionMode, 0, 0)
        Me.TableLayoutPanelConnectionSettings.Location = New System.Drawing.Point(0, 3)
        Me.TableLayoutPanelConnectionSettings.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.TableLayoutPanelConnectionSettings.Name = "TableLayoutPanelConnectionSettings"
        Me.TableLayoutPanelConnectionSettings.RowCount = 1
        Me.TableLayoutPanelConnectionSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelConnectionSettings.Size = New System.Drawing.Size(751, 40)
        Me.TableLayoutPanelConnectionSettings.TabIndex = 56
        '
        'TableLayoutPanelConnectionOrigin
        '
        Me.TableLayoutPanelConnectionOrigin.ColumnCount = 3
        Me.TableLayoutPanelConnectionOrigin.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.19298!))
        Me.TableLayoutPanelConnectionOrigin.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.80702!))
        Me.TableLayoutPanelConnectionOrigin.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanelConnectionOrigin.Controls.Add(Me.LabelConnectionOrigin, 0, 0)
        Me.TableLayoutPanelConnectionOrigin.Controls.Add(Me.ComboBoxConnectionOrigin, 1, 0)
        Me.TableLayoutPanelConnectionOrigin.Controls.Add(Me.PictureBoxShowHelpConnectionInitiator, 2, 0)
        Me.TableLayoutPanelConnectionOrigin.Location = New System.Drawing.Point(336, 0)
        Me.TableLayoutPanelConnectionOrigin.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelConnectionOrigin.Name = "TableLayoutPanelConnectionOrigin"
        Me.TableLayoutPanelConnectionOrigin.RowCount = 1
        Me.TableLayoutPanelConnectionOrigin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelConnectionOrigin.Size = New System.Drawing.Size(327, 37)
        Me.TableLayoutPanelConnectionOrigin.TabIndex = 55
        '
        'LabelConnectionOrigin
        '
        Me.LabelConnectionOrigin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionOrigin.AutoSize = True
        Me.LabelConnectionOrigin.Location = New System.Drawing.Point(3, 5)
        Me.LabelConnectionOrigin.Name = "LabelConnectionOrigin"
        Me.LabelConnectionOrigin.Size = New System.Drawing.Size(64, 26)
        Me.LabelConnectionOrigin.TabIndex = 42
        Me.LabelConnectionOrigin.Text = "Connection initiator:"
        '
        'ComboBoxConnectionOrigin
        '
        Me.ComboBoxConnectionOrigin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxConnectionOrigin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxConnectionOrigin.FormattingEnabled = True
        Me.ComboBoxConnectionOrigin.Location = New System.Drawing.Point(106, 8)
        Me.ComboBoxConnectionOrigin.Name = "ComboBoxConnectionOrigin"
        Me.ComboBoxConnectionOrigin.Size = New System.Drawing.Size(169, 21)
        Me.ComboBoxConnectionOrigin.TabIndex = 41
        '
        'PictureBoxShowHelpConnectionInitiator
        '
        Me.PictureBoxShowHelpConnectionInitiator.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBoxShowHelpConnectionInitiator.Location = New System.Drawing.Point(281, 8)
        Me.PictureBoxShowHelpConnectionInitiator.Name = "PictureBoxShowHelpConnectionInitiator"
        Me.PictureBoxShowHelpConnectionInitiator.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxShowHelpConnectionInitiator.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxShowHelpConnectionInitiator.TabIndex = 43
        Me.PictureBoxShowHelpConnectionInitiator.TabStop = False
        '
        'TableLayoutPanelConnectionMode
        '
        Me.TableLayoutPanelConnectionMode.ColumnCount = 2
        Me.TableLayoutPanelConnectionMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.54455!))
        Me.TableLayoutPanelConnectionMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.45545!))
        Me.TableLayoutPanelConnectionMode.Controls.Add(Me.LabelConnectionMode, 0, 0)
        Me.TableLayoutPanelConnectionMode.Controls.Add(Me.ComboBoxAddressDiscovery, 1, 0)
        Me.TableLayoutPanelConnectionMode.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelConnectionMode.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.TableLayoutPanelConnectionMode.Name = "TableLayoutPanelConnectionMode"
        Me.TableLayoutPanelConnectionMode.RowCount = 1
        Me.TableLayoutPanelConnectionMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelConnectionMode.Size = New System.Drawing.Size(306, 37)
        Me.TableLayoutPanelConnectionMode.TabIndex = 54
        '
        'LabelConnectionMode
        '
        Me.LabelConnectionMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionMode.AutoSize = True
        Me.LabelConnectionMode.Location = New System.Drawing.Point(3, 12)
        Me.LabelConnectionMode.Name = "LabelConnectionMode"
        Me.LabelConnectionMode.Size = New System.Drawing.Size(93, 13)
        Me.LabelConnectionMode.TabIndex = 42
        Me.LabelConnectionMode.Text = "Connection mode:"
        '
        'ComboBoxAddressDiscovery
        '
        Me.ComboBoxAddressDiscovery.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxAddressDiscovery.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAddressDiscovery.FormattingEnabled = True
        Me.ComboBoxAddressDiscovery.Items.AddRange(New Object() {"0 - Bluetooth address", "2 - IO Card selection", "8 - Address over UDP slave "})
        Me.ComboBoxAddressDiscovery.Location = New System.Drawing.Point(117, 8)
        Me.ComboBoxAddressDiscovery.Name = "ComboBoxAddressDiscovery"
        Me.ComboBoxAddressDiscovery.Size = New System.Drawing.Size(173, 21)
        Me.ComboBoxAddressDiscovery.TabIndex = 41
        '
        'GroupBoxRadioAppSettings
        '
        Me.GroupBoxRadioAppSettings.AutoSize = True
        Me.GroupBoxRadioAppSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxRadioAppSettings.Controls.Add(Me.PanelRadioSettings)
        Me.GroupBoxRadioAppSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxRadioAppSettings.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxRadioAppSettings.Name = "GroupBoxRadioAppSettings"
        Me.GroupBoxRadioAppSettings.Size = New System.Drawing.Size(808, 738)
        Me.GroupBoxRadioAppSettings.TabIndex = 2
        Me.GroupBoxRadioAppSettings.TabStop = False
        Me.GroupBoxRadioAppSettings.Text = "GroupBoxRadioType"
        '
        'PanelRadioSettings
        '
        Me.PanelRadioSettings.AutoSize = True
        Me.PanelRadioSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelRadioSettings.Controls.Add(Me.FlowLayoutPanelRadioAppSettings)
        Me.PanelRadioSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelRadioSettings.Location = New System.Drawing.Point(3, 16)
        Me.PanelRadioSettings.Name = "PanelRadioSettings"
        Me.PanelRadioSettings.Size = New System.Drawing.Size(802, 719)
        Me.PanelRadioSettings.TabIndex = 3
        '
        'FlowLayoutPanelRadioAppSettings
        '
        Me.FlowLayoutPanelRadioAppSettings.AutoSize = True
        Me.FlowLayoutPanelRadioAppSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelRadioAppSettings.Controls.Add(Me.FlowLayoutPanelStationHF)
        Me.FlowLayoutPanelRadioAppSettings.Controls.Add(Me.GroupBoxPartnerList)
        Me.FlowLayoutPanelRadioAppSettings.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelRadioAppSettings.Location = New System.Drawing.Point(5, 3)
        Me.FlowLayoutPanelRadioAppSettings.Name = "FlowLayoutPanelRadioAppSettings"
        Me.FlowLayoutPanelRadioAppSettings.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.FlowLayoutPanelRadioAppSettings.Size = New System.Drawing.Size(794, 713)
        Me.FlowLayoutPanelRadioAppSettings.TabIndex = 2
        '
        'FlowLayoutPanelStationHF
        '
        Me.FlowLayoutPanelStationHF.AutoSize = True
        Me.FlowLayoutPanelStationHF.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelStationHF.Controls.Add(Me.GroupBoxStationSettings)
        Me.FlowLayoutPanelStationHF.Controls.Add(Me.FlowLayoutPanelHFSecurity)
        Me.FlowLayoutPanelStationHF.Location = New System.Drawing.Point(6, 3)
        Me.FlowLayoutPanelStationHF.Name = "FlowLayoutPanelStationHF"
        Me.FlowLayoutPanelStationHF.Size = New System.Drawing.Size(785, 331)
        Me.FlowLayoutPanelStationHF.TabIndex = 56
        '
        'GroupBoxStationSettings
        '
        Me.GroupBoxStationSettings.AutoSize = True
        Me.GroupBoxStationSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxStationSettings.Controls.Add(Me.FlowLayoutPanelStationSettings)
        Me.GroupBoxStationSettings.Location = New System.Drawing.Point(0, 3)
        Me.GroupBoxStationSettings.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.GroupBoxStationSettings.Name = "GroupBoxStationSettings"
        Me.GroupBoxStationSettings.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.GroupBoxStationSettings.Size = New System.Drawing.Size(331, 325)
        Me.GroupBoxStationSettings.TabIndex = 3
        Me.GroupBoxStationSettings.TabStop = False
        Me.GroupBoxStationSettings.Text = "Station settings"
        '
        'FlowLayoutPanelStationSettings
        '
        Me.FlowLayoutPanelStationSettings.AutoSize = True
        Me.FlowLayoutPanelStationSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelStationSettings.Controls.Add(Me.TableLayoutPanelStationSettingsBasic)
        Me.FlowLayoutPanelStationSettings.Controls.Add(Me.TableLayoutPanelStationBLEMAC)
        Me.FlowLayoutPanelStationSettings.Controls.Add(Me.TableLayoutPanel2)
        Me.FlowLayoutPanelStationSettings.Controls.Add(Me.TableLayoutPanel1)
        Me.FlowLayoutPanelStationSettings.Controls.Add(Me.TableLayoutPanelRadioMonitoring)
        Me.FlowLayoutPanelStationSettings.Controls.Add(Me.TableLayoutPanelDeviceSupport)
        Me.FlowLayoutPanelStationSettings.Controls.Add(Me.TableLayoutPanelAllowInterfaceCommands)
        Me.FlowLayoutPanelStationSettings.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelStationSettings.Location = New System.Drawing.Point(9, 17)
        Me.FlowLayoutPanelStationSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.FlowLayoutPanelStationSettings.Name = "FlowLayoutPanelStationSettings"
        Me.FlowLayoutPanelStationSettings.Size = New System.Drawing.Size(316, 295)
        Me.FlowLayoutPanelStationSettings.TabIndex = 31
        '
        'TableLayoutPanelStationSettingsBasic
        '
        Me.TableLayoutPanelStationSettingsBasic.ColumnCount = 2
        Me.TableLayoutPanelStationSettingsBasic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.6129!))
        Me.TableLayoutPanelStationSettingsBasic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.3871!))
        Me.TableLayoutPanelStationSettingsBasic.Controls.Add(Me.LabelStationAddress, 0, 0)
        Me.TableLayoutPanelStationSettingsBasic.Controls.Add(Me.PanelRadioRole, 1, 1)
        Me.TableLayoutPanelStationSettingsBasic.Controls.Add(Me.NumericUpDownStationAddress, 1, 0)
        Me.TableLayoutPanelStationSettingsBasic.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelStationSettingsBasic.Name = "TableLayoutPanelStationSettingsBasic"
        Me.TableLayoutPanelStationSettingsBasic.RowCount = 2
        Me.TableLayoutPanelStationSettingsBasic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 32.53012!))
        Me.TableLayoutPanelStationSettingsBasic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.46988!))
        Me.TableLayoutPanelStationSettingsBasic.Size = New System.Drawing.Size(310, 83)
        Me.TableLayoutPanelStationSettingsBasic.TabIndex = 30
        '
        'LabelStationAddress
        '
        Me.LabelStationAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelStationAddress.AutoSize = True
        Me.LabelStationAddress.Location = New System.Drawing.Point(3, 7)
        Me.LabelStationAddress.Name = "LabelStationAddress"
        Me.LabelStationAddress.Size = New System.Drawing.Size(83, 13)
        Me.LabelStationAddress.TabIndex = 26
        Me.LabelStationAddress.Text = "Station address:"
        '
        'PanelRadioRole
        '
        Me.PanelRadioRole.Controls.Add(Me.RadioButtonRoleMaster)
        Me.PanelRadioRole.Controls.Add(Me.RadioButtonRoleSlave)
        Me.PanelRadioRole.Location = New System.Drawing.Point(131, 30)
        Me.PanelRadioRole.Name = "PanelRadioRole"
        Me.PanelRadioRole.Size = New System.Drawing.Size(175, 50)
        Me.PanelRadioRole.TabIndex = 28
        '
        'RadioButtonRoleMaster
        '
        Me.RadioButtonRoleMaster.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RadioButtonRoleMaster.AutoSize = True
        Me.RadioButtonRoleMaster.Location = New System.Drawing.Point(3, 3)
        Me.RadioButtonRoleMaster.Name = "RadioButtonRoleMaster"
        Me.RadioButtonRoleMaster.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonRoleMaster.TabIndex = 28
        Me.RadioButtonRoleMaster.TabStop = True
        Me.RadioButtonRoleMaster.Text = "Master"
        Me.RadioButtonRoleMaster.UseVisualStyleBackColor = True
        '
        'RadioButtonRoleSlave
        '
        Me.RadioButtonRoleSlave.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RadioButtonRoleSlave.AutoSize = True
        Me.RadioButtonRoleSlave.Location = New System.Drawing.Point(3, 30)
        Me.RadioButtonRoleSlave.Name = "RadioButtonRoleSlave"
        Me.RadioButtonRoleSlave.Size = New System.Drawing.Size(52, 17)
        Me.RadioButtonRoleSlave.TabIndex = 29
        Me.RadioButtonRoleSlave.TabStop = True
        Me.RadioButtonRoleSlave.Text = "Slave"
        Me.RadioButtonRoleSlave.UseVisualStyleBackColor = True
        '
        'NumericUpDownStationAddress
        '
        Me.NumericUpDownStationAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownStationAddress.Location = New System.Drawing.Point(131, 3)
        Me.NumericUpDownStationAddress.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDownStationAddress.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownStationAddress.Name = "NumericUpDownStationAddress"
        Me.NumericUpDownStationAddress.Size = New System.Drawing.Size(175, 20)
        Me.NumericUpDownStationAddress.TabIndex = 29
        Me.NumericUpDownStationAddress.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TableLayoutPanelStationBLEMAC
        '
        Me.TableLayoutPanelStationBLEMAC.ColumnCount = 2
        Me.TableLayoutPanelStationBLEMAC.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.6129!))
        Me.TableLayoutPanelStationBLEMAC.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.3871!))
        Me.TableLayoutPanelStationBLEMAC.Controls.Add(Me.LabelLocalAddress, 0, 0)
        Me.TableLayoutPanelStationBLEMAC.Controls.Add(Me.TextBoxStationMAC, 1, 0)
        Me.TableLayoutPanelStationBLEMAC.Location = New System.Drawing.Point(3, 89)
        Me.TableLayoutPanelStationBLEMAC.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelStationBLEMAC.Name = "TableLayoutPanelStationBLEMAC"
        Me.TableLayoutPanelStationBLEMAC.RowCount = 1
        Me.TableLayoutPanelStationBLEMAC.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelStationBLEMAC.Size = New System.Drawing.Size(310, 35)
        Me.TableLayoutPanelStationBLEMAC.TabIndex = 55
        Me.TableLayoutPanelStationBLEMAC.Visible = False
        '
        'LabelLocalAddress
        '
        Me.LabelLocalAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelLocalAddress.AutoSize = True
        Me.LabelLocalAddress.Location = New System.Drawing.Point(3, 11)
        Me.LabelLocalAddress.Name = "LabelLocalAddress"
        Me.LabelLocalAddress.Size = New System.Drawing.Size(92, 13)
        Me.LabelLocalAddress.TabIndex = 24
        Me.LabelLocalAddress.Text = "Station BLE MAC:"
        '
        'TextBoxStationMAC
        '
        Me.TextBoxStationMAC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxStationMAC.BackColor = System.Drawing.Color.White
        Me.TextBoxStationMAC.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBoxStationMAC.Location = New System.Drawing.Point(131, 7)
        Me.TextBoxStationMAC.Name = "TextBoxStationMAC"
        Me.TextBoxStationMAC.ReadOnly = True
        Me.TextBoxStationMAC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxStationMAC.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxStationMAC.TabIndex = 25
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.6129!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.3871!))
        Me.TableLayoutPanel2.Controls.Add(Me.LabelNetworkID, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.NumericUpDownRadioNetworkID, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 124)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(310, 35)
        Me.TableLayoutPanel2.TabIndex = 61
        '
        'LabelNetworkID
        '
        Me.LabelNetworkID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelNetworkID.AutoSize = True
        Me.LabelNetworkID.Location = New System.Drawing.Point(3, 11)
        Me.LabelNetworkID.Name = "LabelNetworkID"
        Me.LabelNetworkID.Size = New System.Drawing.Size(95, 13)
        Me.LabelNetworkID.TabIndex = 42
        Me.LabelNetworkID.Text = "Radio Network ID:"
        '
        'NumericUpDownRadioNetworkID
        '
        Me.NumericUpDownRadioNetworkID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownRadioNetworkID.Location = New System.Drawing.Point(131, 7)
        Me.NumericUpDownRadioNetworkID.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownRadioNetworkID.Name = "NumericUpDownRadioNetworkID"
        Me.NumericUpDownRadioNetworkID.Size = New System.Drawing.Size(83, 20)
        Me.NumericUpDownRadioNetworkID.TabIndex = 46
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.6129!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.3871!))
        Me.TableLayoutPanel1.Controls.Add(Me.LabelWatchdog, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownBLEWatchdog, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 159)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(310, 35)
        Me.TableLayoutPanel1.TabIndex = 60
        '
        'LabelWatchdog
        '
        Me.LabelWatchdog.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelWatchdog.AutoSize = True
        Me.LabelWatchdog.Location = New System.Drawing.Point(3, 11)
        Me.LabelWatchdog.Name = "LabelWatchdog"
        Me.LabelWatchdog.Size = New System.Drawing.Size(102, 13)
        Me.LabelWatchdog.TabIndex = 42
        Me.LabelWatchdog.Text = "Radio watchdog (s):"
        '
        'NumericUpDownBLEWatchdog
        '
        Me.NumericUpDownBLEWatchdog.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownBLEWatchdog.Location = New System.Drawing.Point(131, 7)
        Me.NumericUpDownBLEWatchdog.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDownBLEWatchdog.Name = "NumericUpDownBLEWatchdog"
        Me.NumericUpDownBLEWatchdog.Size = New System.Drawing.Size(83, 20)
        Me.NumericUpDownBLEWatchdog.TabIndex = 46
        '
        'TableLayoutPanelRadioMonitoring
        '
        Me.TableLayoutPanelRadioMonitoring.ColumnCount = 2
        Me.TableLayoutPanelRadioMonitoring.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.6129!))
        Me.TableLayoutPanelRadioMonitoring.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.3871!))
        Me.TableLayoutPanelRadioMonitoring.Controls.Add(Me.LabelRadioMonitoringRelay, 0, 0)
        Me.TableLayoutPanelRadioMonitoring.Controls.Add(Me.ComboBoxRelais, 1, 0)
        Me.TableLayoutPanelRadioMonitoring.Location = New System.Drawing.Point(3, 194)
        Me.TableLayoutPanelRadioMonitoring.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelRadioMonitoring.Name = "TableLayoutPanelRadioMonitoring"
        Me.TableLayoutPanelRadioMonitoring.RowCount = 1
        Me.TableLayoutPanelRadioMonitoring.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelRadioMonitoring.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanelRadioMonitoring.Size = New System.Drawing.Size(310, 35)
        Me.TableLayoutPanelRadioMonitoring.TabIndex = 56
        '
        'LabelRadioMonitoringRelay
        '
        Me.LabelRadioMonitoringRelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRadioMonitoringRelay.AutoSize = True
        Me.LabelRadioMonitoringRelay.Location = New System.Drawing.Point(3, 11)
        Me.LabelRadioMonitoringRelay.Name = "LabelRadioMonitoringRelay"
        Me.LabelRadioMonitoringRelay.Size = New System.Drawing.Size(120, 13)
        Me.LabelRadioMonitoringRelay.TabIndex = 57
        Me.LabelRadioMonitoringRelay.Text = "Radio monitoring (relay):"
        '
        'ComboBoxRelais
        '
        Me.ComboBoxRelais.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxRelais.FormattingEnabled = True
        Me.ComboBoxRelais.Location = New System.Drawing.Point(131, 7)
        Me.ComboBoxRelais.Name = "ComboBoxRelais"
        Me.ComboBoxRelais.Size = New System.Drawing.Size(173, 21)
        Me.ComboBoxRelais.TabIndex = 56
        '
        'TableLayoutPanelDeviceSupport
        '
        Me.TableLayoutPanelDeviceSupport.ColumnCount = 1
        Me.TableLayoutPanelDeviceSupport.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDeviceSupport.Controls.Add(Me.LabelDeviceSupport, 0, 0)
        Me.TableLayoutPanelDeviceSupport.Location = New System.Drawing.Point(3, 232)
        Me.TableLayoutPanelDeviceSupport.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.TableLayoutPanelDeviceSupport.Name = "TableLayoutPanelDeviceSupport"
        Me.TableLayoutPanelDeviceSupport.RowCount = 2
        Me.TableLayoutPanelDeviceSupport.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDeviceSupport.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDeviceSupport.Size = New System.Drawing.Size(310, 30)
        Me.TableLayoutPanelDeviceSupport.TabIndex = 59
        '
        'LabelDeviceSupport
        '
        Me.LabelDeviceSupport.AutoSize = True
        Me.LabelDeviceSupport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDeviceSupport.Location = New System.Drawing.Point(3, 0)
        Me.LabelDeviceSupport.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LabelDeviceSupport.Name = "LabelDeviceSupport"
        Me.LabelDeviceSupport.Size = New System.Drawing.Size(305, 13)
        Me.LabelDeviceSupport.TabIndex = 58
        Me.LabelDeviceSupport.Text = "Not supported by all devices. Please check the device manual."
        '
        'TableLayoutPanelAllowInterfaceCommands
        '
        Me.TableLayoutPanelAllowInterfaceCommands.ColumnCount = 1
        Me.TableLayoutPanelAllowInterfaceCommands.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelAllowInterfaceCommands.Controls.Add(Me.CheckBoxAllowExternalInterface, 0, 0)
        Me.TableLayoutPanelAllowInterfaceCommands.Location = New System.Drawing.Point(3, 265)
        Me.TableLayoutPanelAllowInterfaceCommands.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.TableLayoutPanelAllowInterfaceCommands.Name = "TableLayoutPanelAllowInterfaceCommands"
        Me.TableLayoutPanelAllowInterfaceCommands.RowCount = 2
        Me.TableLayoutPanelAllowInterfaceCommands.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAllowInterfaceCommands.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelAllowInterfaceCommands.Size = New System.Drawing.Size(310, 30)
        Me.TableLayoutPanelAllowInterfaceCommands.TabIndex = 58
        '
        'CheckBoxAllowExternalInterface
        '
        Me.CheckBoxAllowExternalInterface.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxAllowExternalInterface.AutoSize = True
        Me.CheckBoxAllowExternalInterface.Location = New System.Drawing.Point(6, 6)
        Me.CheckBoxAllowExternalInterface.Margin = New System.Windows.Forms.Padding(6, 3, 3, 3)
        Me.CheckBoxAllowExternalInterface.Name = "CheckBoxAllowExternalInterface"
        Me.CheckBoxAllowExternalInterface.Size = New System.Drawing.Size(155, 17)
        Me.CheckBoxAllowExternalInterface.TabIndex = 58
        Me.CheckBoxAllowExternalInterface.Text = "Allow external configuration"
        Me.CheckBoxAllowExternalInterface.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanelHFSecurity
        '
        Me.FlowLayoutPanelHFSecurity.AutoSize = True
        Me.FlowLayoutPanelHFSecurity.Controls.Add(Me.GroupBoxRadioHFSettings)
        Me.FlowLayoutPanelHFSecurity.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelHFSecurity.Location = New System.Drawing.Point(337, 3)
        Me.FlowLayoutPanelHFSecurity.Name = "FlowLayoutPanelHFSecurity"
        Me.FlowLayoutPanelHFSecurity.Size = New System.Drawing.Size(445, 297)
        Me.FlowLayoutPanelHFSecurity.TabIndex = 56
        '
        'GroupBoxRadioHFSettings
        '
        Me.GroupBoxRadioHFSettings.AutoSize = True
        Me.GroupBoxRadioHFSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxRadioHFSettings.Controls.Add(Me.FlowLayoutPanelRadioHFSettings)
        Me.GroupBoxRadioHFSettings.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxRadioHFSettings.Name = "GroupBoxRadioHFSettings"
        Me.GroupBoxRadioHFSettings.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.GroupBoxRadioHFSettings.Size = New System.Drawing.Size(439, 291)
        Me.GroupBoxRadioHFSettings.TabIndex = 55
        Me.GroupBoxRadioHFSettings.TabStop = False
        Me.GroupBoxRadioHFSettings.Text = "HF Settings"
        '
        'FlowLayoutPanelRadioHFSettings
        '
        Me.FlowLayoutPanelRadioHFSettings.AutoSize = True
        Me.FlowLayoutPanelRadioHFSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelRadioHFSettings.Controls.Add(Me.FlowLayoutPanelAmber)
        Me.FlowLayoutPanelRadioHFSettings.Controls.Add(Me.TableLayoutPanelBLEHFSettings)
        Me.FlowLayoutPanelRadioHFSettings.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelRadioHFSettings.Location = New System.Drawing.Point(9, 17)
        Me.FlowLayoutPanelRadioHFSettings.Name = "FlowLayoutPanelRadioHFSettings"
        Me.FlowLayoutPanelRadioHFSettings.Size = New System.Drawing.Size(424, 258)
        Me.FlowLayoutPanelRadioHFSettings.TabIndex = 0
        '
        'FlowLayoutPanelAmber
        '
        Me.FlowLayoutPanelAmber.AutoSize = True
        Me.FlowLayoutPanelAmber.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelAmber.Controls.Add(Me.TableLayoutPanelAmberHFSettings)
        Me.FlowLayoutPanelAmber.Controls.Add(Me.TableLayoutPanelHFRetries)
        Me.FlowLayoutPanelAmber.Controls.Add(Me.TableLayoutPanelAmberRadioChannel)
        Me.FlowLayoutPanelAmber.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelAmber.Location = New System.Drawing.Point(0, 3)
        Me.FlowLayoutPanelAmber.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.FlowLayoutPanelAmber.Name = "FlowLayoutPanelAmber"
        Me.FlowLayoutPanelAmber.Size = New System.Drawing.Size(421, 132)
        Me.FlowLayoutPanelAmber.TabIndex = 54
        '
        'TableLayoutPanelAmberHFSettings
        '
        Me.TableLayoutPanelAmberHFSettings.ColumnCount = 3
        Me.TableLayoutPanelAmberHFSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 103.0!))
        Me.TableLayoutPanelAmberHFSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 104.0!))
        Me.TableLayoutPanelAmberHFSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 208.0!))
        Me.TableLayoutPanelAmberHFSettings.Controls.Add(Me.LabelAmberHFRate, 0, 0)
        Me.TableLayoutPanelAmberHFSettings.Controls.Add(Me.ComboBoxHFPowerLevel, 1, 1)
        Me.TableLayoutPanelAmberHFSettings.Controls.Add(Me.ComboBoxHFRate, 1, 0)
        Me.TableLayoutPanelAmberHFSettings.Controls.Add(Me.LabelAmberHFPowerLevel, 0, 1)
        Me.TableLayoutPanelAmberHFSettings.Controls.Add(Me.LabelHFRateInformation, 2, 0)
        Me.TableLayoutPanelAmberHFSettings.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelAmberHFSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.TableLayoutPanelAmberHFSettings.Name = "TableLayoutPanelAmberHFSettings"
        Me.TableLayoutPanelAmberHFSettings.RowCount = 2
        Me.TableLayoutPanelAmberHFSettings.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelAmberHFSettings.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelAmberHFSettings.Size = New System.Drawing.Size(415, 63)
        Me.TableLayoutPanelAmberHFSettings.TabIndex = 50
        '
        'LabelAmberHFRate
        '
        Me.LabelAmberHFRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelAmberHFRate.AutoSize = True
        Me.LabelAmberHFRate.Location = New System.Drawing.Point(3, 7)
        Me.LabelAmberHFRate.Name = "LabelAmberHFRate"
        Me.LabelAmberHFRate.Size = New System.Drawing.Size(50, 13)
        Me.LabelAmberHFRate.TabIndex = 46
        Me.LabelAmberHFRate.Text = "HF Rate:"
        '
        'ComboBoxHFPowerLevel
        '
        Me.ComboBoxHFPowerLevel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxHFPowerLevel.FormattingEnabled = True
        Me.ComboBoxHFPowerLevel.Location = New System.Drawing.Point(106, 34)
        Me.ComboBoxHFPowerLevel.Name = "ComboBoxHFPowerLevel"
        Me.ComboBoxHFPowerLevel.Size = New System.Drawing.Size(95, 21)
        Me.ComboBoxHFPowerLevel.TabIndex = 49
        '
        'ComboBoxHFRate
        '
        Me.ComboBoxHFRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxHFRate.FormattingEnabled = True
        Me.ComboBoxHFRate.Location = New System.Drawing.Point(106, 3)
        Me.ComboBoxHFRate.Name = "ComboBoxHFRate"
        Me.ComboBoxHFRate.Size = New System.Drawing.Size(95, 21)
        Me.ComboBoxHFRate.TabIndex = 47
        '
        'LabelAmberHFPowerLevel
        '
        Me.LabelAmberHFPowerLevel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelAmberHFPowerLevel.AutoSize = True
        Me.LabelAmberHFPowerLevel.Location = New System.Drawing.Point(3, 38)
        Me.LabelAmberHFPowerLevel.Name = "LabelAmberHFPowerLevel"
        Me.LabelAmberHFPowerLevel.Size = New System.Drawing.Size(86, 13)
        Me.LabelAmberHFPowerLevel.TabIndex = 48
        Me.LabelAmberHFPowerLevel.Text = "HF Power Level:"
        '
        'LabelHFRateInformation
        '
        Me.LabelHFRateInformation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelHFRateInformation.AutoSize = True
        Me.LabelHFRateInformation.Location = New System.Drawing.Point(210, 7)
        Me.LabelHFRateInformation.Name = "LabelHFRateInformation"
        Me.LabelHFRateInformation.Size = New System.Drawing.Size(102, 13)
        Me.LabelHFRateInformation.TabIndex = 50
        Me.LabelHFRateInformation.Text = "HF Rate Information"
        '
        'TableLayoutPanelHFRetries
        '
        Me.TableLayoutPanelHFRetries.ColumnCount = 2
        Me.TableLayoutPanelHFRetries.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0578!))
        Me.TableLayoutPanelHFRetries.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.9422!))
        Me.TableLayoutPanelHFRetries.Controls.Add(Me.NumericUpDownHFRetries, 1, 0)
        Me.TableLayoutPanelHFRetries.Controls.Add(Me.LabelHFRetries, 0, 0)
        Me.TableLayoutPanelHFRetries.Location = New System.Drawing.Point(3, 66)
        Me.TableLayoutPanelHFRetries.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelHFRetries.Name = "TableLayoutPanelHFRetries"
        Me.TableLayoutPanelHFRetries.RowCount = 1
        Me.TableLayoutPanelHFRetries.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelHFRetries.Size = New System.Drawing.Size(346, 33)
        Me.TableLayoutPanelHFRetries.TabIndex = 54
        '
        'NumericUpDownHFRetries
        '
        Me.NumericUpDownHFRetries.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownHFRetries.Location = New System.Drawing.Point(106, 6)
        Me.NumericUpDownHFRetries.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDownHFRetries.Name = "NumericUpDownHFRetries"
        Me.NumericUpDownHFRetries.Size = New System.Drawing.Size(95, 20)
        Me.NumericUpDownHFRetries.TabIndex = 53
        '
        'LabelHFRetries
        '
        Me.LabelHFRetries.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelHFRetries.AutoSize = True
        Me.LabelHFRetries.Location = New System.Drawing.Point(3, 10)
        Me.LabelHFRetries.Name = "LabelHFRetries"
        Me.LabelHFRetries.Size = New System.Drawing.Size(60, 13)
        Me.LabelHFRetries.TabIndex = 44
        Me.LabelHFRetries.Text = "HF Retries:"
        '
        'TableLayoutPanelAmberRadioChannel
        '
        Me.TableLayoutPanelAmberRadioChannel.ColumnCount = 2
        Me.TableLayoutPanelAmberRadioChannel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0578!))
        Me.TableLayoutPanelAmberRadioChannel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.9422!))
        Me.TableLayoutPanelAmberRadioChannel.Controls.Add(Me.LabelAmberRadioChannel, 0, 0)
        Me.TableLayoutPanelAmberRadioChannel.Controls.Add(Me.ComboBoxRadioChannel, 1, 0)
        Me.TableLayoutPanelAmberRadioChannel.Location = New System.Drawing.Point(3, 99)
        Me.TableLayoutPanelAmberRadioChannel.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelAmberRadioChannel.Name = "TableLayoutPanelAmberRadioChannel"
        Me.TableLayoutPanelAmberRadioChannel.RowCount = 1
        Me.TableLayoutPanelAmberRadioChannel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelAmberRadioChannel.Size = New System.Drawing.Size(346, 33)
        Me.TableLayoutPanelAmberRadioChannel.TabIndex = 51
        '
        'LabelAmberRadioChannel
        '
        Me.LabelAmberRadioChannel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelAmberRadioChannel.AutoSize = True
        Me.LabelAmberRadioChannel.Location = New System.Drawing.Point(3, 10)
        Me.LabelAmberRadioChannel.Name = "LabelAmberRadioChannel"
        Me.LabelAmberRadioChannel.Size = New System.Drawing.Size(76, 13)
        Me.LabelAmberRadioChannel.TabIndex = 44
        Me.LabelAmberRadioChannel.Text = "Radiochannel:"
        '
        'ComboBoxRadioChannel
        '
        Me.ComboBoxRadioChannel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxRadioChannel.FormattingEnabled = True
        Me.ComboBoxRadioChannel.Location = New System.Drawing.Point(106, 6)
        Me.ComboBoxRadioChannel.Name = "ComboBoxRadioChannel"
        Me.ComboBoxRadioChannel.Size = New System.Drawing.Size(235, 21)
        Me.ComboBoxRadioChannel.TabIndex = 45
        '
        'TableLayoutPanelBLEHFSettings
        '
        Me.TableLayoutPanelBLEHFSettings.ColumnCount = 3
        Me.TableLayoutPanelBLEHFSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.41606!))
        Me.TableLayoutPanelBLEHFSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.30657!))
        Me.TableLayoutPanelBLEHFSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.91241!))
        Me.TableLayoutPanelBLEHFSettings.Controls.Add(Me.LabelRadioModuleVersionValue, 1, 0)
        Me.TableLayoutPanelBLEHFSettings.Controls.Add(Me.LabelFunkSWVersion, 0, 0)
        Me.TableLayoutPanelBLEHFSettings.Controls.Add(Me.LabelConnectionIntervalMS, 2, 3)
        Me.TableLayoutPanelBLEHFSettings.Controls.Add(Me.NumericUpDownConnectionInterval, 1, 3)
        Me.TableLayoutPanelBLEHFSettings.Controls.Add(Me.LabelConnectionInterval, 0, 3)
        Me.TableLayoutPanelBLEHFSettings.Controls.Add(Me.ComboBoxLinkPolicy, 1, 2)
        Me.TableLayoutPanelBLEHFSettings.Controls.Add(Me.LabelLinkPolicyPHY, 0, 2)
        Me.TableLayoutPanelBLEHFSettings.Controls.Add(Me.LabelHFPower, 0, 1)
        Me.TableLayoutPanelBLEHFSettings.Controls.Add(Me.NumericUpDownHFPowerBLE, 1, 1)
        Me.TableLayoutPanelBLEHFSettings.Location = New System.Drawing.Point(3, 135)
        Me.TableLayoutPanelBLEHFSettings.Margin = New System.Windows.Forms.Padding(3, 0, 0, 3)
        Me.TableLayoutPanelBLEHFSettings.Name = "TableLayoutPanelBLEHFSettings"
        Me.TableLayoutPanelBLEHFSettings.RowCount = 4
        Me.TableLayoutPanelBLEHFSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEHFSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEHFSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEHFSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelBLEHFSettings.Size = New System.Drawing.Size(274, 120)
        Me.TableLayoutPanelBLEHFSettings.TabIndex = 56
        '
        'LabelRadioModuleVersionValue
        '
        Me.LabelRadioModuleVersionValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRadioModuleVersionValue.AutoSize = True
        Me.LabelRadioModuleVersionValue.Location = New System.Drawing.Point(108, 8)
        Me.LabelRadioModuleVersionValue.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.LabelRadioModuleVersionValue.Name = "LabelRadioModuleVersionValue"
        Me.LabelRadioModuleVersionValue.Size = New System.Drawing.Size(42, 13)
        Me.LabelRadioModuleVersionValue.TabIndex = 25
        Me.LabelRadioModuleVersionValue.Text = "Version"
        '
        'LabelFunkSWVersion
        '
        Me.LabelFunkSWVersion.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelFunkSWVersion.AutoSize = True
        Me.LabelFunkSWVersion.Location = New System.Drawing.Point(3, 8)
        Me.LabelFunkSWVersion.Name = "LabelFunkSWVersion"
        Me.LabelFunkSWVersion.Size = New System.Drawing.Size(82, 13)
        Me.LabelFunkSWVersion.TabIndex = 24
        Me.LabelFunkSWVersion.Text = "Module version:"
        '
        'LabelConnectionIntervalMS
        '
        Me.LabelConnectionIntervalMS.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionIntervalMS.AutoSize = True
        Me.LabelConnectionIntervalMS.Location = New System.Drawing.Point(202, 98)
        Me.LabelConnectionIntervalMS.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.LabelConnectionIntervalMS.Name = "LabelConnectionIntervalMS"
        Me.LabelConnectionIntervalMS.Size = New System.Drawing.Size(52, 13)
        Me.LabelConnectionIntervalMS.TabIndex = 44
        Me.LabelConnectionIntervalMS.Text = "x 1.25 ms"
        '
        'NumericUpDownConnectionInterval
        '
        Me.NumericUpDownConnectionInterval.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownConnectionInterval.Location = New System.Drawing.Point(111, 95)
        Me.NumericUpDownConnectionInterval.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownConnectionInterval.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDownConnectionInterval.Name = "NumericUpDownConnectionInterval"
        Me.NumericUpDownConnectionInterval.Size = New System.Drawing.Size(83, 20)
        Me.NumericUpDownConnectionInterval.TabIndex = 43
        Me.NumericUpDownConnectionInterval.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'LabelConnectionInterval
        '
        Me.LabelConnectionInterval.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionInterval.AutoSize = True
        Me.LabelConnectionInterval.Location = New System.Drawing.Point(3, 98)
        Me.LabelConnectionInterval.Name = "LabelConnectionInterval"
        Me.LabelConnectionInterval.Size = New System.Drawing.Size(102, 13)
        Me.LabelConnectionInterval.TabIndex = 42
        Me.LabelConnectionInterval.Text = "Connection Interval:"
        '
        'ComboBoxLinkPolicy
        '
        Me.ComboBoxLinkPolicy.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxLinkPolicy.FormattingEnabled = True
        Me.ComboBoxLinkPolicy.Location = New System.Drawing.Point(111, 64)
        Me.ComboBoxLinkPolicy.Name = "ComboBoxLinkPolicy"
        Me.ComboBoxLinkPolicy.Size = New System.Drawing.Size(83, 21)
        Me.ComboBoxLinkPolicy.TabIndex = 41
        '
        'LabelLinkPolicyPHY
        '
        Me.LabelLinkPolicyPHY.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelLinkPolicyPHY.AutoSize = True
        Me.LabelLinkPolicyPHY.Location = New System.Drawing.Point(3, 68)
        Me.LabelLinkPolicyPHY.Name = "LabelLinkPolicyPHY"
        Me.LabelLinkPolicyPHY.Size = New System.Drawing.Size(66, 13)
        Me.LabelLinkPolicyPHY.TabIndex = 42
        Me.LabelLinkPolicyPHY.Text = "PHY setting:"
        '
        'LabelHFPower
        '
        Me.LabelHFPower.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelHFPower.AutoSize = True
        Me.LabelHFPower.Location = New System.Drawing.Point(3, 38)
        Me.LabelHFPower.Name = "LabelHFPower"
        Me.LabelHFPower.Size = New System.Drawing.Size(87, 13)
        Me.LabelHFPower.TabIndex = 42
        Me.LabelHFPower.Text = "HF Power (dBm):"
        '
        'NumericUpDownHFPowerBLE
        '
        Me.NumericUpDownHFPowerBLE.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownHFPowerBLE.Location = New System.Drawing.Point(111, 35)
        Me.NumericUpDownHFPowerBLE.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDownHFPowerBLE.Name = "NumericUpDownHFPowerBLE"
        Me.NumericUpDownHFPowerBLE.Size = New System.Drawing.Size(83, 20)
        Me.NumericUpDownHFPowerBLE.TabIndex = 45
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.Frozen = True
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.add_partner_icon
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewImageColumn1.Visible = False
        Me.DataGridViewImageColumn1.Width = 35
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.Frozen = True
        Me.DataGridViewImageColumn2.HeaderText = ""
        Me.DataGridViewImageColumn2.Image = My.Resources.Resources.remove_partner_icon
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewImageColumn2.Visible = False
        Me.DataGridViewImageColumn2.Width = 35
        '
        'DataGridViewImageColumn3
        '
        Me.DataGridViewImageColumn3.Frozen = True
        Me.DataGridViewImageColumn3.HeaderText = ""
        Me.DataGridViewImageColumn3.Image = My.Resources.Resources.edit_partner_icon
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewImageColumn3.Visible = False
        Me.DataGridViewImageColumn3.Width = 35
        '
        'ControlRadioSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMargin = New System.Drawing.Size(3, 3)
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.GroupBoxRadioAppSettings)
        Me.Name = "ControlRadioSettings"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Size = New System.Drawing.Size(814, 744)
        CType(Me.DataGridViewRadioPartners, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPartnerList.ResumeLayout(False)
        Me.GroupBoxPartnerList.PerformLayout()
        Me.FlowLayoutPanelPartnerList.ResumeLayout(False)
        Me.FlowLayoutPanelPartnerList.PerformLayout()
        Me.FlowLayoutPanelConnectionSettings.ResumeLayout(False)
        Me.TableLayoutPanelConnectionSettings.ResumeLayout(False)
        Me.TableLayoutPanelConnectionOrigin.ResumeLayout(False)
        Me.TableLayoutPanelConnectionOrigin.PerformLayout()
        CType(Me.PictureBoxShowHelpConnectionInitiator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelConnectionMode.ResumeLayout(False)
        Me.TableLayoutPanelConnectionMode.PerformLayout()
        Me.GroupBoxRadioAppSettings.ResumeLayout(False)
        Me.GroupBoxRadioAppSettings.PerformLayout()
        Me.PanelRadioSettings.ResumeLayout(False)
        Me.PanelRadioSettings.PerformLayout()
        Me.FlowLayoutPanelRadioAppSettings.ResumeLayout(False)
        Me.FlowLayoutPanelRadioAppSettings.PerformLayout()
        Me.FlowLayoutPanelStationHF.ResumeLayout(False)
        Me.FlowLayoutPanelStationHF.PerformLayout()
        Me.GroupBoxStationSettings.ResumeLayout(False)
        Me.GroupBoxStationSettings.PerformLayout()
        Me.FlowLayoutPanelStationSettings.ResumeLayout(False)
        Me.TableLayoutPanelStationSettingsBasic.ResumeLayout(False)
        Me.TableLayoutPanelStationSettingsBasic.PerformLayout()
        Me.PanelRadioRole.ResumeLayout(False)
        Me.PanelRadioRole.PerformLayout()
        CType(Me.NumericUpDownStationAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelStationBLEMAC.ResumeLayout(False)
        Me.TableLayoutPanelStationBLEMAC.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.NumericUpDownRadioNetworkID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.NumericUpDownBLEWatchdog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelRadioMonitoring.ResumeLayout(False)
        Me.TableLayoutPanelRadioMonitoring.PerformLayout()
        Me.TableLayoutPanelDeviceSupport.ResumeLayout(False)
        Me.TableLayoutPanelDeviceSupport.PerformLayout()
        Me.TableLayoutPanelAllowInterfaceCommands.ResumeLayout(False)
        Me.TableLayoutPanelAllowInterfaceCommands.PerformLayout()
        Me.FlowLayoutPanelHFSecurity.ResumeLayout(False)
        Me.FlowLayoutPanelHFSecurity.PerformLayout()
        Me.GroupBoxRadioHFSettings.ResumeLayout(False)
        Me.GroupBoxRadioHFSettings.PerformLayout()
        Me.FlowLayoutPanelRadioHFSettings.ResumeLayout(False)
        Me.FlowLayoutPanelRadioHFSettings.PerformLayout()
        Me.FlowLayoutPanelAmber.ResumeLayout(False)
        Me.TableLayoutPanelAmberHFSettings.ResumeLayout(False)
        Me.TableLayoutPanelAmberHFSettings.PerformLayout()
        Me.TableLayoutPanelHFRetries.ResumeLayout(False)
        Me.TableLayoutPanelHFRetries.PerformLayout()
        CType(Me.NumericUpDownHFRetries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelAmberRadioChannel.ResumeLayout(False)
        Me.TableLayoutPanelAmberRadioChannel.PerformLayout()
        Me.TableLayoutPanelBLEHFSettings.ResumeLayout(False)
        Me.TableLayoutPanelBLEHFSettings.PerformLayout()
        CType(Me.NumericUpDownConnectionInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownHFPowerBLE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
