<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlBackplaneBus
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
        Me.TreeViewBPBModules = New System.Windows.Forms.TreeView()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.ButtonRemove = New System.Windows.Forms.Button()
        Me.GroupBoxBackplaneBus = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelModuleType = New System.Windows.Forms.Label()
        Me.ComboBoxModuleType = New System.Windows.Forms.ComboBox()
        Me.ButtonConfigure = New System.Windows.Forms.Button()
        Me.LabelBackplaneModules = New System.Windows.Forms.Label()
        Me.GroupBoxBackplaneBus.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeViewBPBModules
        '
        Me.TreeViewBPBModules.Location = New System.Drawing.Point(6, 46)
        Me.TreeViewBPBModules.Name = "TreeViewBPBModules"
        Me.TreeViewBPBModules.Size = New System.Drawing.Size(237, 137)
        Me.TreeViewBPBModules.TabIndex = 102
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonAdd.Location = New System.Drawing.Point(3, 108)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(75, 22)
        Me.ButtonAdd.TabIndex = 103
        Me.ButtonAdd.Text = "Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'ButtonRemove
        '
        Me.ButtonRemove.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonRemove.Location = New System.Drawing.Point(89, 108)
        Me.ButtonRemove.Name = "ButtonRemove"
        Me.ButtonRemove.Size = New System.Drawing.Size(75, 22)
        Me.ButtonRemove.TabIndex = 104
        Me.ButtonRemove.Text = "Remove"
        Me.ButtonRemove.UseVisualStyleBackColor = True
        '
        'GroupBoxBackplaneBus
        '
        Me.GroupBoxBackplaneBus.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxBackplaneBus.Controls.Add(Me.LabelBackplaneModules)
        Me.GroupBoxBackplaneBus.Controls.Add(Me.TreeViewBPBModules)
        Me.GroupBoxBackplaneBus.Location = New System.Drawing.Point(1, 1)
        Me.GroupBoxBackplaneBus.Name = "GroupBoxBackplaneBus"
        Me.GroupBoxBackplaneBus.Size = New System.Drawing.Size(521, 190)
        Me.GroupBoxBackplaneBus.TabIndex = 108
        Me.GroupBoxBackplaneBus.TabStop = False
        Me.GroupBoxBackplaneBus.Text = "Backplane bus"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.58779!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.41222!))
        Me.TableLayoutPanel1.Controls.Add(Me.LabelModuleType, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonRemove, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxModuleType, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonAdd, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonConfigure, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(249, 46)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(257, 137)
        Me.TableLayoutPanel1.TabIndex = 113
        '
        'LabelModuleType
        '
        Me.LabelModuleType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelModuleType.AutoSize = True
        Me.LabelModuleType.Location = New System.Drawing.Point(3, 10)
        Me.LabelModuleType.Name = "LabelModuleType"
        Me.LabelModuleType.Size = New System.Drawing.Size(65, 13)
        Me.LabelModuleType.TabIndex = 109
        Me.LabelModuleType.Text = "Module type"
        '
        'ComboBoxModuleType
        '
        Me.ComboBoxModuleType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxModuleType.FormattingEnabled = True
        Me.ComboBoxModuleType.Location = New System.Drawing.Point(89, 6)
        Me.ComboBoxModuleType.Name = "ComboBoxModuleType"
        Me.ComboBoxModuleType.Size = New System.Drawing.Size(150, 21)
        Me.ComboBoxModuleType.TabIndex = 111
        '
        'ButtonConfigure
        '
        Me.ButtonConfigure.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonConfigure.Location = New System.Drawing.Point(89, 40)
        Me.ButtonConfigure.Name = "ButtonConfigure"
        Me.ButtonConfigure.Size = New System.Drawing.Size(75, 22)
        Me.ButtonConfigure.TabIndex = 114
        Me.ButtonConfigure.Text = "Configure"
        Me.ButtonConfigure.UseVisualStyleBackColor = True
        '
        'LabelBackplaneModules
        '
        Me.LabelBackplaneModules.AutoSize = True
        Me.LabelBackplaneModules.Location = New System.Drawing.Point(7, 30)
        Me.LabelBackplaneModules.Name = "LabelBackplaneModules"
        Me.LabelBackplaneModules.Size = New System.Drawing.Size(47, 13)
        Me.LabelBackplaneModules.TabIndex = 112
        Me.LabelBackplaneModules.Text = "Modules"
        '
        'ControlBackplaneBus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxBackplaneBus)
        Me.Name = "ControlBackplaneBus"
        Me.Size = New System.Drawing.Size(528, 197)
        Me.GroupBoxBackplaneBus.ResumeLayout(False)
        Me.GroupBoxBackplaneBus.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeViewBPBModules As System.Windows.Forms.TreeView 'List of backplane modules
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button 'Button to add new backplane module
    Friend WithEvents ButtonRemove As System.Windows.Forms.Button 'Button to remove backplane module
    Friend WithEvents GroupBoxBackplaneBus As System.Windows.Forms.GroupBox 'Backplane bus group box
    Friend WithEvents ComboBoxModuleType As System.Windows.Forms.ComboBox 'List of available backplane module types
    Friend WithEvents LabelModuleType As System.Windows.Forms.Label ' Label of list of available backplane module types
    Friend WithEvents LabelBackplaneModules As System.Windows.Forms.Label ' Label of list of backplane modules
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel 'Table for layouting
    Friend WithEvents ButtonConfigure As System.Windows.Forms.Button 'Button to configure backplane module
End Class
