<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBLEViewChangePasskey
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBLEViewChangePasskey))
        Me.TableLayoutPanelNewPasskey = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelNewPasskey = New System.Windows.Forms.Label()
        Me.TextBoxNewPasskey = New System.Windows.Forms.TextBox()
        Me.PictureBoxPasskeyStatus = New System.Windows.Forms.PictureBox()
        Me.LabelPasskeyError = New System.Windows.Forms.Label()
        Me.LabelConfirmPasskey = New System.Windows.Forms.Label()
        Me.LabelPasskeyRules = New System.Windows.Forms.Label()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.PictureBoxConfirmPasskeyStatus = New System.Windows.Forms.PictureBox()
        Me.LabelConfirmPasskeyError = New System.Windows.Forms.Label()
        Me.FlowLayoutPanelBLEPasskey = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelPasskeyFormat = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanelConfirmPasskey = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBoxConfirmPasskey = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanelButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.TimerViewPasskeyTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanelCloseTimer = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelCloseTimer = New System.Windows.Forms.Label()
        Me.TableLayoutPanelNewPasskey.SuspendLayout()
        CType(Me.PictureBoxPasskeyStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxConfirmPasskeyStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanelBLEPasskey.SuspendLayout()
        Me.TableLayoutPanelPasskeyFormat.SuspendLayout()
        Me.TableLayoutPanelConfirmPasskey.SuspendLayout()
        Me.FlowLayoutPanelButtons.SuspendLayout()
        Me.TableLayoutPanelCloseTimer.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelNewPasskey
        '
        Me.TableLayoutPanelNewPasskey.AutoSize = True
        Me.TableLayoutPanelNewPasskey.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanelNewPasskey.ColumnCount = 4
        Me.TableLayoutPanelNewPasskey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TableLayoutPanelNewPasskey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 145.0!))
        Me.TableLayoutPanelNewPasskey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanelNewPasskey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanelNewPasskey.Controls.Add(Me.LabelNewPasskey, 0, 0)
        Me.TableLayoutPanelNewPasskey.Controls.Add(Me.TextBoxNewPasskey, 1, 0)
        Me.TableLayoutPanelNewPasskey.Controls.Add(Me.PictureBoxPasskeyStatus, 2, 0)
        Me.TableLayoutPanelNewPasskey.Controls.Add(Me.LabelPasskeyError, 3, 0)
        Me.TableLayoutPanelNewPasskey.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelNewPasskey.Name = "TableLayoutPanelNewPasskey"
        Me.TableLayoutPanelNewPasskey.RowCount = 1
        Me.TableLayoutPanelNewPasskey.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelNewPasskey.Size = New System.Drawing.Size(362, 30)
        Me.TableLayoutPanelNewPasskey.TabIndex = 0
        '
        'LabelNewPasskey
        '
        Me.LabelNewPasskey.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelNewPasskey.AutoSize = True
        Me.LabelNewPasskey.Location = New System.Drawing.Point(3, 8)
        Me.LabelNewPasskey.Name = "LabelNewPasskey"
        Me.LabelNewPasskey.Size = New System.Drawing.Size(75, 13)
        Me.LabelNewPasskey.TabIndex = 0
        Me.LabelNewPasskey.Text = "New Passkey:"
        '
        'TextBoxNewPasskey
        '
        Me.TextBoxNewPasskey.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxNewPasskey.Location = New System.Drawing.Point(98, 5)
        Me.TextBoxNewPasskey.MaxLength = 5
        Me.TextBoxNewPasskey.Name = "TextBoxNewPasskey"
        Me.TextBoxNewPasskey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxNewPasskey.ShortcutsEnabled = False
        Me.TextBoxNewPasskey.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNewPasskey.TabIndex = 1
        '
        'PictureBoxPasskeyStatus
        '
        Me.PictureBoxPasskeyStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBoxPasskeyStatus.Location = New System.Drawing.Point(243, 3)
        Me.PictureBoxPasskeyStatus.Name = "PictureBoxPasskeyStatus"
        Me.PictureBoxPasskeyStatus.Size = New System.Drawing.Size(24, 24)
        Me.PictureBoxPasskeyStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxPasskeyStatus.TabIndex = 4
        Me.PictureBoxPasskeyStatus.TabStop = False
        '
        'LabelPasskeyError
        '
        Me.LabelPasskeyError.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPasskeyError.AutoSize = True
        Me.LabelPasskeyError.Location = New System.Drawing.Point(275, 8)
        Me.LabelPasskeyError.Name = "LabelPasskeyError"
        Me.LabelPasskeyError.Size = New System.Drawing.Size(69, 13)
        Me.LabelPasskeyError.TabIndex = 5
        Me.LabelPasskeyError.Text = "PasskeyError"
        '
        'LabelConfirmPasskey
        '
        Me.LabelConfirmPasskey.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConfirmPasskey.AutoSize = True
        Me.LabelConfirmPasskey.Location = New System.Drawing.Point(3, 8)
        Me.LabelConfirmPasskey.Name = "LabelConfirmPasskey"
        Me.LabelConfirmPasskey.Size = New System.Drawing.Size(88, 13)
        Me.LabelConfirmPasskey.TabIndex = 2
        Me.LabelConfirmPasskey.Text = "Confirm Passkey:"
        '
        'LabelPasskeyRules
        '
        Me.LabelPasskeyRules.AutoSize = True
        Me.LabelPasskeyRules.Location = New System.Drawing.Point(99, 0)
        Me.LabelPasskeyRules.Name = "LabelPasskeyRules"
        Me.LabelPasskeyRules.Size = New System.Drawing.Size(128, 26)
        Me.LabelPasskeyRules.TabIndex = 4
        Me.LabelPasskeyRules.Text = "Passkey format: Numeric" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Passkey range: 1" & _
    " - 65534" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(4, 3)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSave.TabIndex = 1
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(85, 3)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 2
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'PictureBoxConfirmPasskeyStatus
        '
        Me.PictureBoxConfirmPasskeyStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBoxConfirmPasskeyStatus.Location = New System.Drawing.Point(243, 3)
        Me.PictureBoxConfirmPasskeyStatus.Name = "PictureBoxConfirmPasskeyStatus"
        Me.PictureBoxConfirmPasskeyStatus.Size = New System.Drawing.Size(24, 24)
        Me.PictureBoxConfirmPasskeyStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxConfirmPasskeyStatus.TabIndex = 4
        Me.PictureBoxConfirmPasskeyStatus.TabStop = False
        '
        'LabelConfirmPasskeyError
        '
        Me.LabelConfirmPasskeyError.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelConfirmPasskeyError.AutoSize = True
        Me.LabelConfirmPasskeyError.Location = New System.Drawing.Point(275, 8)
        Me.LabelConfirmPasskeyError.Name = "LabelConfirmPasskeyError"
        Me.LabelConfirmPasskeyError.Size = New System.Drawing.Size(69, 13)
        Me.LabelConfirmPasskeyError.TabIndex = 5
        Me.LabelConfirmPasskeyError.Text = "PasskeyError"
        '
        'FlowLayoutPanelBLEPasskey
        '
        Me.FlowLayoutPanelBLEPasskey.AutoSize = True
        Me.FlowLayoutPanelBLEPasskey.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelBLEPasskey.Controls.Add(Me.TableLayoutPanelNewPasskey)
        Me.FlowLayoutPanelBLEPasskey.Controls.Add(Me.TableLayoutPanelPasskeyFormat)
        Me.FlowLayoutPanelBLEPasskey.Controls.Add(Me.TableLayoutPanelConfirmPasskey)
        Me.FlowLayoutPanelBLEPasskey.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelBLEPasskey.Location = New System.Drawing.Point(12, 12)
        Me.FlowLayoutPanelBLEPasskey.Name = "FlowLayoutPanelBLEPasskey"
        Me.FlowLayoutPanelBLEPasskey.Size = New System.Drawing.Size(368, 98)
        Me.FlowLayoutPanelBLEPasskey.TabIndex = 7
        '
        'TableLayoutPanelPasskeyFormat
        '
        Me.TableLayoutPanelPasskeyFormat.AutoSize = True
        Me.TableLayoutPanelPasskeyFormat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanelPasskeyFormat.ColumnCount = 2
        Me.TableLayoutPanelPasskeyFormat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TableLayoutPanelPasskeyFormat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 145.0!))
        Me.TableLayoutPanelPasskeyFormat.Controls.Add(Me.LabelPasskeyRules, 1, 0)
        Me.TableLayoutPanelPasskeyFormat.Location = New System.Drawing.Point(3, 36)
        Me.TableLayoutPanelPasskeyFormat.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanelPasskeyFormat.Name = "TableLayoutPanelPasskeyFormat"
        Me.TableLayoutPanelPasskeyFormat.RowCount = 1
        Me.TableLayoutPanelPasskeyFormat.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelPasskeyFormat.Size = New System.Drawing.Size(241, 26)
        Me.TableLayoutPanelPasskeyFormat.TabIndex = 0
        '
        'TableLayoutPanelConfirmPasskey
        '
        Me.TableLayoutPanelConfirmPasskey.AutoSize = True
        Me.TableLayoutPanelConfirmPasskey.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanelConfirmPasskey.ColumnCount = 4
        Me.TableLayoutPanelConfirmPasskey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TableLayoutPanelConfirmPasskey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 145.0!))
        Me.TableLayoutPanelConfirmPasskey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanelConfirmPasskey.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanelConfirmPasskey.Controls.Add(Me.LabelConfirmPasskeyError, 3, 0)
        Me.TableLayoutPanelConfirmPasskey.Controls.Add(Me.LabelConfirmPasskey, 0, 0)
        Me.TableLayoutPanelConfirmPasskey.Controls.Add(Me.TextBoxConfirmPasskey, 1, 0)
        Me.TableLayoutPanelConfirmPasskey.Controls.Add(Me.PictureBoxConfirmPasskeyStatus, 2, 0)
        Me.TableLayoutPanelConfirmPasskey.Location = New System.Drawing.Point(3, 65)
        Me.TableLayoutPanelConfirmPasskey.Name = "TableLayoutPanelConfirmPasskey"
        Me.TableLayoutPanelConfirmPasskey.RowCount = 1
        Me.TableLayoutPanelConfirmPasskey.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelConfirmPasskey.Size = New System.Drawing.Size(362, 30)
        Me.TableLayoutPanelConfirmPasskey.TabIndex = 1
        '
        'TextBoxConfirmPasskey
        '
        Me.TextBoxConfirmPasskey.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxConfirmPasskey.Location = New System.Drawing.Point(98, 5)
        Me.TextBoxConfirmPasskey.MaxLength = 5
        Me.TextBoxConfirmPasskey.Name = "TextBoxConfirmPasskey"
        Me.TextBoxConfirmPasskey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxConfirmPasskey.ShortcutsEnabled = False
        Me.TextBoxConfirmPasskey.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxConfirmPasskey.TabIndex = 3
        '
        'FlowLayoutPanelButtons
        '
        Me.FlowLayoutPanelButtons.Controls.Add(Me.ButtonCancel)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.ButtonSave)
        Me.FlowLayoutPanelButtons.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanelButtons.Location = New System.Drawing.Point(93, 116)
        Me.FlowLayoutPanelButtons.Name = "FlowLayoutPanelButtons"
        Me.FlowLayoutPanelButtons.Size = New System.Drawing.Size(163, 32)
        Me.FlowLayoutPanelButtons.TabIndex = 8
        '
        'TimerViewPasskeyTimer
        '
        Me.TimerViewPasskeyTimer.Interval = 1000
        '
        'TableLayoutPanelCloseTimer
        '
        Me.TableLayoutPanelCloseTimer.ColumnCount = 1
        Me.TableLayoutPanelCloseTimer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelCloseTimer.Controls.Add(Me.LabelCloseTimer, 0, 0)
        Me.TableLayoutPanelCloseTimer.Location = New System.Drawing.Point(317, 116)
        Me.TableLayoutPanelCloseTimer.Name = "TableLayoutPanelCloseTimer"
        Me.TableLayoutPanelCloseTimer.RowCount = 1
        Me.TableLayoutPanelCloseTimer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelCloseTimer.Size = New System.Drawing.Size(63, 32)
        Me.TableLayoutPanelCloseTimer.TabIndex = 9
        '
        'LabelCloseTimer
        '
        Me.LabelCloseTimer.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelCloseTimer.AutoSize = True
        Me.LabelCloseTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCloseTimer.Location = New System.Drawing.Point(17, 6)
        Me.LabelCloseTimer.Name = "LabelCloseTimer"
        Me.LabelCloseTimer.Size = New System.Drawing.Size(43, 20)
        Me.LabelCloseTimer.TabIndex = 0
        Me.LabelCloseTimer.Text = "10 s"
        '
        'FormBLEViewChangePasskey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(388, 153)
        Me.Controls.Add(Me.TableLayoutPanelCloseTimer)
        Me.Controls.Add(Me.FlowLayoutPanelButtons)
        Me.Controls.Add(Me.FlowLayoutPanelBLEPasskey)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormBLEViewChangePasskey"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "View / Change Passkey"
        Me.TableLayoutPanelNewPasskey.ResumeLayout(False)
        Me.TableLayoutPanelNewPasskey.PerformLayout()
        CType(Me.PictureBoxPasskeyStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxConfirmPasskeyStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanelBLEPasskey.ResumeLayout(False)
        Me.FlowLayoutPanelBLEPasskey.PerformLayout()
        Me.TableLayoutPanelPasskeyFormat.ResumeLayout(False)
        Me.TableLayoutPanelPasskeyFormat.PerformLayout()
        Me.TableLayoutPanelConfirmPasskey.ResumeLayout(False)
        Me.TableLayoutPanelConfirmPasskey.PerformLayout()
        Me.FlowLayoutPanelButtons.ResumeLayout(False)
        Me.TableLayoutPanelCloseTimer.ResumeLayout(False)
        Me.TableLayoutPanelCloseTimer.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanelNewPasskey As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelNewPasskey As System.Windows.Forms.Label
    Friend WithEvents TextBoxNewPasskey As System.Windows.Forms.TextBox
    Friend WithEvents LabelConfirmPasskey As System.Windows.Forms.Label
    Friend WithEvents LabelPasskeyRules As System.Windows.Forms.Label
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents PictureBoxPasskeyStatus As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxConfirmPasskeyStatus As System.Windows.Forms.PictureBox
    Friend WithEvents LabelPasskeyError As System.Windows.Forms.Label
    Friend WithEvents LabelConfirmPasskeyError As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanelBLEPasskey As FlowLayoutPanel
    Friend WithEvents TableLayoutPanelPasskeyFormat As TableLayoutPanel
    Friend WithEvents TableLayoutPanelConfirmPasskey As TableLayoutPanel
    Friend WithEvents TextBoxConfirmPasskey As TextBox
    Friend WithEvents FlowLayoutPanelButtons As FlowLayoutPanel
    Friend WithEvents TimerViewPasskeyTimer As Timer
    Friend WithEvents TableLayoutPanelCloseTimer As TableLayoutPanel
    Friend WithEvents LabelCloseTimer As Label
End Class
