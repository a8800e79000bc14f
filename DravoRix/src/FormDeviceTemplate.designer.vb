<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDeviceTemplate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDeviceTemplate))
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ButtonConnect = New System.Windows.Forms.Button()
        Me.ComboBoxSerialPorts = New System.Windows.Forms.ComboBox()
        Me.LabelCOMPort = New System.Windows.Forms.Label()
        Me.ButtonDisconnect = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBarReadWriteProgress = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabelConnection = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBoxAutoCOMPort = New System.Windows.Forms.CheckBox()
        Me.TreeViewDevice = New System.Windows.Forms.TreeView()
        Me.PanelDeviceMain = New System.Windows.Forms.Panel()
        Me.ButtonSaveParameter = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStripDeviceRoot = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemTerminalMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemFirmwareUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemReload = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBoxBannerLeft = New System.Windows.Forms.PictureBox()
        Me.PictureBoxBannerCenter = New System.Windows.Forms.PictureBox()
        Me.PictureBoxBannerRight = New System.Windows.Forms.PictureBox()
        Me.ButtonNETXDiag = New System.Windows.Forms.Button()
        Me.ButtonRefreshPorts = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStripDeviceRoot.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.PictureBoxBannerLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBannerCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBannerRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ButtonConnect
        '
        Me.ButtonConnect.Location = New System.Drawing.Point(178, 605)
        Me.ButtonConnect.Name = "ButtonConnect"
        Me.ButtonConnect.Size = New System.Drawing.Size(103, 21)
        Me.ButtonConnect.TabIndex = 1
        Me.ButtonConnect.Text = "Connect"
        Me.ButtonConnect.UseVisualStyleBackColor = True
        '
        'ComboBoxSerialPorts
        '
        Me.ComboBoxSerialPorts.FormattingEnabled = True
        Me.ComboBoxSerialPorts.Location = New System.Drawing.Point(71, 605)
        Me.ComboBoxSerialPorts.Name = "ComboBoxSerialPorts"
        Me.ComboBoxSerialPorts.Size = New System.Drawing.Size(88, 21)
        Me.ComboBoxSerialPorts.TabIndex = 2
        '
        'LabelCOMPort
        '
        Me.LabelCOMPort.AutoSize = True
        Me.LabelCOMPort.Location = New System.Drawing.Point(9, 608)
        Me.LabelCOMPort.Name = "LabelCOMPort"
        Me.LabelCOMPort.Size = New System.Drawing.Size(56, 13)
        Me.LabelCOMPort.TabIndex = 3
        Me.LabelCOMPort.Text = "COM-Port:"
        '
        'ButtonDisconnect
        '
        Me.ButtonDisconnect.Location = New System.Drawing.Point(287, 605)
        Me.ButtonDisconnect.Name = "ButtonDisconnect"
        Me.ButtonDisconnect.Size = New System.Drawing.Size(103, 21)
        Me.ButtonDisconnect.TabIndex = 4
        Me.ButtonDisconnect.Text = "Disconnect"
        Me.ButtonDisconnect.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBarReadWriteProgress, Me.ToolStripStatusLabelConnection})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 639)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1192, 22)
        Me.StatusStrip1.TabIndex = 24
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBarReadWriteProgress
        '
        Me.ToolStripProgressBarReadWriteProgress.Name = "ToolStripProgressBarReadWriteProgress"
        Me.ToolStripProgressBarReadWriteProgress.Size = New System.Drawing.Size(100, 16)
        '
        'ToolStripStatusLabelConnection
        '
        Me.ToolStripStatusLabelConnection.Name = "ToolStripStatusLabelConnection"
        Me.ToolStripStatusLabelConnection.Size = New System.Drawing.Size(175, 17)
        Me.ToolStripStatusLabelConnection.Text = "ToolStripStatusLabelConnection"
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'CheckBoxAutoCOMPort
        '
        Me.CheckBoxAutoCOMPort.AutoSize = True
        Me.CheckBoxAutoCOMPort.Checked = True
        Me.CheckBoxAutoCOMPort.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAutoCOMPort.Location = New System.Drawing.Point(12, 588)
        Me.CheckBoxAutoCOMPort.Name = "CheckBoxAutoCOMPort"
        Me.CheckBoxAutoCOMPort.Size = New System.Drawing.Size(127, 17)
        Me.CheckBoxAutoCOMPort.TabIndex = 25
        Me.CheckBoxAutoCOMPort.Text = "Autodetect COM Port"
        Me.CheckBoxAutoCOMPort.UseVisualStyleBackColor = True
        '
        'TreeViewDevice
        '
        Me.TreeViewDevice.Location = New System.Drawing.Point(9, 110)
        Me.TreeViewDevice.Name = "TreeViewDevice"
        Me.TreeViewDevice.Size = New System.Drawing.Size(220, 460)
        Me.TreeViewDevice.TabIndex = 26
        '
        'PanelDeviceMain
        '
        Me.PanelDeviceMain.AutoScroll = True
        Me.PanelDeviceMain.BackColor = System.Drawing.SystemColors.Window
        Me.PanelDeviceMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelDeviceMain.Location = New System.Drawing.Point(235, 110)
        Me.PanelDeviceMain.Name = "PanelDeviceMain"
        Me.PanelDeviceMain.Size = New System.Drawing.Size(950, 460)
        Me.PanelDeviceMain.TabIndex = 27
        '
        'ButtonSaveParameter
        '
        Me.ButtonSaveParameter.Location = New System.Drawing.Point(396, 605)
        Me.ButtonSaveParameter.Name = "ButtonSaveParameter"
        Me.ButtonSaveParameter.Size = New System.Drawing.Size(123, 21)
        Me.ButtonSaveParameter.TabIndex = 28
        Me.ButtonSaveParameter.Text = "Download Parameter"
        Me.ButtonSaveParameter.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "leer.bmp")
        Me.ImageList1.Images.SetKeyName(1, "DE3000.bmp")
        '
        'ContextMenuStripDeviceRoot
        '
        Me.ContextMenuStripDeviceRoot.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemTerminalMode, Me.ToolStripMenuItemFirmwareUpdate, Me.ToolStripMenuItemReload})
        Me.ContextMenuStripDeviceRoot.Name = "ContextMenuStrip1"
        Me.ContextMenuStripDeviceRoot.Size = New System.Drawing.Size(164, 70)
        '
        'ToolStripMenuItemTerminalMode
        '
        Me.ToolStripMenuItemTerminalMode.Name = "ToolStripMenuItemTerminalMode"
        Me.ToolStripMenuItemTerminalMode.Size = New System.Drawing.Size(163, 22)
        Me.ToolStripMenuItemTerminalMode.Text = "Terminal mode"
        '
        'ToolStripMenuItemFirmwareUpdate
        '
        Me.ToolStripMenuItemFirmwareUpdate.Name = "ToolStripMenuItemFirmwareUpdate"
        Me.ToolStripMenuItemFirmwareUpdate.Size = New System.Drawing.Size(163, 22)
        Me.ToolStripMenuItemFirmwareUpdate.Text = "Firmware update"
        '
        'ToolStripMenuItemReload
        '
        Me.ToolStripMenuItemReload.Name = "ToolStripMenuItemReload"
        Me.ToolStripMenuItemReload.Size = New System.Drawing.Size(163, 22)
        Me.ToolStripMenuItemReload.Text = "Reload data"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(189, 26)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItem3.Text = "Change Serialnumber"
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'PictureBoxBannerLeft
        '
        Me.PictureBoxBannerLeft.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxBannerLeft.Name = "PictureBoxBannerLeft"
        Me.PictureBoxBannerLeft.Size = New System.Drawing.Size(262, 100)
        Me.PictureBoxBannerLeft.TabIndex = 34
        Me.PictureBoxBannerLeft.TabStop = False
        '
        'PictureBoxBannerCenter
        '
        Me.PictureBoxBannerCenter.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxBannerCenter.Location = New System.Drawing.Point(254, 0)
        Me.PictureBoxBannerCenter.Name = "PictureBoxBannerCenter"
        Me.PictureBoxBannerCenter.Size = New System.Drawing.Size(796, 100)
        Me.PictureBoxBannerCenter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxBannerCenter.TabIndex = 33
        Me.PictureBoxBannerCenter.TabStop = False
        '
        'PictureBoxBannerRight
        '
        Me.PictureBoxBannerRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxBannerRight.Location = New System.Drawing.Point(1046, 0)
        Me.PictureBoxBannerRight.Name = "PictureBoxBannerRight"
        Me.PictureBoxBannerRight.Size = New System.Drawing.Size(146, 100)
        Me.PictureBoxBannerRight.TabIndex = 35
        Me.PictureBoxBannerRight.TabStop = False
        '
        'ButtonNETXDiag
        '
        Me.ButtonNETXDiag.Location = New System.Drawing.Point(1109, 602)
        Me.ButtonNETXDiag.Name = "ButtonNETXDiag"
        Me.ButtonNETXDiag.Size = New System.Drawing.Size(75, 23)
        Me.ButtonNETXDiag.TabIndex = 32
        Me.ButtonNETXDiag.Text = "NETX Diag"
        Me.ButtonNETXDiag.UseVisualStyleBackColor = True
        '
        'ButtonRefreshPorts
        '
        Me.ButtonRefreshPorts.Location = New System.Drawing.Point(525, 604)
        Me.ButtonRefreshPorts.Name = "ButtonRefreshPorts"
        Me.ButtonRefreshPorts.Size = New System.Drawing.Size(109, 23)
        Me.ButtonRefreshPorts.TabIndex = 36
        Me.ButtonRefreshPorts.Text = "Refresh COM Ports"
        Me.ButtonRefreshPorts.UseVisualStyleBackColor = True
        '
        'FormDeviceTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1192, 661)
        Me.Controls.Add(Me.PictureBoxBannerLeft)
        Me.Controls.Add(Me.ButtonRefreshPorts)
        Me.Controls.Add(Me.PictureBoxBannerRight)
        Me.Controls.Add(Me.PictureBoxBannerCenter)
        Me.Controls.Add(Me.ButtonNETXDiag)
        Me.Controls.Add(Me.ButtonSaveParameter)
        Me.Controls.Add(Me.PanelDeviceMain)
        Me.Controls.Add(Me.CheckBoxAutoCOMPort)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ButtonDisconnect)
        Me.Controls.Add(Me.TreeViewDevice)
        Me.Controls.Add(Me.LabelCOMPort)
        Me.Controls.Add(Me.ComboBoxSerialPorts)
        Me.Controls.Add(Me.ButtonConnect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDeviceTemplate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "{0} {1}.{2:00}"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStripDeviceRoot.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.PictureBoxBannerLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBannerCenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBannerRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ButtonConnect As System.Windows.Forms.Button
    Friend WithEvents ComboBoxSerialPorts As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCOMPort As System.Windows.Forms.Label
    Friend WithEvents ButtonDisconnect As System.Windows.Forms.Button
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripProgressBarReadWriteProgress As ToolStripProgressBar
    Friend WithEvents ToolStripStatusLabelConnection As ToolStripStatusLabel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents CheckBoxAutoCOMPort As CheckBox
    Friend WithEvents TreeViewDevice As TreeView
    Friend WithEvents PanelDeviceMain As Panel
    Friend WithEvents ButtonSaveParameter As Button
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ContextMenuStripDeviceRoot As ContextMenuStrip
    Friend WithEvents ToolStripMenuItemTerminalMode As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemFirmwareUpdate As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents Timer2 As Timer
    Friend WithEvents ButtonNETXDiag As Button
    Public WithEvents PictureBoxBannerLeft As PictureBox
    Public WithEvents PictureBoxBannerCenter As PictureBox
    Public WithEvents PictureBoxBannerRight As PictureBox
    Friend WithEvents ToolStripMenuItemReload As ToolStripMenuItem
    Friend WithEvents ButtonRefreshPorts As Button
End Class
