<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlEtherCAT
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
        Me.GroupBoxEtherCAT = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelInputSize = New System.Windows.Forms.Label()
        Me.NumericUpDownECATInputSize = New System.Windows.Forms.NumericUpDown()
        Me.LabelOutputSize = New System.Windows.Forms.Label()
        Me.NumericUpDownECATOutputSize = New System.Windows.Forms.NumericUpDown()
        Me.GroupBoxEtherCAT.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.NumericUpDownECATInputSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownECATOutputSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxEtherCAT
        '
        Me.GroupBoxEtherCAT.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxEtherCAT.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxEtherCAT.Name = "GroupBoxEtherCAT"
        Me.GroupBoxEtherCAT.Size = New System.Drawing.Size(504, 291)
        Me.GroupBoxEtherCAT.TabIndex = 0
        Me.GroupBoxEtherCAT.TabStop = False
        Me.GroupBoxEtherCAT.Text = "EtherCAT Parameter"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInputSize, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownECATInputSize, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelOutputSize, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownECATOutputSize, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 34)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(281, 50)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'LabelInputSize
        '
        Me.LabelInputSize.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelInputSize.AutoSize = True
        Me.LabelInputSize.Location = New System.Drawing.Point(11, 6)
        Me.LabelInputSize.Name = "LabelInputSize"
        Me.LabelInputSize.Size = New System.Drawing.Size(57, 13)
        Me.LabelInputSize.TabIndex = 0
        Me.LabelInputSize.Text = "Input Size:"
        '
        'NumericUpDownECATInputSize
        '
        Me.NumericUpDownECATInputSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownECATInputSize.Location = New System.Drawing.Point(74, 3)
        Me.NumericUpDownECATInputSize.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NumericUpDownECATInputSize.Name = "NumericUpDownECATInputSize"
        Me.NumericUpDownECATInputSize.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDownECATInputSize.TabIndex = 1
        '
        'LabelOutputSize
        '
        Me.LabelOutputSize.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelOutputSize.AutoSize = True
        Me.LabelOutputSize.Location = New System.Drawing.Point(3, 31)
        Me.LabelOutputSize.Name = "LabelOutputSize"
        Me.LabelOutputSize.Size = New System.Drawing.Size(65, 13)
        Me.LabelOutputSize.TabIndex = 2
        Me.LabelOutputSize.Text = "Output Size:"
        '
        'NumericUpDownECATOutputSize
        '
        Me.NumericUpDownECATOutputSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownECATOutputSize.Location = New System.Drawing.Point(74, 28)
        Me.NumericUpDownECATOutputSize.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NumericUpDownECATOutputSize.Name = "NumericUpDownECATOutputSize"
        Me.NumericUpDownECATOutputSize.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDownECATOutputSize.TabIndex = 3
        '
        'ControlEtherCAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxEtherCAT)
        Me.Name = "ControlEtherCAT"
        Me.Size = New System.Drawing.Size(505, 292)
        Me.GroupBoxEtherCAT.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.NumericUpDownECATInputSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownECATOutputSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBoxEtherCAT As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelInputSize As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownECATInputSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelOutputSize As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownECATOutputSize As System.Windows.Forms.NumericUpDown
End Class
