<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlRadio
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
        Me.TB_Partneradresse = New System.Windows.Forms.TextBox()
        Me.TB_Stationsadresse = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBoxRadio = New System.Windows.Forms.GroupBox()
        Me.LabelRadioModuleVersionValue = New System.Windows.Forms.Label()
        Me.LabelRadioModuleVersion = New System.Windows.Forms.Label()
        Me.LabelDeviceSupport = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB_Relais = New System.Windows.Forms.ComboBox()
        Me.Button_remove = New System.Windows.Forms.Button()
        Me.RB_Slave = New System.Windows.Forms.RadioButton()
        Me.RB_Master = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBoxRadio.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB_Partneradresse
        '
        Me.TB_Partneradresse.BackColor = System.Drawing.Color.White
        Me.TB_Partneradresse.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TB_Partneradresse.Location = New System.Drawing.Point(129, 19)
        Me.TB_Partneradresse.Multiline = True
        Me.TB_Partneradresse.Name = "TB_Partneradresse"
        Me.TB_Partneradresse.ReadOnly = True
        Me.TB_Partneradresse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_Partneradresse.Size = New System.Drawing.Size(173, 20)
        Me.TB_Partneradresse.TabIndex = 19
        '
        'TB_Stationsadresse
        '
        Me.TB_Stationsadresse.BackColor = System.Drawing.Color.White
        Me.TB_Stationsadresse.Cursor = System.Windows.Forms.Cursors.Default
        Me.TB_Stationsadresse.Location = New System.Drawing.Point(129, 45)
        Me.TB_Stationsadresse.Name = "TB_Stationsadresse"
        Me.TB_Stationsadresse.Size = New System.Drawing.Size(173, 20)
        Me.TB_Stationsadresse.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Partneradress(es)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(38, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Stationadress"
        '
        'GroupBoxRadio
        '
        Me.GroupBoxRadio.Controls.Add(Me.LabelRadioModuleVersionValue)
        Me.GroupBoxRadio.Controls.Add(Me.LabelRadioModuleVersion)
        Me.GroupBoxRadio.Controls.Add(Me.LabelDeviceSupport)
        Me.GroupBoxRadio.Controls.Add(Me.Label1)
        Me.GroupBoxRadio.Controls.Add(Me.CB_Relais)
        Me.GroupBoxRadio.Controls.Add(Me.Button_remove)
        Me.GroupBoxRadio.Controls.Add(Me.RB_Slave)
        Me.GroupBoxRadio.Controls.Add(Me.RB_Master)
        Me.GroupBoxRadio.Controls.Add(Me.Button1)
        Me.GroupBoxRadio.Controls.Add(Me.TB_Partneradresse)
        Me.GroupBoxRadio.Controls.Add(Me.TB_Stationsadresse)
        Me.GroupBoxRadio.Controls.Add(Me.Label5)
        Me.GroupBoxRadio.Controls.Add(Me.Label6)
        Me.GroupBoxRadio.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxRadio.Name = "GroupBoxRadio"
        Me.GroupBoxRadio.Size = New System.Drawing.Size(499, 322)
        Me.GroupBoxRadio.TabIndex = 26
        Me.GroupBoxRadio.TabStop = False
        Me.GroupBoxRadio.Text = "Radio Parameter -  Device Adresses"
        '
        'LabelRadioModuleVersionValue
        '
        Me.LabelRadioModuleVersionValue.AutoSize = True
        Me.LabelRadioModuleVersionValue.Location = New System.Drawing.Point(126, 289)
        Me.LabelRadioModuleVersionValue.Name = "LabelRadioModuleVersionValue"
        Me.LabelRadioModuleVersionValue.Size = New System.Drawing.Size(42, 13)
        Me.LabelRadioModuleVersionValue.TabIndex = 31
        Me.LabelRadioModuleVersionValue.Text = "Version"
        '
        'LabelRadioModuleVersion
        '
        Me.LabelRadioModuleVersion.AutoSize = True
        Me.LabelRadioModuleVersion.Location = New System.Drawing.Point(6, 289)
        Me.LabelRadioModuleVersion.Name = "LabelRadioModuleVersion"
        Me.LabelRadioModuleVersion.Size = New System.Drawing.Size(112, 13)
        Me.LabelRadioModuleVersion.TabIndex = 30
        Me.LabelRadioModuleVersion.Text = "Radio module version:"
        '
        'LabelDeviceSupport
        '
        Me.LabelDeviceSupport.AutoSize = True
        Me.LabelDeviceSupport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDeviceSupport.Location = New System.Drawing.Point(6, 257)
        Me.LabelDeviceSupport.Name = "LabelDeviceSupport"
        Me.LabelDeviceSupport.Size = New System.Drawing.Size(305, 13)
        Me.LabelDeviceSupport.TabIndex = 29
        Me.LabelDeviceSupport.Text = "Not supported by all devices. Please check the device manual."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 236)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Radio monitoring (relay)"
        '
        'CB_Relais
        '
        Me.CB_Relais.FormattingEnabled = True
        Me.CB_Relais.Location = New System.Drawing.Point(129, 233)
        Me.CB_Relais.Name = "CB_Relais"
        Me.CB_Relais.Size = New System.Drawing.Size(173, 21)
        Me.CB_Relais.TabIndex = 27
        '
        'Button_remove
        '
        Me.Button_remove.Location = New System.Drawing.Point(354, 19)
        Me.Button_remove.Name = "Button_remove"
        Me.Button_remove.Size = New System.Drawing.Size(58, 20)
        Me.Button_remove.TabIndex = 23
        Me.Button_remove.Text = "Remove"
        Me.Button_remove.UseVisualStyleBackColor = True
        '
        'RB_Slave
        '
        Me.RB_Slave.AutoSize = True
        Me.RB_Slave.Location = New System.Drawing.Point(129, 94)
        Me.RB_Slave.Name = "RB_Slave"
        Me.RB_Slave.Size = New System.Drawing.Size(52, 17)
        Me.RB_Slave.TabIndex = 25
        Me.RB_Slave.TabStop = True
        Me.RB_Slave.Text = "Slave"
        Me.RB_Slave.UseVisualStyleBackColor = True
        '
        'RB_Master
        '
        Me.RB_Master.AutoSize = True
        Me.RB_Master.Location = New System.Drawing.Point(129, 71)
        Me.RB_Master.Name = "RB_Master"
        Me.RB_Master.Size = New System.Drawing.Size(57, 17)
        Me.RB_Master.TabIndex = 24
        Me.RB_Master.TabStop = True
        Me.RB_Master.Text = "Master"
        Me.RB_Master.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(308, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 20)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "Add"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ControlRadio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxRadio)
        Me.Name = "ControlRadio"
        Me.Size = New System.Drawing.Size(505, 328)
        Me.GroupBoxRadio.ResumeLayout(False)
        Me.GroupBoxRadio.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TB_Partneradresse As TextBox
    Friend WithEvents TB_Stationsadresse As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBoxRadio As GroupBox
    Friend WithEvents Button1 As Button
    Friend WithEvents RB_Slave As RadioButton
    Friend WithEvents RB_Master As RadioButton
    Friend WithEvents Button_remove As Button
    Friend WithEvents CB_Relais As ComboBox
    Friend WithEvents LabelDeviceSupport As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelRadioModuleVersionValue As Label
    Friend WithEvents LabelRadioModuleVersion As Label
End Class
