<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBackplaneConfigurevb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBackplaneConfigurevb))
        Me.LabelModuleType = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.NumericUpDownRXTimoutMS = New System.Windows.Forms.NumericUpDown()
        Me.LabelRXTimeoutMS = New System.Windows.Forms.Label()
        Me.ComboBoxModuleType = New System.Windows.Forms.ComboBox()
        Me.LabelBaudrate = New System.Windows.Forms.Label()
        Me.ComboBoxBaudrate = New System.Windows.Forms.ComboBox()
        Me.LabelModuleAddress = New System.Windows.Forms.Label()
        Me.NumericUpDownModuleAddress = New System.Windows.Forms.NumericUpDown()
        Me.LabelModuleDevice = New System.Windows.Forms.Label()
        Me.ComboBoxModuleDevice = New System.Windows.Forms.ComboBox()
        Me.DataGridViewModbus = New System.Windows.Forms.DataGridView()
        Me.ColumnFunctionCode = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnRegisterAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRegisterCount1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRegisterAddress1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRegisterCount2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnByteSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelModuleInputDataSize = New System.Windows.Forms.Label()
        Me.LabelModuleOutputDataSize = New System.Windows.Forms.Label()
        Me.NumericUpDownInputDataSize = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownOutputDataSize = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxAutoConfig = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.NumericUpDownRXTimoutMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownModuleAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewModbus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownInputDataSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownOutputDataSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelModuleType
        '
        Me.LabelModuleType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelModuleType.AutoSize = True
        Me.LabelModuleType.Location = New System.Drawing.Point(3, 9)
        Me.LabelModuleType.Name = "LabelModuleType"
        Me.LabelModuleType.Size = New System.Drawing.Size(65, 13)
        Me.LabelModuleType.TabIndex = 0
        Me.LabelModuleType.Text = "Module type"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.41337!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.65046!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.08511!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.15502!))
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxModuleType, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelModuleType, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelModuleDevice, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxModuleDevice, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelModuleAddress, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownModuleAddress, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxBaudrate, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelBaudrate, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelRXTimeoutMS, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownRXTimoutMS, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxAutoConfig, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelModuleInputDataSize, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownInputDataSize, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelModuleOutputDataSize, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownOutputDataSize, 1, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(658, 162)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'NumericUpDownRXTimoutMS
        '
        Me.NumericUpDownRXTimoutMS.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownRXTimoutMS.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownRXTimoutMS.Location = New System.Drawing.Point(455, 70)
        Me.NumericUpDownRXTimoutMS.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRXTimoutMS.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownRXTimoutMS.Name = "NumericUpDownRXTimoutMS"
        Me.NumericUpDownRXTimoutMS.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDownRXTimoutMS.TabIndex = 4
        Me.NumericUpDownRXTimoutMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownRXTimoutMS.Value = New Decimal(New Integer() {3000, 0, 0, 0})
        '
        'LabelRXTimeoutMS
        '
        Me.LabelRXTimeoutMS.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelRXTimeoutMS.AutoSize = True
        Me.LabelRXTimeoutMS.Location = New System.Drawing.Point(337, 73)
        Me.LabelRXTimeoutMS.Name = "LabelRXTimeoutMS"
        Me.LabelRXTimeoutMS.Size = New System.Drawing.Size(81, 13)
        Me.LabelRXTimeoutMS.TabIndex = 2
        Me.LabelRXTimeoutMS.Text = "RX timeout (ms)"
        '
        'ComboBoxModuleType
        '
        Me.ComboBoxModuleType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxModuleType.FormattingEnabled = True
        Me.ComboBoxModuleType.Location = New System.Drawing.Point(110, 5)
        Me.ComboBoxModuleType.Name = "ComboBoxModuleType"
        Me.ComboBoxModuleType.Size = New System.Drawing.Size(145, 21)
        Me.ComboBoxModuleType.TabIndex = 2
        '
        'LabelBaudrate
        '
        Me.LabelBaudrate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelBaudrate.AutoSize = True
        Me.LabelBaudrate.Location = New System.Drawing.Point(337, 41)
        Me.LabelBaudrate.Name = "LabelBaudrate"
        Me.LabelBaudrate.Size = New System.Drawing.Size(50, 13)
        Me.LabelBaudrate.TabIndex = 3
        Me.LabelBaudrate.Text = "Baudrate"
        '
        'ComboBoxBaudrate
        '
        Me.ComboBoxBaudrate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBaudrate.FormattingEnabled = True
        Me.ComboBoxBaudrate.Location = New System.Drawing.Point(455, 37)
        Me.ComboBoxBaudrate.Name = "ComboBoxBaudrate"
        Me.ComboBoxBaudrate.Size = New System.Drawing.Size(73, 21)
        Me.ComboBoxBaudrate.TabIndex = 4
        '
        'LabelModuleAddress
        '
        Me.LabelModuleAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelModuleAddress.AutoSize = True
        Me.LabelModuleAddress.Location = New System.Drawing.Point(337, 9)
        Me.LabelModuleAddress.Name = "LabelModuleAddress"
        Me.LabelModuleAddress.Size = New System.Drawing.Size(82, 13)
        Me.LabelModuleAddress.TabIndex = 2
        Me.LabelModuleAddress.Text = "Module address"
        '
        'NumericUpDownModuleAddress
        '
        Me.NumericUpDownModuleAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownModuleAddress.Location = New System.Drawing.Point(455, 6)
        Me.NumericUpDownModuleAddress.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownModuleAddress.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownModuleAddress.Name = "NumericUpDownModuleAddress"
        Me.NumericUpDownModuleAddress.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDownModuleAddress.TabIndex = 3
        Me.NumericUpDownModuleAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownModuleAddress.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelModuleDevice
        '
        Me.LabelModuleDevice.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelModuleDevice.AutoSize = True
        Me.LabelModuleDevice.Location = New System.Drawing.Point(3, 41)
        Me.LabelModuleDevice.Name = "LabelModuleDevice"
        Me.LabelModuleDevice.Size = New System.Drawing.Size(77, 13)
        Me.LabelModuleDevice.TabIndex = 5
        Me.LabelModuleDevice.Text = "Module device"
        '
        'ComboBoxModuleDevice
        '
        Me.ComboBoxModuleDevice.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxModuleDevice.FormattingEnabled = True
        Me.ComboBoxModuleDevice.Location = New System.Drawing.Point(110, 37)
        Me.ComboBoxModuleDevice.Name = "ComboBoxModuleDevice"
        Me.ComboBoxModuleDevice.Size = New System.Drawing.Size(142, 21)
        Me.ComboBoxModuleDevice.TabIndex = 6
        '
        'DataGridViewModbus
        '
        Me.DataGridViewModbus.ColumnHeadersHeight = 40
        Me.DataGridViewModbus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewModbus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnFunctionCode, Me.ColumnRegisterAddress, Me.ColumnRegisterCount1, Me.ColumnRegisterAddress1, Me.ColumnRegisterCount2, Me.ColumnByteSize})
        Me.DataGridViewModbus.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewModbus.Location = New System.Drawing.Point(12, 180)
        Me.DataGridViewModbus.MultiSelect = False
        Me.DataGridViewModbus.Name = "DataGridViewModbus"
        Me.DataGridViewModbus.RowHeadersVisible = False
        Me.DataGridViewModbus.RowTemplate.Height = 30
        Me.DataGridViewModbus.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewModbus.Size = New System.Drawing.Size(658, 340)
        Me.DataGridViewModbus.TabIndex = 2
        '
        'ColumnFunctionCode
        '
        Me.ColumnFunctionCode.HeaderText = "Function code"
        Me.ColumnFunctionCode.Name = "ColumnFunctionCode"
        '
        'ColumnRegisterAddress
        '
        Me.ColumnRegisterAddress.HeaderText = "Register 1"
        Me.ColumnRegisterAddress.Name = "ColumnRegisterAddress"
        '
        'ColumnRegisterCount1
        '
        Me.ColumnRegisterCount1.HeaderText = "Register count 1"
        Me.ColumnRegisterCount1.Name = "ColumnRegisterCount1"
        Me.ColumnRegisterCount1.Width = 120
        '
        'ColumnRegisterAddress1
        '
        Me.ColumnRegisterAddress1.HeaderText = "Register 2"
        Me.ColumnRegisterAddress1.Name = "ColumnRegisterAddress1"
        '
        'ColumnRegisterCount2
        '
        Me.ColumnRegisterCount2.HeaderText = "Register count 2"
        Me.ColumnRegisterCount2.Name = "ColumnRegisterCount2"
        Me.ColumnRegisterCount2.Width = 120
        '
        'ColumnByteSize
        '
        Me.ColumnByteSize.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnByteSize.HeaderText = "Byte size"
        Me.ColumnByteSize.Name = "ColumnByteSize"
        '
        'LabelModuleInputDataSize
        '
        Me.LabelModuleInputDataSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelModuleInputDataSize.AutoSize = True
        Me.LabelModuleInputDataSize.Location = New System.Drawing.Point(3, 105)
        Me.LabelModuleInputDataSize.Name = "LabelModuleInputDataSize"
        Me.LabelModuleInputDataSize.Size = New System.Drawing.Size(76, 13)
        Me.LabelModuleInputDataSize.TabIndex = 7
        Me.LabelModuleInputDataSize.Text = "Input data size"
        '
        'LabelModuleOutputDataSize
        '
        Me.LabelModuleOutputDataSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelModuleOutputDataSize.AutoSize = True
        Me.LabelModuleOutputDataSize.Location = New System.Drawing.Point(3, 138)
        Me.LabelModuleOutputDataSize.Name = "LabelModuleOutputDataSize"
        Me.LabelModuleOutputDataSize.Size = New System.Drawing.Size(84, 13)
        Me.LabelModuleOutputDataSize.TabIndex = 8
        Me.LabelModuleOutputDataSize.Text = "Output data size"
        '
        'NumericUpDownInputDataSize
        '
        Me.NumericUpDownInputDataSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownInputDataSize.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownInputDataSize.Location = New System.Drawing.Point(110, 102)
        Me.NumericUpDownInputDataSize.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NumericUpDownInputDataSize.Name = "NumericUpDownInputDataSize"
        Me.NumericUpDownInputDataSize.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDownInputDataSize.TabIndex = 9
        Me.NumericUpDownInputDataSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumericUpDownOutputDataSize
        '
        Me.NumericUpDownOutputDataSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownOutputDataSize.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownOutputDataSize.Location = New System.Drawing.Point(110, 135)
        Me.NumericUpDownOutputDataSize.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NumericUpDownOutputDataSize.Name = "NumericUpDownOutputDataSize"
        Me.NumericUpDownOutputDataSize.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDownOutputDataSize.TabIndex = 10
        Me.NumericUpDownOutputDataSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBoxAutoConfig
        '
        Me.CheckBoxAutoConfig.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxAutoConfig.AutoSize = True
        Me.CheckBoxAutoConfig.Location = New System.Drawing.Point(3, 71)
        Me.CheckBoxAutoConfig.Name = "CheckBoxAutoConfig"
        Me.CheckBoxAutoConfig.Size = New System.Drawing.Size(91, 17)
        Me.CheckBoxAutoConfig.TabIndex = 11
        Me.CheckBoxAutoConfig.Text = "Auto mapping"
        Me.CheckBoxAutoConfig.UseVisualStyleBackColor = True
        '
        'FormBackplaneConfigurevb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(679, 530)
        Me.Controls.Add(Me.DataGridViewModbus)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormBackplaneConfigurevb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Backplane Module Configure"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.NumericUpDownRXTimoutMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownModuleAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewModbus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownInputDataSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownOutputDataSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelModuleType As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents ComboBoxModuleType As ComboBox
    Friend WithEvents LabelModuleAddress As Label
    Friend WithEvents NumericUpDownModuleAddress As NumericUpDown
    Friend WithEvents LabelBaudrate As Label
    Friend WithEvents ComboBoxBaudrate As ComboBox
    Friend WithEvents LabelModuleDevice As Label
    Friend WithEvents ComboBoxModuleDevice As ComboBox
    Friend WithEvents LabelRXTimeoutMS As Label
    Friend WithEvents NumericUpDownRXTimoutMS As NumericUpDown
    Friend WithEvents DataGridViewModbus As DataGridView
    Friend WithEvents ColumnFunctionCode As DataGridViewComboBoxColumn
    Friend WithEvents ColumnRegisterAddress As DataGridViewTextBoxColumn
    Friend WithEvents ColumnRegisterCount1 As DataGridViewTextBoxColumn
    Friend WithEvents ColumnRegisterAddress1 As DataGridViewTextBoxColumn
    Friend WithEvents ColumnRegisterCount2 As DataGridViewTextBoxColumn
    Friend WithEvents ColumnByteSize As DataGridViewTextBoxColumn
    Friend WithEvents CheckBoxAutoConfig As CheckBox
    Friend WithEvents LabelModuleInputDataSize As Label
    Friend WithEvents NumericUpDownInputDataSize As NumericUpDown
    Friend WithEvents LabelModuleOutputDataSize As Label
    Friend WithEvents NumericUpDownOutputDataSize As NumericUpDown
End Class
