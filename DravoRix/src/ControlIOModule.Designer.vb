<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlIOModule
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
        Me.GroupBoxIOModule = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanelIOModule = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelFailSafeMessage = New System.Windows.Forms.Label()
        Me.LabelIOModuleType = New System.Windows.Forms.Label()
        Me.LabelFailsafeTimeout = New System.Windows.Forms.Label()
        Me.NumericUpDownFailsafeTimeout = New System.Windows.Forms.NumericUpDown()
        Me.LabelModuleName = New System.Windows.Forms.Label()
        Me.LabelModuleType = New System.Windows.Forms.Label()
        Me.ComboBoxModuleType = New System.Windows.Forms.ComboBox()
        Me.GroupBoxIOModule.SuspendLayout()
        Me.TableLayoutPanelIOModule.SuspendLayout()
        CType(Me.NumericUpDownFailsafeTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxIOModule
        '
        Me.GroupBoxIOModule.Controls.Add(Me.TableLayoutPanelIOModule)
        Me.GroupBoxIOModule.Location = New System.Drawing.Point(4, 4)
        Me.GroupBoxIOModule.Name = "GroupBoxIOModule"
        Me.GroupBoxIOModule.Size = New System.Drawing.Size(470, 175)
        Me.GroupBoxIOModule.TabIndex = 0
        Me.GroupBoxIOModule.TabStop = False
        Me.GroupBoxIOModule.Text = "IO Module Configuration"
        '
        'TableLayoutPanelIOModule
        '
        Me.TableLayoutPanelIOModule.ColumnCount = 2
        Me.TableLayoutPanelIOModule.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.44444!))
        Me.TableLayoutPanelIOModule.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.55556!))
        Me.TableLayoutPanelIOModule.Controls.Add(Me.LabelIOModuleType, 0, 0)
        Me.TableLayoutPanelIOModule.Controls.Add(Me.LabelModuleName, 1, 0)
        Me.TableLayoutPanelIOModule.Controls.Add(Me.LabelModuleType, 0, 1)
        Me.TableLayoutPanelIOModule.Controls.Add(Me.ComboBoxModuleType, 1, 1)
        Me.TableLayoutPanelIOModule.Controls.Add(Me.NumericUpDownFailsafeTimeout, 1, 2)
        Me.TableLayoutPanelIOModule.Controls.Add(Me.LabelFailSafeMessage, 1, 3)
        Me.TableLayoutPanelIOModule.Controls.Add(Me.LabelFailsafeTimeout, 0, 2)
        Me.TableLayoutPanelIOModule.Location = New System.Drawing.Point(6, 29)
        Me.TableLayoutPanelIOModule.Name = "TableLayoutPanelIOModule"
        Me.TableLayoutPanelIOModule.RowCount = 4
        Me.TableLayoutPanelIOModule.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelIOModule.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelIOModule.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelIOModule.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelIOModule.Size = New System.Drawing.Size(450, 132)
        Me.TableLayoutPanelIOModule.TabIndex = 1
        '
        'LabelFailSafeMessage
        '
        Me.LabelFailSafeMessage.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelFailSafeMessage.AutoSize = True
        Me.LabelFailSafeMessage.Location = New System.Drawing.Point(148, 102)
        Me.LabelFailSafeMessage.Name = "LabelFailSafeMessage"
        Me.LabelFailSafeMessage.Size = New System.Drawing.Size(231, 26)
        Me.LabelFailSafeMessage.TabIndex = 115
        Me.LabelFailSafeMessage.Text = "Failsafe timeout to set digital outputs to logical 0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Value 0 x 50ms = disabled"
        '
        'LabelIOModuleType
        '
        Me.LabelIOModuleType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelIOModuleType.AutoSize = True
        Me.LabelIOModuleType.Location = New System.Drawing.Point(3, 10)
        Me.LabelIOModuleType.Name = "LabelIOModuleType"
        Me.LabelIOModuleType.Size = New System.Drawing.Size(56, 13)
        Me.LabelIOModuleType.TabIndex = 0
        Me.LabelIOModuleType.Text = "IO Module"
        '
        'LabelFailsafeTimeout
        '
        Me.LabelFailsafeTimeout.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelFailsafeTimeout.AutoSize = True
        Me.LabelFailsafeTimeout.Location = New System.Drawing.Point(3, 76)
        Me.LabelFailsafeTimeout.Name = "LabelFailsafeTimeout"
        Me.LabelFailsafeTimeout.Size = New System.Drawing.Size(134, 13)
        Me.LabelFailsafeTimeout.TabIndex = 113
        Me.LabelFailsafeTimeout.Text = "Failsafe timeout ( x 100ms):"
        '
        'NumericUpDownFailsafeTimeout
        '
        Me.NumericUpDownFailsafeTimeout.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownFailsafeTimeout.Location = New System.Drawing.Point(148, 72)
        Me.NumericUpDownFailsafeTimeout.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDownFailsafeTimeout.Name = "NumericUpDownFailsafeTimeout"
        Me.NumericUpDownFailsafeTimeout.Size = New System.Drawing.Size(101, 20)
        Me.NumericUpDownFailsafeTimeout.TabIndex = 112
        '
        'LabelModuleName
        '
        Me.LabelModuleName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelModuleName.AutoSize = True
        Me.LabelModuleName.Location = New System.Drawing.Point(148, 10)
        Me.LabelModuleName.Name = "LabelModuleName"
        Me.LabelModuleName.Size = New System.Drawing.Size(124, 13)
        Me.LabelModuleName.TabIndex = 2
        Me.LabelModuleName.Text = "OBDALIX X-treme IO"
        '
        'LabelModuleType
        '
        Me.LabelModuleType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelModuleType.AutoSize = True
        Me.LabelModuleType.Location = New System.Drawing.Point(3, 43)
        Me.LabelModuleType.Name = "LabelModuleType"
        Me.LabelModuleType.Size = New System.Drawing.Size(69, 13)
        Me.LabelModuleType.TabIndex = 4
        Me.LabelModuleType.Text = "Module Type"
        '
        'ComboBoxModuleType
        '
        Me.ComboBoxModuleType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxModuleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxModuleType.FormattingEnabled = True
        Me.ComboBoxModuleType.Items.AddRange(New Object() {"20 - 4 x Digital IN", "21 - 4 x Digital OUT", "22 - 4 x Digital IN/OUT", "23 - 8 x Digital IN", "24 - 8 x Digital OUT", "25 - 8 x Digital IN/OUT", "26 - Reserved", "27 - 4 x Digital Counters", "28 - 8 x Digital Counters", "29 - Reserved", "30 - 8 x Analog IN (0-10V)", "31 - 8 x Analog IN (4-20mA)", "32 - 4 x Analog IN (0-10V)", "33 - 4 x Analog IN (4-20mA)", "34 - 4 x Analog OUT (0-10V)", "35 - 4 x Analog OUT (4-20mA)", "36 - 4 x Analog IN/OUT (0-10V)", "37 - 4 x Analog IN/OUT (4-20mA)", "38 - Reserved"})
        Me.ComboBoxModuleType.Location = New System.Drawing.Point(148, 39)
        Me.ComboBoxModuleType.Name = "ComboBoxModuleType"
        Me.ComboBoxModuleType.Size = New System.Drawing.Size(222, 21)
        Me.ComboBoxModuleType.TabIndex = 5
        '
        'ControlIOModule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxIOModule)
        Me.Name = "ControlIOModule"
        Me.Size = New System.Drawing.Size(480, 185)
        Me.GroupBoxIOModule.ResumeLayout(False)
        Me.TableLayoutPanelIOModule.ResumeLayout(False)
        Me.TableLayoutPanelIOModule.PerformLayout()
        CType(Me.NumericUpDownFailsafeTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxIOModule As GroupBox
    Friend WithEvents TableLayoutPanelIOModule As TableLayoutPanel
    Friend WithEvents LabelIOModuleType As Label
    Friend WithEvents LabelModuleName As Label
    Friend WithEvents LabelModuleType As Label
    Friend WithEvents ComboBoxModuleType As ComboBox
    Friend WithEvents LabelFailSafeMessage As Label
    Friend WithEvents LabelFailsafeTimeout As Label
    Friend WithEvents NumericUpDownFailsafeTimeout As NumericUpDown
End Class
