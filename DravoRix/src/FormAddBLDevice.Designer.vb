Imports System
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormAddBLDevice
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
        Me.LabelMACAddress = New System.Windows.Forms.Label()
        Me.LabelDeviceName = New System.Windows.Forms.Label()
        Me.TextBoxBluetoothAddress = New System.Windows.Forms.TextBox()
        Me.TextBoxDeviceName = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelMACAddress
        '
        Me.LabelMACAddress.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelMACAddress.AutoSize = True
        Me.LabelMACAddress.Location = New System.Drawing.Point(6, 6)
        Me.LabelMACAddress.Name = "LabelMACAddress"
        Me.LabelMACAddress.Size = New System.Drawing.Size(96, 13)
        Me.LabelMACAddress.TabIndex = 0
        Me.LabelMACAddress.Text = "Bluetooth Address:"
        '
        'LabelDeviceName
        '
        Me.LabelDeviceName.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelDeviceName.AutoSize = True
        Me.LabelDeviceName.Location = New System.Drawing.Point(29, 33)
        Me.LabelDeviceName.Name = "LabelDeviceName"
        Me.LabelDeviceName.Size = New System.Drawing.Size(73, 13)
        Me.LabelDeviceName.TabIndex = 1
        Me.LabelDeviceName.Text = "Device name:"
        '
        'TextBoxBluetoothAddress
        '
        Me.TextBoxBluetoothAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxBluetoothAddress.Location = New System.Drawing.Point(108, 3)
        Me.TextBoxBluetoothAddress.Name = "TextBoxBluetoothAddress"
        Me.TextBoxBluetoothAddress.Size = New System.Drawing.Size(131, 20)
        Me.TextBoxBluetoothAddress.TabIndex = 2
        '
        'TextBoxDeviceName
        '
        Me.TextBoxDeviceName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxDeviceName.Location = New System.Drawing.Point(108, 30)
        Me.TextBoxDeviceName.Name = "TextBoxDeviceName"
        Me.TextBoxDeviceName.Size = New System.Drawing.Size(131, 20)
        Me.TextBoxDeviceName.TabIndex = 3
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.38843!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.61157!))
        Me.TableLayoutPanel1.Controls.Add(Me.LabelMACAddress, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxDeviceName, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDeviceName, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxBluetoothAddress, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(242, 54)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(12, 81)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAdd.TabIndex = 5
        Me.ButtonAdd.Text = "Add device"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(176, 81)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 6
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'FormAddBLDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(271, 116)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "FormAddBLDevice"
        Me.Text = "Add Bluetooth device"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelMACAddress As Windows.Forms.Label
    Friend WithEvents LabelDeviceName As Windows.Forms.Label
    Friend WithEvents TextBoxBluetoothAddress As Windows.Forms.TextBox
    Friend WithEvents TextBoxDeviceName As Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As Windows.Forms.TableLayoutPanel
    Friend WithEvents ButtonAdd As Windows.Forms.Button
    Friend WithEvents ButtonCancel As Windows.Forms.Button
End Class
