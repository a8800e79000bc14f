<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlProfinet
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
        Me.LabelProfinetName = New System.Windows.Forms.Label()
        Me.ComboBoxInputModuleType = New System.Windows.Forms.ComboBox()
        Me.ComboBoxInputModuleCount = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxProfinetName = New System.Windows.Forms.TextBox()
        Me.GroupBoxPROFINETIO = New System.Windows.Forms.GroupBox()
        Me.LabelProfinetNameRules = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxOutputModuleType = New System.Windows.Forms.ComboBox()
        Me.ComboBoxOutputModuleCount = New System.Windows.Forms.ComboBox()
        Me.ToolTipControlProfinet = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBoxPROFINETIO.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelProfinetName
        '
        Me.LabelProfinetName.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelProfinetName.AutoSize = True
        Me.LabelProfinetName.Location = New System.Drawing.Point(41, 6)
        Me.LabelProfinetName.Name = "LabelProfinetName"
        Me.LabelProfinetName.Size = New System.Drawing.Size(73, 13)
        Me.LabelProfinetName.TabIndex = 0
        Me.LabelProfinetName.Text = "Device name:"
        '
        'ComboBoxInputModuleType
        '
        Me.ComboBoxInputModuleType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxInputModuleType.FormattingEnabled = True
        Me.ComboBoxInputModuleType.Location = New System.Drawing.Point(120, 28)
        Me.ComboBoxInputModuleType.Name = "ComboBoxInputModuleType"
        Me.ComboBoxInputModuleType.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxInputModuleType.TabIndex = 2
        Me.ComboBoxInputModuleType.Visible = False
        '
        'ComboBoxInputModuleCount
        '
        Me.ComboBoxInputModuleCount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxInputModuleCount.FormattingEnabled = True
        Me.ComboBoxInputModuleCount.Location = New System.Drawing.Point(120, 53)
        Me.ComboBoxInputModuleCount.Name = "ComboBoxInputModuleCount"
        Me.ComboBoxInputModuleCount.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxInputModuleCount.TabIndex = 3
        Me.ComboBoxInputModuleCount.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(37, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Input Modules:"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Input Module Count:"
        Me.Label3.Visible = False
        '
        'TextBoxProfinetName
        '
        Me.TextBoxProfinetName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxProfinetName.Location = New System.Drawing.Point(120, 3)
        Me.TextBoxProfinetName.MaxLength = 16
        Me.TextBoxProfinetName.Name = "TextBoxProfinetName"
        Me.TextBoxProfinetName.Size = New System.Drawing.Size(179, 20)
        Me.TextBoxProfinetName.TabIndex = 6
        '
        'GroupBoxPROFINETIO
        '
        Me.GroupBoxPROFINETIO.AutoSize = True
        Me.GroupBoxPROFINETIO.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxPROFINETIO.Controls.Add(Me.LabelProfinetNameRules)
        Me.GroupBoxPROFINETIO.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxPROFINETIO.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxPROFINETIO.Name = "GroupBoxPROFINETIO"
        Me.GroupBoxPROFINETIO.Size = New System.Drawing.Size(421, 183)
        Me.GroupBoxPROFINETIO.TabIndex = 7
        Me.GroupBoxPROFINETIO.TabStop = False
        Me.GroupBoxPROFINETIO.Text = "PROFINET IO Parameter"
        '
        'LabelProfinetNameRules
        '
        Me.LabelProfinetNameRules.AutoSize = True
        Me.LabelProfinetNameRules.Location = New System.Drawing.Point(317, 37)
        Me.LabelProfinetNameRules.Name = "LabelProfinetNameRules"
        Me.LabelProfinetNameRules.Size = New System.Drawing.Size(98, 13)
        Me.LabelProfinetNameRules.TabIndex = 14
        Me.LabelProfinetNameRules.Text = "ProfinetNameRules"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.LabelProfinetName, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxProfinetName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxInputModuleType, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxInputModuleCount, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxOutputModuleType, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxOutputModuleCount, 1, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 34)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(304, 130)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Output Modules:"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Output Module Count:"
        Me.Label5.Visible = False
        '
        'ComboBoxOutputModuleType
        '
        Me.ComboBoxOutputModuleType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxOutputModuleType.FormattingEnabled = True
        Me.ComboBoxOutputModuleType.Location = New System.Drawing.Point(120, 78)
        Me.ComboBoxOutputModuleType.Name = "ComboBoxOutputModuleType"
        Me.ComboBoxOutputModuleType.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxOutputModuleType.TabIndex = 2
        Me.ComboBoxOutputModuleType.Visible = False
        '
        'ComboBoxOutputModuleCount
        '
        Me.ComboBoxOutputModuleCount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxOutputModuleCount.FormattingEnabled = True
        Me.ComboBoxOutputModuleCount.Location = New System.Drawing.Point(120, 104)
        Me.ComboBoxOutputModuleCount.Name = "ComboBoxOutputModuleCount"
        Me.ComboBoxOutputModuleCount.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxOutputModuleCount.TabIndex = 3
        Me.ComboBoxOutputModuleCount.Visible = False
        '
        'ControlProfinet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.GroupBoxPROFINETIO)
        Me.Name = "ControlProfinet"
        Me.Size = New System.Drawing.Size(424, 186)
        Me.GroupBoxPROFINETIO.ResumeLayout(False)
        Me.GroupBoxPROFINETIO.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelProfinetName As Label
    Friend WithEvents ComboBoxInputModuleType As ComboBox
    Friend WithEvents ComboBoxInputModuleCount As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxProfinetName As TextBox
    Friend WithEvents GroupBoxPROFINETIO As GroupBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents ComboBoxOutputModuleType As ComboBox
    Friend WithEvents ComboBoxOutputModuleCount As ComboBox
    Friend WithEvents ToolTipControlProfinet As ToolTip
    Friend WithEvents LabelProfinetNameRules As Label
End Class
