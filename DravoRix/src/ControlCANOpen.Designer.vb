<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlCANOpen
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
        Me.LabelCANOpenNodeID = New System.Windows.Forms.Label()
        Me.LabelBaudrate = New System.Windows.Forms.Label()
        Me.GroupBoxCANOpen = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.NumericUpDownCANOpenInputSize = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCANOpenOutputSize = New System.Windows.Forms.NumericUpDown()
        Me.LabelOutputSize = New System.Windows.Forms.Label()
        Me.NumericUpDownCANOpenNodeID = New System.Windows.Forms.NumericUpDown()
        Me.LabelInputSize = New System.Windows.Forms.Label()
        Me.ComboBoxCANOpenBaudrate = New System.Windows.Forms.ComboBox()
        Me.GroupBoxCANOpen.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.NumericUpDownCANOpenInputSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownCANOpenOutputSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownCANOpenNodeID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelCANOpenNodeID
        '
        Me.LabelCANOpenNodeID.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelCANOpenNodeID.AutoSize = True
        Me.LabelCANOpenNodeID.Location = New System.Drawing.Point(18, 6)
        Me.LabelCANOpenNodeID.Name = "LabelCANOpenNodeID"
        Me.LabelCANOpenNodeID.Size = New System.Drawing.Size(50, 13)
        Me.LabelCANOpenNodeID.TabIndex = 0
        Me.LabelCANOpenNodeID.Text = "Node ID:"
        '
        'LabelBaudrate
        '
        Me.LabelBaudrate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelBaudrate.AutoSize = True
        Me.LabelBaudrate.Location = New System.Drawing.Point(12, 31)
        Me.LabelBaudrate.Name = "LabelBaudrate"
        Me.LabelBaudrate.Size = New System.Drawing.Size(56, 13)
        Me.LabelBaudrate.TabIndex = 4
        Me.LabelBaudrate.Text = "Baud rate:"
        '
        'GroupBoxCANOpen
        '
        Me.GroupBoxCANOpen.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxCANOpen.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxCANOpen.Name = "GroupBoxCANOpen"
        Me.GroupBoxCANOpen.Size = New System.Drawing.Size(562, 322)
        Me.GroupBoxCANOpen.TabIndex = 7
        Me.GroupBoxCANOpen.TabStop = False
        Me.GroupBoxCANOpen.Text = "CANOpen Parameter"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownCANOpenInputSize, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownCANOpenOutputSize, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelCANOpenNodeID, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelBaudrate, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelOutputSize, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownCANOpenNodeID, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInputSize, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxCANOpenBaudrate, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 34)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 10
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(304, 230)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'NumericUpDownCANOpenInputSize
        '
        Me.NumericUpDownCANOpenInputSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownCANOpenInputSize.Location = New System.Drawing.Point(74, 78)
        Me.NumericUpDownCANOpenInputSize.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NumericUpDownCANOpenInputSize.Name = "NumericUpDownCANOpenInputSize"
        Me.NumericUpDownCANOpenInputSize.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDownCANOpenInputSize.TabIndex = 18
        Me.NumericUpDownCANOpenInputSize.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'NumericUpDownCANOpenOutputSize
        '
        Me.NumericUpDownCANOpenOutputSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownCANOpenOutputSize.Location = New System.Drawing.Point(74, 103)
        Me.NumericUpDownCANOpenOutputSize.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NumericUpDownCANOpenOutputSize.Name = "NumericUpDownCANOpenOutputSize"
        Me.NumericUpDownCANOpenOutputSize.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDownCANOpenOutputSize.TabIndex = 21
        Me.NumericUpDownCANOpenOutputSize.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'LabelOutputSize
        '
        Me.LabelOutputSize.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelOutputSize.AutoSize = True
        Me.LabelOutputSize.Location = New System.Drawing.Point(3, 106)
        Me.LabelOutputSize.Name = "LabelOutputSize"
        Me.LabelOutputSize.Size = New System.Drawing.Size(65, 13)
        Me.LabelOutputSize.TabIndex = 20
        Me.LabelOutputSize.Text = "Output Size:"
        '
        'NumericUpDownCANOpenNodeID
        '
        Me.NumericUpDownCANOpenNodeID.Location = New System.Drawing.Point(74, 3)
        Me.NumericUpDownCANOpenNodeID.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.NumericUpDownCANOpenNodeID.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownCANOpenNodeID.Name = "NumericUpDownCANOpenNodeID"
        Me.NumericUpDownCANOpenNodeID.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownCANOpenNodeID.TabIndex = 5
        Me.NumericUpDownCANOpenNodeID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownCANOpenNodeID.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'LabelInputSize
        '
        Me.LabelInputSize.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelInputSize.AutoSize = True
        Me.LabelInputSize.Location = New System.Drawing.Point(11, 81)
        Me.LabelInputSize.Name = "LabelInputSize"
        Me.LabelInputSize.Size = New System.Drawing.Size(57, 13)
        Me.LabelInputSize.TabIndex = 19
        Me.LabelInputSize.Text = "Input Size:"
        '
        'ComboBoxCANOpenBaudrate
        '
        Me.ComboBoxCANOpenBaudrate.FormattingEnabled = True
        Me.ComboBoxCANOpenBaudrate.Items.AddRange(New Object() {"1 MBaud", "800 kBaud", "500 kBaud", "250 kBaud", "125 kBaud", "100 kBaud", "50 kBaud", "20 kBaud", "10 kBaud"})
        Me.ComboBoxCANOpenBaudrate.Location = New System.Drawing.Point(74, 28)
        Me.ComboBoxCANOpenBaudrate.Name = "ComboBoxCANOpenBaudrate"
        Me.ComboBoxCANOpenBaudrate.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxCANOpenBaudrate.TabIndex = 6
        '
        'ControlCANOpen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxCANOpen)
        Me.Name = "ControlCANOpen"
        Me.Size = New System.Drawing.Size(562, 322)
        Me.GroupBoxCANOpen.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.NumericUpDownCANOpenInputSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownCANOpenOutputSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownCANOpenNodeID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelCANOpenNodeID As Label
    Friend WithEvents LabelBaudrate As Label
    Friend WithEvents GroupBoxCANOpen As GroupBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents NumericUpDownCANOpenNodeID As NumericUpDown
    Friend WithEvents ComboBoxCANOpenBaudrate As ComboBox
    Friend WithEvents NumericUpDownCANOpenInputSize As NumericUpDown
    Friend WithEvents NumericUpDownCANOpenOutputSize As NumericUpDown
    Friend WithEvents LabelOutputSize As Label
    Friend WithEvents LabelInputSize As Label
End Class
