<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFirmwareUpdate
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LabelPort = New System.Windows.Forms.Label()
        Me.ComboBoxPort = New System.Windows.Forms.ComboBox()
        Me.LabelTarget = New System.Windows.Forms.Label()
        Me.ComboBoxTarget = New System.Windows.Forms.ComboBox()
        Me.CheckBoxIO = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDP = New System.Windows.Forms.CheckBox()
        Me.LabelFile = New System.Windows.Forms.Label()
        Me.TextboxUPDFilename = New System.Windows.Forms.TextBox()
        Me.ButtonFile = New System.Windows.Forms.Button()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.RichTextBoxUpdateProgress = New System.Windows.Forms.RichTextBox()
        Me.SerialPortFirmwareUpdate = New System.IO.Ports.SerialPort(Me.components)
        Me.FirmwareUpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialogUPD = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'LabelPort
        '
        Me.LabelPort.AutoSize = True
        Me.LabelPort.Location = New System.Drawing.Point(12, 15)
        Me.LabelPort.Name = "LabelPort"
        Me.LabelPort.Size = New System.Drawing.Size(55, 13)
        Me.LabelPort.TabIndex = 0
        Me.LabelPort.Text = "COM port:"
        '
        'ComboBoxPort
        '
        Me.ComboBoxPort.FormattingEnabled = True
        Me.ComboBoxPort.Location = New System.Drawing.Point(110, 12)
        Me.ComboBoxPort.Name = "ComboBoxPort"
        Me.ComboBoxPort.Size = New System.Drawing.Size(120, 21)
        Me.ComboBoxPort.TabIndex = 1
        '
        'LabelTarget
        '
        Me.LabelTarget.AutoSize = True
        Me.LabelTarget.Location = New System.Drawing.Point(12, 45)
        Me.LabelTarget.Name = "LabelTarget"
        Me.LabelTarget.Size = New System.Drawing.Size(54, 13)
        Me.LabelTarget.TabIndex = 2
        Me.LabelTarget.Text = "Controller:"
        '
        'ComboBoxTarget
        '
        Me.ComboBoxTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTarget.FormattingEnabled = True
        Me.ComboBoxTarget.Items.AddRange(New Object() {"M16C", "M32C", "R32C", "RX63N", "RX65N"})
        Me.ComboBoxTarget.Location = New System.Drawing.Point(110, 42)
        Me.ComboBoxTarget.Name = "ComboBoxTarget"
        Me.ComboBoxTarget.Size = New System.Drawing.Size(120, 21)
        Me.ComboBoxTarget.TabIndex = 3
        '
        'CheckBoxIO
        '
        Me.CheckBoxIO.AutoSize = True
        Me.CheckBoxIO.Location = New System.Drawing.Point(245, 44)
        Me.CheckBoxIO.Name = "CheckBoxIO"
        Me.CheckBoxIO.Size = New System.Drawing.Size(75, 17)
        Me.CheckBoxIO.TabIndex = 4
        Me.CheckBoxIO.Text = "IO module"
        Me.CheckBoxIO.UseVisualStyleBackColor = True
        '
        'CheckBoxDP
        '
        Me.CheckBoxDP.AutoSize = True
        Me.CheckBoxDP.Location = New System.Drawing.Point(335, 44)
        Me.CheckBoxDP.Name = "CheckBoxDP"
        Me.CheckBoxDP.Size = New System.Drawing.Size(74, 17)
        Me.CheckBoxDP.TabIndex = 5
        Me.CheckBoxDP.Text = "DP bridge"
        Me.CheckBoxDP.UseVisualStyleBackColor = True
        '
        'LabelFile
        '
        Me.LabelFile.AutoSize = True
        Me.LabelFile.Location = New System.Drawing.Point(12, 75)
        Me.LabelFile.Name = "LabelFile"
        Me.LabelFile.Size = New System.Drawing.Size(70, 13)
        Me.LabelFile.TabIndex = 6
        Me.LabelFile.Text = "S-record file:"
        '
        'TextboxUPDFilename
        '
        Me.TextboxUPDFilename.Location = New System.Drawing.Point(110, 72)
        Me.TextboxUPDFilename.Name = "TextboxUPDFilename"
        Me.TextboxUPDFilename.Size = New System.Drawing.Size(290, 20)
        Me.TextboxUPDFilename.TabIndex = 7
        '
        'ButtonFile
        '
        Me.ButtonFile.Location = New System.Drawing.Point(406, 70)
        Me.ButtonFile.Name = "ButtonFile"
        Me.ButtonFile.Size = New System.Drawing.Size(24, 23)
        Me.ButtonFile.TabIndex = 8
        Me.ButtonFile.Text = "..."
        Me.ButtonFile.UseVisualStyleBackColor = True
        '
        'ButtonStart
        '
        Me.ButtonStart.Location = New System.Drawing.Point(110, 102)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(100, 23)
        Me.ButtonStart.TabIndex = 9
        Me.ButtonStart.Text = "Start update"
        Me.ButtonStart.UseVisualStyleBackColor = True
        '
        'RichTextBoxUpdateProgress
        '
        Me.RichTextBoxUpdateProgress.Location = New System.Drawing.Point(12, 135)
        Me.RichTextBoxUpdateProgress.Name = "RichTextBoxUpdateProgress"
        Me.RichTextBoxUpdateProgress.ReadOnly = True
        Me.RichTextBoxUpdateProgress.Size = New System.Drawing.Size(418, 220)
        Me.RichTextBoxUpdateProgress.TabIndex = 10
        Me.RichTextBoxUpdateProgress.Text = ""
        '
        'SerialPortFirmwareUpdate
        '
        Me.SerialPortFirmwareUpdate.BaudRate = 115200
        '
        'FirmwareUpdateTimer
        '
        Me.FirmwareUpdateTimer.Interval = 500
        '
        'OpenFileDialogUPD
        '
        Me.OpenFileDialogUPD.Filter = "S-record files|*.mot;*.s19;*.s28;*.s37;*.srec|All files|*.*"
        Me.OpenFileDialogUPD.Title = "Choose S-record file ..."
        '
        'FormFirmwareUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 367)
        Me.Controls.Add(Me.RichTextBoxUpdateProgress)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.ButtonFile)
        Me.Controls.Add(Me.TextboxUPDFilename)
        Me.Controls.Add(Me.LabelFile)
        Me.Controls.Add(Me.CheckBoxDP)
        Me.Controls.Add(Me.CheckBoxIO)
        Me.Controls.Add(Me.ComboBoxTarget)
        Me.Controls.Add(Me.LabelTarget)
        Me.Controls.Add(Me.ComboBoxPort)
        Me.Controls.Add(Me.LabelPort)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormFirmwareUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Firmware update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelPort As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPort As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTarget As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTarget As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxIO As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDP As System.Windows.Forms.CheckBox
    Friend WithEvents LabelFile As System.Windows.Forms.Label
    Friend WithEvents TextboxUPDFilename As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFile As System.Windows.Forms.Button
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents FirmwareUpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialogUPD As System.Windows.Forms.OpenFileDialog
End Class
