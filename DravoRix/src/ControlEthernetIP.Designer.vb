<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlEthernetIP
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
        Me.LabelOutputAssembly = New System.Windows.Forms.Label()
        Me.NumericUpDownEIPInputSize = New System.Windows.Forms.NumericUpDown()
        Me.LabelOutputSize = New System.Windows.Forms.Label()
        Me.RadioButtonCustom = New System.Windows.Forms.RadioButton()
        Me.RadioButtonUseBootP = New System.Windows.Forms.RadioButton()
        Me.RadioButtonUseDHCP = New System.Windows.Forms.RadioButton()
        Me.labelPNIpAddress = New System.Windows.Forms.Label()
        Me.labelPNSubnetMask = New System.Windows.Forms.Label()
        Me.labelPNGateway = New System.Windows.Forms.Label()
        Me.TextBoxMBIpAddress = New System.Windows.Forms.TextBox()
        Me.TextBoxMBGateway = New System.Windows.Forms.TextBox()
        Me.LabelInputSize = New System.Windows.Forms.Label()
        Me.NumericUpDownEIPOutputSize = New System.Windows.Forms.NumericUpDown()
        Me.LabelInputAssembly = New System.Windows.Forms.Label()
        Me.NumericUpDownInputAssemblyInstance = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownOutputAssemblyInstance = New System.Windows.Forms.NumericUpDown()
        Me.LabelPort1 = New System.Windows.Forms.Label()
        Me.LabelPort1OperationMode = New System.Windows.Forms.Label()
        Me.LabelPort1MDIMode = New System.Windows.Forms.Label()
        Me.TextBoxMBSubnet = New System.Windows.Forms.TextBox()
        Me.ComboBoxPort1OperationMode = New System.Windows.Forms.ComboBox()
        Me.ComboBoxPort1MDIMode = New System.Windows.Forms.ComboBox()
        Me.LabelPort2MDIMode = New System.Windows.Forms.Label()
        Me.LabelPort2OperationMode = New System.Windows.Forms.Label()
        Me.ComboBoxPort2MDIMode = New System.Windows.Forms.ComboBox()
        Me.ComboBoxPort2OperationMode = New System.Windows.Forms.ComboBox()
        Me.LabelPort2 = New System.Windows.Forms.Label()
        Me.GroupBoxEthernetIP = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.NumericUpDownEIPInputSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownEIPOutputSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownInputAssemblyInstance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownOutputAssemblyInstance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxEthernetIP.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 185.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.LabelOutputAssembly, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownEIPInputSize, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelOutputSize, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.RadioButtonCustom, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.RadioButtonUseBootP, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.RadioButtonUseDHCP, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.labelPNIpAddress, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.labelPNSubnetMask, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.labelPNGateway, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxMBIpAddress, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxMBGateway, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInputSize, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownEIPOutputSize, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInputAssembly, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownInputAssemblyInstance, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownOutputAssemblyInstance, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelPort1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelPort1OperationMode, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelPort1MDIMode, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxMBSubnet, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxPort1OperationMode, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxPort1MDIMode, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelPort2MDIMode, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelPort2OperationMode, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxPort2MDIMode, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxPort2OperationMode, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelPort2, 2, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(16, 31)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 11
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(801, 280)
        Me.TableLayoutPanel1.TabIndex = 15
        '
        'LabelOutputAssembly
        '
        Me.LabelOutputAssembly.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelOutputAssembly.AutoSize = True
        Me.LabelOutputAssembly.Location = New System.Drawing.Point(3, 258)
        Me.LabelOutputAssembly.Name = "LabelOutputAssembly"
        Me.LabelOutputAssembly.Size = New System.Drawing.Size(120, 13)
        Me.LabelOutputAssembly.TabIndex = 19
        Me.LabelOutputAssembly.Text = "Output Assem. Instance"
        '
        'NumericUpDownEIPInputSize
        '
        Me.NumericUpDownEIPInputSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownEIPInputSize.Location = New System.Drawing.Point(129, 178)
        Me.NumericUpDownEIPInputSize.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NumericUpDownEIPInputSize.Name = "NumericUpDownEIPInputSize"
        Me.NumericUpDownEIPInputSize.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDownEIPInputSize.TabIndex = 15
        Me.NumericUpDownEIPInputSize.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'LabelOutputSize
        '
        Me.LabelOutputSize.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelOutputSize.AutoSize = True
        Me.LabelOutputSize.Location = New System.Drawing.Point(58, 206)
        Me.LabelOutputSize.Name = "LabelOutputSize"
        Me.LabelOutputSize.Size = New System.Drawing.Size(65, 13)
        Me.LabelOutputSize.TabIndex = 16
        Me.LabelOutputSize.Text = "Output Size:"
        '
        'RadioButtonCustom
        '
        Me.RadioButtonCustom.AutoSize = True
        Me.RadioButtonCustom.Location = New System.Drawing.Point(3, 53)
        Me.RadioButtonCustom.Name = "RadioButtonCustom"
        Me.RadioButtonCustom.Size = New System.Drawing.Size(60, 17)
        Me.RadioButtonCustom.TabIndex = 2
        Me.RadioButtonCustom.TabStop = True
        Me.RadioButtonCustom.Text = "Custom"
        Me.RadioButtonCustom.UseVisualStyleBackColor = True
        '
        'RadioButtonUseBootP
        '
        Me.RadioButtonUseBootP.AutoSize = True
        Me.RadioButtonUseBootP.Location = New System.Drawing.Point(3, 28)
        Me.RadioButtonUseBootP.Name = "RadioButtonUseBootP"
        Me.RadioButtonUseBootP.Size = New System.Drawing.Size(76, 17)
        Me.RadioButtonUseBootP.TabIndex = 1
        Me.RadioButtonUseBootP.TabStop = True
        Me.RadioButtonUseBootP.Text = "Use BootP"
        Me.RadioButtonUseBootP.UseVisualStyleBackColor = True
        '
        'RadioButtonUseDHCP
        '
        Me.RadioButtonUseDHCP.AutoSize = True
        Me.RadioButtonUseDHCP.Location = New System.Drawing.Point(3, 3)
        Me.RadioButtonUseDHCP.Name = "RadioButtonUseDHCP"
        Me.RadioButtonUseDHCP.Size = New System.Drawing.Size(77, 17)
        Me.RadioButtonUseDHCP.TabIndex = 0
        Me.RadioButtonUseDHCP.TabStop = True
        Me.RadioButtonUseDHCP.Text = "Use DHCP"
        Me.RadioButtonUseDHCP.UseVisualStyleBackColor = True
        '
        'labelPNIpAddress
        '
        Me.labelPNIpAddress.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.labelPNIpAddress.AutoSize = True
        Me.labelPNIpAddress.Location = New System.Drawing.Point(63, 81)
        Me.labelPNIpAddress.Name = "labelPNIpAddress"
        Me.labelPNIpAddress.Size = New System.Drawing.Size(60, 13)
        Me.labelPNIpAddress.TabIndex = 7
        Me.labelPNIpAddress.Text = "IP address:"
        '
        'labelPNSubnetMask
        '
        Me.labelPNSubnetMask.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.labelPNSubnetMask.AutoSize = True
        Me.labelPNSubnetMask.Location = New System.Drawing.Point(51, 106)
        Me.labelPNSubnetMask.Name = "labelPNSubnetMask"
        Me.labelPNSubnetMask.Size = New System.Drawing.Size(72, 13)
        Me.labelPNSubnetMask.TabIndex = 9
        Me.labelPNSubnetMask.Text = "Subnet mask:"
        '
        'labelPNGateway
        '
        Me.labelPNGateway.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.labelPNGateway.AutoSize = True
        Me.labelPNGateway.Location = New System.Drawing.Point(71, 131)
        Me.labelPNGateway.Name = "labelPNGateway"
        Me.labelPNGateway.Size = New System.Drawing.Size(52, 13)
        Me.labelPNGateway.TabIndex = 11
        Me.labelPNGateway.Text = "Gateway:"
        '
        'TextBoxMBIpAddress
        '
        Me.TextBoxMBIpAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxMBIpAddress.Location = New System.Drawing.Point(129, 78)
        Me.TextBoxMBIpAddress.MaxLength = 15
        Me.TextBoxMBIpAddress.Name = "TextBoxMBIpAddress"
        Me.TextBoxMBIpAddress.Size = New System.Drawing.Size(148, 20)
        Me.TextBoxMBIpAddress.TabIndex = 8
        Me.TextBoxMBIpAddress.Text = "0.0.0.0"
        '
        'TextBoxMBGateway
        '
        Me.TextBoxMBGateway.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxMBGateway.Location = New System.Drawing.Point(129, 128)
        Me.TextBoxMBGateway.MaxLength = 15
        Me.TextBoxMBGateway.Name = "TextBoxMBGateway"
        Me.TextBoxMBGateway.Size = New System.Drawing.Size(148, 20)
        Me.TextBoxMBGateway.TabIndex = 12
        Me.TextBoxMBGateway.Text = "0.0.0.0"
        '
        'LabelInputSize
        '
        Me.LabelInputSize.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelInputSize.AutoSize = True
        Me.LabelInputSize.Location = New System.Drawing.Point(66, 181)
        Me.LabelInputSize.Name = "LabelInputSize"
        Me.LabelInputSize.Size = New System.Drawing.Size(57, 13)
        Me.LabelInputSize.TabIndex = 15
        Me.LabelInputSize.Text = "Input Size:"
        '
        'NumericUpDownEIPOutputSize
        '
        Me.NumericUpDownEIPOutputSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownEIPOutputSize.Location = New System.Drawing.Point(129, 203)
        Me.NumericUpDownEIPOutputSize.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NumericUpDownEIPOutputSize.Name = "NumericUpDownEIPOutputSize"
        Me.NumericUpDownEIPOutputSize.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDownEIPOutputSize.TabIndex = 17
        Me.NumericUpDownEIPOutputSize.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'LabelInputAssembly
        '
        Me.LabelInputAssembly.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelInputAssembly.AutoSize = True
        Me.LabelInputAssembly.Location = New System.Drawing.Point(11, 231)
        Me.LabelInputAssembly.Name = "LabelInputAssembly"
        Me.LabelInputAssembly.Size = New System.Drawing.Size(112, 13)
        Me.LabelInputAssembly.TabIndex = 18
        Me.LabelInputAssembly.Text = "Input Assem. Instance"
        '
        'NumericUpDownInputAssemblyInstance
        '
        Me.NumericUpDownInputAssemblyInstance.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownInputAssemblyInstance.Location = New System.Drawing.Point(129, 228)
        Me.NumericUpDownInputAssemblyInstance.Maximum = New Decimal(New Integer() {-2147418113, 0, 0, 0})
        Me.NumericUpDownInputAssemblyInstance.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownInputAssemblyInstance.Name = "NumericUpDownInputAssemblyInstance"
        Me.NumericUpDownInputAssemblyInstance.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDownInputAssemblyInstance.TabIndex = 20
        Me.NumericUpDownInputAssemblyInstance.Value = New Decimal(New Integer() {101, 0, 0, 0})
        '
        'NumericUpDownOutputAssemblyInstance
        '
        Me.NumericUpDownOutputAssemblyInstance.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownOutputAssemblyInstance.Location = New System.Drawing.Point(129, 255)
        Me.NumericUpDownOutputAssemblyInstance.Maximum = New Decimal(New Integer() {-2147418113, 0, 0, 0})
        Me.NumericUpDownOutputAssemblyInstance.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownOutputAssemblyInstance.Name = "NumericUpDownOutputAssemblyInstance"
        Me.NumericUpDownOutputAssemblyInstance.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDownOutputAssemblyInstance.TabIndex = 21
        Me.NumericUpDownOutputAssemblyInstance.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LabelPort1
        '
        Me.LabelPort1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPort1.AutoSize = True
        Me.LabelPort1.Location = New System.Drawing.Point(314, 6)
        Me.LabelPort1.Name = "LabelPort1"
        Me.LabelPort1.Size = New System.Drawing.Size(35, 13)
        Me.LabelPort1.TabIndex = 22
        Me.LabelPort1.Text = "Port 1"
        '
        'LabelPort1OperationMode
        '
        Me.LabelPort1OperationMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPort1OperationMode.AutoSize = True
        Me.LabelPort1OperationMode.Location = New System.Drawing.Point(314, 31)
        Me.LabelPort1OperationMode.Name = "LabelPort1OperationMode"
        Me.LabelPort1OperationMode.Size = New System.Drawing.Size(82, 13)
        Me.LabelPort1OperationMode.TabIndex = 23
        Me.LabelPort1OperationMode.Text = "Operation mode"
        '
        'LabelPort1MDIMode
        '
        Me.LabelPort1MDIMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPort1MDIMode.AutoSize = True
        Me.LabelPort1MDIMode.Location = New System.Drawing.Point(314, 56)
        Me.LabelPort1MDIMode.Name = "LabelPort1MDIMode"
        Me.LabelPort1MDIMode.Size = New System.Drawing.Size(56, 13)
        Me.LabelPort1MDIMode.TabIndex = 24
        Me.LabelPort1MDIMode.Text = "MDI mode"
        '
        'TextBoxMBSubnet
        '
        Me.TextBoxMBSubnet.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxMBSubnet.Location = New System.Drawing.Point(129, 103)
        Me.TextBoxMBSubnet.MaxLength = 15
        Me.TextBoxMBSubnet.Name = "TextBoxMBSubnet"
        Me.TextBoxMBSubnet.Size = New System.Drawing.Size(148, 20)
        Me.TextBoxMBSubnet.TabIndex = 10
        Me.TextBoxMBSubnet.Text = "0.0.0.0"
        '
        'ComboBoxPort1OperationMode
        '
        Me.ComboBoxPort1OperationMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPort1OperationMode.FormattingEnabled = True
        Me.ComboBoxPort1OperationMode.Items.AddRange(New Object() {"10BASE-T Half Duplex, Auto Negotiation disabled", "10BASE-T Full Duplex, Auto Negotiation disabled", "100BASE-TX/FX Half Duplex, Auto Negotiation disabled", "100BASE-TX/FX Full Duplex, Auto Negotiation disabled", "All capable, Auto Negotiation enabled"})
        Me.ComboBoxPort1OperationMode.Location = New System.Drawing.Point(414, 28)
        Me.ComboBoxPort1OperationMode.Name = "ComboBoxPort1OperationMode"
        Me.ComboBoxPort1OperationMode.Size = New System.Drawing.Size(379, 21)
        Me.ComboBoxPort1OperationMode.TabIndex = 28
        '
        'ComboBoxPort1MDIMode
        '
        Me.ComboBoxPort1MDIMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPort1MDIMode.FormattingEnabled = True
        Me.ComboBoxPort1MDIMode.Items.AddRange(New Object() {"Auto MDI-X", "MDI", "MDI-X"})
        Me.ComboBoxPort1MDIMode.Location = New System.Drawing.Point(414, 53)
        Me.ComboBoxPort1MDIMode.Name = "ComboBoxPort1MDIMode"
        Me.ComboBoxPort1MDIMode.Size = New System.Drawing.Size(379, 21)
        Me.ComboBoxPort1MDIMode.TabIndex = 29
        '
        'LabelPort2MDIMode
        '
        Me.LabelPort2MDIMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPort2MDIMode.AutoSize = True
        Me.LabelPort2MDIMode.Location = New System.Drawing.Point(314, 156)
        Me.LabelPort2MDIMode.Name = "LabelPort2MDIMode"
        Me.LabelPort2MDIMode.Size = New System.Drawing.Size(56, 13)
        Me.LabelPort2MDIMode.TabIndex = 27
        Me.LabelPort2MDIMode.Text = "MDI mode"
        '
        'LabelPort2OperationMode
        '
        Me.LabelPort2OperationMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPort2OperationMode.AutoSize = True
        Me.LabelPort2OperationMode.Location = New System.Drawing.Point(314, 131)
        Me.LabelPort2OperationMode.Name = "LabelPort2OperationMode"
        Me.LabelPort2OperationMode.Size = New System.Drawing.Size(82, 13)
        Me.LabelPort2OperationMode.TabIndex = 26
        Me.LabelPort2OperationMode.Text = "Operation mode"
        '
        'ComboBoxPort2MDIMode
        '
        Me.ComboBoxPort2MDIMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPort2MDIMode.FormattingEnabled = True
        Me.ComboBoxPort2MDIMode.Items.AddRange(New Object() {"Auto MDI-X", "MDI", "MDI-X"})
        Me.ComboBoxPort2MDIMode.Location = New System.Drawing.Point(414, 153)
        Me.ComboBoxPort2MDIMode.Name = "ComboBoxPort2MDIMode"
        Me.ComboBoxPort2MDIMode.Size = New System.Drawing.Size(379, 21)
        Me.ComboBoxPort2MDIMode.TabIndex = 31
        '
        'ComboBoxPort2OperationMode
        '
        Me.ComboBoxPort2OperationMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPort2OperationMode.FormattingEnabled = True
        Me.ComboBoxPort2OperationMode.Items.AddRange(New Object() {"10BASE-T Half Duplex, Auto Negotiation disabled", "10BASE-T Full Duplex, Auto Negotiation disabled", "100BASE-TX/FX Half Duplex, Auto Negotiation disabled", "100BASE-TX/FX Full Duplex, Auto Negotiation disabled", "All capable, Auto Negotiation enabled"})
        Me.ComboBoxPort2OperationMode.Location = New System.Drawing.Point(414, 128)
        Me.ComboBoxPort2OperationMode.Name = "ComboBoxPort2OperationMode"
        Me.ComboBoxPort2OperationMode.Size = New System.Drawing.Size(379, 21)
        Me.ComboBoxPort2OperationMode.TabIndex = 30
        '
        'LabelPort2
        '
        Me.LabelPort2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPort2.AutoSize = True
        Me.LabelPort2.Location = New System.Drawing.Point(314, 106)
        Me.LabelPort2.Name = "LabelPort2"
        Me.LabelPort2.Size = New System.Drawing.Size(35, 13)
        Me.LabelPort2.TabIndex = 25
        Me.LabelPort2.Text = "Port 2"
        '
        'GroupBoxEthernetIP
        '
        Me.GroupBoxEthernetIP.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxEthernetIP.Location = New System.Drawing.Point(4, 4)
        Me.GroupBoxEthernetIP.Name = "GroupBoxEthernetIP"
        Me.GroupBoxEthernetIP.Size = New System.Drawing.Size(828, 323)
        Me.GroupBoxEthernetIP.TabIndex = 16
        Me.GroupBoxEthernetIP.TabStop = False
        Me.GroupBoxEthernetIP.Text = "Ethernet / IP"
        '
        'ControlEthernetIP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxEthernetIP)
        Me.Name = "ControlEthernetIP"
        Me.Size = New System.Drawing.Size(837, 331)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.NumericUpDownEIPInputSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownEIPOutputSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownInputAssemblyInstance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownOutputAssemblyInstance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxEthernetIP.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelOutputAssembly As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownEIPInputSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelOutputSize As System.Windows.Forms.Label
    Friend WithEvents RadioButtonCustom As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonUseBootP As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonUseDHCP As System.Windows.Forms.RadioButton
    Friend WithEvents labelPNIpAddress As System.Windows.Forms.Label
    Friend WithEvents labelPNSubnetMask As System.Windows.Forms.Label
    Friend WithEvents labelPNGateway As System.Windows.Forms.Label
    Friend WithEvents TextBoxMBIpAddress As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMBSubnet As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMBGateway As System.Windows.Forms.TextBox
    Friend WithEvents LabelInputSize As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownEIPOutputSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelInputAssembly As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownInputAssemblyInstance As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownOutputAssemblyInstance As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBoxEthernetIP As System.Windows.Forms.GroupBox
    Friend WithEvents LabelPort1 As System.Windows.Forms.Label
    Friend WithEvents LabelPort1OperationMode As System.Windows.Forms.Label
    Friend WithEvents LabelPort1MDIMode As System.Windows.Forms.Label
    Friend WithEvents LabelPort2 As System.Windows.Forms.Label
    Friend WithEvents LabelPort2OperationMode As System.Windows.Forms.Label
    Friend WithEvents LabelPort2MDIMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPort1OperationMode As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxPort1MDIMode As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxPort2OperationMode As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxPort2MDIMode As System.Windows.Forms.ComboBox
End Class
