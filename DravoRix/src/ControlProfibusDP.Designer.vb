<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlProfibusDP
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
        Me.GroupBoxProfibusDP = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelProfibusDPParameter = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelProfibusAddress = New System.Windows.Forms.Label()
        Me.NumericUpDownProfibusAddress = New System.Windows.Forms.NumericUpDown()
        Me.LabelOutputSize = New System.Windows.Forms.Label()
        Me.LabelInputSize = New System.Windows.Forms.Label()
        Me.ComboBoxOutputSize = New System.Windows.Forms.ComboBox()
        Me.ComboBoxInputSize = New System.Windows.Forms.ComboBox()
        Me.LabelOutputSizeHelp = New System.Windows.Forms.Label()
        Me.LabelInputSizeHelp = New System.Windows.Forms.Label()
        Me.TableLayoutPanelAdvancedProfibus = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelBaudrate = New System.Windows.Forms.Label()
        Me.ComboBoxBaudrate = New System.Windows.Forms.ComboBox()
        Me.CheckBoxDPV1Enable = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSyncSupp = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFreezeSupp = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFailsafeSupp = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSAP50Supp = New System.Windows.Forms.CheckBox()
        Me.CheckBoxIOSwap = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAutoConfig = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSetSlaveAddress = New System.Windows.Forms.CheckBox()
        Me.GroupBoxProfibusDP.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanelProfibusDPParameter.SuspendLayout()
        CType(Me.NumericUpDownProfibusAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelAdvancedProfibus.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxProfibusDP
        '
        Me.GroupBoxProfibusDP.AutoSize = True
        Me.GroupBoxProfibusDP.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxProfibusDP.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBoxProfibusDP.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxProfibusDP.Name = "GroupBoxProfibusDP"
        Me.GroupBoxProfibusDP.Size = New System.Drawing.Size(365, 417)
        Me.GroupBoxProfibusDP.TabIndex = 0
        Me.GroupBoxProfibusDP.TabStop = False
        Me.GroupBoxProfibusDP.Text = "Profibus DP Parameter"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanelProfibusDPParameter)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanelAdvancedProfibus)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(15, 19)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(344, 379)
        Me.FlowLayoutPanel1.TabIndex = 15
        '
        'TableLayoutPanelProfibusDPParameter
        '
        Me.TableLayoutPanelProfibusDPParameter.ColumnCount = 3
        Me.TableLayoutPanelProfibusDPParameter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanelProfibusDPParameter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanelProfibusDPParameter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 330.0!))
        Me.TableLayoutPanelProfibusDPParameter.Controls.Add(Me.LabelProfibusAddress, 0, 0)
        Me.TableLayoutPanelProfibusDPParameter.Controls.Add(Me.NumericUpDownProfibusAddress, 1, 0)
        Me.TableLayoutPanelProfibusDPParameter.Controls.Add(Me.LabelOutputSize, 0, 1)
        Me.TableLayoutPanelProfibusDPParameter.Controls.Add(Me.LabelInputSize, 0, 2)
        Me.TableLayoutPanelProfibusDPParameter.Controls.Add(Me.ComboBoxOutputSize, 1, 1)
        Me.TableLayoutPanelProfibusDPParameter.Controls.Add(Me.ComboBoxInputSize, 1, 2)
        Me.TableLayoutPanelProfibusDPParameter.Controls.Add(Me.LabelOutputSizeHelp, 2, 1)
        Me.TableLayoutPanelProfibusDPParameter.Controls.Add(Me.LabelInputSizeHelp, 2, 2)
        Me.TableLayoutPanelProfibusDPParameter.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelProfibusDPParameter.Name = "TableLayoutPanelProfibusDPParameter"
        Me.TableLayoutPanelProfibusDPParameter.RowCount = 3
        Me.TableLayoutPanelProfibusDPParameter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelProfibusDPParameter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelProfibusDPParameter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelProfibusDPParameter.Size = New System.Drawing.Size(338, 91)
        Me.TableLayoutPanelProfibusDPParameter.TabIndex = 14
        '
        'LabelProfibusAddress
        '
        Me.LabelProfibusAddress.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelProfibusAddress.AutoSize = True
        Me.LabelProfibusAddress.Location = New System.Drawing.Point(29, 8)
        Me.LabelProfibusAddress.Name = "LabelProfibusAddress"
        Me.LabelProfibusAddress.Size = New System.Drawing.Size(88, 13)
        Me.LabelProfibusAddress.TabIndex = 15
        Me.LabelProfibusAddress.Text = "Profibus address:"
        '
        'NumericUpDownProfibusAddress
        '
        Me.NumericUpDownProfibusAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownProfibusAddress.Location = New System.Drawing.Point(123, 5)
        Me.NumericUpDownProfibusAddress.Maximum = New Decimal(New Integer() {126, 0, 0, 0})
        Me.NumericUpDownProfibusAddress.Name = "NumericUpDownProfibusAddress"
        Me.NumericUpDownProfibusAddress.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDownProfibusAddress.TabIndex = 15
        Me.NumericUpDownProfibusAddress.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'LabelOutputSize
        '
        Me.LabelOutputSize.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelOutputSize.AutoSize = True
        Me.LabelOutputSize.Location = New System.Drawing.Point(18, 38)
        Me.LabelOutputSize.Name = "LabelOutputSize"
        Me.LabelOutputSize.Size = New System.Drawing.Size(99, 13)
        Me.LabelOutputSize.TabIndex = 16
        Me.LabelOutputSize.Text = "Output Size (bytes):"
        '
        'LabelInputSize
        '
        Me.LabelInputSize.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelInputSize.AutoSize = True
        Me.LabelInputSize.Location = New System.Drawing.Point(26, 69)
        Me.LabelInputSize.Name = "LabelInputSize"
        Me.LabelInputSize.Size = New System.Drawing.Size(91, 13)
        Me.LabelInputSize.TabIndex = 15
        Me.LabelInputSize.Text = "Input Size (bytes):"
        '
        'ComboBoxOutputSize
        '
        Me.ComboBoxOutputSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxOutputSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutputSize.FormattingEnabled = True
        Me.ComboBoxOutputSize.Items.AddRange(New Object() {"0", "32", "64", "96", "128", "160", "192", "224", "244"})
        Me.ComboBoxOutputSize.Location = New System.Drawing.Point(123, 34)
        Me.ComboBoxOutputSize.Name = "ComboBoxOutputSize"
        Me.ComboBoxOutputSize.Size = New System.Drawing.Size(65, 21)
        Me.ComboBoxOutputSize.TabIndex = 17
        '
        'ComboBoxInputSize
        '
        Me.ComboBoxInputSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxInputSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInputSize.FormattingEnabled = True
        Me.ComboBoxInputSize.Items.AddRange(New Object() {"0", "32", "64", "96", "128", "160", "192", "224", "244"})
        Me.ComboBoxInputSize.Location = New System.Drawing.Point(123, 65)
        Me.ComboBoxInputSize.Name = "ComboBoxInputSize"
        Me.ComboBoxInputSize.Size = New System.Drawing.Size(65, 21)
        Me.ComboBoxInputSize.TabIndex = 17
        '
        'LabelOutputSizeHelp
        '
        Me.LabelOutputSizeHelp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelOutputSizeHelp.AutoSize = True
        Me.LabelOutputSizeHelp.Location = New System.Drawing.Point(198, 38)
        Me.LabelOutputSizeHelp.Name = "LabelOutputSizeHelp"
        Me.LabelOutputSizeHelp.Size = New System.Drawing.Size(102, 13)
        Me.LabelOutputSizeHelp.TabIndex = 18
        Me.LabelOutputSizeHelp.Text = "DP Master => Slave"
        '
        'LabelInputSizeHelp
        '
        Me.LabelInputSizeHelp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelInputSizeHelp.AutoSize = True
        Me.LabelInputSizeHelp.Location = New System.Drawing.Point(198, 69)
        Me.LabelInputSizeHelp.Name = "LabelInputSizeHelp"
        Me.LabelInputSizeHelp.Size = New System.Drawing.Size(102, 13)
        Me.LabelInputSizeHelp.TabIndex = 18
        Me.LabelInputSizeHelp.Text = "DP Slave => Master"
        '
        'TableLayoutPanelAdvancedProfibus
        '
        Me.TableLayoutPanelAdvancedProfibus.ColumnCount = 2
        Me.TableLayoutPanelAdvancedProfibus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanelAdvancedProfibus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 218.0!))
        Me.TableLayoutPanelAdvancedProfibus.Controls.Add(Me.LabelBaudrate, 0, 0)
        Me.TableLayoutPanelAdvancedProfibus.Controls.Add(Me.ComboBoxBaudrate, 1, 0)
        Me.TableLayoutPanelAdvancedProfibus.Controls.Add(Me.CheckBoxDPV1Enable, 0, 1)
        Me.TableLayoutPanelAdvancedProfibus.Controls.Add(Me.CheckBoxSyncSupp, 0, 2)
        Me.TableLayoutPanelAdvancedProfibus.Controls.Add(Me.CheckBoxFreezeSupp, 0, 3)
        Me.TableLayoutPanelAdvancedProfibus.Controls.Add(Me.CheckBoxFailsafeSupp, 0, 4)
        Me.TableLayoutPanelAdvancedProfibus.Controls.Add(Me.CheckBoxSAP50Supp, 0, 5)
        Me.TableLayoutPanelAdvancedProfibus.Controls.Add(Me.CheckBoxIOSwap, 0, 6)
        Me.TableLayoutPanelAdvancedProfibus.Controls.Add(Me.CheckBoxAutoConfig, 0, 7)
        Me.TableLayoutPanelAdvancedProfibus.Controls.Add(Me.CheckBoxSetSlaveAddress, 0, 8)
        Me.TableLayoutPanelAdvancedProfibus.Location = New System.Drawing.Point(3, 100)
        Me.TableLayoutPanelAdvancedProfibus.Name = "TableLayoutPanelAdvancedProfibus"
        Me.TableLayoutPanelAdvancedProfibus.RowCount = 9
        Me.TableLayoutPanelAdvancedProfibus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedProfibus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedProfibus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedProfibus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedProfibus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedProfibus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedProfibus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedProfibus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedProfibus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedProfibus.Size = New System.Drawing.Size(338, 276)
        Me.TableLayoutPanelAdvancedProfibus.TabIndex = 14
        '
        'LabelBaudrate
        '
        Me.LabelBaudrate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBaudrate.AutoSize = True
        Me.LabelBaudrate.Location = New System.Drawing.Point(3, 8)
        Me.LabelBaudrate.Name = "LabelBaudrate"
        Me.LabelBaudrate.Size = New System.Drawing.Size(50, 13)
        Me.LabelBaudrate.TabIndex = 16
        Me.LabelBaudrate.Text = "Baudrate"
        '
        'ComboBoxBaudrate
        '
        Me.ComboBoxBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBaudrate.FormattingEnabled = True
        Me.ComboBoxBaudrate.Location = New System.Drawing.Point(123, 3)
        Me.ComboBoxBaudrate.Name = "ComboBoxBaudrate"
        Me.ComboBoxBaudrate.Size = New System.Drawing.Size(96, 21)
        Me.ComboBoxBaudrate.TabIndex = 17
        '
        'CheckBoxDPV1Enable
        '
        Me.CheckBoxDPV1Enable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxDPV1Enable.AutoSize = True
        Me.CheckBoxDPV1Enable.Location = New System.Drawing.Point(3, 36)
        Me.CheckBoxDPV1Enable.Name = "CheckBoxDPV1Enable"
        Me.CheckBoxDPV1Enable.Size = New System.Drawing.Size(89, 17)
        Me.CheckBoxDPV1Enable.TabIndex = 18
        Me.CheckBoxDPV1Enable.Text = "DPV1 enable"
        Me.CheckBoxDPV1Enable.UseVisualStyleBackColor = True
        '
        'CheckBoxSyncSupp
        '
        Me.CheckBoxSyncSupp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxSyncSupp.AutoSize = True
        Me.CheckBoxSyncSupp.Location = New System.Drawing.Point(3, 66)
        Me.CheckBoxSyncSupp.Name = "CheckBoxSyncSupp"
        Me.CheckBoxSyncSupp.Size = New System.Drawing.Size(100, 17)
        Me.CheckBoxSyncSupp.TabIndex = 18
        Me.CheckBoxSyncSupp.Text = "Sync supported"
        Me.CheckBoxSyncSupp.UseVisualStyleBackColor = True
        '
        'CheckBoxFreezeSupp
        '
        Me.CheckBoxFreezeSupp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxFreezeSupp.AutoSize = True
        Me.CheckBoxFreezeSupp.Location = New System.Drawing.Point(3, 96)
        Me.CheckBoxFreezeSupp.Name = "CheckBoxFreezeSupp"
        Me.CheckBoxFreezeSupp.Size = New System.Drawing.Size(108, 17)
        Me.CheckBoxFreezeSupp.TabIndex = 18
        Me.CheckBoxFreezeSupp.Text = "Freeze supported"
        Me.CheckBoxFreezeSupp.UseVisualStyleBackColor = True
        '
        'CheckBoxFailsafeSupp
        '
        Me.CheckBoxFailsafeSupp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxFailsafeSupp.AutoSize = True
        Me.CheckBoxFailsafeSupp.Location = New System.Drawing.Point(3, 126)
        Me.CheckBoxFailsafeSupp.Name = "CheckBoxFailsafeSupp"
        Me.CheckBoxFailsafeSupp.Size = New System.Drawing.Size(112, 17)
        Me.CheckBoxFailsafeSupp.TabIndex = 18
        Me.CheckBoxFailsafeSupp.Text = "Failsafe supported"
        Me.CheckBoxFailsafeSupp.UseVisualStyleBackColor = True
        '
        'CheckBoxSAP50Supp
        '
        Me.CheckBoxSAP50Supp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxSAP50Supp.AutoSize = True
        Me.CheckBoxSAP50Supp.Location = New System.Drawing.Point(3, 156)
        Me.CheckBoxSAP50Supp.Name = "CheckBoxSAP50Supp"
        Me.CheckBoxSAP50Supp.Size = New System.Drawing.Size(112, 17)
        Me.CheckBoxSAP50Supp.TabIndex = 18
        Me.CheckBoxSAP50Supp.Text = "SAP 50 supported"
        Me.CheckBoxSAP50Supp.UseVisualStyleBackColor = True
        '
        'CheckBoxIOSwap
        '
        Me.CheckBoxIOSwap.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxIOSwap.AutoSize = True
        Me.CheckBoxIOSwap.Location = New System.Drawing.Point(3, 186)
        Me.CheckBoxIOSwap.Name = "CheckBoxIOSwap"
        Me.CheckBoxIOSwap.Size = New System.Drawing.Size(88, 17)
        Me.CheckBoxIOSwap.TabIndex = 18
        Me.CheckBoxIOSwap.Text = "IO byte swap"
        Me.CheckBoxIOSwap.UseVisualStyleBackColor = True
        '
        'CheckBoxAutoConfig
        '
        Me.CheckBoxAutoConfig.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxAutoConfig.AutoSize = True
        Me.CheckBoxAutoConfig.Location = New System.Drawing.Point(3, 216)
        Me.CheckBoxAutoConfig.Name = "CheckBoxAutoConfig"
        Me.CheckBoxAutoConfig.Size = New System.Drawing.Size(112, 17)
        Me.CheckBoxAutoConfig.TabIndex = 18
        Me.CheckBoxAutoConfig.Text = "Auto configuration"
        Me.CheckBoxAutoConfig.UseVisualStyleBackColor = True
        '
        'CheckBoxSetSlaveAddress
        '
        Me.CheckBoxSetSlaveAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxSetSlaveAddress.AutoSize = True
        Me.CheckBoxSetSlaveAddress.Location = New System.Drawing.Point(3, 249)
        Me.CheckBoxSetSlaveAddress.Name = "CheckBoxSetSlaveAddress"
        Me.CheckBoxSetSlaveAddress.Size = New System.Drawing.Size(110, 17)
        Me.CheckBoxSetSlaveAddress.TabIndex = 18
        Me.CheckBoxSetSlaveAddress.Text = "Set slave address"
        Me.CheckBoxSetSlaveAddress.UseVisualStyleBackColor = True
        '
        'ControlProfibusDP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.GroupBoxProfibusDP)
        Me.Name = "ControlProfibusDP"
        Me.Size = New System.Drawing.Size(368, 420)
        Me.GroupBoxProfibusDP.ResumeLayout(False)
        Me.GroupBoxProfibusDP.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelProfibusDPParameter.ResumeLayout(False)
        Me.TableLayoutPanelProfibusDPParameter.PerformLayout()
        CType(Me.NumericUpDownProfibusAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelAdvancedProfibus.ResumeLayout(False)
        Me.TableLayoutPanelAdvancedProfibus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxProfibusDP As GroupBox
    Friend WithEvents TableLayoutPanelProfibusDPParameter As TableLayoutPanel
    Friend WithEvents LabelOutputSize As Label
    Friend WithEvents LabelInputSize As Label
    Friend WithEvents LabelProfibusAddress As Label
    Friend WithEvents NumericUpDownProfibusAddress As NumericUpDown
    Friend WithEvents ComboBoxOutputSize As ComboBox
    Friend WithEvents ComboBoxInputSize As ComboBox
    Friend WithEvents LabelOutputSizeHelp As Label
    Friend WithEvents TableLayoutPanelAdvancedProfibus As TableLayoutPanel
    Friend WithEvents LabelBaudrate As Label
    Friend WithEvents ComboBoxBaudrate As ComboBox
    Friend WithEvents CheckBoxDPV1Enable As CheckBox
    Friend WithEvents CheckBoxSyncSupp As CheckBox
    Friend WithEvents CheckBoxFreezeSupp As CheckBox
    Friend WithEvents CheckBoxFailsafeSupp As CheckBox
    Friend WithEvents CheckBoxSAP50Supp As CheckBox
    Friend WithEvents CheckBoxIOSwap As CheckBox
    Friend WithEvents CheckBoxAutoConfig As CheckBox
    Friend WithEvents CheckBoxSetSlaveAddress As CheckBox
    Friend WithEvents LabelInputSizeHelp As Label
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
End Class
