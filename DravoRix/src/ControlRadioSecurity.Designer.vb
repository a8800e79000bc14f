<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlRadioSecurity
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
        Me.GroupBoxSecuritySettings = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanelStationSecurityKey = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelBLEPasskey = New System.Windows.Forms.Label()
        Me.ButtonShowPasskey = New System.Windows.Forms.Button()
        Me.ButtonChangePasskey = New System.Windows.Forms.Button()
        Me.ButtonResetPasskey = New System.Windows.Forms.Button()
        Me.TableLayoutPanelSecurityType = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelSecurityType = New System.Windows.Forms.Label()
        Me.ComboBoxSecurityType = New System.Windows.Forms.ComboBox()
        Me.GroupBoxSecuritySettings.SuspendLayout()
        Me.TableLayoutPanelStationSecurityKey.SuspendLayout()
        Me.TableLayoutPanelSecurityType.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxSecuritySettings
        '
        Me.GroupBoxSecuritySettings.AutoSize = True
        Me.GroupBoxSecuritySettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxSecuritySettings.Controls.Add(Me.TableLayoutPanelSecurityType)
        Me.GroupBoxSecuritySettings.Controls.Add(Me.TableLayoutPanelStationSecurityKey)
        Me.GroupBoxSecuritySettings.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxSecuritySettings.Name = "GroupBoxSecuritySettings"
        Me.GroupBoxSecuritySettings.Size = New System.Drawing.Size(401, 124)
        Me.GroupBoxSecuritySettings.TabIndex = 57
        Me.GroupBoxSecuritySettings.TabStop = False
        Me.GroupBoxSecuritySettings.Text = "Radio Security Settings"
        '
        'TableLayoutPanelStationSecurityKey
        '
        Me.TableLayoutPanelStationSecurityKey.ColumnCount = 4
        Me.TableLayoutPanelStationSecurityKey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanelStationSecurityKey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 119.0!))
        Me.TableLayoutPanelStationSecurityKey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 103.0!))
        Me.TableLayoutPanelStationSecurityKey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 108.0!))
        Me.TableLayoutPanelStationSecurityKey.Controls.Add(Me.LabelBLEPasskey, 0, 0)
        Me.TableLayoutPanelStationSecurityKey.Controls.Add(Me.ButtonShowPasskey, 2, 0)
        Me.TableLayoutPanelStationSecurityKey.Controls.Add(Me.ButtonChangePasskey, 1, 0)
        Me.TableLayoutPanelStationSecurityKey.Controls.Add(Me.ButtonResetPasskey, 3, 0)
        Me.TableLayoutPanelStationSecurityKey.Location = New System.Drawing.Point(6, 26)
        Me.TableLayoutPanelStationSecurityKey.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelStationSecurityKey.Name = "TableLayoutPanelStationSecurityKey"
        Me.TableLayoutPanelStationSecurityKey.RowCount = 1
        Me.TableLayoutPanelStationSecurityKey.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelStationSecurityKey.Size = New System.Drawing.Size(389, 35)
        Me.TableLayoutPanelStationSecurityKey.TabIndex = 61
        '
        'LabelBLEPasskey
        '
        Me.LabelBLEPasskey.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBLEPasskey.AutoSize = True
        Me.LabelBLEPasskey.Location = New System.Drawing.Point(3, 11)
        Me.LabelBLEPasskey.Name = "LabelBLEPasskey"
        Me.LabelBLEPasskey.Size = New System.Drawing.Size(47, 13)
        Me.LabelBLEPasskey.TabIndex = 24
        Me.LabelBLEPasskey.Text = "Passkey"
        '
        'ButtonShowPasskey
        '
        Me.ButtonShowPasskey.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonShowPasskey.Location = New System.Drawing.Point(181, 6)
        Me.ButtonShowPasskey.Name = "ButtonShowPasskey"
        Me.ButtonShowPasskey.Size = New System.Drawing.Size(96, 23)
        Me.ButtonShowPasskey.TabIndex = 26
        Me.ButtonShowPasskey.Text = "Show Passkey"
        Me.ButtonShowPasskey.UseVisualStyleBackColor = True
        '
        'ButtonChangePasskey
        '
        Me.ButtonChangePasskey.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonChangePasskey.Location = New System.Drawing.Point(62, 6)
        Me.ButtonChangePasskey.Name = "ButtonChangePasskey"
        Me.ButtonChangePasskey.Size = New System.Drawing.Size(113, 23)
        Me.ButtonChangePasskey.TabIndex = 27
        Me.ButtonChangePasskey.Text = "Change Passkey"
        Me.ButtonChangePasskey.UseVisualStyleBackColor = True
        '
        'ButtonResetPasskey
        '
        Me.ButtonResetPasskey.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonResetPasskey.Location = New System.Drawing.Point(284, 6)
        Me.ButtonResetPasskey.Name = "ButtonResetPasskey"
        Me.ButtonResetPasskey.Size = New System.Drawing.Size(96, 23)
        Me.ButtonResetPasskey.TabIndex = 26
        Me.ButtonResetPasskey.Text = "Set default"
        Me.ButtonResetPasskey.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelSecurityType
        '
        Me.TableLayoutPanelSecurityType.ColumnCount = 2
        Me.TableLayoutPanelSecurityType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.33564!))
        Me.TableLayoutPanelSecurityType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 72.66436!))
        Me.TableLayoutPanelSecurityType.Controls.Add(Me.LabelSecurityType, 0, 0)
        Me.TableLayoutPanelSecurityType.Controls.Add(Me.ComboBoxSecurityType, 1, 0)
        Me.TableLayoutPanelSecurityType.Location = New System.Drawing.Point(6, 75)
        Me.TableLayoutPanelSecurityType.Name = "TableLayoutPanelSecurityType"
        Me.TableLayoutPanelSecurityType.RowCount = 1
        Me.TableLayoutPanelSecurityType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelSecurityType.Size = New System.Drawing.Size(289, 30)
        Me.TableLayoutPanelSecurityType.TabIndex = 62
        '
        'LabelSecurityType
        '
        Me.LabelSecurityType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelSecurityType.AutoSize = True
        Me.LabelSecurityType.Location = New System.Drawing.Point(3, 8)
        Me.LabelSecurityType.Name = "LabelSecurityType"
        Me.LabelSecurityType.Size = New System.Drawing.Size(71, 13)
        Me.LabelSecurityType.TabIndex = 0
        Me.LabelSecurityType.Text = "Security type:"
        '
        'ComboBoxSecurityType
        '
        Me.ComboBoxSecurityType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxSecurityType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSecurityType.FormattingEnabled = True
        Me.ComboBoxSecurityType.Items.AddRange(New Object() {"0 - Secure Simple Pairing Mode", "1 - Secure Connections Mode", "2 - FIPS Mode"})
        Me.ComboBoxSecurityType.Location = New System.Drawing.Point(81, 4)
        Me.ComboBoxSecurityType.Name = "ComboBoxSecurityType"
        Me.ComboBoxSecurityType.Size = New System.Drawing.Size(205, 21)
        Me.ComboBoxSecurityType.TabIndex = 1
        '
        'ControlRadioSecurity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.GroupBoxSecuritySettings)
        Me.Name = "ControlRadioSecurity"
        Me.Size = New System.Drawing.Size(407, 130)
        Me.GroupBoxSecuritySettings.ResumeLayout(False)
        Me.TableLayoutPanelStationSecurityKey.ResumeLayout(False)
        Me.TableLayoutPanelStationSecurityKey.PerformLayout()
        Me.TableLayoutPanelSecurityType.ResumeLayout(False)
        Me.TableLayoutPanelSecurityType.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxSecuritySettings As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanelStationSecurityKey As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelBLEPasskey As System.Windows.Forms.Label
    Friend WithEvents ButtonShowPasskey As System.Windows.Forms.Button
    Friend WithEvents ButtonChangePasskey As System.Windows.Forms.Button
    Friend WithEvents ButtonResetPasskey As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanelSecurityType As Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelSecurityType As Windows.Forms.Label
    Friend WithEvents ComboBoxSecurityType As Windows.Forms.ComboBox
End Class
