<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAddEditRadioPartner
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAddEditRadioPartner))
        Me.GroupBoxRadioPartner = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelRadioPartner = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelIsActive = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanelPartnerAddress = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelPartnerAddress = New System.Windows.Forms.Label()
        Me.NumericUpDownPartnerAddress = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanelMACFilter = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckBoxMACFilter = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanelPartnerMAC = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelPartnerMAC = New System.Windows.Forms.Label()
        Me.TextBoxPartnerMAC = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanelConnectionMode = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelConnectionMode = New System.Windows.Forms.Label()
        Me.ComboBoxConnectionMode = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanelButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonAddSave = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ToolTipAddRadioPartner = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonReset = New System.Windows.Forms.Button()
        Me.GroupBoxRadioPartner.SuspendLayout()
        Me.FlowLayoutPanelRadioPartner.SuspendLayout()
        Me.TableLayoutPanelIsActive.SuspendLayout()
        Me.TableLayoutPanelPartnerAddress.SuspendLayout()
        CType(Me.NumericUpDownPartnerAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelMACFilter.SuspendLayout()
        Me.TableLayoutPanelPartnerMAC.SuspendLayout()
        Me.TableLayoutPanelConnectionMode.SuspendLayout()
        Me.TableLayoutPanelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxRadioPartner
        '
        Me.GroupBoxRadioPartner.AutoSize = True
        Me.GroupBoxRadioPartner.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxRadioPartner.Controls.Add(Me.FlowLayoutPanelRadioPartner)
        Me.GroupBoxRadioPartner.Location = New System.Drawing.Point(2, 2)
        Me.GroupBoxRadioPartner.Name = "GroupBoxRadioPartner"
        Me.GroupBoxRadioPartner.Size = New System.Drawing.Size(296, 239)
        Me.GroupBoxRadioPartner.TabIndex = 0
        Me.GroupBoxRadioPartner.TabStop = False
        Me.GroupBoxRadioPartner.Text = "Partner settings"
        '
        'FlowLayoutPanelRadioPartner
        '
        Me.FlowLayoutPanelRadioPartner.AutoSize = True
        Me.FlowLayoutPanelRadioPartner.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelRadioPartner.Controls.Add(Me.TableLayoutPanelIsActive)
        Me.FlowLayoutPanelRadioPartner.Controls.Add(Me.TableLayoutPanelPartnerAddress)
        Me.FlowLayoutPanelRadioPartner.Controls.Add(Me.TableLayoutPanelMACFilter)
        Me.FlowLayoutPanelRadioPartner.Controls.Add(Me.TableLayoutPanelPartnerMAC)
        Me.FlowLayoutPanelRadioPartner.Controls.Add(Me.TableLayoutPanelConnectionMode)
        Me.FlowLayoutPanelRadioPartner.Controls.Add(Me.TableLayoutPanelButtons)
        Me.FlowLayoutPanelRadioPartner.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelRadioPartner.Location = New System.Drawing.Point(10, 19)
        Me.FlowLayoutPanelRadioPartner.Name = "FlowLayoutPanelRadioPartner"
        Me.FlowLayoutPanelRadioPartner.Size = New System.Drawing.Size(280, 201)
        Me.FlowLayoutPanelRadioPartner.TabIndex = 0
        '
        'TableLayoutPanelIsActive
        '
        Me.TableLayoutPanelIsActive.ColumnCount = 1
        Me.TableLayoutPanelIsActive.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelIsActive.Controls.Add(Me.CheckBoxActive, 0, 0)
        Me.TableLayoutPanelIsActive.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelIsActive.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.TableLayoutPanelIsActive.Name = "TableLayoutPanelIsActive"
        Me.TableLayoutPanelIsActive.RowCount = 1
        Me.TableLayoutPanelIsActive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelIsActive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanelIsActive.Size = New System.Drawing.Size(200, 29)
        Me.TableLayoutPanelIsActive.TabIndex = 0
        '
        'CheckBoxActive
        '
        Me.CheckBoxActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxActive.AutoSize = True
        Me.CheckBoxActive.Location = New System.Drawing.Point(3, 6)
        Me.CheckBoxActive.Name = "CheckBoxActive"
        Me.CheckBoxActive.Size = New System.Drawing.Size(56, 17)
        Me.CheckBoxActive.TabIndex = 0
        Me.CheckBoxActive.Text = "Active"
        Me.CheckBoxActive.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelPartnerAddress
        '
        Me.TableLayoutPanelPartnerAddress.ColumnCount = 2
        Me.TableLayoutPanelPartnerAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelPartnerAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelPartnerAddress.Controls.Add(Me.LabelPartnerAddress, 0, 0)
        Me.TableLayoutPanelPartnerAddress.Controls.Add(Me.NumericUpDownPartnerAddress, 1, 0)
        Me.TableLayoutPanelPartnerAddress.Location = New System.Drawing.Point(3, 32)
        Me.TableLayoutPanelPartnerAddress.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelPartnerAddress.Name = "TableLayoutPanelPartnerAddress"
        Me.TableLayoutPanelPartnerAddress.RowCount = 1
        Me.TableLayoutPanelPartnerAddress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelPartnerAddress.Size = New System.Drawing.Size(200, 37)
        Me.TableLayoutPanelPartnerAddress.TabIndex = 1
        '
        'LabelPartnerAddress
        '
        Me.LabelPartnerAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPartnerAddress.AutoSize = True
        Me.LabelPartnerAddress.Location = New System.Drawing.Point(3, 12)
        Me.LabelPartnerAddress.Name = "LabelPartnerAddress"
        Me.LabelPartnerAddress.Size = New System.Drawing.Size(84, 13)
        Me.LabelPartnerAddress.TabIndex = 0
        Me.LabelPartnerAddress.Text = "Partner address:"
        '
        'NumericUpDownPartnerAddress
        '
        Me.NumericUpDownPartnerAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownPartnerAddress.Location = New System.Drawing.Point(103, 8)
        Me.NumericUpDownPartnerAddress.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPartnerAddress.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownPartnerAddress.Name = "NumericUpDownPartnerAddress"
        Me.NumericUpDownPartnerAddress.Size = New System.Drawing.Size(94, 20)
        Me.NumericUpDownPartnerAddress.TabIndex = 1
        Me.NumericUpDownPartnerAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownPartnerAddress.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'TableLayoutPanelMACFilter
        '
        Me.TableLayoutPanelMACFilter.ColumnCount = 1
        Me.TableLayoutPanelMACFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelMACFilter.Controls.Add(Me.CheckBoxMACFilter, 0, 0)
        Me.TableLayoutPanelMACFilter.Location = New System.Drawing.Point(3, 69)
        Me.TableLayoutPanelMACFilter.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelMACFilter.Name = "TableLayoutPanelMACFilter"
        Me.TableLayoutPanelMACFilter.RowCount = 1
        Me.TableLayoutPanelMACFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelMACFilter.Size = New System.Drawing.Size(200, 29)
        Me.TableLayoutPanelMACFilter.TabIndex = 1
        '
        'CheckBoxMACFilter
        '
        Me.CheckBoxMACFilter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxMACFilter.AutoSize = True
        Me.CheckBoxMACFilter.Location = New System.Drawing.Point(3, 6)
        Me.CheckBoxMACFilter.Name = "CheckBoxMACFilter"
        Me.CheckBoxMACFilter.Size = New System.Drawing.Size(74, 17)
        Me.CheckBoxMACFilter.TabIndex = 0
        Me.CheckBoxMACFilter.Text = "MAC Filter"
        Me.CheckBoxMACFilter.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelPartnerMAC
        '
        Me.TableLayoutPanelPartnerMAC.ColumnCount = 2
        Me.TableLayoutPanelPartnerMAC.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.86131!))
        Me.TableLayoutPanelPartnerMAC.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 63.13869!))
        Me.TableLayoutPanelPartnerMAC.Controls.Add(Me.LabelPartnerMAC, 0, 0)
        Me.TableLayoutPanelPartnerMAC.Controls.Add(Me.TextBoxPartnerMAC, 1, 0)
        Me.TableLayoutPanelPartnerMAC.Location = New System.Drawing.Point(3, 98)
        Me.TableLayoutPanelPartnerMAC.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelPartnerMAC.Name = "TableLayoutPanelPartnerMAC"
        Me.TableLayoutPanelPartnerMAC.RowCount = 1
        Me.TableLayoutPanelPartnerMAC.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelPartnerMAC.Size = New System.Drawing.Size(274, 37)
        Me.TableLayoutPanelPartnerMAC.TabIndex = 2
        '
        'LabelPartnerMAC
        '
        Me.LabelPartnerMAC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPartnerMAC.AutoSize = True
        Me.LabelPartnerMAC.Location = New System.Drawing.Point(3, 12)
        Me.LabelPartnerMAC.Name = "LabelPartnerMAC"
        Me.LabelPartnerMAC.Size = New System.Drawing.Size(93, 13)
        Me.LabelPartnerMAC.TabIndex = 0
        Me.LabelPartnerMAC.Text = "Partner BLE MAC:"
        '
        'TextBoxPartnerMAC
        '
        Me.TextBoxPartnerMAC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxPartnerMAC.Location = New System.Drawing.Point(103, 8)
        Me.TextBoxPartnerMAC.Name = "TextBoxPartnerMAC"
        Me.TextBoxPartnerMAC.Size = New System.Drawing.Size(168, 20)
        Me.TextBoxPartnerMAC.TabIndex = 1
        '
        'TableLayoutPanelConnectionMode
        '
        Me.TableLayoutPanelConnectionMode.ColumnCount = 2
        Me.TableLayoutPanelConnectionMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.86131!))
        Me.TableLayoutPanelConnectionMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 63.13869!))
        Me.TableLayoutPanelConnectionMode.Controls.Add(Me.LabelConnectionMode, 0, 0)
        Me.TableLayoutPanelConnectionMode.Controls.Add(Me.ComboBoxConnectionMode, 1, 0)
        Me.TableLayoutPanelConnectionMode.Location = New System.Drawing.Point(3, 135)
        Me.TableLayoutPanelConnectionMode.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelConnectionMode.Name = "TableLayoutPanelConnectionMode"
        Me.TableLayoutPanelConnectionMode.RowCount = 1
        Me.TableLayoutPanelConnectionMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelConnectionMode.Size = New System.Drawing.Size(274, 37)
        Me.TableLayoutPanelConnectionMode.TabIndex = 3
        Me.TableLayoutPanelConnectionMode.Visible = False
        '
        'LabelConnectionMode
        '
        Me.LabelConnectionMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConnectionMode.AutoSize = True
        Me.LabelConnectionMode.Location = New System.Drawing.Point(3, 12)
        Me.LabelConnectionMode.Name = "LabelConnectionMode"
        Me.LabelConnectionMode.Size = New System.Drawing.Size(93, 13)
        Me.LabelConnectionMode.TabIndex = 0
        Me.LabelConnectionMode.Text = "Connection mode:"
        '
        'ComboBoxConnectionMode
        '
        Me.ComboBoxConnectionMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxConnectionMode.FormattingEnabled = True
        Me.ComboBoxConnectionMode.Location = New System.Drawing.Point(103, 8)
        Me.ComboBoxConnectionMode.Name = "ComboBoxConnectionMode"
        Me.ComboBoxConnectionMode.Size = New System.Drawing.Size(168, 21)
        Me.ComboBoxConnectionMode.TabIndex = 1
        '
        'TableLayoutPanelButtons
        '
        Me.TableLayoutPanelButtons.ColumnCount = 3
        Me.TableLayoutPanelButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelButtons.Controls.Add(Me.ButtonAddSave, 0, 0)
        Me.TableLayoutPanelButtons.Controls.Add(Me.ButtonReset, 1, 0)
        Me.TableLayoutPanelButtons.Controls.Add(Me.ButtonCancel, 2, 0)
        Me.TableLayoutPanelButtons.Location = New System.Drawing.Point(3, 172)
        Me.TableLayoutPanelButtons.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelButtons.Name = "TableLayoutPanelButtons"
        Me.TableLayoutPanelButtons.RowCount = 1
        Me.TableLayoutPanelButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelButtons.Size = New System.Drawing.Size(274, 29)
        Me.TableLayoutPanelButtons.TabIndex = 4
        '
        'ButtonAddSave
        '
        Me.ButtonAddSave.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ButtonAddSave.Location = New System.Drawing.Point(59, 3)
        Me.ButtonAddSave.Name = "ButtonAddSave"
        Me.ButtonAddSave.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAddSave.TabIndex = 1
        Me.ButtonAddSave.Text = "Add / Save"
        Me.ButtonAddSave.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonCancel.Location = New System.Drawing.Point(208, 3)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(63, 23)
        Me.ButtonCancel.TabIndex = 1
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonReset
        '
        Me.ButtonReset.Location = New System.Drawing.Point(140, 3)
        Me.ButtonReset.Name = "ButtonReset"
        Me.ButtonReset.Size = New System.Drawing.Size(62, 23)
        Me.ButtonReset.TabIndex = 5
        Me.ButtonReset.Text = "Reset"
        Me.ButtonReset.UseVisualStyleBackColor = True
        '
        'FormAddEditRadioPartner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(307, 247)
        Me.Controls.Add(Me.GroupBoxRadioPartner)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormAddEditRadioPartner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add / Edit Radio Partner"
        Me.GroupBoxRadioPartner.ResumeLayout(False)
        Me.GroupBoxRadioPartner.PerformLayout()
        Me.FlowLayoutPanelRadioPartner.ResumeLayout(False)
        Me.TableLayoutPanelIsActive.ResumeLayout(False)
        Me.TableLayoutPanelIsActive.PerformLayout()
        Me.TableLayoutPanelPartnerAddress.ResumeLayout(False)
        Me.TableLayoutPanelPartnerAddress.PerformLayout()
        CType(Me.NumericUpDownPartnerAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelMACFilter.ResumeLayout(False)
        Me.TableLayoutPanelMACFilter.PerformLayout()
        Me.TableLayoutPanelPartnerMAC.ResumeLayout(False)
        Me.TableLayoutPanelPartnerMAC.PerformLayout()
        Me.TableLayoutPanelConnectionMode.ResumeLayout(False)
        Me.TableLayoutPanelConnectionMode.PerformLayout()
        Me.TableLayoutPanelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBoxRadioPartner As GroupBox
    Friend WithEvents FlowLayoutPanelRadioPartner As FlowLayoutPanel
    Friend WithEvents TableLayoutPanelIsActive As TableLayoutPanel
    Friend WithEvents CheckBoxActive As CheckBox
    Friend WithEvents TableLayoutPanelPartnerAddress As TableLayoutPanel
    Friend WithEvents LabelPartnerAddress As Label
    Friend WithEvents NumericUpDownPartnerAddress As NumericUpDown
    Friend WithEvents TableLayoutPanelPartnerMAC As TableLayoutPanel
    Friend WithEvents LabelPartnerMAC As Label
    Friend WithEvents TextBoxPartnerMAC As TextBox
    Friend WithEvents TableLayoutPanelConnectionMode As TableLayoutPanel
    Friend WithEvents LabelConnectionMode As Label
    Friend WithEvents ComboBoxConnectionMode As ComboBox
    Friend WithEvents TableLayoutPanelButtons As TableLayoutPanel
    Friend WithEvents ButtonAddSave As Button
    Friend WithEvents ButtonCancel As Button
    Friend WithEvents ToolTipAddRadioPartner As ToolTip
    Friend WithEvents TableLayoutPanelMACFilter As TableLayoutPanel
    Friend WithEvents CheckBoxMACFilter As CheckBox
    Friend WithEvents ButtonReset As Button
End Class
