<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fieldbus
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
        Me.LabelFieldbusSelect = New System.Windows.Forms.Label()
        Me.ComboBoxFieldbusSelect = New System.Windows.Forms.ComboBox()
        Me.LabelFieldbusSelectInst = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LabelFieldbusSelect
        '
        Me.LabelFieldbusSelect.AutoSize = True
        Me.LabelFieldbusSelect.Location = New System.Drawing.Point(20, 25)
        Me.LabelFieldbusSelect.Name = "LabelFieldbusSelect"
        Me.LabelFieldbusSelect.Size = New System.Drawing.Size(108, 13)
        Me.LabelFieldbusSelect.TabIndex = 0
        Me.LabelFieldbusSelect.Text = "Select Fieldbus Type"
        '
        'ComboBoxFieldbusSelect
        '
        Me.ComboBoxFieldbusSelect.FormattingEnabled = True
        Me.ComboBoxFieldbusSelect.Location = New System.Drawing.Point(134, 22)
        Me.ComboBoxFieldbusSelect.Name = "ComboBoxFieldbusSelect"
        Me.ComboBoxFieldbusSelect.Size = New System.Drawing.Size(159, 21)
        Me.ComboBoxFieldbusSelect.TabIndex = 1
        '
        'LabelFieldbusSelectInst
        '
        Me.LabelFieldbusSelectInst.AutoSize = True
        Me.LabelFieldbusSelectInst.Location = New System.Drawing.Point(20, 73)
        Me.LabelFieldbusSelectInst.Name = "LabelFieldbusSelectInst"
        Me.LabelFieldbusSelectInst.Size = New System.Drawing.Size(475, 13)
        Me.LabelFieldbusSelectInst.TabIndex = 2
        Me.LabelFieldbusSelectInst.Text = "Select a Fieldbus type, save the parameter to the Gateway. The change will take effec" & _
    "t after a restart."
        '
        'Fieldbus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelFieldbusSelectInst)
        Me.Controls.Add(Me.ComboBoxFieldbusSelect)
        Me.Controls.Add(Me.LabelFieldbusSelect)
        Me.Name = "Fieldbus"
        Me.Size = New System.Drawing.Size(580, 390)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelFieldbusSelect As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFieldbusSelect As System.Windows.Forms.ComboBox
    Friend WithEvents LabelFieldbusSelectInst As System.Windows.Forms.Label

End Class
