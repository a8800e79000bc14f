<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlModbusTCP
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
        Me.GroupBoxModbusTCP = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButtonCustom = New System.Windows.Forms.RadioButton()
        Me.RadioButtonUseBootP = New System.Windows.Forms.RadioButton()
        Me.RadioButtonUseDHCP = New System.Windows.Forms.RadioButton()
        Me.labelPNIpAddress = New System.Windows.Forms.Label()
        Me.labelPNSubnetMask = New System.Windows.Forms.Label()
        Me.labelPNGateway = New System.Windows.Forms.Label()
        Me.TextBoxMBIpAddress = New System.Windows.Forms.TextBox()
        Me.TextBoxMBSubnet = New System.Windows.Forms.TextBox()
        Me.TextBoxMBGateway = New System.Windows.Forms.TextBox()
        Me.LabelInputSize = New System.Windows.Forms.Label()
        Me.NumericUpDownMBUSInputSize = New System.Windows.Forms.NumericUpDown()
        Me.LabelOutputSize = New System.Windows.Forms.Label()
        Me.NumericUpDownMBUSOutputSize = New System.Windows.Forms.NumericUpDown()
        Me.GroupBoxModbusTCP.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.NumericUpDownMBUSInputSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMBUSOutputSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxModbusTCP
        '
        Me.GroupBoxModbusTCP.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxModbusTCP.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxModbusTCP.Name = "GroupBoxModbusTCP"
        Me.GroupBoxModbusTCP.Size = New System.Drawing.Size(504, 291)
        Me.GroupBoxModbusTCP.TabIndex = 0
        Me.GroupBoxModbusTCP.TabStop = False
        Me.GroupBoxModbusTCP.Text = "Modbus TCP Parameter"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.RadioButtonCustom, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.RadioButtonUseBootP, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.RadioButtonUseDHCP, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.labelPNIpAddress, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.labelPNSubnetMask, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.labelPNGateway, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxMBIpAddress, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxMBSubnet, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxMBGateway, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInputSize, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownMBUSInputSize, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelOutputSize, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownMBUSOutputSize, 1, 8)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 34)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 10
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(281, 251)
        Me.TableLayoutPanel1.TabIndex = 14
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
        Me.labelPNIpAddress.Location = New System.Drawing.Point(20, 81)
        Me.labelPNIpAddress.Name = "labelPNIpAddress"
        Me.labelPNIpAddress.Size = New System.Drawing.Size(60, 13)
        Me.labelPNIpAddress.TabIndex = 7
        Me.labelPNIpAddress.Text = "IP address:"
        '
        'labelPNSubnetMask
        '
        Me.labelPNSubnetMask.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.labelPNSubnetMask.AutoSize = True
        Me.labelPNSubnetMask.Location = New System.Drawing.Point(8, 106)
        Me.labelPNSubnetMask.Name = "labelPNSubnetMask"
        Me.labelPNSubnetMask.Size = New System.Drawing.Size(72, 13)
        Me.labelPNSubnetMask.TabIndex = 9
        Me.labelPNSubnetMask.Text = "Subnet mask:"
        '
        'labelPNGateway
        '
        Me.labelPNGateway.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.labelPNGateway.AutoSize = True
        Me.labelPNGateway.Location = New System.Drawing.Point(28, 131)
        Me.labelPNGateway.Name = "labelPNGateway"
        Me.labelPNGateway.Size = New System.Drawing.Size(52, 13)
        Me.labelPNGateway.TabIndex = 11
        Me.labelPNGateway.Text = "Gateway:"
        '
        'TextBoxMBIpAddress
        '
        Me.TextBoxMBIpAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxMBIpAddress.Location = New System.Drawing.Point(86, 78)
        Me.TextBoxMBIpAddress.MaxLength = 15
        Me.TextBoxMBIpAddress.Name = "TextBoxMBIpAddress"
        Me.TextBoxMBIpAddress.Size = New System.Drawing.Size(179, 20)
        Me.TextBoxMBIpAddress.TabIndex = 8
        '
        'TextBoxMBSubnet
        '
        Me.TextBoxMBSubnet.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxMBSubnet.Location = New System.Drawing.Point(86, 103)
        Me.TextBoxMBSubnet.MaxLength = 15
        Me.TextBoxMBSubnet.Name = "TextBoxMBSubnet"
        Me.TextBoxMBSubnet.Size = New System.Drawing.Size(179, 20)
        Me.TextBoxMBSubnet.TabIndex = 10
        '
        'TextBoxMBGateway
        '
        Me.TextBoxMBGateway.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxMBGateway.Location = New System.Drawing.Point(86, 128)
        Me.TextBoxMBGateway.MaxLength = 15
        Me.TextBoxMBGateway.Name = "TextBoxMBGateway"
        Me.TextBoxMBGateway.Size = New System.Drawing.Size(179, 20)
        Me.TextBoxMBGateway.TabIndex = 12
        '
        'LabelInputSize
        '
        Me.LabelInputSize.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelInputSize.AutoSize = True
        Me.LabelInputSize.Location = New System.Drawing.Point(23, 181)
        Me.LabelInputSize.Name = "LabelInputSize"
        Me.LabelInputSize.Size = New System.Drawing.Size(57, 13)
        Me.LabelInputSize.TabIndex = 15
        Me.LabelInputSize.Text = "Input Size:"
        '
        'NumericUpDownMBUSInputSize
        '
        Me.NumericUpDownMBUSInputSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownMBUSInputSize.Location = New System.Drawing.Point(86, 178)
        Me.NumericUpDownMBUSInputSize.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NumericUpDownMBUSInputSize.Name = "NumericUpDownMBUSInputSize"
        Me.NumericUpDownMBUSInputSize.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDownMBUSInputSize.TabIndex = 15
        Me.NumericUpDownMBUSInputSize.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'LabelOutputSize
        '
        Me.LabelOutputSize.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelOutputSize.AutoSize = True
        Me.LabelOutputSize.Location = New System.Drawing.Point(15, 206)
        Me.LabelOutputSize.Name = "LabelOutputSize"
        Me.LabelOutputSize.Size = New System.Drawing.Size(65, 13)
        Me.LabelOutputSize.TabIndex = 16
        Me.LabelOutputSize.Text = "Output Size:"
        '
        'NumericUpDownMBUSOutputSize
        '
        Me.NumericUpDownMBUSOutputSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownMBUSOutputSize.Location = New System.Drawing.Point(86, 203)
        Me.NumericUpDownMBUSOutputSize.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NumericUpDownMBUSOutputSize.Name = "NumericUpDownMBUSOutputSize"
        Me.NumericUpDownMBUSOutputSize.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDownMBUSOutputSize.TabIndex = 17
        Me.NumericUpDownMBUSOutputSize.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'ControlModbusTCP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxModbusTCP)
        Me.Name = "ControlModbusTCP"
        Me.Size = New System.Drawing.Size(505, 292)
        Me.GroupBoxModbusTCP.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.NumericUpDownMBUSInputSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMBUSOutputSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxModbusTCP As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonCustom As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonUseBootP As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonUseDHCP As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents labelPNGateway As System.Windows.Forms.Label
    Friend WithEvents TextBoxMBGateway As System.Windows.Forms.TextBox
    Friend WithEvents labelPNSubnetMask As System.Windows.Forms.Label
    Friend WithEvents TextBoxMBSubnet As System.Windows.Forms.TextBox
    Friend WithEvents labelPNIpAddress As System.Windows.Forms.Label
    Friend WithEvents TextBoxMBIpAddress As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDownMBUSInputSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelOutputSize As System.Windows.Forms.Label
    Friend WithEvents LabelInputSize As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownMBUSOutputSize As System.Windows.Forms.NumericUpDown

End Class
