<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBLEDEXtreme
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox()
        Me.TextBoxPCode = New System.Windows.Forms.TextBox()
        Me.LabelAddrType = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxAddrType = New System.Windows.Forms.ComboBox()
        Me.LabelNameServer1 = New System.Windows.Forms.Label()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.TextBoxMac = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 162.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 83.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxActive, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxPCode, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelAddrType, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxAddrType, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelNameServer1, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxName, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxMac, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(547, 64)
        Me.TableLayoutPanel1.TabIndex = 23
        '
        'CheckBoxActive
        '
        Me.CheckBoxActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxActive.AutoSize = True
        Me.CheckBoxActive.Location = New System.Drawing.Point(3, 7)
        Me.CheckBoxActive.Name = "CheckBoxActive"
        Me.CheckBoxActive.Size = New System.Drawing.Size(56, 17)
        Me.CheckBoxActive.TabIndex = 16
        Me.CheckBoxActive.Text = "Active"
        Me.CheckBoxActive.UseVisualStyleBackColor = True
        '
        'TextBoxPCode
        '
        Me.TextBoxPCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxPCode.Location = New System.Drawing.Point(390, 38)
        Me.TextBoxPCode.Name = "TextBoxPCode"
        Me.TextBoxPCode.Size = New System.Drawing.Size(72, 20)
        Me.TextBoxPCode.TabIndex = 8
        '
        'LabelAddrType
        '
        Me.LabelAddrType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelAddrType.AutoSize = True
        Me.LabelAddrType.Location = New System.Drawing.Point(80, 41)
        Me.LabelAddrType.Name = "LabelAddrType"
        Me.LabelAddrType.Size = New System.Drawing.Size(59, 13)
        Me.LabelAddrType.TabIndex = 11
        Me.LabelAddrType.Text = "Addr. Type"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(317, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Pairing Code"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(93, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "BL MAC"
        '
        'ComboBoxAddrType
        '
        Me.ComboBoxAddrType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxAddrType.FormattingEnabled = True
        Me.ComboBoxAddrType.Items.AddRange(New Object() {"", "Fixed/Global", "Random/Static"})
        Me.ComboBoxAddrType.Location = New System.Drawing.Point(145, 37)
        Me.ComboBoxAddrType.Name = "ComboBoxAddrType"
        Me.ComboBoxAddrType.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxAddrType.TabIndex = 10
        '
        'LabelNameServer1
        '
        Me.LabelNameServer1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelNameServer1.AutoSize = True
        Me.LabelNameServer1.Location = New System.Drawing.Point(349, 9)
        Me.LabelNameServer1.Name = "LabelNameServer1"
        Me.LabelNameServer1.Size = New System.Drawing.Size(35, 13)
        Me.LabelNameServer1.TabIndex = 1
        Me.LabelNameServer1.Text = "Name"
        '
        'TextBoxName
        '
        Me.TextBoxName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxName.Location = New System.Drawing.Point(390, 6)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(142, 20)
        Me.TextBoxName.TabIndex = 2
        '
        'TextBoxMac
        '
        Me.TextBoxMac.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxMac.Location = New System.Drawing.Point(145, 6)
        Me.TextBoxMac.Name = "TextBoxMac"
        Me.TextBoxMac.Size = New System.Drawing.Size(142, 20)
        Me.TextBoxMac.TabIndex = 4
        '
        'FormBLEDEXtreme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(571, 88)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBLEDEXtreme"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "X-treme IO configuration - {0}"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxPCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddrType As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAddrType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelNameServer1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxName As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMac As System.Windows.Forms.TextBox
End Class
