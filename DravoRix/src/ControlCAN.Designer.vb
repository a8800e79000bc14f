<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlCAN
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
        Me.GroupBoxCAN = New System.Windows.Forms.GroupBox()
        Me.LabelCANIDOption = New System.Windows.Forms.Label()
        Me.ComboBoxCANIDOption = New System.Windows.Forms.ComboBox()
        Me.LabelWhitelist = New System.Windows.Forms.Label()
        Me.ListBoxWhitelist = New System.Windows.Forms.ListBox()
        Me.ButtonAddID = New System.Windows.Forms.Button()
        Me.ButtonAddRange = New System.Windows.Forms.Button()
        Me.ButtonRemove = New System.Windows.Forms.Button()
        Me.GroupBoxCAN.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxCAN
        '
        Me.GroupBoxCAN.Controls.Add(Me.LabelCANIDOption)
        Me.GroupBoxCAN.Controls.Add(Me.ComboBoxCANIDOption)
        Me.GroupBoxCAN.Controls.Add(Me.LabelWhitelist)
        Me.GroupBoxCAN.Controls.Add(Me.ListBoxWhitelist)
        Me.GroupBoxCAN.Controls.Add(Me.ButtonAddID)
        Me.GroupBoxCAN.Controls.Add(Me.ButtonAddRange)
        Me.GroupBoxCAN.Controls.Add(Me.ButtonRemove)
        Me.GroupBoxCAN.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxCAN.Name = "GroupBoxCAN"
        Me.GroupBoxCAN.Size = New System.Drawing.Size(504, 291)
        Me.GroupBoxCAN.TabIndex = 0
        Me.GroupBoxCAN.TabStop = False
        Me.GroupBoxCAN.Text = "CAN Parameter"
        '
        'LabelCANIDOption
        '
        Me.LabelCANIDOption.AutoSize = True
        Me.LabelCANIDOption.Location = New System.Drawing.Point(20, 37)
        Me.LabelCANIDOption.Name = "LabelCANIDOption"
        Me.LabelCANIDOption.Size = New System.Drawing.Size(46, 13)
        Me.LabelCANIDOption.TabIndex = 0
        Me.LabelCANIDOption.Text = "CAN ID:"
        '
        'ComboBoxCANIDOption
        '
        Me.ComboBoxCANIDOption.FormattingEnabled = True
        Me.ComboBoxCANIDOption.Items.AddRange(New Object() {"11 Bit", "29 Bit"})
        Me.ComboBoxCANIDOption.Location = New System.Drawing.Point(86, 34)
        Me.ComboBoxCANIDOption.Name = "ComboBoxCANIDOption"
        Me.ComboBoxCANIDOption.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxCANIDOption.TabIndex = 1
        '
        'LabelWhitelist
        '
        Me.LabelWhitelist.AutoSize = True
        Me.LabelWhitelist.Location = New System.Drawing.Point(20, 68)
        Me.LabelWhitelist.Name = "LabelWhitelist"
        Me.LabelWhitelist.Size = New System.Drawing.Size(50, 13)
        Me.LabelWhitelist.TabIndex = 2
        Me.LabelWhitelist.Text = "Whitelist:"
        '
        'ListBoxWhitelist
        '
        Me.ListBoxWhitelist.FormattingEnabled = True
        Me.ListBoxWhitelist.Location = New System.Drawing.Point(86, 68)
        Me.ListBoxWhitelist.Name = "ListBoxWhitelist"
        Me.ListBoxWhitelist.Size = New System.Drawing.Size(200, 199)
        Me.ListBoxWhitelist.TabIndex = 3
        '
        'ButtonAddID
        '
        Me.ButtonAddID.Location = New System.Drawing.Point(300, 68)
        Me.ButtonAddID.Name = "ButtonAddID"
        Me.ButtonAddID.Size = New System.Drawing.Size(90, 23)
        Me.ButtonAddID.TabIndex = 4
        Me.ButtonAddID.Text = "Add ID"
        Me.ButtonAddID.UseVisualStyleBackColor = True
        '
        'ButtonAddRange
        '
        Me.ButtonAddRange.Location = New System.Drawing.Point(300, 97)
        Me.ButtonAddRange.Name = "ButtonAddRange"
        Me.ButtonAddRange.Size = New System.Drawing.Size(90, 23)
        Me.ButtonAddRange.TabIndex = 5
        Me.ButtonAddRange.Text = "Add Range"
        Me.ButtonAddRange.UseVisualStyleBackColor = True
        '
        'ButtonRemove
        '
        Me.ButtonRemove.Location = New System.Drawing.Point(300, 126)
        Me.ButtonRemove.Name = "ButtonRemove"
        Me.ButtonRemove.Size = New System.Drawing.Size(90, 23)
        Me.ButtonRemove.TabIndex = 6
        Me.ButtonRemove.Text = "Remove"
        Me.ButtonRemove.UseVisualStyleBackColor = True
        '
        'ControlCAN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxCAN)
        Me.Name = "ControlCAN"
        Me.Size = New System.Drawing.Size(505, 292)
        Me.GroupBoxCAN.ResumeLayout(False)
        Me.GroupBoxCAN.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBoxCAN As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCANIDOption As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCANIDOption As System.Windows.Forms.ComboBox
    Friend WithEvents LabelWhitelist As System.Windows.Forms.Label
    Friend WithEvents ListBoxWhitelist As System.Windows.Forms.ListBox
    Friend WithEvents ButtonAddID As System.Windows.Forms.Button
    Friend WithEvents ButtonAddRange As System.Windows.Forms.Button
    Friend WithEvents ButtonRemove As System.Windows.Forms.Button
End Class
