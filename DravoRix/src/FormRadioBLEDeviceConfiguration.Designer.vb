<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRadioBLEDeviceConfiguration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRadioBLEDeviceConfiguration))
        Me.GroupBoxStartupCommands = New System.Windows.Forms.GroupBox()
        Me.DataGridViewStartup = New System.Windows.Forms.DataGridView()
        Me.DataGridConfigurationCommandServer1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridConfigurationCharacteristicServer1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridConfigurationValueStringServer1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewOutputSettings = New System.Windows.Forms.DataGridView()
        Me.GroupBoxOutputSettings = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewInputSettings = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnCharOffset = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDataFormat = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnDataType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnDataCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDelimiter = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox()
        Me.TextBoxPCode = New System.Windows.Forms.TextBox()
        Me.LabelAddrType = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxAddrType = New System.Windows.Forms.ComboBox()
        Me.LabelNameServer1 = New System.Windows.Forms.Label()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.TextBoxMac = New System.Windows.Forms.TextBox()
        Me.LabelDeviceStatus = New System.Windows.Forms.Label()
        Me.TextBoxDeviceStatus = New System.Windows.Forms.TextBox()
        Me.LabelDevErrorCode = New System.Windows.Forms.Label()
        Me.TextBoxDevErrorCode = New System.Windows.Forms.TextBox()
        Me.ColumnActive = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnDataSource = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnCharHandle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnOutputMode = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnWriteTimer = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnOutputDataFormat = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnOutputDataType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnOutputDataCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnOutputDelimiter = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GroupBoxStartupCommands.SuspendLayout()
        CType(Me.DataGridViewStartup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewOutputSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxOutputSettings.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridViewInputSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxStartupCommands
        '
        Me.GroupBoxStartupCommands.Controls.Add(Me.DataGridViewStartup)
        Me.GroupBoxStartupCommands.Location = New System.Drawing.Point(12, 94)
        Me.GroupBoxStartupCommands.Name = "GroupBoxStartupCommands"
        Me.GroupBoxStartupCommands.Size = New System.Drawing.Size(859, 213)
        Me.GroupBoxStartupCommands.TabIndex = 17
        Me.GroupBoxStartupCommands.TabStop = False
        Me.GroupBoxStartupCommands.Text = "Startup Commands"
        '
        'DataGridViewStartup
        '
        Me.DataGridViewStartup.AllowUserToAddRows = False
        Me.DataGridViewStartup.AllowUserToDeleteRows = False
        Me.DataGridViewStartup.AllowUserToResizeColumns = False
        Me.DataGridViewStartup.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewStartup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewStartup.ColumnHeadersHeight = 30
        Me.DataGridViewStartup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewStartup.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridConfigurationCommandServer1, Me.DataGridConfigurationCharacteristicServer1, Me.DataGridConfigurationValueStringServer1})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewStartup.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewStartup.Location = New System.Drawing.Point(7, 19)
        Me.DataGridViewStartup.Name = "DataGridViewStartup"
        Me.DataGridViewStartup.RowHeadersVisible = False
        Me.DataGridViewStartup.RowTemplate.Height = 30
        Me.DataGridViewStartup.Size = New System.Drawing.Size(842, 182)
        Me.DataGridViewStartup.TabIndex = 0
        '
        'DataGridConfigurationCommandServer1
        '
        Me.DataGridConfigurationCommandServer1.HeaderText = "Command"
        Me.DataGridConfigurationCommandServer1.Items.AddRange(New Object() {"None", "Write characteristic", "Encrypt", "Other"})
        Me.DataGridConfigurationCommandServer1.Name = "DataGridConfigurationCommandServer1"
        Me.DataGridConfigurationCommandServer1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridConfigurationCommandServer1.Width = 120
        '
        'DataGridConfigurationCharacteristicServer1
        '
        Me.DataGridConfigurationCharacteristicServer1.HeaderText = "Attribute"
        Me.DataGridConfigurationCharacteristicServer1.Name = "DataGridConfigurationCharacteristicServer1"
        Me.DataGridConfigurationCharacteristicServer1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridConfigurationValueStringServer1
        '
        Me.DataGridConfigurationValueStringServer1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridConfigurationValueStringServer1.HeaderText = "Value Text"
        Me.DataGridConfigurationValueStringServer1.MaxInputLength = 40
        Me.DataGridConfigurationValueStringServer1.Name = "DataGridConfigurationValueStringServer1"
        '
        'DataGridViewOutputSettings
        '
        Me.DataGridViewOutputSettings.AllowUserToAddRows = False
        Me.DataGridViewOutputSettings.AllowUserToDeleteRows = False
        Me.DataGridViewOutputSettings.AllowUserToResizeColumns = False
        Me.DataGridViewOutputSettings.AllowUserToResizeRows = False
        Me.DataGridViewOutputSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewOutputSettings.ColumnHeadersHeight = 30
        Me.DataGridViewOutputSettings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewOutputSettings.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnActive, Me.ColumnDataSource, Me.ColumnCharHandle, Me.ColumnOutputMode, Me.ColumnWriteTimer, Me.ColumnOutputDataFormat, Me.ColumnOutputDataType, Me.ColumnOutputDataCount, Me.ColumnOutputDelimiter})
        Me.DataGridViewOutputSettings.Location = New System.Drawing.Point(7, 19)
        Me.DataGridViewOutputSettings.Name = "DataGridViewOutputSettings"
        Me.DataGridViewOutputSettings.RowHeadersVisible = False
        Me.DataGridViewOutputSettings.RowTemplate.Height = 25
        Me.DataGridViewOutputSettings.Size = New System.Drawing.Size(842, 232)
        Me.DataGridViewOutputSettings.TabIndex = 19
        '
        'GroupBoxOutputSettings
        '
        Me.GroupBoxOutputSettings.Controls.Add(Me.DataGridViewOutputSettings)
        Me.GroupBoxOutputSettings.Location = New System.Drawing.Point(12, 588)
        Me.GroupBoxOutputSettings.Name = "GroupBoxOutputSettings"
        Me.GroupBoxOutputSettings.Size = New System.Drawing.Size(859, 264)
        Me.GroupBoxOutputSettings.TabIndex = 20
        Me.GroupBoxOutputSettings.TabStop = False
        Me.GroupBoxOutputSettings.Text = "BLE Output"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridViewInputSettings)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 313)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(859, 268)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "BLE Input"
        '
        'DataGridViewInputSettings
        '
        Me.DataGridViewInputSettings.AllowUserToAddRows = False
        Me.DataGridViewInputSettings.AllowUserToDeleteRows = False
        Me.DataGridViewInputSettings.AllowUserToResizeColumns = False
        Me.DataGridViewInputSettings.AllowUserToResizeRows = False
        Me.DataGridViewInputSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewInputSettings.ColumnHeadersHeight = 30
        Me.DataGridViewInputSettings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewInputSettings.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewComboBoxColumn1, Me.ColumnCharOffset, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.ColumnDataFormat, Me.ColumnDataType, Me.ColumnDataCount, Me.ColumnDelimiter, Me.DataGridViewCheckBoxColumn2})
        Me.DataGridViewInputSettings.Location = New System.Drawing.Point(7, 19)
        Me.DataGridViewInputSettings.Name = "DataGridViewInputSettings"
        Me.DataGridViewInputSettings.RowHeadersVisible = False
        Me.DataGridViewInputSettings.RowTemplate.Height = 25
        Me.DataGridViewInputSettings.Size = New System.Drawing.Size(842, 232)
        Me.DataGridViewInputSettings.TabIndex = 19
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "A?"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Width = 30
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Char. Handle"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.HeaderText = "Input Mode"
        Me.DataGridViewComboBoxColumn1.Items.AddRange(New Object() {"None", "Notify", "Read"})
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        '
        'ColumnCharOffset
        '
        Me.ColumnCharOffset.HeaderText = "Offset"
        Me.ColumnCharOffset.Name = "ColumnCharOffset"
        Me.ColumnCharOffset.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Desc. Handle"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Read Cycle Time"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'ColumnDataFormat
        '
        Me.ColumnDataFormat.HeaderText = "Data Format"
        Me.ColumnDataFormat.Items.AddRange(New Object() {"None", "Hex", "Decimal", "ASCII-Hex", "ASCII-Decimal", "Bosch-XDK", "DEX-2730"})
        Me.ColumnDataFormat.Name = "ColumnDataFormat"
        '
        'ColumnDataType
        '
        Me.ColumnDataType.HeaderText = "Data Type"
        Me.ColumnDataType.Items.AddRange(New Object() {"None", "Bool", "Byte", "UInt16", "UInt32", "SInt16", "SInt32", "Float32"})
        Me.ColumnDataType.Name = "ColumnDataType"
        '
        'ColumnDataCount
        '
        Me.ColumnDataCount.HeaderText = "DataCount"
        Me.ColumnDataCount.Name = "ColumnDataCount"
        '
        'ColumnDelimiter
        '
        Me.ColumnDelimiter.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnDelimiter.HeaderText = "Delimiter"
        Me.ColumnDelimiter.Items.AddRange(New Object() {"None", "Space (H20)", "Comma (H2C)", "Colon (H3A)", "Semicolon (H3B)"})
        Me.ColumnDelimiter.Name = "ColumnDelimiter"
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Copy To Fieldbus"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 162.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 83.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 249.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 135.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxActive, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxPCode, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelAddrType, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxAddrType, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelNameServer1, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxName, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxMac, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDeviceStatus, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxDeviceStatus, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDevErrorCode, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxDevErrorCode, 6, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(859, 64)
        Me.TableLayoutPanel1.TabIndex = 23
        '
        'CheckBoxActive
        '
        Me.CheckBoxActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxActive.AutoSize = True
        Me.CheckBoxActive.Location = New System.Drawing.Point(3, 7)
        Me.CheckBoxActive.Name = "CheckBoxActive"
        Me.CheckBoxActive.Size = New System.Drawing.Size(56, 17)
        Me.CheckBoxActive.TabIndex = 16
        Me.CheckBoxActive.Text = "Active"
        Me.CheckBoxActive.UseVisualStyleBackColor = True
        '
        'TextBoxPCode
        '
        Me.TextBoxPCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxPCode.Location = New System.Drawing.Point(390, 38)
        Me.TextBoxPCode.Name = "TextBoxPCode"
        Me.TextBoxPCode.Size = New System.Drawing.Size(72, 20)
        Me.TextBoxPCode.TabIndex = 8
        '
        'LabelAddrType
        '
        Me.LabelAddrType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelAddrType.AutoSize = True
        Me.LabelAddrType.Location = New System.Drawing.Point(80, 41)
        Me.LabelAddrType.Name = "LabelAddrType"
        Me.LabelAddrType.Size = New System.Drawing.Size(59, 13)
        Me.LabelAddrType.TabIndex = 11
        Me.LabelAddrType.Text = "Addr. Type"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(317, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Pairing Code"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(93, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "BL MAC"
        '
        'ComboBoxAddrType
        '
        Me.ComboBoxAddrType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxAddrType.FormattingEnabled = True
        Me.ComboBoxAddrType.Items.AddRange(New Object() {"", "Fixed/Global", "Random/Static"})
        Me.ComboBoxAddrType.Location = New System.Drawing.Point(145, 37)
        Me.ComboBoxAddrType.Name = "ComboBoxAddrType"
        Me.ComboBoxAddrType.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxAddrType.TabIndex = 10
        '
        'LabelNameServer1
        '
        Me.LabelNameServer1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelNameServer1.AutoSize = True
        Me.LabelNameServer1.Location = New System.Drawing.Point(349, 9)
        Me.LabelNameServer1.Name = "LabelNameServer1"
        Me.LabelNameServer1.Size = New System.Drawing.Size(35, 13)
        Me.LabelNameServer1.TabIndex = 1
        Me.LabelNameServer1.Text = "Name"
        '
        'TextBoxName
        '
        Me.TextBoxName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxName.Location = New System.Drawing.Point(390, 6)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(142, 20)
        Me.TextBoxName.TabIndex = 2
        '
        'TextBoxMac
        '
        Me.TextBoxMac.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxMac.Location = New System.Drawing.Point(145, 6)
        Me.TextBoxMac.Name = "TextBoxMac"
        Me.TextBoxMac.Size = New System.Drawing.Size(142, 20)
        Me.TextBoxMac.TabIndex = 4
        '
        'LabelDeviceStatus
        '
        Me.LabelDeviceStatus.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelDeviceStatus.AutoSize = True
        Me.LabelDeviceStatus.Location = New System.Drawing.Point(684, 9)
        Me.LabelDeviceStatus.Name = "LabelDeviceStatus"
        Me.LabelDeviceStatus.Size = New System.Drawing.Size(37, 13)
        Me.LabelDeviceStatus.TabIndex = 17
        Me.LabelDeviceStatus.Text = "Status"
        Me.LabelDeviceStatus.Visible = False
        '
        'TextBoxDeviceStatus
        '
        Me.TextBoxDeviceStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxDeviceStatus.Location = New System.Drawing.Point(727, 6)
        Me.TextBoxDeviceStatus.Name = "TextBoxDeviceStatus"
        Me.TextBoxDeviceStatus.ReadOnly = True
        Me.TextBoxDeviceStatus.Size = New System.Drawing.Size(129, 20)
        Me.TextBoxDeviceStatus.TabIndex = 2
        Me.TextBoxDeviceStatus.Visible = False
        '
        'LabelDevErrorCode
        '
        Me.LabelDevErrorCode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelDevErrorCode.AutoSize = True
        Me.LabelDevErrorCode.Location = New System.Drawing.Point(665, 41)
        Me.LabelDevErrorCode.Name = "LabelDevErrorCode"
        Me.LabelDevErrorCode.Size = New System.Drawing.Size(56, 13)
        Me.LabelDevErrorCode.TabIndex = 17
        Me.LabelDevErrorCode.Text = "Error code"
        Me.LabelDevErrorCode.Visible = False
        '
        'TextBoxDevErrorCode
        '
        Me.TextBoxDevErrorCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxDevErrorCode.Location = New System.Drawing.Point(727, 38)
        Me.TextBoxDevErrorCode.Name = "TextBoxDevErrorCode"
        Me.TextBoxDevErrorCode.ReadOnly = True
        Me.TextBoxDevErrorCode.Size = New System.Drawing.Size(129, 20)
        Me.TextBoxDevErrorCode.TabIndex = 2
        Me.TextBoxDevErrorCode.Visible = False
        '
        'ColumnActive
        '
        Me.ColumnActive.HeaderText = "A?"
        Me.ColumnActive.Name = "ColumnActive"
        Me.ColumnActive.Width = 30
        '
        'ColumnDataSource
        '
        Me.ColumnDataSource.HeaderText = "Source"
        Me.ColumnDataSource.Items.AddRange(New Object() {"PLC"})
        Me.ColumnDataSource.Name = "ColumnDataSource"
        '
        'ColumnCharHandle
        '
        Me.ColumnCharHandle.HeaderText = "Char. Handle"
        Me.ColumnCharHandle.Name = "ColumnCharHandle"
        '
        'ColumnOutputMode
        '
        Me.ColumnOutputMode.HeaderText = "Output Mode"
        Me.ColumnOutputMode.Items.AddRange(New Object() {"None", "Standard", "Acknowledge"})
        Me.ColumnOutputMode.Name = "ColumnOutputMode"
        '
        'ColumnWriteTimer
        '
        Me.ColumnWriteTimer.HeaderText = "Output trigger"
        Me.ColumnWriteTimer.Items.AddRange(New Object() {"Command", "Cyclic"})
        Me.ColumnWriteTimer.Name = "ColumnWriteTimer"
        Me.ColumnWriteTimer.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnWriteTimer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ColumnOutputDataFormat
        '
        Me.ColumnOutputDataFormat.HeaderText = "Data Format"
        Me.ColumnOutputDataFormat.Items.AddRange(New Object() {"None", "Hex", "Decimal", "ASCII-Hex", "ASCII-Decimal", "Bosch-XDK", "DEX-2730"})
        Me.ColumnOutputDataFormat.Name = "ColumnOutputDataFormat"
        '
        'ColumnOutputDataType
        '
        Me.ColumnOutputDataType.HeaderText = "Data Type"
        Me.ColumnOutputDataType.Items.AddRange(New Object() {"None", "Bool", "Byte", "UInt16", "UInt32", "SInt16", "SInt32", "Float32"})
        Me.ColumnOutputDataType.Name = "ColumnOutputDataType"
        '
        'ColumnOutputDataCount
        '
        Me.ColumnOutputDataCount.HeaderText = "Data Count"
        Me.ColumnOutputDataCount.Name = "ColumnOutputDataCount"
        Me.ColumnOutputDataCount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnOutputDataCount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnOutputDelimiter
        '
        Me.ColumnOutputDelimiter.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnOutputDelimiter.HeaderText = "Delimiter"
        Me.ColumnOutputDelimiter.Items.AddRange(New Object() {"None", "Space (H20)", "Comma (H2C)", "Colon (H3A)", "Semicolon (H3B)"})
        Me.ColumnOutputDelimiter.Name = "ColumnOutputDelimiter"
        '
        'FormRadioBLEDeviceConfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(883, 860)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxOutputSettings)
        Me.Controls.Add(Me.GroupBoxStartupCommands)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormRadioBLEDeviceConfiguration"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Device configuration - {0}"
        Me.GroupBoxStartupCommands.ResumeLayout(False)
        CType(Me.DataGridViewStartup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewOutputSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxOutputSettings.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridViewInputSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxStartupCommands As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewStartup As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridConfigurationCommandServer1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridConfigurationCharacteristicServer1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridConfigurationValueStringServer1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewOutputSettings As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxOutputSettings As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewInputSettings As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxPCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddrType As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAddrType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelNameServer1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxName As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMac As System.Windows.Forms.TextBox
    Friend WithEvents LabelDeviceStatus As System.Windows.Forms.Label
    Friend WithEvents TextBoxDeviceStatus As System.Windows.Forms.TextBox
    Friend WithEvents LabelDevErrorCode As System.Windows.Forms.Label
    Friend WithEvents TextBoxDevErrorCode As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnCharOffset As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDataFormat As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnDataType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnDataCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDelimiter As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColumnActive As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColumnDataSource As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnCharHandle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnOutputMode As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnWriteTimer As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnOutputDataFormat As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnOutputDataType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnOutputDataCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnOutputDelimiter As System.Windows.Forms.DataGridViewComboBoxColumn

End Class
