<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBLDeviceLibrary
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
        Me.DataGridViewDeviceTable = New System.Windows.Forms.DataGridView()
        Me.ButtonAddDevice = New System.Windows.Forms.Button()
        Me.ButtonDeleteDevices = New System.Windows.Forms.Button()
        Me.ButtonSaveAndExit = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.DeviceSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.MACAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeviceName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridViewDeviceTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewDeviceTable
        '
        Me.DataGridViewDeviceTable.AllowUserToAddRows = False
        Me.DataGridViewDeviceTable.AllowUserToDeleteRows = False
        Me.DataGridViewDeviceTable.AllowUserToResizeColumns = False
        Me.DataGridViewDeviceTable.AllowUserToResizeRows = False
        Me.DataGridViewDeviceTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewDeviceTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DeviceSelect, Me.MACAddress, Me.DeviceName})
        Me.DataGridViewDeviceTable.Location = New System.Drawing.Point(12, 44)
        Me.DataGridViewDeviceTable.Name = "DataGridViewDeviceTable"
        Me.DataGridViewDeviceTable.Size = New System.Drawing.Size(567, 394)
        Me.DataGridViewDeviceTable.TabIndex = 0
        '
        'ButtonAddDevice
        '
        Me.ButtonAddDevice.Location = New System.Drawing.Point(12, 15)
        Me.ButtonAddDevice.Name = "ButtonAddDevice"
        Me.ButtonAddDevice.Size = New System.Drawing.Size(138, 23)
        Me.ButtonAddDevice.TabIndex = 1
        Me.ButtonAddDevice.Text = "Add device"
        Me.ButtonAddDevice.UseVisualStyleBackColor = True
        '
        'ButtonDeleteDevices
        '
        Me.ButtonDeleteDevices.Location = New System.Drawing.Point(156, 15)
        Me.ButtonDeleteDevices.Name = "ButtonDeleteDevices"
        Me.ButtonDeleteDevices.Size = New System.Drawing.Size(138, 23)
        Me.ButtonDeleteDevices.TabIndex = 2
        Me.ButtonDeleteDevices.Text = "Delete selected devices"
        Me.ButtonDeleteDevices.UseVisualStyleBackColor = True
        '
        'ButtonSaveAndExit
        '
        Me.ButtonSaveAndExit.Location = New System.Drawing.Point(12, 464)
        Me.ButtonSaveAndExit.Name = "ButtonSaveAndExit"
        Me.ButtonSaveAndExit.Size = New System.Drawing.Size(138, 23)
        Me.ButtonSaveAndExit.TabIndex = 3
        Me.ButtonSaveAndExit.Text = "Save and Exit"
        Me.ButtonSaveAndExit.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(156, 464)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(138, 23)
        Me.ButtonCancel.TabIndex = 4
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'DeviceSelect
        '
        Me.DeviceSelect.HeaderText = ""
        Me.DeviceSelect.Name = "DeviceSelect"
        Me.DeviceSelect.Width = 30
        '
        'MACAddress
        '
        Me.MACAddress.HeaderText = "MAC Address"
        Me.MACAddress.Name = "MACAddress"
        Me.MACAddress.Width = 150
        '
        'DeviceName
        '
        Me.DeviceName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DeviceName.HeaderText = "Device name"
        Me.DeviceName.Name = "DeviceName"
        '
        'FormBLDeviceLibrary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 496)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonSaveAndExit)
        Me.Controls.Add(Me.ButtonDeleteDevices)
        Me.Controls.Add(Me.ButtonAddDevice)
        Me.Controls.Add(Me.DataGridViewDeviceTable)
        Me.Name = "FormBLDeviceLibrary"
        Me.Text = "FormBLDeviceLibrary"
        CType(Me.DataGridViewDeviceTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewDeviceTable As DataGridView
    Friend WithEvents ButtonAddDevice As Button
    Friend WithEvents ButtonDeleteDevices As Button
    Friend WithEvents ButtonSaveAndExit As Button
    Friend WithEvents ButtonCancel As Button
    Friend WithEvents DeviceSelect As DataGridViewCheckBoxColumn
    Friend WithEvents MACAddress As DataGridViewTextBoxColumn
    Friend WithEvents DeviceName As DataGridViewTextBoxColumn
End Class
