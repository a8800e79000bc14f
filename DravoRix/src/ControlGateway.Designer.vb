<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlGateway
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelFieldbusType = New System.Windows.Forms.Label()
        Me.LabelNETXSerialNumber = New System.Windows.Forms.Label()
        Me.LabelRadioType = New System.Windows.Forms.Label()
        Me.LabelNETXMAC = New System.Windows.Forms.Label()
        Me.LabelRadioApplicationMode = New System.Windows.Forms.Label()
        Me.LabelCloudMode = New System.Windows.Forms.Label()
        Me.LabelRapidM2MSerialNumber = New System.Windows.Forms.Label()
        Me.ComboBoxFieldbusType = New System.Windows.Forms.ComboBox()
        Me.TextBoxNETXSerialNumber = New System.Windows.Forms.TextBox()
        Me.TextBoxNETXMAC = New System.Windows.Forms.TextBox()
        Me.ComboBoxRadioType = New System.Windows.Forms.ComboBox()
        Me.ComboBoxRadioMode = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCloudMode = New System.Windows.Forms.ComboBox()
        Me.TextBoxRapidM2MSerialNumber = New System.Windows.Forms.TextBox()
        Me.LabelBackplaneSlot1 = New System.Windows.Forms.Label()
        Me.LabelBackplaneSlot2 = New System.Windows.Forms.Label()
        Me.LabelBackplaneSlot3 = New System.Windows.Forms.Label()
        Me.LabelBackplaneSlot4 = New System.Windows.Forms.Label()
        Me.LabelBackplaneSlot5 = New System.Windows.Forms.Label()
        Me.LabelDataMappingMode = New System.Windows.Forms.Label()
        Me.ComboBoxBackplaneSlot1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBackplaneSlot2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBackplaneSlot3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBackplaneSlot4 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBackplaneSlot5 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxDataMappingMode = New System.Windows.Forms.ComboBox()
        Me.CheckBoxRadio2FB = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRadio2TBUS1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRadio2TBUS2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRadio2TBUS3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRadio2TBUS4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRadio2TBUS5 = New System.Windows.Forms.CheckBox()
        Me.GroupBoxGateway = New System.Windows.Forms.GroupBox()
        Me.GroupBoxDataMapping = New System.Windows.Forms.GroupBox()
        Me.GroupBoxFieldbusDataMap = New System.Windows.Forms.GroupBox()
        Me.LabelFieldbusDatamapMode = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBoxBackplaneMapping = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBoxGateway.SuspendLayout()
        Me.GroupBoxDataMapping.SuspendLayout()
        Me.GroupBoxFieldbusDataMap.SuspendLayout()
        Me.GroupBoxBackplaneMapping.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 156.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 220.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 190.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.LabelFieldbusType, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelNETXSerialNumber, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelRadioType, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelNETXMAC, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelRadioApplicationMode, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelCloudMode, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelRapidM2MSerialNumber, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxFieldbusType, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxNETXSerialNumber, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxNETXMAC, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxRadioType, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxRadioMode, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxCloudMode, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxRapidM2MSerialNumber, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelBackplaneSlot1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelBackplaneSlot2, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelBackplaneSlot3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelBackplaneSlot4, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelBackplaneSlot5, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxBackplaneSlot1, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxBackplaneSlot2, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxBackplaneSlot3, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxBackplaneSlot4, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxBackplaneSlot5, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxRadio2TBUS1, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxRadio2TBUS2, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxRadio2TBUS3, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxRadio2TBUS4, 3, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxRadio2TBUS5, 3, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDataMappingMode, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxDataMappingMode, 1, 8)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 12
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(676, 361)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'LabelFieldbusType
        '
        Me.LabelFieldbusType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelFieldbusType.AutoSize = True
        Me.LabelFieldbusType.Location = New System.Drawing.Point(3, 8)
        Me.LabelFieldbusType.Name = "LabelFieldbusType"
        Me.LabelFieldbusType.Size = New System.Drawing.Size(69, 13)
        Me.LabelFieldbusType.TabIndex = 0
        Me.LabelFieldbusType.Text = "Fieldbus type"
        '
        'LabelNETXSerialNumber
        '
        Me.LabelNETXSerialNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelNETXSerialNumber.AutoSize = True
        Me.LabelNETXSerialNumber.Location = New System.Drawing.Point(3, 38)
        Me.LabelNETXSerialNumber.Name = "LabelNETXSerialNumber"
        Me.LabelNETXSerialNumber.Size = New System.Drawing.Size(103, 13)
        Me.LabelNETXSerialNumber.TabIndex = 1
        Me.LabelNETXSerialNumber.Text = "NETX Serial number"
        '
        'LabelRadioType
        '
        Me.LabelRadioType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRadioType.AutoSize = True
        Me.LabelRadioType.Location = New System.Drawing.Point(3, 98)
        Me.LabelRadioType.Name = "LabelRadioType"
        Me.LabelRadioType.Size = New System.Drawing.Size(58, 13)
        Me.LabelRadioType.TabIndex = 0
        Me.LabelRadioType.Text = "Radio type"
        '
        'LabelNETXMAC
        '
        Me.LabelNETXMAC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelNETXMAC.AutoSize = True
        Me.LabelNETXMAC.Location = New System.Drawing.Point(3, 68)
        Me.LabelNETXMAC.Name = "LabelNETXMAC"
        Me.LabelNETXMAC.Size = New System.Drawing.Size(62, 13)
        Me.LabelNETXMAC.TabIndex = 0
        Me.LabelNETXMAC.Text = "NETX MAC"
        '
        'LabelRadioApplicationMode
        '
        Me.LabelRadioApplicationMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRadioApplicationMode.AutoSize = True
        Me.LabelRadioApplicationMode.Location = New System.Drawing.Point(3, 128)
        Me.LabelRadioApplicationMode.Name = "LabelRadioApplicationMode"
        Me.LabelRadioApplicationMode.Size = New System.Drawing.Size(64, 13)
        Me.LabelRadioApplicationMode.TabIndex = 0
        Me.LabelRadioApplicationMode.Text = "Radio mode"
        '
        'LabelCloudMode
        '
        Me.LabelCloudMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelCloudMode.AutoSize = True
        Me.LabelCloudMode.Location = New System.Drawing.Point(3, 158)
        Me.LabelCloudMode.Name = "LabelCloudMode"
        Me.LabelCloudMode.Size = New System.Drawing.Size(63, 13)
        Me.LabelCloudMode.TabIndex = 0
        Me.LabelCloudMode.Text = "Cloud mode"
        '
        'LabelRapidM2MSerialNumber
        '
        Me.LabelRapidM2MSerialNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRapidM2MSerialNumber.AutoSize = True
        Me.LabelRapidM2MSerialNumber.Location = New System.Drawing.Point(3, 188)
        Me.LabelRapidM2MSerialNumber.Name = "LabelRapidM2MSerialNumber"
        Me.LabelRapidM2MSerialNumber.Size = New System.Drawing.Size(126, 13)
        Me.LabelRapidM2MSerialNumber.TabIndex = 0
        Me.LabelRapidM2MSerialNumber.Text = "RapidM2M Serial number"
        '
        'ComboBoxFieldbusType
        '
        Me.ComboBoxFieldbusType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxFieldbusType.FormattingEnabled = True
        Me.ComboBoxFieldbusType.Location = New System.Drawing.Point(159, 4)
        Me.ComboBoxFieldbusType.Name = "ComboBoxFieldbusType"
        Me.ComboBoxFieldbusType.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxFieldbusType.TabIndex = 4
        '
        'TextBoxNETXSerialNumber
        '
        Me.TextBoxNETXSerialNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxNETXSerialNumber.Location = New System.Drawing.Point(159, 35)
        Me.TextBoxNETXSerialNumber.Name = "TextBoxNETXSerialNumber"
        Me.TextBoxNETXSerialNumber.ReadOnly = True
        Me.TextBoxNETXSerialNumber.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxNETXSerialNumber.TabIndex = 5
        '
        'TextBoxNETXMAC
        '
        Me.TextBoxNETXMAC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxNETXMAC.Location = New System.Drawing.Point(159, 65)
        Me.TextBoxNETXMAC.Name = "TextBoxNETXMAC"
        Me.TextBoxNETXMAC.ReadOnly = True
        Me.TextBoxNETXMAC.Size = New System.Drawing.Size(158, 20)
        Me.TextBoxNETXMAC.TabIndex = 5
        '
        'ComboBoxRadioType
        '
        Me.ComboBoxRadioType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxRadioType.FormattingEnabled = True
        Me.ComboBoxRadioType.Location = New System.Drawing.Point(159, 94)
        Me.ComboBoxRadioType.Name = "ComboBoxRadioType"
        Me.ComboBoxRadioType.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxRadioType.TabIndex = 4
        '
        'ComboBoxRadioMode
        '
        Me.ComboBoxRadioMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxRadioMode.FormattingEnabled = True
        Me.ComboBoxRadioMode.Location = New System.Drawing.Point(159, 124)
        Me.ComboBoxRadioMode.Name = "ComboBoxRadioMode"
        Me.ComboBoxRadioMode.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxRadioMode.TabIndex = 4
        '
        'ComboBoxCloudMode
        '
        Me.ComboBoxCloudMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxCloudMode.FormattingEnabled = True
        Me.ComboBoxCloudMode.Location = New System.Drawing.Point(159, 154)
        Me.ComboBoxCloudMode.Name = "ComboBoxCloudMode"
        Me.ComboBoxCloudMode.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxCloudMode.TabIndex = 4
        '
        'TextBoxRapidM2MSerialNumber
        '
        Me.TextBoxRapidM2MSerialNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxRapidM2MSerialNumber.Location = New System.Drawing.Point(159, 185)
        Me.TextBoxRapidM2MSerialNumber.Name = "TextBoxRapidM2MSerialNumber"
        Me.TextBoxRapidM2MSerialNumber.ReadOnly = True
        Me.TextBoxRapidM2MSerialNumber.Size = New System.Drawing.Size(158, 20)
        Me.TextBoxRapidM2MSerialNumber.TabIndex = 5
        '
        'LabelBackplaneSlot1
        '
        Me.LabelBackplaneSlot1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBackplaneSlot1.AutoSize = True
        Me.LabelBackplaneSlot1.Location = New System.Drawing.Point(379, 8)
        Me.LabelBackplaneSlot1.Name = "LabelBackplaneSlot1"
        Me.LabelBackplaneSlot1.Size = New System.Drawing.Size(88, 13)
        Me.LabelBackplaneSlot1.TabIndex = 0
        Me.LabelBackplaneSlot1.Text = "Backplane Slot 1"
        '
        'LabelBackplaneSlot2
        '
        Me.LabelBackplaneSlot2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBackplaneSlot2.AutoSize = True
        Me.LabelBackplaneSlot2.Location = New System.Drawing.Point(379, 38)
        Me.LabelBackplaneSlot2.Name = "LabelBackplaneSlot2"
        Me.LabelBackplaneSlot2.Size = New System.Drawing.Size(88, 13)
        Me.LabelBackplaneSlot2.TabIndex = 0
        Me.LabelBackplaneSlot2.Text = "Backplane Slot 2"
        '
        'LabelBackplaneSlot3
        '
        Me.LabelBackplaneSlot3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBackplaneSlot3.AutoSize = True
        Me.LabelBackplaneSlot3.Location = New System.Drawing.Point(379, 68)
        Me.LabelBackplaneSlot3.Name = "LabelBackplaneSlot3"
        Me.LabelBackplaneSlot3.Size = New System.Drawing.Size(88, 13)
        Me.LabelBackplaneSlot3.TabIndex = 0
        Me.LabelBackplaneSlot3.Text = "Backplane Slot 3"
        '
        'LabelBackplaneSlot4
        '
        Me.LabelBackplaneSlot4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBackplaneSlot4.AutoSize = True
        Me.LabelBackplaneSlot4.Location = New System.Drawing.Point(379, 98)
        Me.LabelBackplaneSlot4.Name = "LabelBackplaneSlot4"
        Me.LabelBackplaneSlot4.Size = New System.Drawing.Size(88, 13)
        Me.LabelBackplaneSlot4.TabIndex = 0
        Me.LabelBackplaneSlot4.Text = "Backplane Slot 4"
        '
        'LabelBackplaneSlot5
        '
        Me.LabelBackplaneSlot5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBackplaneSlot5.AutoSize = True
        Me.LabelBackplaneSlot5.Location = New System.Drawing.Point(379, 128)
        Me.LabelBackplaneSlot5.Name = "LabelBackplaneSlot5"
        Me.LabelBackplaneSlot5.Size = New System.Drawing.Size(88, 13)
        Me.LabelBackplaneSlot5.TabIndex = 0
        Me.LabelBackplaneSlot5.Text = "Backplane Slot 5"
        '
        'LabelDataMappingMode
        '
        Me.LabelDataMappingMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelDataMappingMode.AutoSize = True
        Me.LabelDataMappingMode.Location = New System.Drawing.Point(3, 246)
        Me.LabelDataMappingMode.Name = "LabelDataMappingMode"
        Me.LabelDataMappingMode.Size = New System.Drawing.Size(102, 13)
        Me.LabelDataMappingMode.TabIndex = 2
        Me.LabelDataMappingMode.Text = "Data mapping mode"
        '
        'ComboBoxBackplaneSlot1
        '
        Me.ComboBoxBackplaneSlot1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBackplaneSlot1.FormattingEnabled = True
        Me.ComboBoxBackplaneSlot1.Location = New System.Drawing.Point(489, 4)
        Me.ComboBoxBackplaneSlot1.Name = "ComboBoxBackplaneSlot1"
        Me.ComboBoxBackplaneSlot1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxBackplaneSlot1.TabIndex = 4
        '
        'ComboBoxBackplaneSlot2
        '
        Me.ComboBoxBackplaneSlot2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBackplaneSlot2.FormattingEnabled = True
        Me.ComboBoxBackplaneSlot2.Location = New System.Drawing.Point(489, 34)
        Me.ComboBoxBackplaneSlot2.Name = "ComboBoxBackplaneSlot2"
        Me.ComboBoxBackplaneSlot2.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxBackplaneSlot2.TabIndex = 4
        '
        'ComboBoxBackplaneSlot3
        '
        Me.ComboBoxBackplaneSlot3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBackplaneSlot3.FormattingEnabled = True
        Me.ComboBoxBackplaneSlot3.Location = New System.Drawing.Point(489, 64)
        Me.ComboBoxBackplaneSlot3.Name = "ComboBoxBackplaneSlot3"
        Me.ComboBoxBackplaneSlot3.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxBackplaneSlot3.TabIndex = 4
        '
        'ComboBoxBackplaneSlot4
        '
        Me.ComboBoxBackplaneSlot4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBackplaneSlot4.FormattingEnabled = True
        Me.ComboBoxBackplaneSlot4.Location = New System.Drawing.Point(489, 94)
        Me.ComboBoxBackplaneSlot4.Name = "ComboBoxBackplaneSlot4"
        Me.ComboBoxBackplaneSlot4.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxBackplaneSlot4.TabIndex = 4
        '
        'ComboBoxBackplaneSlot5
        '
        Me.ComboBoxBackplaneSlot5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBackplaneSlot5.FormattingEnabled = True
        Me.ComboBoxBackplaneSlot5.Location = New System.Drawing.Point(489, 124)
        Me.ComboBoxBackplaneSlot5.Name = "ComboBoxBackplaneSlot5"
        Me.ComboBoxBackplaneSlot5.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxBackplaneSlot5.TabIndex = 4
        '
        'ComboBoxDataMappingMode
        '
        Me.ComboBoxDataMappingMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxDataMappingMode.FormattingEnabled = True
        Me.ComboBoxDataMappingMode.Location = New System.Drawing.Point(159, 242)
        Me.ComboBoxDataMappingMode.Name = "ComboBoxDataMappingMode"
        Me.ComboBoxDataMappingMode.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxDataMappingMode.TabIndex = 4
        '
        'CheckBoxRadio2FB
        '
        Me.CheckBoxRadio2FB.AutoSize = True
        Me.CheckBoxRadio2FB.Location = New System.Drawing.Point(256, 32)
        Me.CheckBoxRadio2FB.Name = "CheckBoxRadio2FB"
        Me.CheckBoxRadio2FB.Size = New System.Drawing.Size(85, 17)
        Me.CheckBoxRadio2FB.TabIndex = 6
        Me.CheckBoxRadio2FB.Text = "Radio --> FB"
        Me.CheckBoxRadio2FB.UseVisualStyleBackColor = True
        '
        'CheckBoxRadio2TBUS1
        '
        Me.CheckBoxRadio2TBUS1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxRadio2TBUS1.AutoSize = True
        Me.CheckBoxRadio2TBUS1.Location = New System.Drawing.Point(489, 214)
        Me.CheckBoxRadio2TBUS1.Name = "CheckBoxRadio2TBUS1"
        Me.CheckBoxRadio2TBUS1.Size = New System.Drawing.Size(131, 17)
        Me.CheckBoxRadio2TBUS1.TabIndex = 6
        Me.CheckBoxRadio2TBUS1.Text = "Radio --> TBUS Slot 1"
        Me.CheckBoxRadio2TBUS1.UseVisualStyleBackColor = True
        '
        'CheckBoxRadio2TBUS2
        '
        Me.CheckBoxRadio2TBUS2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxRadio2TBUS2.AutoSize = True
        Me.CheckBoxRadio2TBUS2.Location = New System.Drawing.Point(489, 244)
        Me.CheckBoxRadio2TBUS2.Name = "CheckBoxRadio2TBUS2"
        Me.CheckBoxRadio2TBUS2.Size = New System.Drawing.Size(131, 17)
        Me.CheckBoxRadio2TBUS2.TabIndex = 6
        Me.CheckBoxRadio2TBUS2.Text = "Radio --> TBUS Slot 2"
        Me.CheckBoxRadio2TBUS2.UseVisualStyleBackColor = True
        '
        'CheckBoxRadio2TBUS3
        '
        Me.CheckBoxRadio2TBUS3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxRadio2TBUS3.AutoSize = True
        Me.CheckBoxRadio2TBUS3.Location = New System.Drawing.Point(489, 276)
        Me.CheckBoxRadio2TBUS3.Name = "CheckBoxRadio2TBUS3"
        Me.CheckBoxRadio2TBUS3.Size = New System.Drawing.Size(131, 17)
        Me.CheckBoxRadio2TBUS3.TabIndex = 6
        Me.CheckBoxRadio2TBUS3.Text = "Radio --> TBUS Slot 3"
        Me.CheckBoxRadio2TBUS3.UseVisualStyleBackColor = True
        '
        'CheckBoxRadio2TBUS4
        '
        Me.CheckBoxRadio2TBUS4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxRadio2TBUS4.AutoSize = True
        Me.CheckBoxRadio2TBUS4.Location = New System.Drawing.Point(489, 306)
        Me.CheckBoxRadio2TBUS4.Name = "CheckBoxRadio2TBUS4"
        Me.CheckBoxRadio2TBUS4.Size = New System.Drawing.Size(131, 17)
        Me.CheckBoxRadio2TBUS4.TabIndex = 6
        Me.CheckBoxRadio2TBUS4.Text = "Radio --> TBUS Slot 4"
        Me.CheckBoxRadio2TBUS4.UseVisualStyleBackColor = True
        '
        'CheckBoxRadio2TBUS5
        '
        Me.CheckBoxRadio2TBUS5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxRadio2TBUS5.AutoSize = True
        Me.CheckBoxRadio2TBUS5.Location = New System.Drawing.Point(489, 337)
        Me.CheckBoxRadio2TBUS5.Name = "CheckBoxRadio2TBUS5"
        Me.CheckBoxRadio2TBUS5.Size = New System.Drawing.Size(131, 17)
        Me.CheckBoxRadio2TBUS5.TabIndex = 6
        Me.CheckBoxRadio2TBUS5.Text = "Radio --> TBUS Slot 5"
        Me.CheckBoxRadio2TBUS5.UseVisualStyleBackColor = True
        '
        'GroupBoxGateway
        '
        Me.GroupBoxGateway.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxGateway.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxGateway.Name = "GroupBoxGateway"
        Me.GroupBoxGateway.Size = New System.Drawing.Size(695, 395)
        Me.GroupBoxGateway.TabIndex = 1
        Me.GroupBoxGateway.TabStop = False
        Me.GroupBoxGateway.Text = "Gateway settings"
        '
        'GroupBoxDataMapping
        '
        Me.GroupBoxDataMapping.Controls.Add(Me.GroupBoxBackplaneMapping)
        Me.GroupBoxDataMapping.Controls.Add(Me.GroupBoxFieldbusDataMap)
        Me.GroupBoxDataMapping.Location = New System.Drawing.Point(9, 414)
        Me.GroupBoxDataMapping.Name = "GroupBoxDataMapping"
        Me.GroupBoxDataMapping.Size = New System.Drawing.Size(676, 232)
        Me.GroupBoxDataMapping.TabIndex = 3
        Me.GroupBoxDataMapping.TabStop = False
        Me.GroupBoxDataMapping.Text = "Data mapping"
        '
        'GroupBoxFieldbusDataMap
        '
        Me.GroupBoxFieldbusDataMap.Controls.Add(Me.LabelFieldbusDatamapMode)
        Me.GroupBoxFieldbusDataMap.Controls.Add(Me.ComboBox1)
        Me.GroupBoxFieldbusDataMap.Controls.Add(Me.CheckBoxRadio2FB)
        Me.GroupBoxFieldbusDataMap.Location = New System.Drawing.Point(6, 28)
        Me.GroupBoxFieldbusDataMap.Name = "GroupBoxFieldbusDataMap"
        Me.GroupBoxFieldbusDataMap.Size = New System.Drawing.Size(664, 72)
        Me.GroupBoxFieldbusDataMap.TabIndex = 3
        Me.GroupBoxFieldbusDataMap.TabStop = False
        Me.GroupBoxFieldbusDataMap.Text = "Fieldbus"
        '
        'LabelFieldbusDatamapMode
        '
        Me.LabelFieldbusDatamapMode.AutoSize = True
        Me.LabelFieldbusDatamapMode.Location = New System.Drawing.Point(6, 30)
        Me.LabelFieldbusDatamapMode.Name = "LabelFieldbusDatamapMode"
        Me.LabelFieldbusDatamapMode.Size = New System.Drawing.Size(34, 13)
        Me.LabelFieldbusDatamapMode.TabIndex = 7
        Me.LabelFieldbusDatamapMode.Text = "Mode"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(84, 30)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 8
        '
        'GroupBoxBackplaneMapping
        '
        Me.GroupBoxBackplaneMapping.Controls.Add(Me.Label1)
        Me.GroupBoxBackplaneMapping.Controls.Add(Me.ComboBox2)
        Me.GroupBoxBackplaneMapping.Controls.Add(Me.CheckBox1)
        Me.GroupBoxBackplaneMapping.Location = New System.Drawing.Point(6, 115)
        Me.GroupBoxBackplaneMapping.Name = "GroupBoxBackplaneMapping"
        Me.GroupBoxBackplaneMapping.Size = New System.Drawing.Size(664, 72)
        Me.GroupBoxBackplaneMapping.TabIndex = 4
        Me.GroupBoxBackplaneMapping.TabStop = False
        Me.GroupBoxBackplaneMapping.Text = "Backplane bus"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Mode"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(84, 30)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox2.TabIndex = 8
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(256, 32)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "Radio --> FB"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ControlGateway
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.GroupBoxDataMapping)
        Me.Controls.Add(Me.GroupBoxGateway)
        Me.Name = "ControlGateway"
        Me.Size = New System.Drawing.Size(710, 673)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBoxGateway.ResumeLayout(False)
        Me.GroupBoxDataMapping.ResumeLayout(False)
        Me.GroupBoxFieldbusDataMap.ResumeLayout(False)
        Me.GroupBoxFieldbusDataMap.PerformLayout()
        Me.GroupBoxBackplaneMapping.ResumeLayout(False)
        Me.GroupBoxBackplaneMapping.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelFieldbusType As System.Windows.Forms.Label
    Friend WithEvents LabelNETXSerialNumber As System.Windows.Forms.Label
    Friend WithEvents LabelRadioType As System.Windows.Forms.Label
    Friend WithEvents LabelNETXMAC As System.Windows.Forms.Label
    Friend WithEvents LabelRadioApplicationMode As System.Windows.Forms.Label
    Friend WithEvents LabelCloudMode As System.Windows.Forms.Label
    Friend WithEvents LabelRapidM2MSerialNumber As System.Windows.Forms.Label
    Friend WithEvents LabelBackplaneSlot1 As System.Windows.Forms.Label
    Friend WithEvents LabelBackplaneSlot2 As System.Windows.Forms.Label
    Friend WithEvents LabelBackplaneSlot3 As System.Windows.Forms.Label
    Friend WithEvents LabelBackplaneSlot4 As System.Windows.Forms.Label
    Friend WithEvents LabelBackplaneSlot5 As System.Windows.Forms.Label
    Friend WithEvents LabelDataMappingMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFieldbusType As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxNETXSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNETXMAC As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxRadioType As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxRadioMode As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCloudMode As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxRapidM2MSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxBackplaneSlot1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxBackplaneSlot2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxBackplaneSlot3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxBackplaneSlot4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxBackplaneSlot5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxDataMappingMode As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxRadio2FB As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRadio2TBUS1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRadio2TBUS2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRadio2TBUS3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRadio2TBUS4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRadio2TBUS5 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxGateway As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxDataMapping As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxFieldbusDataMap As System.Windows.Forms.GroupBox
    Friend WithEvents LabelFieldbusDatamapMode As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxBackplaneMapping As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
