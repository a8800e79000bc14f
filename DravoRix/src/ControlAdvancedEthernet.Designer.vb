<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlAdvancedEthernet
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBoxAdvnacedEthernetParameter = New System.Windows.Forms.GroupBox()
        Me.CB_VLAN = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanelSettingsSet3 = New System.Windows.Forms.TableLayoutPanel()
        Me.labelUDPRepeatTime = New System.Windows.Forms.Label()
        Me.NumericUpDownUDPRepeatTime = New System.Windows.Forms.NumericUpDown()
        Me.LabelRepeatTimeMultiplier = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB_SubnetMask = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB_Prio = New System.Windows.Forms.ComboBox()
        Me.LabelVLANID = New System.Windows.Forms.Label()
        Me.CB_VLAN_ID = New System.Windows.Forms.ComboBox()
        Me.CB_DHCP = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBoxAdvnacedEthernetParameter.SuspendLayout()
        Me.TableLayoutPanelSettingsSet3.SuspendLayout()
        CType(Me.NumericUpDownUDPRepeatTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxAdvnacedEthernetParameter
        '
        Me.GroupBoxAdvnacedEthernetParameter.Controls.Add(Me.CB_VLAN)
        Me.GroupBoxAdvnacedEthernetParameter.Controls.Add(Me.TableLayoutPanelSettingsSet3)
        Me.GroupBoxAdvnacedEthernetParameter.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBoxAdvnacedEthernetParameter.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxAdvnacedEthernetParameter.Controls.Add(Me.CB_DHCP)
        Me.GroupBoxAdvnacedEthernetParameter.Controls.Add(Me.CheckBox1)
        Me.GroupBoxAdvnacedEthernetParameter.Location = New System.Drawing.Point(1, 1)
        Me.GroupBoxAdvnacedEthernetParameter.Name = "GroupBoxAdvnacedEthernetParameter"
        Me.GroupBoxAdvnacedEthernetParameter.Size = New System.Drawing.Size(416, 236)
        Me.GroupBoxAdvnacedEthernetParameter.TabIndex = 108
        Me.GroupBoxAdvnacedEthernetParameter.TabStop = False
        Me.GroupBoxAdvnacedEthernetParameter.Text = "Advanced Ethernet Parameter"
        '
        'CB_VLAN
        '
        Me.CB_VLAN.AutoSize = True
        Me.CB_VLAN.Location = New System.Drawing.Point(20, 92)
        Me.CB_VLAN.Name = "CB_VLAN"
        Me.CB_VLAN.Size = New System.Drawing.Size(104, 17)
        Me.CB_VLAN.TabIndex = 149
        Me.CB_VLAN.Text = "VLAN ON / OFF"
        Me.CB_VLAN.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelSettingsSet3
        '
        Me.TableLayoutPanelSettingsSet3.ColumnCount = 3
        Me.TableLayoutPanelSettingsSet3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 61.05263!))
        Me.TableLayoutPanelSettingsSet3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.94737!))
        Me.TableLayoutPanelSettingsSet3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.TableLayoutPanelSettingsSet3.Controls.Add(Me.labelUDPRepeatTime, 0, 0)
        Me.TableLayoutPanelSettingsSet3.Controls.Add(Me.NumericUpDownUDPRepeatTime, 1, 0)
        Me.TableLayoutPanelSettingsSet3.Controls.Add(Me.LabelRepeatTimeMultiplier, 2, 0)
        Me.TableLayoutPanelSettingsSet3.Location = New System.Drawing.Point(14, 188)
        Me.TableLayoutPanelSettingsSet3.Name = "TableLayoutPanelSettingsSet3"
        Me.TableLayoutPanelSettingsSet3.RowCount = 1
        Me.TableLayoutPanelSettingsSet3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelSettingsSet3.Size = New System.Drawing.Size(299, 25)
        Me.TableLayoutPanelSettingsSet3.TabIndex = 158
        '
        'labelUDPRepeatTime
        '
        Me.labelUDPRepeatTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labelUDPRepeatTime.AutoSize = True
        Me.labelUDPRepeatTime.Location = New System.Drawing.Point(3, 6)
        Me.labelUDPRepeatTime.Name = "labelUDPRepeatTime"
        Me.labelUDPRepeatTime.Size = New System.Drawing.Size(97, 13)
        Me.labelUDPRepeatTime.TabIndex = 154
        Me.labelUDPRepeatTime.Text = "UDP Repeat Time:"
        '
        'NumericUpDownUDPRepeatTime
        '
        Me.NumericUpDownUDPRepeatTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownUDPRepeatTime.Location = New System.Drawing.Point(118, 3)
        Me.NumericUpDownUDPRepeatTime.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownUDPRepeatTime.Name = "NumericUpDownUDPRepeatTime"
        Me.NumericUpDownUDPRepeatTime.Size = New System.Drawing.Size(68, 20)
        Me.NumericUpDownUDPRepeatTime.TabIndex = 155
        '
        'LabelRepeatTimeMultiplier
        '
        Me.LabelRepeatTimeMultiplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRepeatTimeMultiplier.AutoSize = True
        Me.LabelRepeatTimeMultiplier.Location = New System.Drawing.Point(192, 6)
        Me.LabelRepeatTimeMultiplier.Name = "LabelRepeatTimeMultiplier"
        Me.LabelRepeatTimeMultiplier.Size = New System.Drawing.Size(102, 13)
        Me.LabelRepeatTimeMultiplier.TabIndex = 156
        Me.LabelRepeatTimeMultiplier.Text = "x 10 ms (255 = OFF)"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoScroll = True
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.28169!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.71831!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label19, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TB_SubnetMask, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox2, 1, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(17, 21)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(284, 51)
        Me.TableLayoutPanel2.TabIndex = 157
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 13)
        Me.Label19.TabIndex = 146
        Me.Label19.Text = "Subnet Mask:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "Router IP:"
        '
        'TB_SubnetMask
        '
        Me.TB_SubnetMask.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TB_SubnetMask.Location = New System.Drawing.Point(89, 3)
        Me.TB_SubnetMask.Name = "TB_SubnetMask"
        Me.TB_SubnetMask.Size = New System.Drawing.Size(131, 20)
        Me.TB_SubnetMask.TabIndex = 147
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBox2.Location = New System.Drawing.Point(89, 28)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(131, 20)
        Me.TextBox2.TabIndex = 115
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.79397!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.20603!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CB_Prio, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelVLANID, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CB_VLAN_ID, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(14, 115)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(199, 51)
        Me.TableLayoutPanel1.TabIndex = 156
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 151
        Me.Label1.Text = "Priority:"
        '
        'CB_Prio
        '
        Me.CB_Prio.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CB_Prio.FormattingEnabled = True
        Me.CB_Prio.Location = New System.Drawing.Point(119, 3)
        Me.CB_Prio.Name = "CB_Prio"
        Me.CB_Prio.Size = New System.Drawing.Size(68, 21)
        Me.CB_Prio.TabIndex = 150
        '
        'LabelVLANID
        '
        Me.LabelVLANID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelVLANID.AutoSize = True
        Me.LabelVLANID.Location = New System.Drawing.Point(3, 31)
        Me.LabelVLANID.Name = "LabelVLANID"
        Me.LabelVLANID.Size = New System.Drawing.Size(52, 13)
        Me.LabelVLANID.TabIndex = 152
        Me.LabelVLANID.Text = "VLAN ID:"
        '
        'CB_VLAN_ID
        '
        Me.CB_VLAN_ID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CB_VLAN_ID.FormattingEnabled = True
        Me.CB_VLAN_ID.Location = New System.Drawing.Point(119, 28)
        Me.CB_VLAN_ID.Name = "CB_VLAN_ID"
        Me.CB_VLAN_ID.Size = New System.Drawing.Size(68, 21)
        Me.CB_VLAN_ID.TabIndex = 153
        '
        'CB_DHCP
        '
        Me.CB_DHCP.AutoSize = True
        Me.CB_DHCP.Location = New System.Drawing.Point(305, 26)
        Me.CB_DHCP.Name = "CB_DHCP"
        Me.CB_DHCP.Size = New System.Drawing.Size(100, 17)
        Me.CB_DHCP.TabIndex = 148
        Me.CB_DHCP.Text = "DHCP ON/OFF"
        Me.CB_DHCP.UseVisualStyleBackColor = True
        Me.CB_DHCP.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(-16, -16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 108
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ControlAdvancedEthernet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxAdvnacedEthernetParameter)
        Me.Name = "ControlAdvancedEthernet"
        Me.Size = New System.Drawing.Size(422, 240)
        Me.GroupBoxAdvnacedEthernetParameter.ResumeLayout(False)
        Me.GroupBoxAdvnacedEthernetParameter.PerformLayout()
        Me.TableLayoutPanelSettingsSet3.ResumeLayout(False)
        Me.TableLayoutPanelSettingsSet3.PerformLayout()
        CType(Me.NumericUpDownUDPRepeatTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxAdvnacedEthernetParameter As GroupBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TB_SubnetMask As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents CB_DHCP As CheckBox
    Friend WithEvents CB_VLAN As CheckBox
    Friend WithEvents LabelVLANID As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CB_Prio As ComboBox
    Friend WithEvents CB_VLAN_ID As ComboBox
    Friend WithEvents TableLayoutPanelSettingsSet3 As TableLayoutPanel
    Friend WithEvents labelUDPRepeatTime As Label
    Friend WithEvents NumericUpDownUDPRepeatTime As NumericUpDown
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Public WithEvents LabelRepeatTimeMultiplier As Label
End Class
