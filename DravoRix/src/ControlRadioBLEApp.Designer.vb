<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlRadioBLEApp
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.ComboBoxBLEApplicationBaseMode = New System.Windows.Forms.ComboBox()
        Me.LabelApplicationBaseMode = New System.Windows.Forms.Label()
        Me.LabelApplicationType = New System.Windows.Forms.Label()
        Me.ComboBoxBLEApplicationType = New System.Windows.Forms.ComboBox()
        Me.GroupBoxBLEApplicationSelection = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelInterfaceStateValue = New System.Windows.Forms.Label()
        Me.LabelApplicationStateValue = New System.Windows.Forms.Label()
        Me.LabelInterfaceState = New System.Windows.Forms.Label()
        Me.LabelApplicationState = New System.Windows.Forms.Label()
        Me.ButtonSettingsDiagnostics = New System.Windows.Forms.Button()
        Me.PanelBLEApplication = New System.Windows.Forms.Panel()
        Me.GroupBoxBLEApplicationSelection.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxBLEApplicationBaseMode
        '
        Me.ComboBoxBLEApplicationBaseMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBLEApplicationBaseMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBLEApplicationBaseMode.FormattingEnabled = True
        Me.ComboBoxBLEApplicationBaseMode.Items.AddRange(New Object() {"Scan mode", "Connect mode"})
        Me.ComboBoxBLEApplicationBaseMode.Location = New System.Drawing.Point(102, 38)
        Me.ComboBoxBLEApplicationBaseMode.Name = "ComboBoxBLEApplicationBaseMode"
        Me.ComboBoxBLEApplicationBaseMode.Size = New System.Drawing.Size(120, 21)
        Me.ComboBoxBLEApplicationBaseMode.TabIndex = 51
        '
        'LabelApplicationBaseMode
        '
        Me.LabelApplicationBaseMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelApplicationBaseMode.AutoSize = True
        Me.LabelApplicationBaseMode.Location = New System.Drawing.Point(3, 42)
        Me.LabelApplicationBaseMode.Name = "LabelApplicationBaseMode"
        Me.LabelApplicationBaseMode.Size = New System.Drawing.Size(60, 13)
        Me.LabelApplicationBaseMode.TabIndex = 49
        Me.LabelApplicationBaseMode.Text = "Base mode"
        '
        'LabelApplicationType
        '
        Me.LabelApplicationType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelApplicationType.AutoSize = True
        Me.LabelApplicationType.Location = New System.Drawing.Point(3, 9)
        Me.LabelApplicationType.Name = "LabelApplicationType"
        Me.LabelApplicationType.Size = New System.Drawing.Size(82, 13)
        Me.LabelApplicationType.TabIndex = 50
        Me.LabelApplicationType.Text = "Application type"
        '
        'ComboBoxBLEApplicationType
        '
        Me.ComboBoxBLEApplicationType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBLEApplicationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBLEApplicationType.FormattingEnabled = True
        Me.ComboBoxBLEApplicationType.Items.AddRange(New Object() {"01 - Presence detection", "02 - Scan data", "Reserved", "81 - Bluetooth LE Central", "82 - Master - Slave(s)", "Reserved", "83 - OBDALIX CMS", "Reserved", "C1 - OBDALIX Relay", "FF - Custom"})
        Me.ComboBoxBLEApplicationType.Location = New System.Drawing.Point(102, 5)
        Me.ComboBoxBLEApplicationType.Name = "ComboBoxBLEApplicationType"
        Me.ComboBoxBLEApplicationType.Size = New System.Drawing.Size(174, 21)
        Me.ComboBoxBLEApplicationType.TabIndex = 52
        '
        'GroupBoxBLEApplicationSelection
        '
        Me.GroupBoxBLEApplicationSelection.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxBLEApplicationSelection.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxBLEApplicationSelection.Name = "GroupBoxBLEApplicationSelection"
        Me.GroupBoxBLEApplicationSelection.Size = New System.Drawing.Size(807, 110)
        Me.GroupBoxBLEApplicationSelection.TabIndex = 53
        Me.GroupBoxBLEApplicationSelection.TabStop = False
        Me.GroupBoxBLEApplicationSelection.Text = "BLE Application"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.54524!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.79855!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.05187!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.22642!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.84906!))
        Me.TableLayoutPanel1.Controls.Add(Me.LabelApplicationType, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxBLEApplicationBaseMode, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelApplicationBaseMode, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxBLEApplicationType, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInterfaceStateValue, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelApplicationStateValue, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInterfaceState, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelApplicationState, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonSettingsDiagnostics, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 29)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 47.22222!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 52.77778!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(795, 67)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'LabelInterfaceStateValue
        '
        Me.LabelInterfaceStateValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelInterfaceStateValue.AutoSize = True
        Me.LabelInterfaceStateValue.Location = New System.Drawing.Point(671, 9)
        Me.LabelInterfaceStateValue.Name = "LabelInterfaceStateValue"
        Me.LabelInterfaceStateValue.Size = New System.Drawing.Size(27, 13)
        Me.LabelInterfaceStateValue.TabIndex = 55
        Me.LabelInterfaceStateValue.Text = "N/A"
        '
        'LabelApplicationStateValue
        '
        Me.LabelApplicationStateValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelApplicationStateValue.AutoSize = True
        Me.LabelApplicationStateValue.Location = New System.Drawing.Point(671, 42)
        Me.LabelApplicationStateValue.Name = "LabelApplicationStateValue"
        Me.LabelApplicationStateValue.Size = New System.Drawing.Size(27, 13)
        Me.LabelApplicationStateValue.TabIndex = 56
        Me.LabelApplicationStateValue.Text = "N/A"
        '
        'LabelInterfaceState
        '
        Me.LabelInterfaceState.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelInterfaceState.AutoSize = True
        Me.LabelInterfaceState.Location = New System.Drawing.Point(587, 9)
        Me.LabelInterfaceState.Name = "LabelInterfaceState"
        Me.LabelInterfaceState.Size = New System.Drawing.Size(78, 13)
        Me.LabelInterfaceState.TabIndex = 53
        Me.LabelInterfaceState.Text = "Interface state:"
        '
        'LabelApplicationState
        '
        Me.LabelApplicationState.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelApplicationState.AutoSize = True
        Me.LabelApplicationState.Location = New System.Drawing.Point(577, 42)
        Me.LabelApplicationState.Name = "LabelApplicationState"
        Me.LabelApplicationState.Size = New System.Drawing.Size(88, 13)
        Me.LabelApplicationState.TabIndex = 54
        Me.LabelApplicationState.Text = "Application state:"
        '
        'ButtonSettingsDiagnostics
        '
        Me.ButtonSettingsDiagnostics.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonSettingsDiagnostics.Location = New System.Drawing.Point(282, 4)
        Me.ButtonSettingsDiagnostics.Name = "ButtonSettingsDiagnostics"
        Me.ButtonSettingsDiagnostics.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSettingsDiagnostics.TabIndex = 57
        Me.ButtonSettingsDiagnostics.Text = "Diagnostics"
        Me.ButtonSettingsDiagnostics.UseVisualStyleBackColor = True
        '
        'PanelBLEApplication
        '
        Me.PanelBLEApplication.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelBLEApplication.Location = New System.Drawing.Point(3, 119)
        Me.PanelBLEApplication.Name = "PanelBLEApplication"
        Me.PanelBLEApplication.Size = New System.Drawing.Size(807, 596)
        Me.PanelBLEApplication.TabIndex = 55
        '
        'ControlRadioBLEApp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.PanelBLEApplication)
        Me.Controls.Add(Me.GroupBoxBLEApplicationSelection)
        Me.Name = "ControlRadioBLEApp"
        Me.Size = New System.Drawing.Size(818, 718)
        Me.GroupBoxBLEApplicationSelection.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ComboBoxBLEApplicationBaseMode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelApplicationBaseMode As System.Windows.Forms.Label
    Friend WithEvents LabelApplicationType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxBLEApplicationType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxBLEApplicationSelection As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelInterfaceState As System.Windows.Forms.Label
    Friend WithEvents LabelApplicationState As System.Windows.Forms.Label
    Friend WithEvents LabelInterfaceStateValue As System.Windows.Forms.Label
    Friend WithEvents LabelApplicationStateValue As System.Windows.Forms.Label
    Friend WithEvents PanelBLEApplication As System.Windows.Forms.Panel
    Friend WithEvents ButtonSettingsDiagnostics As System.Windows.Forms.Button

End Class
