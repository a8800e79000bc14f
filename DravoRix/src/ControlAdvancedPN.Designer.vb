<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlAdvancedPN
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
        Me.components = New System.ComponentModel.Container()
        Me.GroupBoxAdvancedPN = New System.Windows.Forms.GroupBox()
        Me.GroupBoxOptimizationOption = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanelAdvancedParameters = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelInternalTimeout = New System.Windows.Forms.Label()
        Me.ComboBoxInternalTimeout = New System.Windows.Forms.ComboBox()
        Me.LabelUDPPort = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LabelResponseDelayUnit = New System.Windows.Forms.Label()
        Me.LabelCyclicOutput = New System.Windows.Forms.Label()
        Me.LabelCyclicOutputUnit = New System.Windows.Forms.Label()
        Me.NumericUpDownCyclicOutputRate = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxUDPPort = New System.Windows.Forms.TextBox()
        Me.TextBoxResponseDelay = New System.Windows.Forms.TextBox()
        Me.GroupBoxAdvancedSettings = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBoxP1B0 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LabelFullDuplex = New System.Windows.Forms.Label()
        Me.CheckBoxP1B7FullDuplexMode = New System.Windows.Forms.CheckBox()
        Me.CheckBoxP1B6FixPNCycleTime = New System.Windows.Forms.CheckBox()
        Me.CheckBoxP1B5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxP1B4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxP1B3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxP1B2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxP1B1 = New System.Windows.Forms.CheckBox()
        Me.GroupBoxProtocolFilter = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelNETB = New System.Windows.Forms.Label()
        Me.LabelIPV6 = New System.Windows.Forms.Label()
        Me.LabelMDNS = New System.Windows.Forms.Label()
        Me.LabelSSDP = New System.Windows.Forms.Label()
        Me.LabelIPX = New System.Windows.Forms.Label()
        Me.LabelLLDP = New System.Windows.Forms.Label()
        Me.LabelDROP = New System.Windows.Forms.Label()
        Me.LabelPTCP = New System.Windows.Forms.Label()
        Me.CheckBoxDROP = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNETBIOS = New System.Windows.Forms.CheckBox()
        Me.CheckBoxIPV6 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMDNS = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSSDP = New System.Windows.Forms.CheckBox()
        Me.CheckBoxIPX = New System.Windows.Forms.CheckBox()
        Me.CheckBoxLLDP = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPTCP = New System.Windows.Forms.CheckBox()
        Me.ToolTipAdvancedPNParameter = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBoxAdvancedPN.SuspendLayout()
        Me.GroupBoxOptimizationOption.SuspendLayout()
        Me.TableLayoutPanelAdvancedParameters.SuspendLayout()
        CType(Me.NumericUpDownCyclicOutputRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAdvancedSettings.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBoxProtocolFilter.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxAdvancedPN
        '
        Me.GroupBoxAdvancedPN.AutoSize = True
        Me.GroupBoxAdvancedPN.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxAdvancedPN.Controls.Add(Me.GroupBoxOptimizationOption)
        Me.GroupBoxAdvancedPN.Controls.Add(Me.GroupBoxAdvancedSettings)
        Me.GroupBoxAdvancedPN.Controls.Add(Me.GroupBoxProtocolFilter)
        Me.GroupBoxAdvancedPN.Location = New System.Drawing.Point(4, 4)
        Me.GroupBoxAdvancedPN.Name = "GroupBoxAdvancedPN"
        Me.GroupBoxAdvancedPN.Size = New System.Drawing.Size(718, 419)
        Me.GroupBoxAdvancedPN.TabIndex = 0
        Me.GroupBoxAdvancedPN.TabStop = False
        Me.GroupBoxAdvancedPN.Text = "Advanced Parameter"
        '
        'GroupBoxOptimizationOption
        '
        Me.GroupBoxOptimizationOption.AutoSize = True
        Me.GroupBoxOptimizationOption.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxOptimizationOption.Controls.Add(Me.TableLayoutPanelAdvancedParameters)
        Me.GroupBoxOptimizationOption.Location = New System.Drawing.Point(16, 23)
        Me.GroupBoxOptimizationOption.Name = "GroupBoxOptimizationOption"
        Me.GroupBoxOptimizationOption.Size = New System.Drawing.Size(325, 156)
        Me.GroupBoxOptimizationOption.TabIndex = 4
        Me.GroupBoxOptimizationOption.TabStop = False
        Me.GroupBoxOptimizationOption.Text = "Data Transfer Optimization"
        '
        'TableLayoutPanelAdvancedParameters
        '
        Me.TableLayoutPanelAdvancedParameters.ColumnCount = 3
        Me.TableLayoutPanelAdvancedParameters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanelAdvancedParameters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.TableLayoutPanelAdvancedParameters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanelAdvancedParameters.Controls.Add(Me.LabelInternalTimeout, 0, 0)
        Me.TableLayoutPanelAdvancedParameters.Controls.Add(Me.ComboBoxInternalTimeout, 1, 0)
        Me.TableLayoutPanelAdvancedParameters.Controls.Add(Me.LabelUDPPort, 0, 1)
        Me.TableLayoutPanelAdvancedParameters.Controls.Add(Me.Label10, 0, 2)
        Me.TableLayoutPanelAdvancedParameters.Controls.Add(Me.LabelResponseDelayUnit, 2, 2)
        Me.TableLayoutPanelAdvancedParameters.Controls.Add(Me.LabelCyclicOutput, 0, 3)
        Me.TableLayoutPanelAdvancedParameters.Controls.Add(Me.LabelCyclicOutputUnit, 2, 3)
        Me.TableLayoutPanelAdvancedParameters.Controls.Add(Me.NumericUpDownCyclicOutputRate, 1, 3)
        Me.TableLayoutPanelAdvancedParameters.Controls.Add(Me.TextBoxUDPPort, 1, 1)
        Me.TableLayoutPanelAdvancedParameters.Controls.Add(Me.TextBoxResponseDelay, 1, 2)
        Me.TableLayoutPanelAdvancedParameters.Location = New System.Drawing.Point(11, 17)
        Me.TableLayoutPanelAdvancedParameters.Name = "TableLayoutPanelAdvancedParameters"
        Me.TableLayoutPanelAdvancedParameters.RowCount = 4
        Me.TableLayoutPanelAdvancedParameters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedParameters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedParameters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedParameters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelAdvancedParameters.Size = New System.Drawing.Size(308, 120)
        Me.TableLayoutPanelAdvancedParameters.TabIndex = 0
        '
        'LabelInternalTimeout
        '
        Me.LabelInternalTimeout.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelInternalTimeout.AutoSize = True
        Me.LabelInternalTimeout.Location = New System.Drawing.Point(3, 8)
        Me.LabelInternalTimeout.Name = "LabelInternalTimeout"
        Me.LabelInternalTimeout.Size = New System.Drawing.Size(83, 13)
        Me.LabelInternalTimeout.TabIndex = 0
        Me.LabelInternalTimeout.Text = "Internal Timeout"
        '
        'ComboBoxInternalTimeout
        '
        Me.ComboBoxInternalTimeout.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxInternalTimeout.FormattingEnabled = True
        Me.ComboBoxInternalTimeout.Location = New System.Drawing.Point(103, 4)
        Me.ComboBoxInternalTimeout.Name = "ComboBoxInternalTimeout"
        Me.ComboBoxInternalTimeout.Size = New System.Drawing.Size(101, 21)
        Me.ComboBoxInternalTimeout.TabIndex = 2
        '
        'LabelUDPPort
        '
        Me.LabelUDPPort.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelUDPPort.AutoSize = True
        Me.LabelUDPPort.Location = New System.Drawing.Point(3, 38)
        Me.LabelUDPPort.Name = "LabelUDPPort"
        Me.LabelUDPPort.Size = New System.Drawing.Size(52, 13)
        Me.LabelUDPPort.TabIndex = 0
        Me.LabelUDPPort.Text = "UDP Port"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Response Delay"
        '
        'LabelResponseDelayUnit
        '
        Me.LabelResponseDelayUnit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelResponseDelayUnit.AutoSize = True
        Me.LabelResponseDelayUnit.Location = New System.Drawing.Point(207, 68)
        Me.LabelResponseDelayUnit.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.LabelResponseDelayUnit.Name = "LabelResponseDelayUnit"
        Me.LabelResponseDelayUnit.Size = New System.Drawing.Size(46, 13)
        Me.LabelResponseDelayUnit.TabIndex = 0
        Me.LabelResponseDelayUnit.Text = "x 0.2 ms"
        '
        'LabelCyclicOutput
        '
        Me.LabelCyclicOutput.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelCyclicOutput.AutoSize = True
        Me.LabelCyclicOutput.Location = New System.Drawing.Point(3, 98)
        Me.LabelCyclicOutput.Name = "LabelCyclicOutput"
        Me.LabelCyclicOutput.Size = New System.Drawing.Size(89, 13)
        Me.LabelCyclicOutput.TabIndex = 0
        Me.LabelCyclicOutput.Text = "Cyclic output rate"
        '
        'LabelCyclicOutputUnit
        '
        Me.LabelCyclicOutputUnit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelCyclicOutputUnit.AutoSize = True
        Me.LabelCyclicOutputUnit.Location = New System.Drawing.Point(207, 98)
        Me.LabelCyclicOutputUnit.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.LabelCyclicOutputUnit.Name = "LabelCyclicOutputUnit"
        Me.LabelCyclicOutputUnit.Size = New System.Drawing.Size(20, 13)
        Me.LabelCyclicOutputUnit.TabIndex = 0
        Me.LabelCyclicOutputUnit.Text = "ms"
        '
        'NumericUpDownCyclicOutputRate
        '
        Me.NumericUpDownCyclicOutputRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownCyclicOutputRate.Location = New System.Drawing.Point(103, 95)
        Me.NumericUpDownCyclicOutputRate.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownCyclicOutputRate.Name = "NumericUpDownCyclicOutputRate"
        Me.NumericUpDownCyclicOutputRate.Size = New System.Drawing.Size(101, 20)
        Me.NumericUpDownCyclicOutputRate.TabIndex = 3
        Me.NumericUpDownCyclicOutputRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxUDPPort
        '
        Me.TextBoxUDPPort.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxUDPPort.Location = New System.Drawing.Point(103, 35)
        Me.TextBoxUDPPort.Name = "TextBoxUDPPort"
        Me.TextBoxUDPPort.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxUDPPort.TabIndex = 4
        '
        'TextBoxResponseDelay
        '
        Me.TextBoxResponseDelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxResponseDelay.Location = New System.Drawing.Point(103, 65)
        Me.TextBoxResponseDelay.Name = "TextBoxResponseDelay"
        Me.TextBoxResponseDelay.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxResponseDelay.TabIndex = 4
        '
        'GroupBoxAdvancedSettings
        '
        Me.GroupBoxAdvancedSettings.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBoxAdvancedSettings.Location = New System.Drawing.Point(16, 278)
        Me.GroupBoxAdvancedSettings.Name = "GroupBoxAdvancedSettings"
        Me.GroupBoxAdvancedSettings.Size = New System.Drawing.Size(696, 122)
        Me.GroupBoxAdvancedSettings.TabIndex = 3
        Me.GroupBoxAdvancedSettings.TabStop = False
        Me.GroupBoxAdvancedSettings.Text = "Advanced settings"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 8
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label8, 7, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.CheckBoxP1B0, 7, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label4, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label5, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label6, 6, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelFullDuplex, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.CheckBoxP1B7FullDuplexMode, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.CheckBoxP1B6FixPNCycleTime, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.CheckBoxP1B5, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.CheckBoxP1B4, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.CheckBoxP1B3, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.CheckBoxP1B2, 5, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.CheckBoxP1B1, 6, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(7, 13)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(679, 97)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(591, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 52)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Filter auxiliary services (Loop, RRCP, AppleTalk, etc..)"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(92, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fix PN Cycle time"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(188, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Unused"
        '
        'CheckBoxP1B0
        '
        Me.CheckBoxP1B0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxP1B0.AutoSize = True
        Me.CheckBoxP1B0.Location = New System.Drawing.Point(626, 75)
        Me.CheckBoxP1B0.Name = "CheckBoxP1B0"
        Me.CheckBoxP1B0.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxP1B0.TabIndex = 3
        Me.CheckBoxP1B0.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(260, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Comp. Mode"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(356, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Unused"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(440, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Unused"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(524, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Unused"
        '
        'LabelFullDuplex
        '
        Me.LabelFullDuplex.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelFullDuplex.AutoSize = True
        Me.LabelFullDuplex.Location = New System.Drawing.Point(12, 20)
        Me.LabelFullDuplex.Name = "LabelFullDuplex"
        Me.LabelFullDuplex.Size = New System.Drawing.Size(60, 26)
        Me.LabelFullDuplex.TabIndex = 0
        Me.LabelFullDuplex.Text = "Full-duplex " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mode"
        Me.LabelFullDuplex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxP1B7FullDuplexMode
        '
        Me.CheckBoxP1B7FullDuplexMode.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxP1B7FullDuplexMode.AutoSize = True
        Me.CheckBoxP1B7FullDuplexMode.Location = New System.Drawing.Point(34, 75)
        Me.CheckBoxP1B7FullDuplexMode.Name = "CheckBoxP1B7FullDuplexMode"
        Me.CheckBoxP1B7FullDuplexMode.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxP1B7FullDuplexMode.TabIndex = 1
        Me.CheckBoxP1B7FullDuplexMode.UseVisualStyleBackColor = True
        '
        'CheckBoxP1B6FixPNCycleTime
        '
        Me.CheckBoxP1B6FixPNCycleTime.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxP1B6FixPNCycleTime.AutoSize = True
        Me.CheckBoxP1B6FixPNCycleTime.Location = New System.Drawing.Point(118, 75)
        Me.CheckBoxP1B6FixPNCycleTime.Name = "CheckBoxP1B6FixPNCycleTime"
        Me.CheckBoxP1B6FixPNCycleTime.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxP1B6FixPNCycleTime.TabIndex = 1
        Me.CheckBoxP1B6FixPNCycleTime.UseVisualStyleBackColor = True
        '
        'CheckBoxP1B5
        '
        Me.CheckBoxP1B5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxP1B5.AutoSize = True
        Me.CheckBoxP1B5.Location = New System.Drawing.Point(202, 75)
        Me.CheckBoxP1B5.Name = "CheckBoxP1B5"
        Me.CheckBoxP1B5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxP1B5.TabIndex = 1
        Me.CheckBoxP1B5.UseVisualStyleBackColor = True
        '
        'CheckBoxP1B4
        '
        Me.CheckBoxP1B4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxP1B4.AutoSize = True
        Me.CheckBoxP1B4.Location = New System.Drawing.Point(286, 75)
        Me.CheckBoxP1B4.Name = "CheckBoxP1B4"
        Me.CheckBoxP1B4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxP1B4.TabIndex = 1
        Me.CheckBoxP1B4.UseVisualStyleBackColor = True
        '
        'CheckBoxP1B3
        '
        Me.CheckBoxP1B3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxP1B3.AutoSize = True
        Me.CheckBoxP1B3.Location = New System.Drawing.Point(370, 75)
        Me.CheckBoxP1B3.Name = "CheckBoxP1B3"
        Me.CheckBoxP1B3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxP1B3.TabIndex = 1
        Me.CheckBoxP1B3.UseVisualStyleBackColor = True
        '
        'CheckBoxP1B2
        '
        Me.CheckBoxP1B2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxP1B2.AutoSize = True
        Me.CheckBoxP1B2.Location = New System.Drawing.Point(454, 75)
        Me.CheckBoxP1B2.Name = "CheckBoxP1B2"
        Me.CheckBoxP1B2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxP1B2.TabIndex = 1
        Me.CheckBoxP1B2.UseVisualStyleBackColor = True
        '
        'CheckBoxP1B1
        '
        Me.CheckBoxP1B1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxP1B1.AutoSize = True
        Me.CheckBoxP1B1.Location = New System.Drawing.Point(538, 75)
        Me.CheckBoxP1B1.Name = "CheckBoxP1B1"
        Me.CheckBoxP1B1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxP1B1.TabIndex = 1
        Me.CheckBoxP1B1.UseVisualStyleBackColor = True
        '
        'GroupBoxProtocolFilter
        '
        Me.GroupBoxProtocolFilter.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBoxProtocolFilter.Location = New System.Drawing.Point(16, 185)
        Me.GroupBoxProtocolFilter.Name = "GroupBoxProtocolFilter"
        Me.GroupBoxProtocolFilter.Size = New System.Drawing.Size(495, 80)
        Me.GroupBoxProtocolFilter.TabIndex = 2
        Me.GroupBoxProtocolFilter.TabStop = False
        Me.GroupBoxProtocolFilter.Text = "Supported Protocols"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 8
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.Controls.Add(Me.LabelNETB, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelIPV6, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelMDNS, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelSSDP, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelIPX, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelLLDP, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelDROP, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelPTCP, 7, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBoxDROP, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBoxNETBIOS, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBoxIPV6, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBoxMDNS, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBoxSSDP, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBoxIPX, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBoxLLDP, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBoxPTCP, 7, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(7, 15)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(482, 55)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'LabelNETB
        '
        Me.LabelNETB.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelNETB.AutoSize = True
        Me.LabelNETB.Location = New System.Drawing.Point(63, 7)
        Me.LabelNETB.Name = "LabelNETB"
        Me.LabelNETB.Size = New System.Drawing.Size(54, 13)
        Me.LabelNETB.TabIndex = 0
        Me.LabelNETB.Text = "NETBIOS"
        '
        'LabelIPV6
        '
        Me.LabelIPV6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelIPV6.AutoSize = True
        Me.LabelIPV6.Location = New System.Drawing.Point(135, 7)
        Me.LabelIPV6.Name = "LabelIPV6"
        Me.LabelIPV6.Size = New System.Drawing.Size(30, 13)
        Me.LabelIPV6.TabIndex = 0
        Me.LabelIPV6.Text = "IPV6"
        '
        'LabelMDNS
        '
        Me.LabelMDNS.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelMDNS.AutoSize = True
        Me.LabelMDNS.Location = New System.Drawing.Point(190, 7)
        Me.LabelMDNS.Name = "LabelMDNS"
        Me.LabelMDNS.Size = New System.Drawing.Size(39, 13)
        Me.LabelMDNS.TabIndex = 0
        Me.LabelMDNS.Text = "MDNS"
        '
        'LabelSSDP
        '
        Me.LabelSSDP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelSSDP.AutoSize = True
        Me.LabelSSDP.Location = New System.Drawing.Point(252, 7)
        Me.LabelSSDP.Name = "LabelSSDP"
        Me.LabelSSDP.Size = New System.Drawing.Size(36, 13)
        Me.LabelSSDP.TabIndex = 0
        Me.LabelSSDP.Text = "SSDP"
        '
        'LabelIPX
        '
        Me.LabelIPX.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelIPX.AutoSize = True
        Me.LabelIPX.Location = New System.Drawing.Point(318, 7)
        Me.LabelIPX.Name = "LabelIPX"
        Me.LabelIPX.Size = New System.Drawing.Size(24, 13)
        Me.LabelIPX.TabIndex = 0
        Me.LabelIPX.Text = "IPX"
        '
        'LabelLLDP
        '
        Me.LabelLLDP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelLLDP.AutoSize = True
        Me.LabelLLDP.Location = New System.Drawing.Point(373, 7)
        Me.LabelLLDP.Name = "LabelLLDP"
        Me.LabelLLDP.Size = New System.Drawing.Size(34, 13)
        Me.LabelLLDP.TabIndex = 0
        Me.LabelLLDP.Text = "LLDP"
        '
        'LabelDROP
        '
        Me.LabelDROP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelDROP.AutoSize = True
        Me.LabelDROP.Location = New System.Drawing.Point(11, 7)
        Me.LabelDROP.Name = "LabelDROP"
        Me.LabelDROP.Size = New System.Drawing.Size(38, 13)
        Me.LabelDROP.TabIndex = 0
        Me.LabelDROP.Text = "DROP"
        '
        'LabelPTCP
        '
        Me.LabelPTCP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelPTCP.AutoSize = True
        Me.LabelPTCP.Location = New System.Drawing.Point(433, 7)
        Me.LabelPTCP.Name = "LabelPTCP"
        Me.LabelPTCP.Size = New System.Drawing.Size(35, 13)
        Me.LabelPTCP.TabIndex = 0
        Me.LabelPTCP.Text = "PTCP"
        '
        'CheckBoxDROP
        '
        Me.CheckBoxDROP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxDROP.AutoSize = True
        Me.CheckBoxDROP.Location = New System.Drawing.Point(22, 34)
        Me.CheckBoxDROP.Name = "CheckBoxDROP"
        Me.CheckBoxDROP.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxDROP.TabIndex = 1
        Me.CheckBoxDROP.UseVisualStyleBackColor = True
        '
        'CheckBoxNETBIOS
        '
        Me.CheckBoxNETBIOS.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxNETBIOS.AutoSize = True
        Me.CheckBoxNETBIOS.Location = New System.Drawing.Point(82, 34)
        Me.CheckBoxNETBIOS.Name = "CheckBoxNETBIOS"
        Me.CheckBoxNETBIOS.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxNETBIOS.TabIndex = 1
        Me.CheckBoxNETBIOS.UseVisualStyleBackColor = True
        '
        'CheckBoxIPV6
        '
        Me.CheckBoxIPV6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxIPV6.AutoSize = True
        Me.CheckBoxIPV6.Location = New System.Drawing.Point(142, 34)
        Me.CheckBoxIPV6.Name = "CheckBoxIPV6"
        Me.CheckBoxIPV6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxIPV6.TabIndex = 1
        Me.CheckBoxIPV6.UseVisualStyleBackColor = True
        '
        'CheckBoxMDNS
        '
        Me.CheckBoxMDNS.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxMDNS.AutoSize = True
        Me.CheckBoxMDNS.Location = New System.Drawing.Point(202, 34)
        Me.CheckBoxMDNS.Name = "CheckBoxMDNS"
        Me.CheckBoxMDNS.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMDNS.TabIndex = 1
        Me.CheckBoxMDNS.UseVisualStyleBackColor = True
        '
        'CheckBoxSSDP
        '
        Me.CheckBoxSSDP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxSSDP.AutoSize = True
        Me.CheckBoxSSDP.Location = New System.Drawing.Point(262, 34)
        Me.CheckBoxSSDP.Name = "CheckBoxSSDP"
        Me.CheckBoxSSDP.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSSDP.TabIndex = 1
        Me.CheckBoxSSDP.UseVisualStyleBackColor = True
        '
        'CheckBoxIPX
        '
        Me.CheckBoxIPX.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxIPX.AutoSize = True
        Me.CheckBoxIPX.Location = New System.Drawing.Point(322, 34)
        Me.CheckBoxIPX.Name = "CheckBoxIPX"
        Me.CheckBoxIPX.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxIPX.TabIndex = 1
        Me.CheckBoxIPX.UseVisualStyleBackColor = True
        '
        'CheckBoxLLDP
        '
        Me.CheckBoxLLDP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxLLDP.AutoSize = True
        Me.CheckBoxLLDP.Location = New System.Drawing.Point(382, 34)
        Me.CheckBoxLLDP.Name = "CheckBoxLLDP"
        Me.CheckBoxLLDP.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxLLDP.TabIndex = 1
        Me.CheckBoxLLDP.UseVisualStyleBackColor = True
        '
        'CheckBoxPTCP
        '
        Me.CheckBoxPTCP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxPTCP.AutoSize = True
        Me.CheckBoxPTCP.Location = New System.Drawing.Point(443, 34)
        Me.CheckBoxPTCP.Name = "CheckBoxPTCP"
        Me.CheckBoxPTCP.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxPTCP.TabIndex = 1
        Me.CheckBoxPTCP.UseVisualStyleBackColor = True
        '
        'ControlAdvancedPN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.GroupBoxAdvancedPN)
        Me.Name = "ControlAdvancedPN"
        Me.Size = New System.Drawing.Size(725, 426)
        Me.GroupBoxAdvancedPN.ResumeLayout(False)
        Me.GroupBoxAdvancedPN.PerformLayout()
        Me.GroupBoxOptimizationOption.ResumeLayout(False)
        Me.TableLayoutPanelAdvancedParameters.ResumeLayout(False)
        Me.TableLayoutPanelAdvancedParameters.PerformLayout()
        CType(Me.NumericUpDownCyclicOutputRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAdvancedSettings.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.GroupBoxProtocolFilter.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxAdvancedPN As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanelAdvancedParameters As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelInternalTimeout As System.Windows.Forms.Label
    Friend WithEvents ComboBoxInternalTimeout As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxP1B0 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxProtocolFilter As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelLLDP As System.Windows.Forms.Label
    Friend WithEvents LabelNETB As System.Windows.Forms.Label
    Friend WithEvents LabelIPV6 As System.Windows.Forms.Label
    Friend WithEvents LabelMDNS As System.Windows.Forms.Label
    Friend WithEvents LabelSSDP As System.Windows.Forms.Label
    Friend WithEvents LabelIPX As System.Windows.Forms.Label
    Friend WithEvents LabelDROP As System.Windows.Forms.Label
    Friend WithEvents LabelPTCP As System.Windows.Forms.Label
    Friend WithEvents CheckBoxDROP As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxNETBIOS As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxIPV6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMDNS As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSSDP As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxIPX As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLLDP As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPTCP As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxAdvancedSettings As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelFullDuplex As System.Windows.Forms.Label
    Friend WithEvents CheckBoxP1B7FullDuplexMode As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxP1B6FixPNCycleTime As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxP1B5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxP1B4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxP1B3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxP1B2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxP1B1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTipAdvancedPNParameter As System.Windows.Forms.ToolTip
    Friend WithEvents LabelUDPPort As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabelResponseDelayUnit As System.Windows.Forms.Label
    Friend WithEvents LabelCyclicOutput As System.Windows.Forms.Label
    Friend WithEvents LabelCyclicOutputUnit As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownCyclicOutputRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBoxUDPPort As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxResponseDelay As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxOptimizationOption As System.Windows.Forms.GroupBox
End Class
