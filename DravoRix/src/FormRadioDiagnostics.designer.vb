<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRadioDiagnostics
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRadioDiagnostics))
        Me.ComboBoxCOMPort = New System.Windows.Forms.ComboBox()
        Me.L_COM_Port = New System.Windows.Forms.Label()
        Me.PanelRadioDiagnostics = New System.Windows.Forms.Panel()
        Me.GroupBoxRadioTest = New System.Windows.Forms.GroupBox()
        Me.LabelRadioDiagDescription = New System.Windows.Forms.Label()
        Me.TableLayoutPanelRadioTestDisplay = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelLossValue = New System.Windows.Forms.Label()
        Me.LabelChannel = New System.Windows.Forms.Label()
        Me.LabelLoss = New System.Windows.Forms.Label()
        Me.LabelChannelValue = New System.Windows.Forms.Label()
        Me.LabelMinValue = New System.Windows.Forms.Label()
        Me.LabelQ = New System.Windows.Forms.Label()
        Me.LabelMin = New System.Windows.Forms.Label()
        Me.LabelQValue = New System.Windows.Forms.Label()
        Me.LabelCounter = New System.Windows.Forms.Label()
        Me.LabelPacketCounterValue = New System.Windows.Forms.Label()
        Me.GroupBoxLogging = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelLogging = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelLoggingMode = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelLoggingMode = New System.Windows.Forms.Label()
        Me.ComboBoxLoggingMode = New System.Windows.Forms.ComboBox()
        Me.ButtonToggleLogging = New System.Windows.Forms.Button()
        Me.TableLayoutPanelLogTimePeriod = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelTimePeriod = New System.Windows.Forms.Label()
        Me.ComboBoxTimePeriod = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanelLogFolder = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelLogFolder = New System.Windows.Forms.Label()
        Me.TextBoxFolderPath = New System.Windows.Forms.TextBox()
        Me.ButtonBrowse = New System.Windows.Forms.Button()
        Me.TableLayoutPanelLogBrowser = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelLogBrowser = New System.Windows.Forms.Label()
        Me.ButtonRefreshLogBrowser = New System.Windows.Forms.Button()
        Me.ComboBoxLogBrowser = New System.Windows.Forms.ComboBox()
        Me.PanelChart = New System.Windows.Forms.Panel()
        Me.CartesianChartPacketLoss = New LiveCharts.WinForms.CartesianChart()
        Me.ContextMenuStripPlotSave = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemSaveAsImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemClearData = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelPartnerAddress = New System.Windows.Forms.Label()
        Me.ButtonStartRadioTest = New System.Windows.Forms.Button()
        Me.NumericUpDownPartnerAddress = New System.Windows.Forms.NumericUpDown()
        Me.ButtonStopRadioTest = New System.Windows.Forms.Button()
        Me.LabelDeviceTypeValue = New System.Windows.Forms.Label()
        Me.LabelDeviceType = New System.Windows.Forms.Label()
        Me.LabelDiagStatus = New System.Windows.Forms.Label()
        Me.ToolTipRadioDiagnostics = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerChartUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.PanelRadioDiagnostics.SuspendLayout()
        Me.GroupBoxRadioTest.SuspendLayout()
        Me.TableLayoutPanelRadioTestDisplay.SuspendLayout()
        Me.GroupBoxLogging.SuspendLayout()
        Me.FlowLayoutPanelLogging.SuspendLayout()
        Me.TableLayoutPanelLoggingMode.SuspendLayout()
        Me.TableLayoutPanelLogTimePeriod.SuspendLayout()
        Me.TableLayoutPanelLogFolder.SuspendLayout()
        Me.TableLayoutPanelLogBrowser.SuspendLayout()
        Me.PanelChart.SuspendLayout()
        Me.ContextMenuStripPlotSave.SuspendLayout()
        CType(Me.NumericUpDownPartnerAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBoxCOMPort
        '
        Me.ComboBoxCOMPort.FormattingEnabled = True
        Me.ComboBoxCOMPort.Location = New System.Drawing.Point(156, 15)
        Me.ComboBoxCOMPort.Name = "ComboBoxCOMPort"
        Me.ComboBoxCOMPort.Size = New System.Drawing.Size(108, 21)
        Me.ComboBoxCOMPort.TabIndex = 8
        '
        'L_COM_Port
        '
        Me.L_COM_Port.AutoSize = True
        Me.L_COM_Port.Location = New System.Drawing.Point(15, 18)
        Me.L_COM_Port.Name = "L_COM_Port"
        Me.L_COM_Port.Size = New System.Drawing.Size(121, 13)
        Me.L_COM_Port.TabIndex = 7
        Me.L_COM_Port.Text = "Please select COM port:"
        '
        'PanelRadioDiagnostics
        '
        Me.PanelRadioDiagnostics.AutoSize = True
        Me.PanelRadioDiagnostics.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelRadioDiagnostics.Controls.Add(Me.GroupBoxRadioTest)
        Me.PanelRadioDiagnostics.Controls.Add(Me.LabelDeviceTypeValue)
        Me.PanelRadioDiagnostics.Controls.Add(Me.LabelDeviceType)
        Me.PanelRadioDiagnostics.Location = New System.Drawing.Point(3, 46)
        Me.PanelRadioDiagnostics.Name = "PanelRadioDiagnostics"
        Me.PanelRadioDiagnostics.Size = New System.Drawing.Size(788, 742)
        Me.PanelRadioDiagnostics.TabIndex = 9
        '
        'GroupBoxRadioTest
        '
        Me.GroupBoxRadioTest.AutoSize = True
        Me.GroupBoxRadioTest.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxRadioTest.Controls.Add(Me.LabelRadioDiagDescription)
        Me.GroupBoxRadioTest.Controls.Add(Me.TableLayoutPanelRadioTestDisplay)
        Me.GroupBoxRadioTest.Controls.Add(Me.GroupBoxLogging)
        Me.GroupBoxRadioTest.Controls.Add(Me.LabelPartnerAddress)
        Me.GroupBoxRadioTest.Controls.Add(Me.ButtonStartRadioTest)
        Me.GroupBoxRadioTest.Controls.Add(Me.NumericUpDownPartnerAddress)
        Me.GroupBoxRadioTest.Controls.Add(Me.ButtonStopRadioTest)
        Me.GroupBoxRadioTest.Location = New System.Drawing.Point(15, 53)
        Me.GroupBoxRadioTest.Name = "GroupBoxRadioTest"
        Me.GroupBoxRadioTest.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.GroupBoxRadioTest.Size = New System.Drawing.Size(770, 686)
        Me.GroupBoxRadioTest.TabIndex = 5
        Me.GroupBoxRadioTest.TabStop = False
        Me.GroupBoxRadioTest.Text = "Radio test"
        '
        'LabelRadioDiagDescription
        '
        Me.LabelRadioDiagDescription.AutoSize = True
        Me.LabelRadioDiagDescription.Location = New System.Drawing.Point(6, 132)
        Me.LabelRadioDiagDescription.Name = "LabelRadioDiagDescription"
        Me.LabelRadioDiagDescription.Size = New System.Drawing.Size(265, 91)
        Me.LabelRadioDiagDescription.TabIndex = 14
        Me.LabelRadioDiagDescription.Text = resources.GetString("LabelRadioDiagDescription.Text")
        '
        'TableLayoutPanelRadioTestDisplay
        '
        Me.TableLayoutPanelRadioTestDisplay.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanelRadioTestDisplay.ColumnCount = 10
        Me.TableLayoutPanelRadioTestDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 113.0!))
        Me.TableLayoutPanelRadioTestDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 69.0!))
        Me.TableLayoutPanelRadioTestDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPanelRadioTestDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanelRadioTestDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanelRadioTestDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanelRadioTestDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanelRadioTestDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanelRadioTestDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanelRadioTestDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanelRadioTestDisplay.Controls.Add(Me.LabelLossValue, 9, 0)
        Me.TableLayoutPanelRadioTestDisplay.Controls.Add(Me.LabelChannel, 0, 0)
        Me.TableLayoutPanelRadioTestDisplay.Controls.Add(Me.LabelLoss, 8, 0)
        Me.TableLayoutPanelRadioTestDisplay.Controls.Add(Me.LabelChannelValue, 1, 0)
        Me.TableLayoutPanelRadioTestDisplay.Controls.Add(Me.LabelMinValue, 7, 0)
        Me.TableLayoutPanelRadioTestDisplay.Controls.Add(Me.LabelQ, 4, 0)
        Me.TableLayoutPanelRadioTestDisplay.Controls.Add(Me.LabelMin, 6, 0)
        Me.TableLayoutPanelRadioTestDisplay.Controls.Add(Me.LabelQValue, 5, 0)
        Me.TableLayoutPanelRadioTestDisplay.Controls.Add(Me.LabelCounter, 2, 0)
        Me.TableLayoutPanelRadioTestDisplay.Controls.Add(Me.LabelPacketCounterValue, 3, 0)
        Me.TableLayoutPanelRadioTestDisplay.Location = New System.Drawing.Point(6, 65)
        Me.TableLayoutPanelRadioTestDisplay.Name = "TableLayoutPanelRadioTestDisplay"
        Me.TableLayoutPanelRadioTestDisplay.RowCount = 1
        Me.TableLayoutPanelRadioTestDisplay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelRadioTestDisplay.Size = New System.Drawing.Size(758, 52)
        Me.TableLayoutPanelRadioTestDisplay.TabIndex = 11
        '
        'LabelLossValue
        '
        Me.LabelLossValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelLossValue.AutoSize = True
        Me.LabelLossValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLossValue.Location = New System.Drawing.Point(682, 13)
        Me.LabelLossValue.Name = "LabelLossValue"
        Me.LabelLossValue.Size = New System.Drawing.Size(47, 25)
        Me.LabelLossValue.TabIndex = 21
        Me.LabelLossValue.Text = "N/A"
        '
        'LabelChannel
        '
        Me.LabelChannel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelChannel.AutoSize = True
        Me.LabelChannel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelChannel.Location = New System.Drawing.Point(5, 13)
        Me.LabelChannel.Name = "LabelChannel"
        Me.LabelChannel.Size = New System.Drawing.Size(106, 25)
        Me.LabelChannel.TabIndex = 14
        Me.LabelChannel.Text = "Channel: "
        '
        'LabelLoss
        '
        Me.LabelLoss.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelLoss.AutoSize = True
        Me.LabelLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLoss.Location = New System.Drawing.Point(605, 13)
        Me.LabelLoss.Name = "LabelLoss"
        Me.LabelLoss.Size = New System.Drawing.Size(69, 25)
        Me.LabelLoss.TabIndex = 20
        Me.LabelLoss.Text = "Loss:"
        '
        'LabelChannelValue
        '
        Me.LabelChannelValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelChannelValue.AutoSize = True
        Me.LabelChannelValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelChannelValue.Location = New System.Drawing.Point(120, 13)
        Me.LabelChannelValue.Name = "LabelChannelValue"
        Me.LabelChannelValue.Size = New System.Drawing.Size(47, 25)
        Me.LabelChannelValue.TabIndex = 15
        Me.LabelChannelValue.Text = "N/A"
        '
        'LabelMinValue
        '
        Me.LabelMinValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelMinValue.AutoSize = True
        Me.LabelMinValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMinValue.Location = New System.Drawing.Point(533, 13)
        Me.LabelMinValue.Name = "LabelMinValue"
        Me.LabelMinValue.Size = New System.Drawing.Size(47, 25)
        Me.LabelMinValue.TabIndex = 19
        Me.LabelMinValue.Text = "N/A"
        '
        'LabelQ
        '
        Me.LabelQ.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelQ.AutoSize = True
        Me.LabelQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelQ.Location = New System.Drawing.Point(343, 13)
        Me.LabelQ.Name = "LabelQ"
        Me.LabelQ.Size = New System.Drawing.Size(36, 25)
        Me.LabelQ.TabIndex = 16
        Me.LabelQ.Text = "Q:"
        '
        'LabelMin
        '
        Me.LabelMin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelMin.AutoSize = True
        Me.LabelMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMin.Location = New System.Drawing.Point(461, 13)
        Me.LabelMin.Name = "LabelMin"
        Me.LabelMin.Size = New System.Drawing.Size(57, 25)
        Me.LabelMin.TabIndex = 18
        Me.LabelMin.Text = "Min:"
        '
        'LabelQValue
        '
        Me.LabelQValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelQValue.AutoSize = True
        Me.LabelQValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelQValue.Location = New System.Drawing.Point(389, 13)
        Me.LabelQValue.Name = "LabelQValue"
        Me.LabelQValue.Size = New System.Drawing.Size(47, 25)
        Me.LabelQValue.TabIndex = 17
        Me.LabelQValue.Text = "N/A"
        '
        'LabelCounter
        '
        Me.LabelCounter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelCounter.AutoSize = True
        Me.LabelCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCounter.Location = New System.Drawing.Point(191, 13)
        Me.LabelCounter.Name = "LabelCounter"
        Me.LabelCounter.Size = New System.Drawing.Size(64, 25)
        Me.LabelCounter.TabIndex = 14
        Me.LabelCounter.Text = "TCtr:"
        '
        'LabelPacketCounterValue
        '
        Me.LabelPacketCounterValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPacketCounterValue.AutoSize = True
        Me.LabelPacketCounterValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPacketCounterValue.Location = New System.Drawing.Point(266, 13)
        Me.LabelPacketCounterValue.Name = "LabelPacketCounterValue"
        Me.LabelPacketCounterValue.Size = New System.Drawing.Size(47, 25)
        Me.LabelPacketCounterValue.TabIndex = 15
        Me.LabelPacketCounterValue.Text = "N/A"
        '
        'GroupBoxLogging
        '
        Me.GroupBoxLogging.AutoSize = True
        Me.GroupBoxLogging.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxLogging.Controls.Add(Me.FlowLayoutPanelLogging)
        Me.GroupBoxLogging.Location = New System.Drawing.Point(6, 237)
        Me.GroupBoxLogging.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.GroupBoxLogging.Name = "GroupBoxLogging"
        Me.GroupBoxLogging.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.GroupBoxLogging.Size = New System.Drawing.Size(758, 436)
        Me.GroupBoxLogging.TabIndex = 13
        Me.GroupBoxLogging.TabStop = False
        Me.GroupBoxLogging.Text = "Logging"
        '
        'FlowLayoutPanelLogging
        '
        Me.FlowLayoutPanelLogging.AutoSize = True
        Me.FlowLayoutPanelLogging.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelLogging.Controls.Add(Me.TableLayoutPanelLoggingMode)
        Me.FlowLayoutPanelLogging.Controls.Add(Me.TableLayoutPanelLogTimePeriod)
        Me.FlowLayoutPanelLogging.Controls.Add(Me.TableLayoutPanelLogFolder)
        Me.FlowLayoutPanelLogging.Controls.Add(Me.TableLayoutPanelLogBrowser)
        Me.FlowLayoutPanelLogging.Controls.Add(Me.PanelChart)
        Me.FlowLayoutPanelLogging.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelLogging.Location = New System.Drawing.Point(8, 16)
        Me.FlowLayoutPanelLogging.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.FlowLayoutPanelLogging.Name = "FlowLayoutPanelLogging"
        Me.FlowLayoutPanelLogging.Size = New System.Drawing.Size(744, 407)
        Me.FlowLayoutPanelLogging.TabIndex = 19
        '
        'TableLayoutPanelLoggingMode
        '
        Me.TableLayoutPanelLoggingMode.ColumnCount = 3
        Me.TableLayoutPanelLoggingMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.32599!))
        Me.TableLayoutPanelLoggingMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 61.67401!))
        Me.TableLayoutPanelLoggingMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 174.0!))
        Me.TableLayoutPanelLoggingMode.Controls.Add(Me.LabelLoggingMode, 0, 0)
        Me.TableLayoutPanelLoggingMode.Controls.Add(Me.ComboBoxLoggingMode, 1, 0)
        Me.TableLayoutPanelLoggingMode.Controls.Add(Me.ButtonToggleLogging, 2, 0)
        Me.TableLayoutPanelLoggingMode.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelLoggingMode.Name = "TableLayoutPanelLoggingMode"
        Me.TableLayoutPanelLoggingMode.RowCount = 1
        Me.TableLayoutPanelLoggingMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelLoggingMode.Size = New System.Drawing.Size(391, 32)
        Me.TableLayoutPanelLoggingMode.TabIndex = 17
        '
        'LabelLoggingMode
        '
        Me.LabelLoggingMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelLoggingMode.AutoSize = True
        Me.LabelLoggingMode.Location = New System.Drawing.Point(3, 9)
        Me.LabelLoggingMode.Name = "LabelLoggingMode"
        Me.LabelLoggingMode.Size = New System.Drawing.Size(74, 13)
        Me.LabelLoggingMode.TabIndex = 10
        Me.LabelLoggingMode.Text = "Logging mode"
        '
        'ComboBoxLoggingMode
        '
        Me.ComboBoxLoggingMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxLoggingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLoggingMode.FormattingEnabled = True
        Me.ComboBoxLoggingMode.Items.AddRange(New Object() {"Live-log", "File log", "Live and File Log", "Log Analysis"})
        Me.ComboBoxLoggingMode.Location = New System.Drawing.Point(86, 5)
        Me.ComboBoxLoggingMode.Name = "ComboBoxLoggingMode"
        Me.ComboBoxLoggingMode.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxLoggingMode.TabIndex = 9
        '
        'ButtonToggleLogging
        '
        Me.ButtonToggleLogging.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonToggleLogging.BackColor = System.Drawing.Color.Green
        Me.ButtonToggleLogging.Location = New System.Drawing.Point(219, 3)
        Me.ButtonToggleLogging.Name = "ButtonToggleLogging"
        Me.ButtonToggleLogging.Size = New System.Drawing.Size(155, 26)
        Me.ButtonToggleLogging.TabIndex = 8
        Me.ButtonToggleLogging.Text = "Logging OFF"
        Me.ButtonToggleLogging.UseVisualStyleBackColor = False
        '
        'TableLayoutPanelLogTimePeriod
        '
        Me.TableLayoutPanelLogTimePeriod.ColumnCount = 2
        Me.TableLayoutPanelLogTimePeriod.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.58779!))
        Me.TableLayoutPanelLogTimePeriod.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.41222!))
        Me.TableLayoutPanelLogTimePeriod.Controls.Add(Me.LabelTimePeriod, 0, 0)
        Me.TableLayoutPanelLogTimePeriod.Controls.Add(Me.ComboBoxTimePeriod, 1, 0)
        Me.TableLayoutPanelLogTimePeriod.Location = New System.Drawing.Point(3, 41)
        Me.TableLayoutPanelLogTimePeriod.Name = "TableLayoutPanelLogTimePeriod"
        Me.TableLayoutPanelLogTimePeriod.RowCount = 1
        Me.TableLayoutPanelLogTimePeriod.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelLogTimePeriod.Size = New System.Drawing.Size(262, 31)
        Me.TableLayoutPanelLogTimePeriod.TabIndex = 16
        '
        'LabelTimePeriod
        '
        Me.LabelTimePeriod.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelTimePeriod.AutoSize = True
        Me.LabelTimePeriod.Location = New System.Drawing.Point(3, 9)
        Me.LabelTimePeriod.Name = "LabelTimePeriod"
        Me.LabelTimePeriod.Size = New System.Drawing.Size(69, 13)
        Me.LabelTimePeriod.TabIndex = 3
        Me.LabelTimePeriod.Text = "File Time limit"
        '
        'ComboBoxTimePeriod
        '
        Me.ComboBoxTimePeriod.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxTimePeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTimePeriod.FormattingEnabled = True
        Me.ComboBoxTimePeriod.Items.AddRange(New Object() {"1 hour", "4 hours"})
        Me.ComboBoxTimePeriod.Location = New System.Drawing.Point(91, 5)
        Me.ComboBoxTimePeriod.Name = "ComboBoxTimePeriod"
        Me.ComboBoxTimePeriod.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxTimePeriod.TabIndex = 4
        '
        'TableLayoutPanelLogFolder
        '
        Me.TableLayoutPanelLogFolder.ColumnCount = 3
        Me.TableLayoutPanelLogFolder.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.33068!))
        Me.TableLayoutPanelLogFolder.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 82.66932!))
        Me.TableLayoutPanelLogFolder.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanelLogFolder.Controls.Add(Me.LabelLogFolder, 0, 0)
        Me.TableLayoutPanelLogFolder.Controls.Add(Me.TextBoxFolderPath, 1, 0)
        Me.TableLayoutPanelLogFolder.Controls.Add(Me.ButtonBrowse, 2, 0)
        Me.TableLayoutPanelLogFolder.Location = New System.Drawing.Point(3, 78)
        Me.TableLayoutPanelLogFolder.Name = "TableLayoutPanelLogFolder"
        Me.TableLayoutPanelLogFolder.RowCount = 1
        Me.TableLayoutPanelLogFolder.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelLogFolder.Size = New System.Drawing.Size(598, 30)
        Me.TableLayoutPanelLogFolder.TabIndex = 14
        '
        'LabelLogFolder
        '
        Me.LabelLogFolder.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelLogFolder.AutoSize = True
        Me.LabelLogFolder.Location = New System.Drawing.Point(3, 8)
        Me.LabelLogFolder.Name = "LabelLogFolder"
        Me.LabelLogFolder.Size = New System.Drawing.Size(36, 13)
        Me.LabelLogFolder.TabIndex = 0
        Me.LabelLogFolder.Text = "Folder"
        '
        'TextBoxFolderPath
        '
        Me.TextBoxFolderPath.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxFolderPath.Location = New System.Drawing.Point(89, 5)
        Me.TextBoxFolderPath.Name = "TextBoxFolderPath"
        Me.TextBoxFolderPath.Size = New System.Drawing.Size(404, 20)
        Me.TextBoxFolderPath.TabIndex = 1
        '
        'ButtonBrowse
        '
        Me.ButtonBrowse.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonBrowse.Location = New System.Drawing.Point(499, 3)
        Me.ButtonBrowse.Name = "ButtonBrowse"
        Me.ButtonBrowse.Size = New System.Drawing.Size(75, 23)
        Me.ButtonBrowse.TabIndex = 2
        Me.ButtonBrowse.Text = "Browse"
        Me.ButtonBrowse.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelLogBrowser
        '
        Me.TableLayoutPanelLogBrowser.ColumnCount = 3
        Me.TableLayoutPanelLogBrowser.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.13147!))
        Me.TableLayoutPanelLogBrowser.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 82.86852!))
        Me.TableLayoutPanelLogBrowser.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanelLogBrowser.Controls.Add(Me.LabelLogBrowser, 0, 0)
        Me.TableLayoutPanelLogBrowser.Controls.Add(Me.ButtonRefreshLogBrowser, 2, 0)
        Me.TableLayoutPanelLogBrowser.Controls.Add(Me.ComboBoxLogBrowser, 1, 0)
        Me.TableLayoutPanelLogBrowser.Location = New System.Drawing.Point(3, 114)
        Me.TableLayoutPanelLogBrowser.Name = "TableLayoutPanelLogBrowser"
        Me.TableLayoutPanelLogBrowser.RowCount = 1
        Me.TableLayoutPanelLogBrowser.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanelLogBrowser.Size = New System.Drawing.Size(598, 35)
        Me.TableLayoutPanelLogBrowser.TabIndex = 15
        '
        'LabelLogBrowser
        '
        Me.LabelLogBrowser.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelLogBrowser.AutoSize = True
        Me.LabelLogBrowser.Location = New System.Drawing.Point(3, 11)
        Me.LabelLogBrowser.Name = "LabelLogBrowser"
        Me.LabelLogBrowser.Size = New System.Drawing.Size(65, 13)
        Me.LabelLogBrowser.TabIndex = 11
        Me.LabelLogBrowser.Text = "Log browser"
        '
        'ButtonRefreshLogBrowser
        '
        Me.ButtonRefreshLogBrowser.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonRefreshLogBrowser.Location = New System.Drawing.Point(499, 6)
        Me.ButtonRefreshLogBrowser.Name = "ButtonRefreshLogBrowser"
        Me.ButtonRefreshLogBrowser.Size = New System.Drawing.Size(75, 23)
        Me.ButtonRefreshLogBrowser.TabIndex = 13
        Me.ButtonRefreshLogBrowser.Text = "Refresh"
        Me.ButtonRefreshLogBrowser.UseVisualStyleBackColor = True
        '
        'ComboBoxLogBrowser
        '
        Me.ComboBoxLogBrowser.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxLogBrowser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLogBrowser.FormattingEnabled = True
        Me.ComboBoxLogBrowser.Location = New System.Drawing.Point(88, 7)
        Me.ComboBoxLogBrowser.Name = "ComboBoxLogBrowser"
        Me.ComboBoxLogBrowser.Size = New System.Drawing.Size(405, 21)
        Me.ComboBoxLogBrowser.TabIndex = 12
        '
        'PanelChart
        '
        Me.PanelChart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelChart.Controls.Add(Me.CartesianChartPacketLoss)
        Me.PanelChart.Location = New System.Drawing.Point(3, 155)
        Me.PanelChart.Name = "PanelChart"
        Me.PanelChart.Size = New System.Drawing.Size(738, 249)
        Me.PanelChart.TabIndex = 18
        '
        'CartesianChartPacketLoss
        '
        Me.CartesianChartPacketLoss.ContextMenuStrip = Me.ContextMenuStripPlotSave
        Me.CartesianChartPacketLoss.Location = New System.Drawing.Point(6, 7)
        Me.CartesianChartPacketLoss.Name = "CartesianChartPacketLoss"
        Me.CartesianChartPacketLoss.Size = New System.Drawing.Size(720, 235)
        Me.CartesianChartPacketLoss.TabIndex = 6
        Me.CartesianChartPacketLoss.Text = "Packet loss history"
        '
        'ContextMenuStripPlotSave
        '
        Me.ContextMenuStripPlotSave.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemSaveAsImage, Me.ToolStripMenuItemClearData})
        Me.ContextMenuStripPlotSave.Name = "ContextMenuStripPlotSave"
        Me.ContextMenuStripPlotSave.Size = New System.Drawing.Size(151, 48)
        '
        'ToolStripMenuItemSaveAsImage
        '
        Me.ToolStripMenuItemSaveAsImage.Image = My.Resources.Resources.Save_16x_24
        Me.ToolStripMenuItemSaveAsImage.Name = "ToolStripMenuItemSaveAsImage"
        Me.ToolStripMenuItemSaveAsImage.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripMenuItemSaveAsImage.Text = "Save As Image"
        '
        'ToolStripMenuItemClearData
        '
        Me.ToolStripMenuItemClearData.Image = My.Resources.Resources.DeleteTable_16x_24
        Me.ToolStripMenuItemClearData.Name = "ToolStripMenuItemClearData"
        Me.ToolStripMenuItemClearData.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripMenuItemClearData.Text = "Clear data"
        '
        'LabelPartnerAddress
        '
        Me.LabelPartnerAddress.AutoSize = True
        Me.LabelPartnerAddress.Location = New System.Drawing.Point(6, 31)
        Me.LabelPartnerAddress.Name = "LabelPartnerAddress"
        Me.LabelPartnerAddress.Size = New System.Drawing.Size(82, 13)
        Me.LabelPartnerAddress.TabIndex = 4
        Me.LabelPartnerAddress.Text = "Partner Address"
        '
        'ButtonStartRadioTest
        '
        Me.ButtonStartRadioTest.Location = New System.Drawing.Point(210, 26)
        Me.ButtonStartRadioTest.Name = "ButtonStartRadioTest"
        Me.ButtonStartRadioTest.Size = New System.Drawing.Size(107, 23)
        Me.ButtonStartRadioTest.TabIndex = 2
        Me.ButtonStartRadioTest.Text = "Start Radio Test"
        Me.ButtonStartRadioTest.UseVisualStyleBackColor = True
        '
        'NumericUpDownPartnerAddress
        '
        Me.NumericUpDownPartnerAddress.Location = New System.Drawing.Point(104, 29)
        Me.NumericUpDownPartnerAddress.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDownPartnerAddress.Name = "NumericUpDownPartnerAddress"
        Me.NumericUpDownPartnerAddress.Size = New System.Drawing.Size(83, 20)
        Me.NumericUpDownPartnerAddress.TabIndex = 3
        Me.NumericUpDownPartnerAddress.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'ButtonStopRadioTest
        '
        Me.ButtonStopRadioTest.Location = New System.Drawing.Point(323, 26)
        Me.ButtonStopRadioTest.Name = "ButtonStopRadioTest"
        Me.ButtonStopRadioTest.Size = New System.Drawing.Size(107, 23)
        Me.ButtonStopRadioTest.TabIndex = 2
        Me.ButtonStopRadioTest.Text = "Stop Radio Test"
        Me.ButtonStopRadioTest.UseVisualStyleBackColor = True
        '
        'LabelDeviceTypeValue
        '
        Me.LabelDeviceTypeValue.AutoSize = True
        Me.LabelDeviceTypeValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDeviceTypeValue.Location = New System.Drawing.Point(85, 20)
        Me.LabelDeviceTypeValue.Name = "LabelDeviceTypeValue"
        Me.LabelDeviceTypeValue.Size = New System.Drawing.Size(80, 13)
        Me.LabelDeviceTypeValue.TabIndex = 1
        Me.LabelDeviceTypeValue.Text = "DATAEAGLE"
        '
        'LabelDeviceType
        '
        Me.LabelDeviceType.AutoSize = True
        Me.LabelDeviceType.Location = New System.Drawing.Point(12, 20)
        Me.LabelDeviceType.Name = "LabelDeviceType"
        Me.LabelDeviceType.Size = New System.Drawing.Size(67, 13)
        Me.LabelDeviceType.TabIndex = 0
        Me.LabelDeviceType.Text = "Device type:"
        '
        'LabelDiagStatus
        '
        Me.LabelDiagStatus.AutoSize = True
        Me.LabelDiagStatus.Location = New System.Drawing.Point(283, 18)
        Me.LabelDiagStatus.Name = "LabelDiagStatus"
        Me.LabelDiagStatus.Size = New System.Drawing.Size(237, 13)
        Me.LabelDiagStatus.TabIndex = 10
        Me.LabelDiagStatus.Text = "Please select a COM Port to activate diagnostics"
        '
        'FormRadioDiagnostics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(804, 796)
        Me.Controls.Add(Me.LabelDiagStatus)
        Me.Controls.Add(Me.PanelRadioDiagnostics)
        Me.Controls.Add(Me.ComboBoxCOMPort)
        Me.Controls.Add(Me.L_COM_Port)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormRadioDiagnostics"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Radio Diagnostics"
        Me.PanelRadioDiagnostics.ResumeLayout(False)
        Me.PanelRadioDiagnostics.PerformLayout()
        Me.GroupBoxRadioTest.ResumeLayout(False)
        Me.GroupBoxRadioTest.PerformLayout()
        Me.TableLayoutPanelRadioTestDisplay.ResumeLayout(False)
        Me.TableLayoutPanelRadioTestDisplay.PerformLayout()
        Me.GroupBoxLogging.ResumeLayout(False)
        Me.GroupBoxLogging.PerformLayout()
        Me.FlowLayoutPanelLogging.ResumeLayout(False)
        Me.TableLayoutPanelLoggingMode.ResumeLayout(False)
        Me.TableLayoutPanelLoggingMode.PerformLayout()
        Me.TableLayoutPanelLogTimePeriod.ResumeLayout(False)
        Me.TableLayoutPanelLogTimePeriod.PerformLayout()
        Me.TableLayoutPanelLogFolder.ResumeLayout(False)
        Me.TableLayoutPanelLogFolder.PerformLayout()
        Me.TableLayoutPanelLogBrowser.ResumeLayout(False)
        Me.TableLayoutPanelLogBrowser.PerformLayout()
        Me.PanelChart.ResumeLayout(False)
        Me.ContextMenuStripPlotSave.ResumeLayout(False)
        CType(Me.NumericUpDownPartnerAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBoxCOMPort As System.Windows.Forms.ComboBox
    Friend WithEvents L_COM_Port As System.Windows.Forms.Label
    Friend WithEvents PanelRadioDiagnostics As System.Windows.Forms.Panel
    Friend WithEvents LabelDeviceTypeValue As System.Windows.Forms.Label
    Friend WithEvents LabelDeviceType As System.Windows.Forms.Label
    Friend WithEvents LabelDiagStatus As System.Windows.Forms.Label
    Friend WithEvents ButtonStopRadioTest As System.Windows.Forms.Button
    Friend WithEvents ButtonStartRadioTest As System.Windows.Forms.Button
    Friend WithEvents GroupBoxRadioTest As System.Windows.Forms.GroupBox
    Friend WithEvents LabelPartnerAddress As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPartnerAddress As System.Windows.Forms.NumericUpDown
    Friend WithEvents CartesianChartPacketLoss As LiveCharts.WinForms.CartesianChart
    Friend WithEvents ButtonToggleLogging As System.Windows.Forms.Button
    Friend WithEvents ButtonBrowse As System.Windows.Forms.Button
    Friend WithEvents TextBoxFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents LabelLogFolder As System.Windows.Forms.Label
    Friend WithEvents LabelLossValue As System.Windows.Forms.Label
    Friend WithEvents LabelLoss As System.Windows.Forms.Label
    Friend WithEvents LabelMinValue As System.Windows.Forms.Label
    Friend WithEvents LabelMin As System.Windows.Forms.Label
    Friend WithEvents LabelQValue As System.Windows.Forms.Label
    Friend WithEvents LabelQ As System.Windows.Forms.Label
    Friend WithEvents LabelChannelValue As System.Windows.Forms.Label
    Friend WithEvents LabelChannel As System.Windows.Forms.Label
    Friend WithEvents LabelLoggingMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxLoggingMode As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxTimePeriod As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTimePeriod As System.Windows.Forms.Label
    Friend WithEvents ButtonRefreshLogBrowser As System.Windows.Forms.Button
    Friend WithEvents ComboBoxLogBrowser As System.Windows.Forms.ComboBox
    Friend WithEvents LabelLogBrowser As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanelLoggingMode As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelLogTimePeriod As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelLogBrowser As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelLogFolder As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelRadioTestDisplay As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanelLogging As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PanelChart As System.Windows.Forms.Panel
    Friend WithEvents LabelCounter As System.Windows.Forms.Label
    Friend WithEvents LabelPacketCounterValue As System.Windows.Forms.Label
    Friend WithEvents ToolTipRadioDiagnostics As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBoxLogging As System.Windows.Forms.GroupBox
    Friend WithEvents LabelRadioDiagDescription As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStripPlotSave As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemSaveAsImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerChartUpdate As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItemClearData As System.Windows.Forms.ToolStripMenuItem
End Class
