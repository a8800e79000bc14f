<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class BluetoothGATTTable
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBoxGATTTable = New System.Windows.Forms.GroupBox()
        Me.DataGridViewGATTTable = New System.Windows.Forms.DataGridView()
        Me.ColumnType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnHandle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRead = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnWrite = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnNotify = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnIndicate = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnUUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAddToInputTable = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnOutput = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ButtonApply = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.GroupBoxGATTTable.SuspendLayout()
        CType(Me.DataGridViewGATTTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxGATTTable
        '
        Me.GroupBoxGATTTable.Controls.Add(Me.DataGridViewGATTTable)
        Me.GroupBoxGATTTable.Location = New System.Drawing.Point(13, 12)
        Me.GroupBoxGATTTable.Name = "GroupBoxGATTTable"
        Me.GroupBoxGATTTable.Size = New System.Drawing.Size(679, 354)
        Me.GroupBoxGATTTable.TabIndex = 0
        Me.GroupBoxGATTTable.TabStop = False
        Me.GroupBoxGATTTable.Text = "GATT Table"
        '
        'DataGridViewGATTTable
        '
        Me.DataGridViewGATTTable.AllowUserToAddRows = False
        Me.DataGridViewGATTTable.AllowUserToDeleteRows = False
        Me.DataGridViewGATTTable.AllowUserToResizeColumns = False
        Me.DataGridViewGATTTable.AllowUserToResizeRows = False
        Me.DataGridViewGATTTable.ColumnHeadersHeight = 30
        Me.DataGridViewGATTTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewGATTTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnType, Me.ColumnHandle, Me.ColumnRead, Me.ColumnWrite, Me.ColumnNotify, Me.ColumnIndicate, Me.ColumnUUID, Me.ColumnAddToInputTable, Me.ColumnOutput})
        Me.DataGridViewGATTTable.Location = New System.Drawing.Point(6, 29)
        Me.DataGridViewGATTTable.Name = "DataGridViewGATTTable"
        Me.DataGridViewGATTTable.Size = New System.Drawing.Size(666, 316)
        Me.DataGridViewGATTTable.TabIndex = 0
        '
        'ColumnType
        '
        Me.ColumnType.HeaderText = ""
        Me.ColumnType.Name = "ColumnType"
        Me.ColumnType.ReadOnly = True
        Me.ColumnType.Width = 150
        '
        'ColumnHandle
        '
        Me.ColumnHandle.HeaderText = "Handle"
        Me.ColumnHandle.Name = "ColumnHandle"
        Me.ColumnHandle.ReadOnly = True
        Me.ColumnHandle.Width = 70
        '
        'ColumnRead
        '
        Me.ColumnRead.HeaderText = "Read"
        Me.ColumnRead.Name = "ColumnRead"
        Me.ColumnRead.ReadOnly = True
        Me.ColumnRead.Width = 50
        '
        'ColumnWrite
        '
        Me.ColumnWrite.HeaderText = "Write"
        Me.ColumnWrite.Name = "ColumnWrite"
        Me.ColumnWrite.ReadOnly = True
        Me.ColumnWrite.Width = 50
        '
        'ColumnNotify
        '
        Me.ColumnNotify.HeaderText = "Notify"
        Me.ColumnNotify.Name = "ColumnNotify"
        Me.ColumnNotify.ReadOnly = True
        Me.ColumnNotify.Width = 50
        '
        'ColumnIndicate
        '
        Me.ColumnIndicate.HeaderText = "Indicate"
        Me.ColumnIndicate.Name = "ColumnIndicate"
        Me.ColumnIndicate.ReadOnly = True
        Me.ColumnIndicate.Width = 50
        '
        'ColumnUUID
        '
        Me.ColumnUUID.HeaderText = "UUID"
        Me.ColumnUUID.Name = "ColumnUUID"
        Me.ColumnUUID.ReadOnly = True
        '
        'ColumnAddToInputTable
        '
        Me.ColumnAddToInputTable.HeaderText = "Input"
        Me.ColumnAddToInputTable.Name = "ColumnAddToInputTable"
        Me.ColumnAddToInputTable.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnAddToInputTable.Width = 50
        '
        'ColumnOutput
        '
        Me.ColumnOutput.HeaderText = "Output"
        Me.ColumnOutput.Name = "ColumnOutput"
        Me.ColumnOutput.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnOutput.Width = 50
        '
        'ButtonApply
        '
        Me.ButtonApply.Location = New System.Drawing.Point(529, 384)
        Me.ButtonApply.Name = "ButtonApply"
        Me.ButtonApply.Size = New System.Drawing.Size(75, 23)
        Me.ButtonApply.TabIndex = 1
        Me.ButtonApply.Text = "Apply"
        Me.ButtonApply.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(610, 384)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 2
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'BluetoothGATTTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 419)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonApply)
        Me.Controls.Add(Me.GroupBoxGATTTable)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BluetoothGATTTable"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "BLE GATT Table - {0}"
        Me.GroupBoxGATTTable.ResumeLayout(False)
        CType(Me.DataGridViewGATTTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBoxGATTTable As GroupBox
    Friend WithEvents DataGridViewGATTTable As DataGridView
    Friend WithEvents ColumnType As DataGridViewTextBoxColumn
    Friend WithEvents ColumnHandle As DataGridViewTextBoxColumn
    Friend WithEvents ColumnRead As DataGridViewCheckBoxColumn
    Friend WithEvents ColumnWrite As DataGridViewCheckBoxColumn
    Friend WithEvents ColumnNotify As DataGridViewCheckBoxColumn
    Friend WithEvents ColumnIndicate As DataGridViewCheckBoxColumn
    Friend WithEvents ColumnUUID As DataGridViewTextBoxColumn
    Friend WithEvents ColumnAddToInputTable As DataGridViewCheckBoxColumn
    Friend WithEvents ColumnOutput As DataGridViewCheckBoxColumn
    Friend WithEvents ButtonApply As Button
    Friend WithEvents ButtonCancel As Button
End Class
