Partial Class ControlRadioBluetooth
    Inherits System.Windows.Forms.UserControl

    'Das Anpassen mit dem Windows Form-Designer ist nicht möglich.
    'Der Code-Editor eignet sich zum Ändern.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBoxRadioBluetooth = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelBluetoothAddress = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelAddressDiscovery = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBoxAddressDiscovery = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanelBluetoothAddress = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelRemoteMAC = New System.Windows.Forms.Label()
        Me.ComboBoxBluetoothMAC = New System.Windows.Forms.ComboBox()
        Me.TextBoxBluetoothAddress = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanelIOCard = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBoxBluetoothMAC8 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBluetoothMAC1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBluetoothMAC7 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBluetoothMAC2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBluetoothMAC6 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBluetoothMAC3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBluetoothMAC5 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBluetoothMAC4 = New System.Windows.Forms.ComboBox()
        Me.LabelSelectDeviceIOCard = New System.Windows.Forms.Label()
        Me.TextBoxBluetoothAddress8 = New System.Windows.Forms.TextBox()
        Me.TextBoxBluetoothAddress7 = New System.Windows.Forms.TextBox()
        Me.TextBoxBluetoothAddress6 = New System.Windows.Forms.TextBox()
        Me.TextBoxBluetoothAddress5 = New System.Windows.Forms.TextBox()
        Me.TextBoxBluetoothAddress4 = New System.Windows.Forms.TextBox()
        Me.TextBoxBluetoothAddress3 = New System.Windows.Forms.TextBox()
        Me.TextBoxBluetoothAddress2 = New System.Windows.Forms.TextBox()
        Me.LabelIOCard8 = New System.Windows.Forms.Label()
        Me.LabelIOCard7 = New System.Windows.Forms.Label()
        Me.LabelIOCard6 = New System.Windows.Forms.Label()
        Me.LabelIOCard5 = New System.Windows.Forms.Label()
        Me.LabelIOCard4 = New System.Windows.Forms.Label()
        Me.LabelIOCard3 = New System.Windows.Forms.Label()
        Me.LabelIOCard2 = New System.Windows.Forms.Label()
        Me.LabelIOCard1 = New System.Windows.Forms.Label()
        Me.TextBoxBluetoothAddress1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TableLayoutPanelDeviceDirectory = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonDeviceDirectory = New System.Windows.Forms.Button()
        Me.TableLayoutPanelAddressEnquiry = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBoxRSSISearch = New System.Windows.Forms.TextBox()
        Me.LabelMinRSSI = New System.Windows.Forms.Label()
        Me.LabelSearchDeviceName = New System.Windows.Forms.Label()
        Me.TextBoxDeviceNameEnquiry = New System.Windows.Forms.TextBox()
        Me.ButtonAdvanced = New System.Windows.Forms.Button()
        Me.TableLayoutPanelAdvanced = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelConnectionIntervalMS = New System.Windows.Forms.Label()
        Me.NumericUpDownConnectionInterval = New System.Windows.Forms.NumericUpDown()
        Me.LabelConnectionInterval = New System.Windows.Forms.Label()
        Me.ComboBoxLinkPolicy = New System.Windows.Forms.ComboBox()
        Me.LabelLinkPolicy = New System.Windows.Forms.Label()
        Me.ComboBoxHFPower = New System.Windows.Forms.ComboBox()
        Me.LabelHFPower = New System.Windows.Forms.Label()
        Me.LabelWatchdog = New System.Windows.Forms.Label()
        Me.ComboBoxWatchdog = New System.Windows.Forms.ComboBox()
        Me.LabelWLANChannel3 = New System.Windows.Forms.Label()
        Me.ComboBoxWLANChannel3 = New System.Windows.Forms.ComboBox()
        Me.LabelWLANChannel2 = New System.Windows.Forms.Label()
        Me.LabelWLANChannel1 = New System.Windows.Forms.Label()
        Me.ComboBoxWLANChannel2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxWLANChannel1 = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanelFunkModuleVersion = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelFunkSWVersion = New System.Windows.Forms.Label()
        Me.LabelFunkSWVersionValue = New System.Windows.Forms.Label()
        Me.TableLayoutPanelLocalAddress = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelLocalAddress = New System.Windows.Forms.Label()
        Me.TextBoxLocalAddress = New System.Windows.Forms.TextBox()
        Me.GroupBoxRadioBluetooth.SuspendLayout()
        Me.FlowLayoutPanelBluetoothAddress.SuspendLayout()
        Me.TableLayoutPanelAddressDiscovery.SuspendLayout()
        Me.TableLayoutPanelBluetoothAddress.SuspendLayout()
        Me.TableLayoutPanelIOCard.SuspendLayout()
        Me.TableLayoutPanelDeviceDirectory.SuspendLayout()
        Me.TableLayoutPanelAddressEnquiry.SuspendLayout()
        Me.TableLayoutPanelAdvanced.SuspendLayout()
        CType(Me.NumericUpDownConnectionInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelFunkModuleVersion.SuspendLayout()
        Me.TableLayoutPanelLocalAddress.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxRadioBluetooth
        '
        Me.GroupBoxRadioBluetooth.AutoSize = True
        Me.GroupBoxRadioBluetooth.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxRadioBluetooth.Controls.Add(Me.FlowLayoutPanelBluetoothAddress)
        Me.GroupBoxRadioBluetooth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxRadioBluetooth.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxRadioBluetooth.Name = "GroupBoxRadioBluetooth"
        Me.GroupBoxRadioBluetooth.Size = New System.Drawing.Size(462, 765)
        Me.GroupBoxRadioBluetooth.TabIndex = 27
        Me.GroupBoxRadioBluetooth.TabStop = False
        Me.GroupBoxRadioBluetooth.Text = "Radio Parameter - Bluetooth"
        '
        'FlowLayoutPanelBluetoothAddress
        '
        Me.FlowLayoutPanelBluetoothAddress.AutoSize = True
        Me.FlowLayoutPanelBluetoothAddress.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelBluetoothAddress.Controls.Add(Me.TableLayoutPanelAddressDiscovery)
        Me.FlowLayoutPanelBluetoothAddress.Controls.Add(Me.TableLayoutPanelLocalAddress)
        Me.FlowLayoutPanelBluetoothAddress.Controls.Add(Me.TableLayoutPanelBluetoothAddress)
        Me.FlowLayoutPanelBluetoothAddress.Controls.Add(Me.TableLayoutPanelIOCard)
        Me.FlowLayoutPanelBluetoothAddress.Controls.Add(Me.TableLayoutPanelDeviceDirectory)
        Me.FlowLayoutPanelBluetoothAddress.Controls.Add(Me.TableLayoutPanelAddressEnquiry)
        Me.FlowLayoutPanelBluetoothAddress.Controls.Add(Me.ButtonAdvanced)
        Me.FlowLayoutPanelBluetoothAddress.Controls.Add(Me.TableLayoutPanelAdvanced)
        Me.FlowLayoutPanelBluetoothAddress.Controls.Add(Me.TableLayoutPanelFunkModuleVersion)
        Me.FlowLayoutPanelBluetoothAddress.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelBluetoothAddress.Location = New System.Drawing.Point(6, 19)
        Me.FlowLayoutPanelBluetoothAddress.Name = "FlowLayoutPanelBluetoothAddress"
        Me.FlowLayoutPanelBluetoothAddress.Size = New System.Drawing.Size(450, 727)
        Me.FlowLayoutPanelBluetoothAddress.TabIndex = 28
        '
        'TableLayoutPanelAddressDiscovery
        '
        Me.TableLayoutPanelAddressDiscovery.ColumnCount = 2
        Me.TableLayoutPanelAddressDiscovery.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelAddressDiscovery.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelAddressDiscovery.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanelAddressDiscovery.Controls.Add(Me.ComboBoxAddressDiscovery, 1, 0)
        Me.TableLayoutPanelAddressDiscovery.Location = New System.Drawing.Point(3, 0)
        Me.TableLayoutPanelAddressDiscovery.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelAddressDiscovery.Name = "TableLayoutPanelAddressDiscovery"
        Me.TableLayoutPanelAddressDiscovery.RowCount = 1
        Me.TableLayoutPanelAddressDiscovery.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelAddressDiscovery.Size = New System.Drawing.Size(299, 37)
        Me.TableLayoutPanelAddressDiscovery.TabIndex = 47
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(27, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Connection mode"
        '
        'ComboBoxAddressDiscovery
        '
        Me.ComboBoxAddressDiscovery.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxAddressDiscovery.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAddressDiscovery.FormattingEnabled = True
        Me.ComboBoxAddressDiscovery.Items.AddRange(New Object() {"0 - Bluetooth address", "2 - IO Card selection", "8 - Address over UDP slave "})
        Me.ComboBoxAddressDiscovery.Location = New System.Drawing.Point(123, 8)
        Me.ComboBoxAddressDiscovery.Name = "ComboBoxAddressDiscovery"
        Me.ComboBoxAddressDiscovery.Size = New System.Drawing.Size(173, 21)
        Me.ComboBoxAddressDiscovery.TabIndex = 41
        '
        'TableLayoutPanelBluetoothAddress
        '
        Me.TableLayoutPanelBluetoothAddress.ColumnCount = 3
        Me.TableLayoutPanelBluetoothAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelBluetoothAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelBluetoothAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 138.0!))
        Me.TableLayoutPanelBluetoothAddress.Controls.Add(Me.LabelRemoteMAC, 0, 0)
        Me.TableLayoutPanelBluetoothAddress.Controls.Add(Me.ComboBoxBluetoothMAC, 2, 0)
        Me.TableLayoutPanelBluetoothAddress.Controls.Add(Me.TextBoxBluetoothAddress, 1, 0)
        Me.TableLayoutPanelBluetoothAddress.Location = New System.Drawing.Point(3, 72)
        Me.TableLayoutPanelBluetoothAddress.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelBluetoothAddress.Name = "TableLayoutPanelBluetoothAddress"
        Me.TableLayoutPanelBluetoothAddress.RowCount = 1
        Me.TableLayoutPanelBluetoothAddress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelBluetoothAddress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelBluetoothAddress.Size = New System.Drawing.Size(437, 35)
        Me.TableLayoutPanelBluetoothAddress.TabIndex = 48
        Me.TableLayoutPanelBluetoothAddress.Visible = False
        '
        'LabelRemoteMAC
        '
        Me.LabelRemoteMAC.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelRemoteMAC.AutoSize = True
        Me.LabelRemoteMAC.Location = New System.Drawing.Point(2, 11)
        Me.LabelRemoteMAC.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.LabelRemoteMAC.Name = "LabelRemoteMAC"
        Me.LabelRemoteMAC.Size = New System.Drawing.Size(115, 13)
        Me.LabelRemoteMAC.TabIndex = 24
        Me.LabelRemoteMAC.Text = "Remote BT/BLE MAC:"
        '
        'ComboBoxBluetoothMAC
        '
        Me.ComboBoxBluetoothMAC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBluetoothMAC.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxBluetoothMAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBluetoothMAC.FormattingEnabled = True
        Me.ComboBoxBluetoothMAC.Location = New System.Drawing.Point(302, 7)
        Me.ComboBoxBluetoothMAC.Name = "ComboBoxBluetoothMAC"
        Me.ComboBoxBluetoothMAC.Size = New System.Drawing.Size(132, 21)
        Me.ComboBoxBluetoothMAC.TabIndex = 28
        '
        'TextBoxBluetoothAddress
        '
        Me.TextBoxBluetoothAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxBluetoothAddress.BackColor = System.Drawing.Color.White
        Me.TextBoxBluetoothAddress.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBoxBluetoothAddress.Location = New System.Drawing.Point(123, 7)
        Me.TextBoxBluetoothAddress.Name = "TextBoxBluetoothAddress"
        Me.TextBoxBluetoothAddress.ReadOnly = True
        Me.TextBoxBluetoothAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxBluetoothAddress.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxBluetoothAddress.TabIndex = 25
        '
        'TableLayoutPanelIOCard
        '
        Me.TableLayoutPanelIOCard.ColumnCount = 3
        Me.TableLayoutPanelIOCard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelIOCard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelIOCard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 145.0!))
        Me.TableLayoutPanelIOCard.Controls.Add(Me.ComboBoxBluetoothMAC8, 2, 8)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.ComboBoxBluetoothMAC1, 2, 1)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.ComboBoxBluetoothMAC7, 2, 7)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.ComboBoxBluetoothMAC2, 2, 2)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.ComboBoxBluetoothMAC6, 2, 6)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.ComboBoxBluetoothMAC3, 2, 3)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.ComboBoxBluetoothMAC5, 2, 5)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.ComboBoxBluetoothMAC4, 2, 4)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.LabelSelectDeviceIOCard, 2, 0)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.TextBoxBluetoothAddress8, 1, 8)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.TextBoxBluetoothAddress7, 1, 7)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.TextBoxBluetoothAddress6, 1, 6)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.TextBoxBluetoothAddress5, 1, 5)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.TextBoxBluetoothAddress4, 1, 4)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.TextBoxBluetoothAddress3, 1, 3)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.TextBoxBluetoothAddress2, 1, 2)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.LabelIOCard8, 0, 8)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.LabelIOCard7, 0, 7)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.LabelIOCard6, 0, 6)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.LabelIOCard5, 0, 5)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.LabelIOCard4, 0, 4)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.LabelIOCard3, 0, 3)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.LabelIOCard2, 0, 2)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.LabelIOCard1, 0, 1)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.TextBoxBluetoothAddress1, 1, 1)
        Me.TableLayoutPanelIOCard.Controls.Add(Me.Label18, 1, 0)
        Me.TableLayoutPanelIOCard.Location = New System.Drawing.Point(3, 107)
        Me.TableLayoutPanelIOCard.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelIOCard.Name = "TableLayoutPanelIOCard"
        Me.TableLayoutPanelIOCard.RowCount = 9
        Me.TableLayoutPanelIOCard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelIOCard.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelIOCard.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelIOCard.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelIOCard.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelIOCard.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelIOCard.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelIOCard.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelIOCard.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelIOCard.Size = New System.Drawing.Size(444, 245)
        Me.TableLayoutPanelIOCard.TabIndex = 49
        '
        'ComboBoxBluetoothMAC8
        '
        Me.ComboBoxBluetoothMAC8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBluetoothMAC8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxBluetoothMAC8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBluetoothMAC8.FormattingEnabled = True
        Me.ComboBoxBluetoothMAC8.Location = New System.Drawing.Point(302, 219)
        Me.ComboBoxBluetoothMAC8.Name = "ComboBoxBluetoothMAC8"
        Me.ComboBoxBluetoothMAC8.Size = New System.Drawing.Size(135, 21)
        Me.ComboBoxBluetoothMAC8.TabIndex = 45
        '
        'ComboBoxBluetoothMAC1
        '
        Me.ComboBoxBluetoothMAC1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBluetoothMAC1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxBluetoothMAC1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBluetoothMAC1.FormattingEnabled = True
        Me.ComboBoxBluetoothMAC1.Location = New System.Drawing.Point(302, 28)
        Me.ComboBoxBluetoothMAC1.Name = "ComboBoxBluetoothMAC1"
        Me.ComboBoxBluetoothMAC1.Size = New System.Drawing.Size(135, 21)
        Me.ComboBoxBluetoothMAC1.TabIndex = 29
        '
        'ComboBoxBluetoothMAC7
        '
        Me.ComboBoxBluetoothMAC7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBluetoothMAC7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxBluetoothMAC7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBluetoothMAC7.FormattingEnabled = True
        Me.ComboBoxBluetoothMAC7.Location = New System.Drawing.Point(302, 190)
        Me.ComboBoxBluetoothMAC7.Name = "ComboBoxBluetoothMAC7"
        Me.ComboBoxBluetoothMAC7.Size = New System.Drawing.Size(135, 21)
        Me.ComboBoxBluetoothMAC7.TabIndex = 44
        '
        'ComboBoxBluetoothMAC2
        '
        Me.ComboBoxBluetoothMAC2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBluetoothMAC2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxBluetoothMAC2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBluetoothMAC2.FormattingEnabled = True
        Me.ComboBoxBluetoothMAC2.Location = New System.Drawing.Point(302, 55)
        Me.ComboBoxBluetoothMAC2.Name = "ComboBoxBluetoothMAC2"
        Me.ComboBoxBluetoothMAC2.Size = New System.Drawing.Size(135, 21)
        Me.ComboBoxBluetoothMAC2.TabIndex = 39
        '
        'ComboBoxBluetoothMAC6
        '
        Me.ComboBoxBluetoothMAC6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBluetoothMAC6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxBluetoothMAC6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBluetoothMAC6.FormattingEnabled = True
        Me.ComboBoxBluetoothMAC6.Location = New System.Drawing.Point(302, 163)
        Me.ComboBoxBluetoothMAC6.Name = "ComboBoxBluetoothMAC6"
        Me.ComboBoxBluetoothMAC6.Size = New System.Drawing.Size(135, 21)
        Me.ComboBoxBluetoothMAC6.TabIndex = 43
        '
        'ComboBoxBluetoothMAC3
        '
        Me.ComboBoxBluetoothMAC3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBluetoothMAC3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxBluetoothMAC3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBluetoothMAC3.FormattingEnabled = True
        Me.ComboBoxBluetoothMAC3.Location = New System.Drawing.Point(302, 82)
        Me.ComboBoxBluetoothMAC3.Name = "ComboBoxBluetoothMAC3"
        Me.ComboBoxBluetoothMAC3.Size = New System.Drawing.Size(135, 21)
        Me.ComboBoxBluetoothMAC3.TabIndex = 40
        '
        'ComboBoxBluetoothMAC5
        '
        Me.ComboBoxBluetoothMAC5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBluetoothMAC5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxBluetoothMAC5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBluetoothMAC5.FormattingEnabled = True
        Me.ComboBoxBluetoothMAC5.Location = New System.Drawing.Point(302, 136)
        Me.ComboBoxBluetoothMAC5.Name = "ComboBoxBluetoothMAC5"
        Me.ComboBoxBluetoothMAC5.Size = New System.Drawing.Size(135, 21)
        Me.ComboBoxBluetoothMAC5.TabIndex = 42
        '
        'ComboBoxBluetoothMAC4
        '
        Me.ComboBoxBluetoothMAC4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBluetoothMAC4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxBluetoothMAC4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBluetoothMAC4.FormattingEnabled = True
        Me.ComboBoxBluetoothMAC4.Location = New System.Drawing.Point(302, 109)
        Me.ComboBoxBluetoothMAC4.Name = "ComboBoxBluetoothMAC4"
        Me.ComboBoxBluetoothMAC4.Size = New System.Drawing.Size(135, 21)
        Me.ComboBoxBluetoothMAC4.TabIndex = 41
        '
        'LabelSelectDeviceIOCard
        '
        Me.LabelSelectDeviceIOCard.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelSelectDeviceIOCard.AutoSize = True
        Me.LabelSelectDeviceIOCard.Location = New System.Drawing.Point(302, 6)
        Me.LabelSelectDeviceIOCard.Name = "LabelSelectDeviceIOCard"
        Me.LabelSelectDeviceIOCard.Size = New System.Drawing.Size(72, 13)
        Me.LabelSelectDeviceIOCard.TabIndex = 46
        Me.LabelSelectDeviceIOCard.Text = "Select device"
        '
        'TextBoxBluetoothAddress8
        '
        Me.TextBoxBluetoothAddress8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxBluetoothAddress8.Location = New System.Drawing.Point(123, 219)
        Me.TextBoxBluetoothAddress8.Name = "TextBoxBluetoothAddress8"
        Me.TextBoxBluetoothAddress8.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxBluetoothAddress8.TabIndex = 17
        '
        'TextBoxBluetoothAddress7
        '
        Me.TextBoxBluetoothAddress7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxBluetoothAddress7.Location = New System.Drawing.Point(123, 190)
        Me.TextBoxBluetoothAddress7.Name = "TextBoxBluetoothAddress7"
        Me.TextBoxBluetoothAddress7.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxBluetoothAddress7.TabIndex = 16
        '
        'TextBoxBluetoothAddress6
        '
        Me.TextBoxBluetoothAddress6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxBluetoothAddress6.Location = New System.Drawing.Point(123, 163)
        Me.TextBoxBluetoothAddress6.Name = "TextBoxBluetoothAddress6"
        Me.TextBoxBluetoothAddress6.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxBluetoothAddress6.TabIndex = 15
        '
        'TextBoxBluetoothAddress5
        '
        Me.TextBoxBluetoothAddress5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxBluetoothAddress5.Location = New System.Drawing.Point(123, 136)
        Me.TextBoxBluetoothAddress5.Name = "TextBoxBluetoothAddress5"
        Me.TextBoxBluetoothAddress5.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxBluetoothAddress5.TabIndex = 14
        '
        'TextBoxBluetoothAddress4
        '
        Me.TextBoxBluetoothAddress4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxBluetoothAddress4.Location = New System.Drawing.Point(123, 109)
        Me.TextBoxBluetoothAddress4.Name = "TextBoxBluetoothAddress4"
        Me.TextBoxBluetoothAddress4.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxBluetoothAddress4.TabIndex = 13
        '
        'TextBoxBluetoothAddress3
        '
        Me.TextBoxBluetoothAddress3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxBluetoothAddress3.Location = New System.Drawing.Point(123, 82)
        Me.TextBoxBluetoothAddress3.Name = "TextBoxBluetoothAddress3"
        Me.TextBoxBluetoothAddress3.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxBluetoothAddress3.TabIndex = 12
        '
        'TextBoxBluetoothAddress2
        '
        Me.TextBoxBluetoothAddress2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxBluetoothAddress2.Location = New System.Drawing.Point(123, 55)
        Me.TextBoxBluetoothAddress2.Name = "TextBoxBluetoothAddress2"
        Me.TextBoxBluetoothAddress2.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxBluetoothAddress2.TabIndex = 11
        '
        'LabelIOCard8
        '
        Me.LabelIOCard8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelIOCard8.AutoSize = True
        Me.LabelIOCard8.Location = New System.Drawing.Point(62, 223)
        Me.LabelIOCard8.Name = "LabelIOCard8"
        Me.LabelIOCard8.Size = New System.Drawing.Size(55, 13)
        Me.LabelIOCard8.TabIndex = 7
        Me.LabelIOCard8.Text = "IO Card 8:"
        '
        'LabelIOCard7
        '
        Me.LabelIOCard7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelIOCard7.AutoSize = True
        Me.LabelIOCard7.Location = New System.Drawing.Point(62, 194)
        Me.LabelIOCard7.Name = "LabelIOCard7"
        Me.LabelIOCard7.Size = New System.Drawing.Size(55, 13)
        Me.LabelIOCard7.TabIndex = 6
        Me.LabelIOCard7.Text = "IO Card 7:"
        '
        'LabelIOCard6
        '
        Me.LabelIOCard6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelIOCard6.AutoSize = True
        Me.LabelIOCard6.Location = New System.Drawing.Point(62, 167)
        Me.LabelIOCard6.Name = "LabelIOCard6"
        Me.LabelIOCard6.Size = New System.Drawing.Size(55, 13)
        Me.LabelIOCard6.TabIndex = 5
        Me.LabelIOCard6.Text = "IO Card 6:"
        '
        'LabelIOCard5
        '
        Me.LabelIOCard5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelIOCard5.AutoSize = True
        Me.LabelIOCard5.Location = New System.Drawing.Point(62, 140)
        Me.LabelIOCard5.Name = "LabelIOCard5"
        Me.LabelIOCard5.Size = New System.Drawing.Size(55, 13)
        Me.LabelIOCard5.TabIndex = 4
        Me.LabelIOCard5.Text = "IO Card 5:"
        '
        'LabelIOCard4
        '
        Me.LabelIOCard4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelIOCard4.AutoSize = True
        Me.LabelIOCard4.Location = New System.Drawing.Point(62, 113)
        Me.LabelIOCard4.Name = "LabelIOCard4"
        Me.LabelIOCard4.Size = New System.Drawing.Size(55, 13)
        Me.LabelIOCard4.TabIndex = 3
        Me.LabelIOCard4.Text = "IO Card 4:"
        '
        'LabelIOCard3
        '
        Me.LabelIOCard3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelIOCard3.AutoSize = True
        Me.LabelIOCard3.Location = New System.Drawing.Point(62, 86)
        Me.LabelIOCard3.Name = "LabelIOCard3"
        Me.LabelIOCard3.Size = New System.Drawing.Size(55, 13)
        Me.LabelIOCard3.TabIndex = 2
        Me.LabelIOCard3.Text = "IO Card 3:"
        '
        'LabelIOCard2
        '
        Me.LabelIOCard2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelIOCard2.AutoSize = True
        Me.LabelIOCard2.Location = New System.Drawing.Point(62, 59)
        Me.LabelIOCard2.Name = "LabelIOCard2"
        Me.LabelIOCard2.Size = New System.Drawing.Size(55, 13)
        Me.LabelIOCard2.TabIndex = 1
        Me.LabelIOCard2.Text = "IO Card 2:"
        '
        'LabelIOCard1
        '
        Me.LabelIOCard1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelIOCard1.AutoSize = True
        Me.LabelIOCard1.Location = New System.Drawing.Point(62, 32)
        Me.LabelIOCard1.Name = "LabelIOCard1"
        Me.LabelIOCard1.Size = New System.Drawing.Size(55, 13)
        Me.LabelIOCard1.TabIndex = 0
        Me.LabelIOCard1.Text = "IO Card 1:"
        '
        'TextBoxBluetoothAddress1
        '
        Me.TextBoxBluetoothAddress1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxBluetoothAddress1.Location = New System.Drawing.Point(123, 28)
        Me.TextBoxBluetoothAddress1.Name = "TextBoxBluetoothAddress1"
        Me.TextBoxBluetoothAddress1.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxBluetoothAddress1.TabIndex = 8
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(123, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(103, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Bluetooth addresses"
        '
        'TableLayoutPanelDeviceDirectory
        '
        Me.TableLayoutPanelDeviceDirectory.ColumnCount = 1
        Me.TableLayoutPanelDeviceDirectory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDeviceDirectory.Controls.Add(Me.ButtonDeviceDirectory, 0, 0)
        Me.TableLayoutPanelDeviceDirectory.Location = New System.Drawing.Point(3, 355)
        Me.TableLayoutPanelDeviceDirectory.Name = "TableLayoutPanelDeviceDirectory"
        Me.TableLayoutPanelDeviceDirectory.RowCount = 1
        Me.TableLayoutPanelDeviceDirectory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDeviceDirectory.Size = New System.Drawing.Size(299, 35)
        Me.TableLayoutPanelDeviceDirectory.TabIndex = 51
        '
        'ButtonDeviceDirectory
        '
        Me.ButtonDeviceDirectory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonDeviceDirectory.Location = New System.Drawing.Point(3, 3)
        Me.ButtonDeviceDirectory.Name = "ButtonDeviceDirectory"
        Me.ButtonDeviceDirectory.Size = New System.Drawing.Size(293, 29)
        Me.ButtonDeviceDirectory.TabIndex = 26
        Me.ButtonDeviceDirectory.Text = "Browse device library"
        Me.ButtonDeviceDirectory.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelAddressEnquiry
        '
        Me.TableLayoutPanelAddressEnquiry.ColumnCount = 2
        Me.TableLayoutPanelAddressEnquiry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.45485!))
        Me.TableLayoutPanelAddressEnquiry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 63.54515!))
        Me.TableLayoutPanelAddressEnquiry.Controls.Add(Me.TextBoxRSSISearch, 1, 1)
        Me.TableLayoutPanelAddressEnquiry.Controls.Add(Me.LabelMinRSSI, 0, 1)
        Me.TableLayoutPanelAddressEnquiry.Controls.Add(Me.LabelSearchDeviceName, 0, 0)
        Me.TableLayoutPanelAddressEnquiry.Controls.Add(Me.TextBoxDeviceNameEnquiry, 1, 0)
        Me.TableLayoutPanelAddressEnquiry.Location = New System.Drawing.Point(3, 394)
        Me.TableLayoutPanelAddressEnquiry.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.TableLayoutPanelAddressEnquiry.Name = "TableLayoutPanelAddressEnquiry"
        Me.TableLayoutPanelAddressEnquiry.RowCount = 2
        Me.TableLayoutPanelAddressEnquiry.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelAddressEnquiry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelAddressEnquiry.Size = New System.Drawing.Size(299, 54)
        Me.TableLayoutPanelAddressEnquiry.TabIndex = 50
        Me.TableLayoutPanelAddressEnquiry.Visible = False
        '
        'TextBoxRSSISearch
        '
        Me.TextBoxRSSISearch.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxRSSISearch.BackColor = System.Drawing.Color.White
        Me.TextBoxRSSISearch.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBoxRSSISearch.Location = New System.Drawing.Point(111, 30)
        Me.TextBoxRSSISearch.Name = "TextBoxRSSISearch"
        Me.TextBoxRSSISearch.ReadOnly = True
        Me.TextBoxRSSISearch.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxRSSISearch.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxRSSISearch.TabIndex = 48
        '
        'LabelMinRSSI
        '
        Me.LabelMinRSSI.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelMinRSSI.AutoSize = True
        Me.LabelMinRSSI.Location = New System.Drawing.Point(20, 33)
        Me.LabelMinRSSI.Name = "LabelMinRSSI"
        Me.LabelMinRSSI.Size = New System.Drawing.Size(85, 13)
        Me.LabelMinRSSI.TabIndex = 47
        Me.LabelMinRSSI.Text = "Min. RSSI (dBm)"
        '
        'LabelSearchDeviceName
        '
        Me.LabelSearchDeviceName.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelSearchDeviceName.AutoSize = True
        Me.LabelSearchDeviceName.Location = New System.Drawing.Point(32, 6)
        Me.LabelSearchDeviceName.Name = "LabelSearchDeviceName"
        Me.LabelSearchDeviceName.Size = New System.Drawing.Size(73, 13)
        Me.LabelSearchDeviceName.TabIndex = 24
        Me.LabelSearchDeviceName.Text = "Device name:"
        '
        'TextBoxDeviceNameEnquiry
        '
        Me.TextBoxDeviceNameEnquiry.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxDeviceNameEnquiry.BackColor = System.Drawing.Color.White
        Me.TextBoxDeviceNameEnquiry.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBoxDeviceNameEnquiry.Location = New System.Drawing.Point(111, 3)
        Me.TextBoxDeviceNameEnquiry.Name = "TextBoxDeviceNameEnquiry"
        Me.TextBoxDeviceNameEnquiry.ReadOnly = True
        Me.TextBoxDeviceNameEnquiry.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxDeviceNameEnquiry.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxDeviceNameEnquiry.TabIndex = 25
        '
        'ButtonAdvanced
        '
        Me.ButtonAdvanced.Location = New System.Drawing.Point(3, 451)
        Me.ButtonAdvanced.Name = "ButtonAdvanced"
        Me.ButtonAdvanced.Size = New System.Drawing.Size(97, 23)
        Me.ButtonAdvanced.TabIndex = 36
        Me.ButtonAdvanced.Text = "More >>"
        Me.ButtonAdvanced.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelAdvanced
        '
        Me.TableLayoutPanelAdvanced.ColumnCount = 3
        Me.TableLayoutPanelAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.9126!))
        Me.TableLayoutPanelAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.50328!))
        Me.TableLayoutPanelAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.58412!))
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.LabelConnectionIntervalMS, 2, 2)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.NumericUpDownConnectionInterval, 1, 2)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.LabelConnectionInterval, 0, 2)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.ComboBoxLinkPolicy, 1, 1)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.LabelLinkPolicy, 0, 1)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.ComboBoxHFPower, 1, 0)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.LabelHFPower, 0, 0)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.LabelWatchdog, 0, 3)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.ComboBoxWatchdog, 1, 3)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.LabelWLANChannel3, 0, 6)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.ComboBoxWLANChannel3, 1, 6)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.LabelWLANChannel2, 0, 5)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.LabelWLANChannel1, 0, 4)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.ComboBoxWLANChannel2, 1, 5)
        Me.TableLayoutPanelAdvanced.Controls.Add(Me.ComboBoxWLANChannel1, 1, 4)
        Me.TableLayoutPanelAdvanced.Location = New System.Drawing.Point(3, 480)
        Me.TableLayoutPanelAdvanced.Name = "TableLayoutPanelAdvanced"
        Me.TableLayoutPanelAdvanced.RowCount = 7
        Me.TableLayoutPanelAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvanced.Size = New System.Drawing.Size(274, 209)
        Me.TableLayoutPanelAdvanced.TabIndex = 52
        '
        'LabelConnectionIntervalMS
        '
        Me.LabelConnectionIntervalMS.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionIntervalMS.AutoSize = True
        Me.LabelConnectionIntervalMS.Location = New System.Drawing.Point(203, 68)
        Me.LabelConnectionIntervalMS.Name = "LabelConnectionIntervalMS"
        Me.LabelConnectionIntervalMS.Size = New System.Drawing.Size(52, 13)
        Me.LabelConnectionIntervalMS.TabIndex = 44
        Me.LabelConnectionIntervalMS.Text = "x 1.25 ms"
        '
        'NumericUpDownConnectionInterval
        '
        Me.NumericUpDownConnectionInterval.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownConnectionInterval.Location = New System.Drawing.Point(112, 65)
        Me.NumericUpDownConnectionInterval.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownConnectionInterval.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDownConnectionInterval.Name = "NumericUpDownConnectionInterval"
        Me.NumericUpDownConnectionInterval.Size = New System.Drawing.Size(85, 20)
        Me.NumericUpDownConnectionInterval.TabIndex = 43
        Me.NumericUpDownConnectionInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownConnectionInterval.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'LabelConnectionInterval
        '
        Me.LabelConnectionInterval.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelConnectionInterval.AutoSize = True
        Me.LabelConnectionInterval.Location = New System.Drawing.Point(22, 68)
        Me.LabelConnectionInterval.Name = "LabelConnectionInterval"
        Me.LabelConnectionInterval.Size = New System.Drawing.Size(84, 13)
        Me.LabelConnectionInterval.TabIndex = 42
        Me.LabelConnectionInterval.Text = "Connection Itvl.:"
        '
        'ComboBoxLinkPolicy
        '
        Me.ComboBoxLinkPolicy.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxLinkPolicy.FormattingEnabled = True
        Me.ComboBoxLinkPolicy.Location = New System.Drawing.Point(112, 34)
        Me.ComboBoxLinkPolicy.Name = "ComboBoxLinkPolicy"
        Me.ComboBoxLinkPolicy.Size = New System.Drawing.Size(85, 21)
        Me.ComboBoxLinkPolicy.TabIndex = 41
        '
        'LabelLinkPolicy
        '
        Me.LabelLinkPolicy.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelLinkPolicy.AutoSize = True
        Me.LabelLinkPolicy.Location = New System.Drawing.Point(46, 38)
        Me.LabelLinkPolicy.Name = "LabelLinkPolicy"
        Me.LabelLinkPolicy.Size = New System.Drawing.Size(60, 13)
        Me.LabelLinkPolicy.TabIndex = 42
        Me.LabelLinkPolicy.Text = "Link policy:"
        '
        'ComboBoxHFPower
        '
        Me.ComboBoxHFPower.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxHFPower.FormattingEnabled = True
        Me.ComboBoxHFPower.Location = New System.Drawing.Point(112, 4)
        Me.ComboBoxHFPower.Name = "ComboBoxHFPower"
        Me.ComboBoxHFPower.Size = New System.Drawing.Size(85, 21)
        Me.ComboBoxHFPower.TabIndex = 41
        '
        'LabelHFPower
        '
        Me.LabelHFPower.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelHFPower.AutoSize = True
        Me.LabelHFPower.Location = New System.Drawing.Point(19, 8)
        Me.LabelHFPower.Name = "LabelHFPower"
        Me.LabelHFPower.Size = New System.Drawing.Size(87, 13)
        Me.LabelHFPower.TabIndex = 42
        Me.LabelHFPower.Text = "HF Power (dBm):"
        '
        'LabelWatchdog
        '
        Me.LabelWatchdog.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelWatchdog.AutoSize = True
        Me.LabelWatchdog.Location = New System.Drawing.Point(32, 98)
        Me.LabelWatchdog.Name = "LabelWatchdog"
        Me.LabelWatchdog.Size = New System.Drawing.Size(74, 13)
        Me.LabelWatchdog.TabIndex = 42
        Me.LabelWatchdog.Text = "Watchdog (s):"
        '
        'ComboBoxWatchdog
        '
        Me.ComboBoxWatchdog.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxWatchdog.FormattingEnabled = True
        Me.ComboBoxWatchdog.Location = New System.Drawing.Point(112, 94)
        Me.ComboBoxWatchdog.Name = "ComboBoxWatchdog"
        Me.ComboBoxWatchdog.Size = New System.Drawing.Size(85, 21)
        Me.ComboBoxWatchdog.TabIndex = 41
        '
        'LabelWLANChannel3
        '
        Me.LabelWLANChannel3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelWLANChannel3.AutoSize = True
        Me.LabelWLANChannel3.Location = New System.Drawing.Point(13, 188)
        Me.LabelWLANChannel3.Name = "LabelWLANChannel3"
        Me.LabelWLANChannel3.Size = New System.Drawing.Size(93, 13)
        Me.LabelWLANChannel3.TabIndex = 42
        Me.LabelWLANChannel3.Text = "WLAN Channel 3:"
        '
        'ComboBoxWLANChannel3
        '
        Me.ComboBoxWLANChannel3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxWLANChannel3.FormattingEnabled = True
        Me.ComboBoxWLANChannel3.Location = New System.Drawing.Point(112, 184)
        Me.ComboBoxWLANChannel3.Name = "ComboBoxWLANChannel3"
        Me.ComboBoxWLANChannel3.Size = New System.Drawing.Size(85, 21)
        Me.ComboBoxWLANChannel3.TabIndex = 41
        '
        'LabelWLANChannel2
        '
        Me.LabelWLANChannel2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelWLANChannel2.AutoSize = True
        Me.LabelWLANChannel2.Location = New System.Drawing.Point(13, 158)
        Me.LabelWLANChannel2.Name = "LabelWLANChannel2"
        Me.LabelWLANChannel2.Size = New System.Drawing.Size(93, 13)
        Me.LabelWLANChannel2.TabIndex = 42
        Me.LabelWLANChannel2.Text = "WLAN Channel 2:"
        '
        'LabelWLANChannel1
        '
        Me.LabelWLANChannel1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelWLANChannel1.AutoSize = True
        Me.LabelWLANChannel1.Location = New System.Drawing.Point(13, 128)
        Me.LabelWLANChannel1.Name = "LabelWLANChannel1"
        Me.LabelWLANChannel1.Size = New System.Drawing.Size(93, 13)
        Me.LabelWLANChannel1.TabIndex = 42
        Me.LabelWLANChannel1.Text = "WLAN Channel 1:"
        '
        'ComboBoxWLANChannel2
        '
        Me.ComboBoxWLANChannel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxWLANChannel2.FormattingEnabled = True
        Me.ComboBoxWLANChannel2.Location = New System.Drawing.Point(112, 154)
        Me.ComboBoxWLANChannel2.Name = "ComboBoxWLANChannel2"
        Me.ComboBoxWLANChannel2.Size = New System.Drawing.Size(85, 21)
        Me.ComboBoxWLANChannel2.TabIndex = 41
        '
        'ComboBoxWLANChannel1
        '
        Me.ComboBoxWLANChannel1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxWLANChannel1.FormattingEnabled = True
        Me.ComboBoxWLANChannel1.Location = New System.Drawing.Point(112, 124)
        Me.ComboBoxWLANChannel1.Name = "ComboBoxWLANChannel1"
        Me.ComboBoxWLANChannel1.Size = New System.Drawing.Size(85, 21)
        Me.ComboBoxWLANChannel1.TabIndex = 41
        '
        'TableLayoutPanelFunkModuleVersion
        '
        Me.TableLayoutPanelFunkModuleVersion.ColumnCount = 2
        Me.TableLayoutPanelFunkModuleVersion.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.TableLayoutPanelFunkModuleVersion.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanelFunkModuleVersion.Controls.Add(Me.LabelFunkSWVersion, 0, 0)
        Me.TableLayoutPanelFunkModuleVersion.Controls.Add(Me.LabelFunkSWVersionValue, 1, 0)
        Me.TableLayoutPanelFunkModuleVersion.Location = New System.Drawing.Point(3, 692)
        Me.TableLayoutPanelFunkModuleVersion.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelFunkModuleVersion.Name = "TableLayoutPanelFunkModuleVersion"
        Me.TableLayoutPanelFunkModuleVersion.RowCount = 1
        Me.TableLayoutPanelFunkModuleVersion.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelFunkModuleVersion.Size = New System.Drawing.Size(296, 35)
        Me.TableLayoutPanelFunkModuleVersion.TabIndex = 53
        Me.TableLayoutPanelFunkModuleVersion.Visible = False
        '
        'LabelFunkSWVersion
        '
        Me.LabelFunkSWVersion.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelFunkSWVersion.AutoSize = True
        Me.LabelFunkSWVersion.Location = New System.Drawing.Point(9, 11)
        Me.LabelFunkSWVersion.Name = "LabelFunkSWVersion"
        Me.LabelFunkSWVersion.Size = New System.Drawing.Size(97, 13)
        Me.LabelFunkSWVersion.TabIndex = 24
        Me.LabelFunkSWVersion.Text = "Radio SW Version:"
        '
        'LabelFunkSWVersionValue
        '
        Me.LabelFunkSWVersionValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelFunkSWVersionValue.AutoSize = True
        Me.LabelFunkSWVersionValue.Location = New System.Drawing.Point(112, 11)
        Me.LabelFunkSWVersionValue.Name = "LabelFunkSWVersionValue"
        Me.LabelFunkSWVersionValue.Size = New System.Drawing.Size(42, 13)
        Me.LabelFunkSWVersionValue.TabIndex = 25
        Me.LabelFunkSWVersionValue.Text = "Version"
        '
        'TableLayoutPanelLocalAddress
        '
        Me.TableLayoutPanelLocalAddress.ColumnCount = 3
        Me.TableLayoutPanelLocalAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelLocalAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelLocalAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 138.0!))
        Me.TableLayoutPanelLocalAddress.Controls.Add(Me.LabelLocalAddress, 0, 0)
        Me.TableLayoutPanelLocalAddress.Controls.Add(Me.TextBoxLocalAddress, 1, 0)
        Me.TableLayoutPanelLocalAddress.Location = New System.Drawing.Point(3, 37)
        Me.TableLayoutPanelLocalAddress.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelLocalAddress.Name = "TableLayoutPanelLocalAddress"
        Me.TableLayoutPanelLocalAddress.RowCount = 1
        Me.TableLayoutPanelLocalAddress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelLocalAddress.Size = New System.Drawing.Size(437, 35)
        Me.TableLayoutPanelLocalAddress.TabIndex = 49
        Me.TableLayoutPanelLocalAddress.Visible = False
        '
        'LabelLocalAddress
        '
        Me.LabelLocalAddress.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelLocalAddress.AutoSize = True
        Me.LabelLocalAddress.Location = New System.Drawing.Point(13, 11)
        Me.LabelLocalAddress.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.LabelLocalAddress.Name = "LabelLocalAddress"
        Me.LabelLocalAddress.Size = New System.Drawing.Size(104, 13)
        Me.LabelLocalAddress.TabIndex = 24
        Me.LabelLocalAddress.Text = "Local BT/BLE MAC:"
        '
        'TextBoxLocalAddress
        '
        Me.TextBoxLocalAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxLocalAddress.BackColor = System.Drawing.Color.White
        Me.TextBoxLocalAddress.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBoxLocalAddress.Location = New System.Drawing.Point(123, 7)
        Me.TextBoxLocalAddress.Name = "TextBoxLocalAddress"
        Me.TextBoxLocalAddress.ReadOnly = True
        Me.TextBoxLocalAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxLocalAddress.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxLocalAddress.TabIndex = 25
        '
        'ControlRadioBluetooth
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.GroupBoxRadioBluetooth)
        Me.Name = "ControlRadioBluetooth"
        Me.Size = New System.Drawing.Size(462, 765)
        Me.GroupBoxRadioBluetooth.ResumeLayout(False)
        Me.GroupBoxRadioBluetooth.PerformLayout()
        Me.FlowLayoutPanelBluetoothAddress.ResumeLayout(False)
        Me.TableLayoutPanelAddressDiscovery.ResumeLayout(False)
        Me.TableLayoutPanelAddressDiscovery.PerformLayout()
        Me.TableLayoutPanelBluetoothAddress.ResumeLayout(False)
        Me.TableLayoutPanelBluetoothAddress.PerformLayout()
        Me.TableLayoutPanelIOCard.ResumeLayout(False)
        Me.TableLayoutPanelIOCard.PerformLayout()
        Me.TableLayoutPanelDeviceDirectory.ResumeLayout(False)
        Me.TableLayoutPanelAddressEnquiry.ResumeLayout(False)
        Me.TableLayoutPanelAddressEnquiry.PerformLayout()
        Me.TableLayoutPanelAdvanced.ResumeLayout(False)
        Me.TableLayoutPanelAdvanced.PerformLayout()
        CType(Me.NumericUpDownConnectionInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelFunkModuleVersion.ResumeLayout(False)
        Me.TableLayoutPanelFunkModuleVersion.PerformLayout()
        Me.TableLayoutPanelLocalAddress.ResumeLayout(False)
        Me.TableLayoutPanelLocalAddress.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
