<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormSerialPortsTemplate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSerialPortsTemplate))
        Me.ComboBoxDESelection = New System.Windows.Forms.ComboBox()
        Me.LabelChooseDataeagle = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ComboBoxDESelection
        '
        Me.ComboBoxDESelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDESelection.FormattingEnabled = True
        Me.ComboBoxDESelection.Location = New System.Drawing.Point(12, 35)
        Me.ComboBoxDESelection.Name = "ComboBoxDESelection"
        Me.ComboBoxDESelection.Size = New System.Drawing.Size(296, 21)
        Me.ComboBoxDESelection.TabIndex = 0
        '
        'LabelChooseDataeagle
        '
        Me.LabelChooseDataeagle.AutoSize = True
        Me.LabelChooseDataeagle.Location = New System.Drawing.Point(21, 16)
        Me.LabelChooseDataeagle.Name = "LabelChooseDataeagle"
        Me.LabelChooseDataeagle.Size = New System.Drawing.Size(167, 13)
        Me.LabelChooseDataeagle.TabIndex = 2
        Me.LabelChooseDataeagle.Text = "dataeagle(s) found. Please select:"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(12, 16)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(12, 13)
        Me.TextBox1.TabIndex = 3
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(125, 115)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 4
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'FormSerialPorts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.LabelChooseDataeagle)
        Me.Controls.Add(Me.ComboBoxDESelection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormSerialPorts"
        Me.Text = "{0} {1}.{2:00} - COM Ports"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ComboBoxDESelection As ComboBox
    Friend WithEvents LabelChooseDataeagle As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ButtonOK As Button
End Class
