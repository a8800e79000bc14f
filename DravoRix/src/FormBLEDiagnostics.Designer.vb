<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBLEDiagnostics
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBoxBLE = New System.Windows.Forms.GroupBox()
        Me.GroupBoxLogging = New System.Windows.Forms.GroupBox()
        Me.ButtonToggleLogging = New System.Windows.Forms.Button()
        Me.RadioButtonAddNewFiles = New System.Windows.Forms.RadioButton()
        Me.RadioButtonOverwriteExistingFile = New System.Windows.Forms.RadioButton()
        Me.ComboBoxFileSizeLimit = New System.Windows.Forms.ComboBox()
        Me.LabelFileSizeLimit = New System.Windows.Forms.Label()
        Me.ButtonBrowse = New System.Windows.Forms.Button()
        Me.TextBoxFolderPath = New System.Windows.Forms.TextBox()
        Me.LabelLogFolder = New System.Windows.Forms.Label()
        Me.GroupBoxInterfaceControlStatus = New System.Windows.Forms.GroupBox()
        Me.ButtonDiagnosticMode = New System.Windows.Forms.Button()
        Me.ComboBoxRadioMode = New System.Windows.Forms.ComboBox()
        Me.ButtonToggleSniffer = New System.Windows.Forms.Button()
        Me.GroupBoxRadioTerminal = New System.Windows.Forms.GroupBox()
        Me.LabelTerminalCommand = New System.Windows.Forms.Label()
        Me.ComboBoxTerminalCommand = New System.Windows.Forms.ComboBox()
        Me.ButtonOpenUwTerminal = New System.Windows.Forms.Button()
        Me.ButtonShowTerminal = New System.Windows.Forms.Button()
        Me.ShellControlTerminal = New UILibrary.ShellControl()
        Me.GroupBoxBLDeviceScanner = New System.Windows.Forms.GroupBox()
        Me.TreeViewGattTable = New System.Windows.Forms.TreeView()
        Me.CheckBoxIgnoreDevicesWithNoNames = New System.Windows.Forms.CheckBox()
        Me.ButtonStartDeviceScan = New System.Windows.Forms.Button()
        Me.TreeViewDeviceList = New System.Windows.Forms.TreeView()
        Me.GroupBoxBLE.SuspendLayout()
        Me.GroupBoxLogging.SuspendLayout()
        Me.GroupBoxInterfaceControlStatus.SuspendLayout()
        Me.GroupBoxRadioTerminal.SuspendLayout()
        Me.GroupBoxBLDeviceScanner.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "BLE Mode"
        '
        'GroupBoxBLE
        '
        Me.GroupBoxBLE.AutoSize = True
        Me.GroupBoxBLE.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxBLE.Controls.Add(Me.GroupBoxLogging)
        Me.GroupBoxBLE.Controls.Add(Me.GroupBoxInterfaceControlStatus)
        Me.GroupBoxBLE.Controls.Add(Me.GroupBoxRadioTerminal)
        Me.GroupBoxBLE.Location = New System.Drawing.Point(15, 12)
        Me.GroupBoxBLE.Name = "GroupBoxBLE"
        Me.GroupBoxBLE.Size = New System.Drawing.Size(1002, 576)
        Me.GroupBoxBLE.TabIndex = 4
        Me.GroupBoxBLE.TabStop = False
        Me.GroupBoxBLE.Text = "Bluetooth LE"
        '
        'GroupBoxLogging
        '
        Me.GroupBoxLogging.Controls.Add(Me.ButtonToggleLogging)
        Me.GroupBoxLogging.Controls.Add(Me.RadioButtonAddNewFiles)
        Me.GroupBoxLogging.Controls.Add(Me.RadioButtonOverwriteExistingFile)
        Me.GroupBoxLogging.Controls.Add(Me.ComboBoxFileSizeLimit)
        Me.GroupBoxLogging.Controls.Add(Me.LabelFileSizeLimit)
        Me.GroupBoxLogging.Controls.Add(Me.ButtonBrowse)
        Me.GroupBoxLogging.Controls.Add(Me.TextBoxFolderPath)
        Me.GroupBoxLogging.Controls.Add(Me.LabelLogFolder)
        Me.GroupBoxLogging.Location = New System.Drawing.Point(6, 117)
        Me.GroupBoxLogging.Name = "GroupBoxLogging"
        Me.GroupBoxLogging.Size = New System.Drawing.Size(989, 100)
        Me.GroupBoxLogging.TabIndex = 12
        Me.GroupBoxLogging.TabStop = False
        Me.GroupBoxLogging.Text = "Logging"
        '
        'ButtonToggleLogging
        '
        Me.ButtonToggleLogging.BackColor = System.Drawing.Color.Red
        Me.ButtonToggleLogging.Location = New System.Drawing.Point(657, 28)
        Me.ButtonToggleLogging.Name = "ButtonToggleLogging"
        Me.ButtonToggleLogging.Size = New System.Drawing.Size(160, 39)
        Me.ButtonToggleLogging.TabIndex = 8
        Me.ButtonToggleLogging.Text = "Logging OFF"
        Me.ButtonToggleLogging.UseVisualStyleBackColor = False
        '
        'RadioButtonAddNewFiles
        '
        Me.RadioButtonAddNewFiles.AutoSize = True
        Me.RadioButtonAddNewFiles.Location = New System.Drawing.Point(399, 65)
        Me.RadioButtonAddNewFiles.Name = "RadioButtonAddNewFiles"
        Me.RadioButtonAddNewFiles.Size = New System.Drawing.Size(83, 17)
        Me.RadioButtonAddNewFiles.TabIndex = 7
        Me.RadioButtonAddNewFiles.TabStop = True
        Me.RadioButtonAddNewFiles.Text = "Add new file"
        Me.RadioButtonAddNewFiles.UseVisualStyleBackColor = True
        '
        'RadioButtonOverwriteExistingFile
        '
        Me.RadioButtonOverwriteExistingFile.AutoSize = True
        Me.RadioButtonOverwriteExistingFile.Location = New System.Drawing.Point(213, 65)
        Me.RadioButtonOverwriteExistingFile.Name = "RadioButtonOverwriteExistingFile"
        Me.RadioButtonOverwriteExistingFile.Size = New System.Drawing.Size(124, 17)
        Me.RadioButtonOverwriteExistingFile.TabIndex = 6
        Me.RadioButtonOverwriteExistingFile.TabStop = True
        Me.RadioButtonOverwriteExistingFile.Text = "Overwrite existing file"
        Me.RadioButtonOverwriteExistingFile.UseVisualStyleBackColor = True
        '
        'ComboBoxFileSizeLimit
        '
        Me.ComboBoxFileSizeLimit.FormattingEnabled = True
        Me.ComboBoxFileSizeLimit.Items.AddRange(New Object() {"100 KB", "1 MB", "8 MB", "64 MB", "unlimited"})
        Me.ComboBoxFileSizeLimit.Location = New System.Drawing.Point(69, 64)
        Me.ComboBoxFileSizeLimit.Name = "ComboBoxFileSizeLimit"
        Me.ComboBoxFileSizeLimit.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxFileSizeLimit.TabIndex = 4
        '
        'LabelFileSizeLimit
        '
        Me.LabelFileSizeLimit.AutoSize = True
        Me.LabelFileSizeLimit.Location = New System.Drawing.Point(6, 67)
        Me.LabelFileSizeLimit.Name = "LabelFileSizeLimit"
        Me.LabelFileSizeLimit.Size = New System.Drawing.Size(47, 13)
        Me.LabelFileSizeLimit.TabIndex = 3
        Me.LabelFileSizeLimit.Text = "Size limit"
        '
        'ButtonBrowse
        '
        Me.ButtonBrowse.Location = New System.Drawing.Point(503, 27)
        Me.ButtonBrowse.Name = "ButtonBrowse"
        Me.ButtonBrowse.Size = New System.Drawing.Size(75, 23)
        Me.ButtonBrowse.TabIndex = 2
        Me.ButtonBrowse.Text = "Browse"
        Me.ButtonBrowse.UseVisualStyleBackColor = True
        '
        'TextBoxFolderPath
        '
        Me.TextBoxFolderPath.Location = New System.Drawing.Point(69, 28)
        Me.TextBoxFolderPath.Name = "TextBoxFolderPath"
        Me.TextBoxFolderPath.Size = New System.Drawing.Size(413, 20)
        Me.TextBoxFolderPath.TabIndex = 1
        '
        'LabelLogFolder
        '
        Me.LabelLogFolder.AutoSize = True
        Me.LabelLogFolder.Location = New System.Drawing.Point(6, 31)
        Me.LabelLogFolder.Name = "LabelLogFolder"
        Me.LabelLogFolder.Size = New System.Drawing.Size(36, 13)
        Me.LabelLogFolder.TabIndex = 0
        Me.LabelLogFolder.Text = "Folder"
        '
        'GroupBoxInterfaceControlStatus
        '
        Me.GroupBoxInterfaceControlStatus.Controls.Add(Me.ButtonDiagnosticMode)
        Me.GroupBoxInterfaceControlStatus.Controls.Add(Me.Label1)
        Me.GroupBoxInterfaceControlStatus.Controls.Add(Me.ComboBoxRadioMode)
        Me.GroupBoxInterfaceControlStatus.Controls.Add(Me.ButtonToggleSniffer)
        Me.GroupBoxInterfaceControlStatus.Location = New System.Drawing.Point(6, 34)
        Me.GroupBoxInterfaceControlStatus.Name = "GroupBoxInterfaceControlStatus"
        Me.GroupBoxInterfaceControlStatus.Size = New System.Drawing.Size(989, 76)
        Me.GroupBoxInterfaceControlStatus.TabIndex = 11
        Me.GroupBoxInterfaceControlStatus.TabStop = False
        Me.GroupBoxInterfaceControlStatus.Text = "Interface control and status"
        '
        'ButtonDiagnosticMode
        '
        Me.ButtonDiagnosticMode.BackColor = System.Drawing.Color.Red
        Me.ButtonDiagnosticMode.Location = New System.Drawing.Point(824, 19)
        Me.ButtonDiagnosticMode.Name = "ButtonDiagnosticMode"
        Me.ButtonDiagnosticMode.Size = New System.Drawing.Size(160, 39)
        Me.ButtonDiagnosticMode.TabIndex = 10
        Me.ButtonDiagnosticMode.Text = "Diagnostic mode OFF"
        Me.ButtonDiagnosticMode.UseVisualStyleBackColor = False
        '
        'ComboBoxRadioMode
        '
        Me.ComboBoxRadioMode.Enabled = False
        Me.ComboBoxRadioMode.FormattingEnabled = True
        Me.ComboBoxRadioMode.Items.AddRange(New Object() {"Gateway", "Command", "Beacon", "Diagnostic"})
        Me.ComboBoxRadioMode.Location = New System.Drawing.Point(69, 37)
        Me.ComboBoxRadioMode.Name = "ComboBoxRadioMode"
        Me.ComboBoxRadioMode.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxRadioMode.TabIndex = 0
        '
        'ButtonToggleSniffer
        '
        Me.ButtonToggleSniffer.BackColor = System.Drawing.Color.Red
        Me.ButtonToggleSniffer.Location = New System.Drawing.Point(657, 19)
        Me.ButtonToggleSniffer.Name = "ButtonToggleSniffer"
        Me.ButtonToggleSniffer.Size = New System.Drawing.Size(160, 39)
        Me.ButtonToggleSniffer.TabIndex = 9
        Me.ButtonToggleSniffer.Text = "Debug mode OFF"
        Me.ButtonToggleSniffer.UseVisualStyleBackColor = False
        '
        'GroupBoxRadioTerminal
        '
        Me.GroupBoxRadioTerminal.AutoSize = True
        Me.GroupBoxRadioTerminal.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxRadioTerminal.Controls.Add(Me.LabelTerminalCommand)
        Me.GroupBoxRadioTerminal.Controls.Add(Me.ComboBoxTerminalCommand)
        Me.GroupBoxRadioTerminal.Controls.Add(Me.ButtonOpenUwTerminal)
        Me.GroupBoxRadioTerminal.Controls.Add(Me.ButtonShowTerminal)
        Me.GroupBoxRadioTerminal.Controls.Add(Me.ShellControlTerminal)
        Me.GroupBoxRadioTerminal.Location = New System.Drawing.Point(6, 228)
        Me.GroupBoxRadioTerminal.Name = "GroupBoxRadioTerminal"
        Me.GroupBoxRadioTerminal.Size = New System.Drawing.Size(990, 329)
        Me.GroupBoxRadioTerminal.TabIndex = 7
        Me.GroupBoxRadioTerminal.TabStop = False
        Me.GroupBoxRadioTerminal.Text = "Terminal"
        '
        'LabelTerminalCommand
        '
        Me.LabelTerminalCommand.AutoSize = True
        Me.LabelTerminalCommand.Location = New System.Drawing.Point(9, 69)
        Me.LabelTerminalCommand.Name = "LabelTerminalCommand"
        Me.LabelTerminalCommand.Size = New System.Drawing.Size(54, 13)
        Me.LabelTerminalCommand.TabIndex = 16
        Me.LabelTerminalCommand.Text = "Command"
        '
        'ComboBoxTerminalCommand
        '
        Me.ComboBoxTerminalCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxTerminalCommand.FormattingEnabled = True
        Me.ComboBoxTerminalCommand.Location = New System.Drawing.Point(69, 64)
        Me.ComboBoxTerminalCommand.Name = "ComboBoxTerminalCommand"
        Me.ComboBoxTerminalCommand.Size = New System.Drawing.Size(914, 24)
        Me.ComboBoxTerminalCommand.TabIndex = 15
        '
        'ButtonOpenUwTerminal
        '
        Me.ButtonOpenUwTerminal.BackColor = System.Drawing.Color.Red
        Me.ButtonOpenUwTerminal.Location = New System.Drawing.Point(823, 19)
        Me.ButtonOpenUwTerminal.Name = "ButtonOpenUwTerminal"
        Me.ButtonOpenUwTerminal.Size = New System.Drawing.Size(160, 39)
        Me.ButtonOpenUwTerminal.TabIndex = 14
        Me.ButtonOpenUwTerminal.Text = "Start UwTerminal"
        Me.ButtonOpenUwTerminal.UseVisualStyleBackColor = False
        Me.ButtonOpenUwTerminal.Visible = False
        '
        'ButtonShowTerminal
        '
        Me.ButtonShowTerminal.BackColor = System.Drawing.Color.Red
        Me.ButtonShowTerminal.Location = New System.Drawing.Point(657, 19)
        Me.ButtonShowTerminal.Name = "ButtonShowTerminal"
        Me.ButtonShowTerminal.Size = New System.Drawing.Size(160, 39)
        Me.ButtonShowTerminal.TabIndex = 13
        Me.ButtonShowTerminal.Text = "Terminal OFF"
        Me.ButtonShowTerminal.UseVisualStyleBackColor = False
        '
        'ShellControlTerminal
        '
        Me.ShellControlTerminal.Location = New System.Drawing.Point(12, 94)
        Me.ShellControlTerminal.Name = "ShellControlTerminal"
        Me.ShellControlTerminal.Prompt = ">>>"
        Me.ShellControlTerminal.ShellTextBackColor = System.Drawing.Color.Black
        Me.ShellControlTerminal.ShellTextFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShellControlTerminal.ShellTextForeColor = System.Drawing.Color.LawnGreen
        Me.ShellControlTerminal.Size = New System.Drawing.Size(972, 216)
        Me.ShellControlTerminal.TabIndex = 12
        '
        'GroupBoxBLDeviceScanner
        '
        Me.GroupBoxBLDeviceScanner.Controls.Add(Me.TreeViewGattTable)
        Me.GroupBoxBLDeviceScanner.Controls.Add(Me.CheckBoxIgnoreDevicesWithNoNames)
        Me.GroupBoxBLDeviceScanner.Controls.Add(Me.ButtonStartDeviceScan)
        Me.GroupBoxBLDeviceScanner.Controls.Add(Me.TreeViewDeviceList)
        Me.GroupBoxBLDeviceScanner.Location = New System.Drawing.Point(12, 587)
        Me.GroupBoxBLDeviceScanner.Name = "GroupBoxBLDeviceScanner"
        Me.GroupBoxBLDeviceScanner.Size = New System.Drawing.Size(1001, 384)
        Me.GroupBoxBLDeviceScanner.TabIndex = 10
        Me.GroupBoxBLDeviceScanner.TabStop = False
        Me.GroupBoxBLDeviceScanner.Text = "Device scanner"
        Me.GroupBoxBLDeviceScanner.Visible = False
        '
        'TreeViewGattTable
        '
        Me.TreeViewGattTable.Location = New System.Drawing.Point(213, 59)
        Me.TreeViewGattTable.Name = "TreeViewGattTable"
        Me.TreeViewGattTable.Size = New System.Drawing.Size(770, 319)
        Me.TreeViewGattTable.TabIndex = 5
        '
        'CheckBoxIgnoreDevicesWithNoNames
        '
        Me.CheckBoxIgnoreDevicesWithNoNames.AutoSize = True
        Me.CheckBoxIgnoreDevicesWithNoNames.Checked = True
        Me.CheckBoxIgnoreDevicesWithNoNames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxIgnoreDevicesWithNoNames.Location = New System.Drawing.Point(213, 34)
        Me.CheckBoxIgnoreDevicesWithNoNames.Name = "CheckBoxIgnoreDevicesWithNoNames"
        Me.CheckBoxIgnoreDevicesWithNoNames.Size = New System.Drawing.Size(167, 17)
        Me.CheckBoxIgnoreDevicesWithNoNames.TabIndex = 4
        Me.CheckBoxIgnoreDevicesWithNoNames.Text = "Ignore devices with no names"
        Me.CheckBoxIgnoreDevicesWithNoNames.UseVisualStyleBackColor = True
        '
        'ButtonStartDeviceScan
        '
        Me.ButtonStartDeviceScan.Location = New System.Drawing.Point(6, 30)
        Me.ButtonStartDeviceScan.Name = "ButtonStartDeviceScan"
        Me.ButtonStartDeviceScan.Size = New System.Drawing.Size(201, 23)
        Me.ButtonStartDeviceScan.TabIndex = 3
        Me.ButtonStartDeviceScan.Text = "Scan for devices"
        Me.ButtonStartDeviceScan.UseVisualStyleBackColor = True
        '
        'TreeViewDeviceList
        '
        Me.TreeViewDeviceList.Location = New System.Drawing.Point(6, 59)
        Me.TreeViewDeviceList.Name = "TreeViewDeviceList"
        Me.TreeViewDeviceList.Size = New System.Drawing.Size(201, 319)
        Me.TreeViewDeviceList.TabIndex = 2
        '
        'FormRadioDiagnosisvb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1040, 803)
        Me.Controls.Add(Me.GroupBoxBLE)
        Me.Controls.Add(Me.GroupBoxBLDeviceScanner)
        Me.Name = "FormRadioDiagnosisvb"
        Me.Text = "Radio Diagnostics"
        Me.GroupBoxBLE.ResumeLayout(False)
        Me.GroupBoxBLE.PerformLayout()
        Me.GroupBoxLogging.ResumeLayout(False)
        Me.GroupBoxLogging.PerformLayout()
        Me.GroupBoxInterfaceControlStatus.ResumeLayout(False)
        Me.GroupBoxInterfaceControlStatus.PerformLayout()
        Me.GroupBoxRadioTerminal.ResumeLayout(False)
        Me.GroupBoxRadioTerminal.PerformLayout()
        Me.GroupBoxBLDeviceScanner.ResumeLayout(False)
        Me.GroupBoxBLDeviceScanner.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBoxBLE As GroupBox
    Friend WithEvents TreeViewDeviceList As TreeView
    Friend WithEvents CheckBoxIgnoreDevicesWithNoNames As CheckBox
    Friend WithEvents ButtonStartDeviceScan As Button
    Friend WithEvents TreeViewGattTable As TreeView
    Friend WithEvents GroupBoxRadioTerminal As GroupBox
    Friend WithEvents ShellControlTerminal As UILibrary.ShellControl
    Friend WithEvents ButtonToggleSniffer As Button
    Friend WithEvents GroupBoxInterfaceControlStatus As GroupBox
    Friend WithEvents GroupBoxBLDeviceScanner As GroupBox
    Friend WithEvents ButtonDiagnosticMode As Button
    Friend WithEvents ComboBoxRadioMode As ComboBox
    Friend WithEvents GroupBoxLogging As GroupBox
    Friend WithEvents ComboBoxFileSizeLimit As ComboBox
    Friend WithEvents LabelFileSizeLimit As Label
    Friend WithEvents ButtonBrowse As Button
    Friend WithEvents TextBoxFolderPath As TextBox
    Friend WithEvents LabelLogFolder As Label
    Friend WithEvents RadioButtonAddNewFiles As RadioButton
    Friend WithEvents RadioButtonOverwriteExistingFile As RadioButton
    Friend WithEvents ButtonToggleLogging As Button
    Friend WithEvents LabelTerminalCommand As Label
    Friend WithEvents ComboBoxTerminalCommand As ComboBox
    Friend WithEvents ButtonOpenUwTerminal As Button
    Friend WithEvents ButtonShowTerminal As Button
End Class
