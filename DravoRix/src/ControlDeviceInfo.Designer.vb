<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ControlDeviceInfo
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
        Me.GroupBoxDeviceInformation = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanelDeviceInformation = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelSerialNr = New System.Windows.Forms.Label()
        Me.LabelSerialNrValue = New System.Windows.Forms.Label()
        Me.LabelDeviceType = New System.Windows.Forms.Label()
        Me.LabelDETypeValue = New System.Windows.Forms.Label()
        Me.LabelHardwareVersion = New System.Windows.Forms.Label()
        Me.LabelSoftwareVersion = New System.Windows.Forms.Label()
        Me.LabelHardwareVersionValue = New System.Windows.Forms.Label()
        Me.LabelSoftwareVersionValue = New System.Windows.Forms.Label()
        Me.TableLayoutPanelFieldbus = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelFieldbusValue = New System.Windows.Forms.Label()
        Me.TableLayoutPanelRadioType = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBoxDeviceInformation.SuspendLayout()
        Me.TableLayoutPanelDeviceInformation.SuspendLayout()
        Me.TableLayoutPanelFieldbus.SuspendLayout()
        Me.TableLayoutPanelRadioType.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxDeviceInformation
        '
        Me.GroupBoxDeviceInformation.Controls.Add(Me.TableLayoutPanelDeviceInformation)
        Me.GroupBoxDeviceInformation.Controls.Add(Me.TableLayoutPanelFieldbus)
        Me.GroupBoxDeviceInformation.Controls.Add(Me.TableLayoutPanelRadioType)
        Me.GroupBoxDeviceInformation.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxDeviceInformation.Name = "GroupBoxDeviceInformation"
        Me.GroupBoxDeviceInformation.Size = New System.Drawing.Size(219, 207)
        Me.GroupBoxDeviceInformation.TabIndex = 2
        Me.GroupBoxDeviceInformation.TabStop = False
        Me.GroupBoxDeviceInformation.Text = "OBDALIX XXXX"
        '
        'TableLayoutPanelDeviceInformation
        '
        Me.TableLayoutPanelDeviceInformation.ColumnCount = 2
        Me.TableLayoutPanelDeviceInformation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.0!))
        Me.TableLayoutPanelDeviceInformation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.0!))
        Me.TableLayoutPanelDeviceInformation.Controls.Add(Me.LabelSerialNr, 0, 1)
        Me.TableLayoutPanelDeviceInformation.Controls.Add(Me.LabelSerialNrValue, 1, 1)
        Me.TableLayoutPanelDeviceInformation.Controls.Add(Me.LabelDeviceType, 0, 0)
        Me.TableLayoutPanelDeviceInformation.Controls.Add(Me.LabelDETypeValue, 1, 0)
        Me.TableLayoutPanelDeviceInformation.Controls.Add(Me.LabelHardwareVersion, 0, 2)
        Me.TableLayoutPanelDeviceInformation.Controls.Add(Me.LabelSoftwareVersion, 0, 3)
        Me.TableLayoutPanelDeviceInformation.Controls.Add(Me.LabelHardwareVersionValue, 1, 2)
        Me.TableLayoutPanelDeviceInformation.Controls.Add(Me.LabelSoftwareVersionValue, 1, 3)
        Me.TableLayoutPanelDeviceInformation.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanelDeviceInformation.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelDeviceInformation.Name = "TableLayoutPanelDeviceInformation"
        Me.TableLayoutPanelDeviceInformation.RowCount = 4
        Me.TableLayoutPanelDeviceInformation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDeviceInformation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDeviceInformation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDeviceInformation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDeviceInformation.Size = New System.Drawing.Size(208, 122)
        Me.TableLayoutPanelDeviceInformation.TabIndex = 6
        '
        'LabelSerialNr
        '
        Me.LabelSerialNr.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelSerialNr.AutoSize = True
        Me.LabelSerialNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSerialNr.Location = New System.Drawing.Point(34, 38)
        Me.LabelSerialNr.Name = "LabelSerialNr"
        Me.LabelSerialNr.Size = New System.Drawing.Size(64, 13)
        Me.LabelSerialNr.TabIndex = 1
        Me.LabelSerialNr.Text = "Serial Nr :"
        '
        'LabelSerialNrValue
        '
        Me.LabelSerialNrValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelSerialNrValue.AutoSize = True
        Me.LabelSerialNrValue.Location = New System.Drawing.Point(104, 38)
        Me.LabelSerialNrValue.Name = "LabelSerialNrValue"
        Me.LabelSerialNrValue.Size = New System.Drawing.Size(48, 13)
        Me.LabelSerialNrValue.TabIndex = 0
        Me.LabelSerialNrValue.Text = "N-00056"
        '
        'LabelDeviceType
        '
        Me.LabelDeviceType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelDeviceType.AutoSize = True
        Me.LabelDeviceType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDeviceType.Location = New System.Drawing.Point(55, 8)
        Me.LabelDeviceType.Name = "LabelDeviceType"
        Me.LabelDeviceType.Size = New System.Drawing.Size(43, 13)
        Me.LabelDeviceType.TabIndex = 2
        Me.LabelDeviceType.Text = "Type :"
        '
        'LabelDETypeValue
        '
        Me.LabelDETypeValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelDETypeValue.AutoSize = True
        Me.LabelDETypeValue.Location = New System.Drawing.Point(104, 8)
        Me.LabelDETypeValue.Name = "LabelDETypeValue"
        Me.LabelDETypeValue.Size = New System.Drawing.Size(49, 13)
        Me.LabelDETypeValue.TabIndex = 3
        Me.LabelDETypeValue.Text = "Compact"
        '
        'LabelHardwareVersion
        '
        Me.LabelHardwareVersion.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelHardwareVersion.AutoSize = True
        Me.LabelHardwareVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHardwareVersion.Location = New System.Drawing.Point(16, 68)
        Me.LabelHardwareVersion.Name = "LabelHardwareVersion"
        Me.LabelHardwareVersion.Size = New System.Drawing.Size(82, 13)
        Me.LabelHardwareVersion.TabIndex = 4
        Me.LabelHardwareVersion.Text = "HW Version :"
        '
        'LabelSoftwareVersion
        '
        Me.LabelSoftwareVersion.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelSoftwareVersion.AutoSize = True
        Me.LabelSoftwareVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSoftwareVersion.Location = New System.Drawing.Point(17, 99)
        Me.LabelSoftwareVersion.Name = "LabelSoftwareVersion"
        Me.LabelSoftwareVersion.Size = New System.Drawing.Size(81, 13)
        Me.LabelSoftwareVersion.TabIndex = 5
        Me.LabelSoftwareVersion.Text = "SW Version :"
        '
        'LabelHardwareVersionValue
        '
        Me.LabelHardwareVersionValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelHardwareVersionValue.AutoSize = True
        Me.LabelHardwareVersionValue.Location = New System.Drawing.Point(104, 68)
        Me.LabelHardwareVersionValue.Name = "LabelHardwareVersionValue"
        Me.LabelHardwareVersionValue.Size = New System.Drawing.Size(20, 13)
        Me.LabelHardwareVersionValue.TabIndex = 6
        Me.LabelHardwareVersionValue.Text = "A1"
        '
        'LabelSoftwareVersionValue
        '
        Me.LabelSoftwareVersionValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelSoftwareVersionValue.AutoSize = True
        Me.LabelSoftwareVersionValue.Location = New System.Drawing.Point(104, 99)
        Me.LabelSoftwareVersionValue.Name = "LabelSoftwareVersionValue"
        Me.LabelSoftwareVersionValue.Size = New System.Drawing.Size(28, 13)
        Me.LabelSoftwareVersionValue.TabIndex = 7
        Me.LabelSoftwareVersionValue.Text = "1.00"
        '
        'TableLayoutPanelFieldbus
        '
        Me.TableLayoutPanelFieldbus.ColumnCount = 2
        Me.TableLayoutPanelFieldbus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.55769!))
        Me.TableLayoutPanelFieldbus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.44231!))
        Me.TableLayoutPanelFieldbus.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanelFieldbus.Controls.Add(Me.LabelFieldbusValue, 1, 0)
        Me.TableLayoutPanelFieldbus.Location = New System.Drawing.Point(3, 138)
        Me.TableLayoutPanelFieldbus.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelFieldbus.Name = "TableLayoutPanelFieldbus"
        Me.TableLayoutPanelFieldbus.RowCount = 1
        Me.TableLayoutPanelFieldbus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelFieldbus.Size = New System.Drawing.Size(208, 30)
        Me.TableLayoutPanelFieldbus.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(35, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fieldbus :"
        '
        'LabelFieldbusValue
        '
        Me.LabelFieldbusValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelFieldbusValue.AutoSize = True
        Me.LabelFieldbusValue.Location = New System.Drawing.Point(103, 8)
        Me.LabelFieldbusValue.Name = "LabelFieldbusValue"
        Me.LabelFieldbusValue.Size = New System.Drawing.Size(75, 13)
        Me.LabelFieldbusValue.TabIndex = 1
        Me.LabelFieldbusValue.Text = "PROFINET IO"
        '
        'TableLayoutPanelRadioType
        '
        Me.TableLayoutPanelRadioType.ColumnCount = 2
        Me.TableLayoutPanelRadioType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.55769!))
        Me.TableLayoutPanelRadioType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.44231!))
        Me.TableLayoutPanelRadioType.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanelRadioType.Controls.Add(Me.Label4, 1, 0)
        Me.TableLayoutPanelRadioType.Location = New System.Drawing.Point(3, 168)
        Me.TableLayoutPanelRadioType.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelRadioType.Name = "TableLayoutPanelRadioType"
        Me.TableLayoutPanelRadioType.RowCount = 1
        Me.TableLayoutPanelRadioType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelRadioType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelRadioType.Size = New System.Drawing.Size(208, 30)
        Me.TableLayoutPanelRadioType.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(49, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Radio :"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(103, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Bluetooth 2.1"
        '
        'ControlDeviceInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxDeviceInformation)
        Me.Name = "ControlDeviceInfo"
        Me.Size = New System.Drawing.Size(446, 253)
        Me.GroupBoxDeviceInformation.ResumeLayout(False)
        Me.TableLayoutPanelDeviceInformation.ResumeLayout(False)
        Me.TableLayoutPanelDeviceInformation.PerformLayout()
        Me.TableLayoutPanelFieldbus.ResumeLayout(False)
        Me.TableLayoutPanelFieldbus.PerformLayout()
        Me.TableLayoutPanelRadioType.ResumeLayout(False)
        Me.TableLayoutPanelRadioType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBoxDeviceInformation As GroupBox
    Friend WithEvents TableLayoutPanelDeviceInformation As TableLayoutPanel
    Friend WithEvents LabelSerialNr As Label
    Friend WithEvents LabelSerialNrValue As Label
    Friend WithEvents LabelDeviceType As Label
    Friend WithEvents LabelDETypeValue As Label
    Friend WithEvents LabelHardwareVersion As Label
    Friend WithEvents LabelSoftwareVersion As Label
    Friend WithEvents LabelHardwareVersionValue As Label
    Friend WithEvents LabelSoftwareVersionValue As Label
    Friend WithEvents TableLayoutPanelFieldbus As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelFieldbusValue As Label
    Friend WithEvents TableLayoutPanelRadioType As TableLayoutPanel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
End Class
