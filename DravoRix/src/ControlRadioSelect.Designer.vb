<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlRadioSelect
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
        Me.LabelRadioSelect = New System.Windows.Forms.Label()
        Me.ComboBoxRadioSelect = New System.Windows.Forms.ComboBox()
        Me.LabelRadioSelectInst = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LabelRadioSelect
        '
        Me.LabelRadioSelect.AutoSize = True
        Me.LabelRadioSelect.Location = New System.Drawing.Point(20, 25)
        Me.LabelRadioSelect.Name = "LabelRadioSelect"
        Me.LabelRadioSelect.Size = New System.Drawing.Size(95, 13)
        Me.LabelRadioSelect.TabIndex = 0
        Me.LabelRadioSelect.Text = "Select Radio Type"
        '
        'ComboBoxRadioSelect
        '
        Me.ComboBoxRadioSelect.FormattingEnabled = True
        Me.ComboBoxRadioSelect.Items.AddRange(New Object() {"None", "Bluetooth Low Energy", "Wireless Mesh", "Bluetooth 2.1", "869 MHz", "900 MHz"})
        Me.ComboBoxRadioSelect.Location = New System.Drawing.Point(121, 22)
        Me.ComboBoxRadioSelect.Name = "ComboBoxRadioSelect"
        Me.ComboBoxRadioSelect.Size = New System.Drawing.Size(159, 21)
        Me.ComboBoxRadioSelect.TabIndex = 1
        '
        'LabelRadioSelectInst
        '
        Me.LabelRadioSelectInst.AutoSize = True
        Me.LabelRadioSelectInst.Location = New System.Drawing.Point(20, 73)
        Me.LabelRadioSelectInst.Name = "LabelRadioSelectInst"
        Me.LabelRadioSelectInst.Size = New System.Drawing.Size(475, 13)
        Me.LabelRadioSelectInst.TabIndex = 2
        Me.LabelRadioSelectInst.Text = "Select a Radio type, save the parameter to the Gateway. The change will take effec" & _
    "t after a restart."
        '
        'ControlRadioSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelRadioSelectInst)
        Me.Controls.Add(Me.ComboBoxRadioSelect)
        Me.Controls.Add(Me.LabelRadioSelect)
        Me.Name = "ControlRadioSelect"
        Me.Size = New System.Drawing.Size(580, 390)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelRadioSelect As System.Windows.Forms.Label
    Friend WithEvents ComboBoxRadioSelect As System.Windows.Forms.ComboBox
    Friend WithEvents LabelRadioSelectInst As System.Windows.Forms.Label

End Class
