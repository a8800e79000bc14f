<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCANWhitelistAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCANWhitelistAdd))
        Me.LabelAddWhitelistIndex = New System.Windows.Forms.Label()
        Me.FlowLayoutPanelCANAddWhitelist = New System.Windows.Forms.FlowLayoutPanel()
        Me.PanelAddWhitelistIndex = New System.Windows.Forms.Panel()
        Me.LabelWhitelistCANID = New System.Windows.Forms.Label()
        Me.TextBoxCANID = New System.Windows.Forms.TextBox()
        Me.PanelAddWhitelistRange = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxCANIDMax = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelCANWhitelistRangeMin = New System.Windows.Forms.Label()
        Me.TextBoxCANIDMin = New System.Windows.Forms.TextBox()
        Me.LabelAddWhitelistRange = New System.Windows.Forms.Label()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.FlowLayoutPanelCANAddWhitelist.SuspendLayout()
        Me.PanelAddWhitelistIndex.SuspendLayout()
        Me.PanelAddWhitelistRange.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelAddWhitelistIndex
        '
        Me.LabelAddWhitelistIndex.AutoSize = True
        Me.LabelAddWhitelistIndex.Location = New System.Drawing.Point(3, 9)
        Me.LabelAddWhitelistIndex.Name = "LabelAddWhitelistIndex"
        Me.LabelAddWhitelistIndex.Size = New System.Drawing.Size(109, 26)
        Me.LabelAddWhitelistIndex.TabIndex = 0
        Me.LabelAddWhitelistIndex.Text = "Please enter CAN ID." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Range: 0x0001 to {0}"
        '
        'FlowLayoutPanelCANAddWhitelist
        '
        Me.FlowLayoutPanelCANAddWhitelist.AutoSize = True
        Me.FlowLayoutPanelCANAddWhitelist.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelCANAddWhitelist.Controls.Add(Me.PanelAddWhitelistIndex)
        Me.FlowLayoutPanelCANAddWhitelist.Controls.Add(Me.PanelAddWhitelistRange)
        Me.FlowLayoutPanelCANAddWhitelist.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelCANAddWhitelist.Location = New System.Drawing.Point(12, 12)
        Me.FlowLayoutPanelCANAddWhitelist.Name = "FlowLayoutPanelCANAddWhitelist"
        Me.FlowLayoutPanelCANAddWhitelist.Size = New System.Drawing.Size(452, 248)
        Me.FlowLayoutPanelCANAddWhitelist.TabIndex = 1
        '
        'PanelAddWhitelistIndex
        '
        Me.PanelAddWhitelistIndex.Controls.Add(Me.LabelWhitelistCANID)
        Me.PanelAddWhitelistIndex.Controls.Add(Me.TextBoxCANID)
        Me.PanelAddWhitelistIndex.Controls.Add(Me.LabelAddWhitelistIndex)
        Me.PanelAddWhitelistIndex.Location = New System.Drawing.Point(3, 3)
        Me.PanelAddWhitelistIndex.Name = "PanelAddWhitelistIndex"
        Me.PanelAddWhitelistIndex.Size = New System.Drawing.Size(446, 121)
        Me.PanelAddWhitelistIndex.TabIndex = 0
        '
        'LabelWhitelistCANID
        '
        Me.LabelWhitelistCANID.AutoSize = True
        Me.LabelWhitelistCANID.Location = New System.Drawing.Point(3, 76)
        Me.LabelWhitelistCANID.Name = "LabelWhitelistCANID"
        Me.LabelWhitelistCANID.Size = New System.Drawing.Size(43, 13)
        Me.LabelWhitelistCANID.TabIndex = 2
        Me.LabelWhitelistCANID.Text = "CAN ID"
        '
        'TextBoxCANID
        '
        Me.TextBoxCANID.Location = New System.Drawing.Point(6, 92)
        Me.TextBoxCANID.Name = "TextBoxCANID"
        Me.TextBoxCANID.Size = New System.Drawing.Size(437, 20)
        Me.TextBoxCANID.TabIndex = 1
        '
        'PanelAddWhitelistRange
        '
        Me.PanelAddWhitelistRange.Controls.Add(Me.Label2)
        Me.PanelAddWhitelistRange.Controls.Add(Me.TextBoxCANIDMax)
        Me.PanelAddWhitelistRange.Controls.Add(Me.Label1)
        Me.PanelAddWhitelistRange.Controls.Add(Me.LabelCANWhitelistRangeMin)
        Me.PanelAddWhitelistRange.Controls.Add(Me.TextBoxCANIDMin)
        Me.PanelAddWhitelistRange.Controls.Add(Me.LabelAddWhitelistRange)
        Me.PanelAddWhitelistRange.Location = New System.Drawing.Point(3, 130)
        Me.PanelAddWhitelistRange.Name = "PanelAddWhitelistRange"
        Me.PanelAddWhitelistRange.Size = New System.Drawing.Size(446, 115)
        Me.PanelAddWhitelistRange.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(240, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Max.Value"
        '
        'TextBoxCANIDMax
        '
        Me.TextBoxCANIDMax.Location = New System.Drawing.Point(243, 87)
        Me.TextBoxCANIDMax.Name = "TextBoxCANIDMax"
        Me.TextBoxCANIDMax.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxCANIDMax.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(220, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "-"
        '
        'LabelCANWhitelistRangeMin
        '
        Me.LabelCANWhitelistRangeMin.AutoSize = True
        Me.LabelCANWhitelistRangeMin.Location = New System.Drawing.Point(3, 71)
        Me.LabelCANWhitelistRangeMin.Name = "LabelCANWhitelistRangeMin"
        Me.LabelCANWhitelistRangeMin.Size = New System.Drawing.Size(54, 13)
        Me.LabelCANWhitelistRangeMin.TabIndex = 4
        Me.LabelCANWhitelistRangeMin.Text = "Min.Value"
        '
        'TextBoxCANIDMin
        '
        Me.TextBoxCANIDMin.Location = New System.Drawing.Point(6, 87)
        Me.TextBoxCANIDMin.Name = "TextBoxCANIDMin"
        Me.TextBoxCANIDMin.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxCANIDMin.TabIndex = 3
        '
        'LabelAddWhitelistRange
        '
        Me.LabelAddWhitelistRange.AutoSize = True
        Me.LabelAddWhitelistRange.Location = New System.Drawing.Point(3, 13)
        Me.LabelAddWhitelistRange.Name = "LabelAddWhitelistRange"
        Me.LabelAddWhitelistRange.Size = New System.Drawing.Size(245, 26)
        Me.LabelAddWhitelistRange.TabIndex = 0
        Me.LabelAddWhitelistRange.Text = "Please enter CAN ID Range Min and Max. Values." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Input limit: 0x0001 to {0}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(471, 26)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAdd.TabIndex = 2
        Me.ButtonAdd.Text = "Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(471, 55)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 3
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'FormCANWhitelistAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(562, 270)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Controls.Add(Me.FlowLayoutPanelCANAddWhitelist)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormCANWhitelistAdd"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add to CAN Whitelist"
        Me.FlowLayoutPanelCANAddWhitelist.ResumeLayout(False)
        Me.PanelAddWhitelistIndex.ResumeLayout(False)
        Me.PanelAddWhitelistIndex.PerformLayout()
        Me.PanelAddWhitelistRange.ResumeLayout(False)
        Me.PanelAddWhitelistRange.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelAddWhitelistIndex As Label
    Friend WithEvents FlowLayoutPanelCANAddWhitelist As FlowLayoutPanel
    Friend WithEvents PanelAddWhitelistIndex As Panel
    Friend WithEvents TextBoxCANID As TextBox
    Friend WithEvents PanelAddWhitelistRange As Panel
    Friend WithEvents LabelAddWhitelistRange As Label
    Friend WithEvents LabelWhitelistCANID As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxCANIDMax As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelCANWhitelistRangeMin As Label
    Friend WithEvents TextBoxCANIDMin As TextBox
    Friend WithEvents ButtonAdd As Button
    Friend WithEvents ButtonCancel As Button
End Class
