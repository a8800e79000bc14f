<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlAmberWireless
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.GroupBoxAmberWireless = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBoxRadioChannel = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxHFPowerLevel = New System.Windows.Forms.ComboBox()
        Me.ComboBoxHFRate = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelHFRateInformation = New System.Windows.Forms.Label()
        Me.NumericUpDownHFRetries = New System.Windows.Forms.NumericUpDown()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelHFRetries = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelHFRetries = New System.Windows.Forms.Label()
        Me.GroupBoxAmberWireless.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.NumericUpDownHFRetries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanelHFRetries.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxAmberWireless
        '
        Me.GroupBoxAmberWireless.AutoSize = True
        Me.GroupBoxAmberWireless.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxAmberWireless.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBoxAmberWireless.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxAmberWireless.Name = "GroupBoxAmberWireless"
        Me.GroupBoxAmberWireless.Size = New System.Drawing.Size(433, 179)
        Me.GroupBoxAmberWireless.TabIndex = 0
        Me.GroupBoxAmberWireless.TabStop = False
        Me.GroupBoxAmberWireless.Text = "869/915 MHz"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.5896!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 73.41041!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ComboBoxRadioChannel, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 105)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(346, 33)
        Me.TableLayoutPanel2.TabIndex = 51
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Radiochannel:"
        '
        'ComboBoxRadioChannel
        '
        Me.ComboBoxRadioChannel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxRadioChannel.FormattingEnabled = True
        Me.ComboBoxRadioChannel.Location = New System.Drawing.Point(95, 6)
        Me.ComboBoxRadioChannel.Name = "ComboBoxRadioChannel"
        Me.ComboBoxRadioChannel.Size = New System.Drawing.Size(245, 21)
        Me.ComboBoxRadioChannel.TabIndex = 45
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 222.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxHFPowerLevel, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxHFRate, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelHFRateInformation, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(415, 63)
        Me.TableLayoutPanel1.TabIndex = 50
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "HF Rate:"
        '
        'ComboBoxHFPowerLevel
        '
        Me.ComboBoxHFPowerLevel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxHFPowerLevel.FormattingEnabled = True
        Me.ComboBoxHFPowerLevel.Location = New System.Drawing.Point(95, 34)
        Me.ComboBoxHFPowerLevel.Name = "ComboBoxHFPowerLevel"
        Me.ComboBoxHFPowerLevel.Size = New System.Drawing.Size(95, 21)
        Me.ComboBoxHFPowerLevel.TabIndex = 49
        '
        'ComboBoxHFRate
        '
        Me.ComboBoxHFRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxHFRate.FormattingEnabled = True
        Me.ComboBoxHFRate.Location = New System.Drawing.Point(95, 3)
        Me.ComboBoxHFRate.Name = "ComboBoxHFRate"
        Me.ComboBoxHFRate.Size = New System.Drawing.Size(95, 21)
        Me.ComboBoxHFRate.TabIndex = 47
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "HF Power Level:"
        '
        'LabelHFRateInformation
        '
        Me.LabelHFRateInformation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelHFRateInformation.AutoSize = True
        Me.LabelHFRateInformation.Location = New System.Drawing.Point(196, 7)
        Me.LabelHFRateInformation.Name = "LabelHFRateInformation"
        Me.LabelHFRateInformation.Size = New System.Drawing.Size(102, 13)
        Me.LabelHFRateInformation.TabIndex = 50
        Me.LabelHFRateInformation.Text = "HF Rate Information"
        '
        'NumericUpDownHFRetries
        '
        Me.NumericUpDownHFRetries.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownHFRetries.Location = New System.Drawing.Point(95, 6)
        Me.NumericUpDownHFRetries.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDownHFRetries.Name = "NumericUpDownHFRetries"
        Me.NumericUpDownHFRetries.Size = New System.Drawing.Size(95, 20)
        Me.NumericUpDownHFRetries.TabIndex = 53
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanelHFRetries)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(6, 19)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(421, 141)
        Me.FlowLayoutPanel1.TabIndex = 54
        '
        'TableLayoutPanelHFRetries
        '
        Me.TableLayoutPanelHFRetries.ColumnCount = 2
        Me.TableLayoutPanelHFRetries.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.5896!))
        Me.TableLayoutPanelHFRetries.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 73.41041!))
        Me.TableLayoutPanelHFRetries.Controls.Add(Me.NumericUpDownHFRetries, 1, 0)
        Me.TableLayoutPanelHFRetries.Controls.Add(Me.LabelHFRetries, 0, 0)
        Me.TableLayoutPanelHFRetries.Location = New System.Drawing.Point(3, 66)
        Me.TableLayoutPanelHFRetries.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.TableLayoutPanelHFRetries.Name = "TableLayoutPanelHFRetries"
        Me.TableLayoutPanelHFRetries.RowCount = 1
        Me.TableLayoutPanelHFRetries.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelHFRetries.Size = New System.Drawing.Size(346, 33)
        Me.TableLayoutPanelHFRetries.TabIndex = 54
        '
        'LabelHFRetries
        '
        Me.LabelHFRetries.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelHFRetries.AutoSize = True
        Me.LabelHFRetries.Location = New System.Drawing.Point(3, 10)
        Me.LabelHFRetries.Name = "LabelHFRetries"
        Me.LabelHFRetries.Size = New System.Drawing.Size(60, 13)
        Me.LabelHFRetries.TabIndex = 44
        Me.LabelHFRetries.Text = "HF Retries:"
        '
        'ControlAmberWireless
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.GroupBoxAmberWireless)
        Me.Name = "ControlAmberWireless"
        Me.Size = New System.Drawing.Size(439, 185)
        Me.GroupBoxAmberWireless.ResumeLayout(False)
        Me.GroupBoxAmberWireless.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.NumericUpDownHFRetries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelHFRetries.ResumeLayout(False)
        Me.TableLayoutPanelHFRetries.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBoxAmberWireless As GroupBox
    Friend WithEvents ComboBoxRadioChannel As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ComboBoxHFRate As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents ComboBoxHFPowerLevel As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents LabelHFRateInformation As Label
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents TableLayoutPanelHFRetries As TableLayoutPanel
    Friend WithEvents NumericUpDownHFRetries As NumericUpDown
    Friend WithEvents LabelHFRetries As Label
End Class
