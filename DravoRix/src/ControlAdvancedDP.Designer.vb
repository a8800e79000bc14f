<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlAdvancedDP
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelTslot = New System.Windows.Forms.Label()
        Me.LabelTsdr = New System.Windows.Forms.Label()
        Me.LabelTset = New System.Windows.Forms.Label()
        Me.UD_Tslot = New System.Windows.Forms.NumericUpDown()
        Me.UD_Tset = New System.Windows.Forms.NumericUpDown()
        Me.UD_Tsdr = New System.Windows.Forms.NumericUpDown()
        Me.RB_DP = New System.Windows.Forms.RadioButton()
        Me.RB_User = New System.Windows.Forms.RadioButton()
        Me.RB_MPI = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanelP0P1P2 = New System.Windows.Forms.TableLayoutPanel()
        Me.NumericUpDownP2 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDownP1 = New System.Windows.Forms.NumericUpDown()
        Me.LabelP0 = New System.Windows.Forms.Label()
        Me.ComboBoxP0 = New System.Windows.Forms.ComboBox()
        Me.RB_Default = New System.Windows.Forms.RadioButton()
        Me.RB_User2 = New System.Windows.Forms.RadioButton()
        Me.RB_YLink = New System.Windows.Forms.RadioButton()
        Me.RB_ABB = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.UD_Tslot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UD_Tset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UD_Tsdr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanelP0P1P2.SuspendLayout()
        CType(Me.NumericUpDownP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(498, 339)
        Me.GroupBox1.TabIndex = 108
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Advanced DP Parameter"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox3.Controls.Add(Me.RB_DP)
        Me.GroupBox3.Controls.Add(Me.RB_User)
        Me.GroupBox3.Controls.Add(Me.RB_MPI)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 22)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(481, 148)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.LabelTslot, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelTsdr, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelTset, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.UD_Tslot, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.UD_Tset, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.UD_Tsdr, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(37, 51)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(212, 82)
        Me.TableLayoutPanel1.TabIndex = 14
        '
        'LabelTslot
        '
        Me.LabelTslot.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelTslot.AutoSize = True
        Me.LabelTslot.Location = New System.Drawing.Point(36, 7)
        Me.LabelTslot.Name = "LabelTslot"
        Me.LabelTslot.Size = New System.Drawing.Size(33, 13)
        Me.LabelTslot.TabIndex = 2
        Me.LabelTslot.Text = "Tslot:"
        '
        'LabelTsdr
        '
        Me.LabelTsdr.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelTsdr.AutoSize = True
        Me.LabelTsdr.Location = New System.Drawing.Point(15, 34)
        Me.LabelTsdr.Name = "LabelTsdr"
        Me.LabelTsdr.Size = New System.Drawing.Size(54, 13)
        Me.LabelTsdr.TabIndex = 4
        Me.LabelTsdr.Text = "Min. Tsdr:"
        '
        'LabelTset
        '
        Me.LabelTset.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelTset.AutoSize = True
        Me.LabelTset.Location = New System.Drawing.Point(38, 61)
        Me.LabelTset.Name = "LabelTset"
        Me.LabelTset.Size = New System.Drawing.Size(31, 13)
        Me.LabelTset.TabIndex = 6
        Me.LabelTset.Text = "Tset:"
        '
        'UD_Tslot
        '
        Me.UD_Tslot.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.UD_Tslot.Location = New System.Drawing.Point(75, 3)
        Me.UD_Tslot.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.UD_Tslot.Name = "UD_Tslot"
        Me.UD_Tslot.Size = New System.Drawing.Size(120, 20)
        Me.UD_Tslot.TabIndex = 7
        '
        'UD_Tset
        '
        Me.UD_Tset.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.UD_Tset.Location = New System.Drawing.Point(75, 58)
        Me.UD_Tset.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UD_Tset.Name = "UD_Tset"
        Me.UD_Tset.Size = New System.Drawing.Size(120, 20)
        Me.UD_Tset.TabIndex = 9
        '
        'UD_Tsdr
        '
        Me.UD_Tsdr.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.UD_Tsdr.Location = New System.Drawing.Point(75, 30)
        Me.UD_Tsdr.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UD_Tsdr.Name = "UD_Tsdr"
        Me.UD_Tsdr.Size = New System.Drawing.Size(120, 20)
        Me.UD_Tsdr.TabIndex = 8
        '
        'RB_DP
        '
        Me.RB_DP.AutoSize = True
        Me.RB_DP.Location = New System.Drawing.Point(12, 19)
        Me.RB_DP.Name = "RB_DP"
        Me.RB_DP.Size = New System.Drawing.Size(86, 17)
        Me.RB_DP.TabIndex = 13
        Me.RB_DP.TabStop = True
        Me.RB_DP.Text = "Standard DP"
        Me.RB_DP.UseVisualStyleBackColor = True
        '
        'RB_User
        '
        Me.RB_User.AutoSize = True
        Me.RB_User.Location = New System.Drawing.Point(227, 19)
        Me.RB_User.Name = "RB_User"
        Me.RB_User.Size = New System.Drawing.Size(47, 17)
        Me.RB_User.TabIndex = 12
        Me.RB_User.TabStop = True
        Me.RB_User.Text = "User"
        Me.RB_User.UseVisualStyleBackColor = True
        '
        'RB_MPI
        '
        Me.RB_MPI.AutoSize = True
        Me.RB_MPI.Location = New System.Drawing.Point(111, 19)
        Me.RB_MPI.Name = "RB_MPI"
        Me.RB_MPI.Size = New System.Drawing.Size(92, 17)
        Me.RB_MPI.TabIndex = 11
        Me.RB_MPI.TabStop = True
        Me.RB_MPI.Text = "MPI 187,5kBit"
        Me.RB_MPI.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanelP0P1P2)
        Me.GroupBox2.Controls.Add(Me.RB_Default)
        Me.GroupBox2.Controls.Add(Me.RB_User2)
        Me.GroupBox2.Controls.Add(Me.RB_YLink)
        Me.GroupBox2.Controls.Add(Me.RB_ABB)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 176)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(481, 153)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        '
        'TableLayoutPanelP0P1P2
        '
        Me.TableLayoutPanelP0P1P2.ColumnCount = 2
        Me.TableLayoutPanelP0P1P2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.43396!))
        Me.TableLayoutPanelP0P1P2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.56604!))
        Me.TableLayoutPanelP0P1P2.Controls.Add(Me.NumericUpDownP2, 1, 2)
        Me.TableLayoutPanelP0P1P2.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanelP0P1P2.Controls.Add(Me.Label5, 0, 1)
        Me.TableLayoutPanelP0P1P2.Controls.Add(Me.NumericUpDownP1, 1, 1)
        Me.TableLayoutPanelP0P1P2.Controls.Add(Me.LabelP0, 0, 0)
        Me.TableLayoutPanelP0P1P2.Controls.Add(Me.ComboBoxP0, 1, 0)
        Me.TableLayoutPanelP0P1P2.Location = New System.Drawing.Point(24, 53)
        Me.TableLayoutPanelP0P1P2.Name = "TableLayoutPanelP0P1P2"
        Me.TableLayoutPanelP0P1P2.RowCount = 3
        Me.TableLayoutPanelP0P1P2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelP0P1P2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelP0P1P2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelP0P1P2.Size = New System.Drawing.Size(248, 82)
        Me.TableLayoutPanelP0P1P2.TabIndex = 22
        '
        'NumericUpDownP2
        '
        Me.NumericUpDownP2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownP2.Location = New System.Drawing.Point(88, 58)
        Me.NumericUpDownP2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownP2.Name = "NumericUpDownP2"
        Me.NumericUpDownP2.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownP2.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(59, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "P2:"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(59, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "P1:"
        '
        'NumericUpDownP1
        '
        Me.NumericUpDownP1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NumericUpDownP1.Location = New System.Drawing.Point(88, 30)
        Me.NumericUpDownP1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownP1.Name = "NumericUpDownP1"
        Me.NumericUpDownP1.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownP1.TabIndex = 17
        '
        'LabelP0
        '
        Me.LabelP0.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelP0.AutoSize = True
        Me.LabelP0.Location = New System.Drawing.Point(11, 7)
        Me.LabelP0.Name = "LabelP0"
        Me.LabelP0.Size = New System.Drawing.Size(71, 13)
        Me.LabelP0.TabIndex = 19
        Me.LabelP0.Text = "DP Baudrate:"
        '
        'ComboBoxP0
        '
        Me.ComboBoxP0.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxP0.FormattingEnabled = True
        Me.ComboBoxP0.Items.AddRange(New Object() {"0: Auto", "1: 1.5 Mbaud", "2: 500 kbaud", "3: 187.5 kbaud", "4: 93.75 kbaud", "5: 19,2 kbaud", "6: 9,6 kbaud"})
        Me.ComboBoxP0.Location = New System.Drawing.Point(88, 3)
        Me.ComboBoxP0.Name = "ComboBoxP0"
        Me.ComboBoxP0.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxP0.TabIndex = 21
        '
        'RB_Default
        '
        Me.RB_Default.AutoSize = True
        Me.RB_Default.Location = New System.Drawing.Point(13, 19)
        Me.RB_Default.Name = "RB_Default"
        Me.RB_Default.Size = New System.Drawing.Size(59, 17)
        Me.RB_Default.TabIndex = 21
        Me.RB_Default.TabStop = True
        Me.RB_Default.Text = "Default"
        Me.RB_Default.UseVisualStyleBackColor = True
        '
        'RB_User2
        '
        Me.RB_User2.AutoSize = True
        Me.RB_User2.Location = New System.Drawing.Point(305, 19)
        Me.RB_User2.Name = "RB_User2"
        Me.RB_User2.Size = New System.Drawing.Size(47, 17)
        Me.RB_User2.TabIndex = 16
        Me.RB_User2.TabStop = True
        Me.RB_User2.Text = "User"
        Me.RB_User2.UseVisualStyleBackColor = True
        '
        'RB_YLink
        '
        Me.RB_YLink.AutoSize = True
        Me.RB_YLink.Location = New System.Drawing.Point(227, 19)
        Me.RB_YLink.Name = "RB_YLink"
        Me.RB_YLink.Size = New System.Drawing.Size(55, 17)
        Me.RB_YLink.TabIndex = 15
        Me.RB_YLink.TabStop = True
        Me.RB_YLink.Text = "Y-Link"
        Me.RB_YLink.UseVisualStyleBackColor = True
        '
        'RB_ABB
        '
        Me.RB_ABB.AutoSize = True
        Me.RB_ABB.Location = New System.Drawing.Point(111, 19)
        Me.RB_ABB.Name = "RB_ABB"
        Me.RB_ABB.Size = New System.Drawing.Size(110, 17)
        Me.RB_ABB.TabIndex = 14
        Me.RB_ABB.TabStop = True
        Me.RB_ABB.Text = "ABB Redundancy"
        Me.RB_ABB.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 265)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(293, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Please reset device after changing advanced DP parameter."
        '
        'AdvancedDP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "AdvancedDP"
        Me.Size = New System.Drawing.Size(508, 347)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.UD_Tslot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UD_Tset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UD_Tsdr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanelP0P1P2.ResumeLayout(False)
        Me.TableLayoutPanelP0P1P2.PerformLayout()
        CType(Me.NumericUpDownP2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelTset As System.Windows.Forms.Label
    Friend WithEvents LabelTsdr As System.Windows.Forms.Label
    Friend WithEvents LabelTslot As System.Windows.Forms.Label
    Friend WithEvents UD_Tset As System.Windows.Forms.NumericUpDown
    Friend WithEvents UD_Tsdr As System.Windows.Forms.NumericUpDown
    Friend WithEvents UD_Tslot As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RB_DP As System.Windows.Forms.RadioButton
    Friend WithEvents RB_User As System.Windows.Forms.RadioButton
    Friend WithEvents RB_MPI As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownP2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownP1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RB_User2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_YLink As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ABB As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_Default As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelP0P1P2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelP0 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxP0 As System.Windows.Forms.ComboBox
End Class
