<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlPNParameter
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
        Me.L_Sekunden = New System.Windows.Forms.Label()
        Me.L_Filterzeit = New System.Windows.Forms.Label()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TB_Port = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TB_ipadress = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB_Diagslave = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_Sekunden
        '
        Me.L_Sekunden.AutoSize = True
        Me.L_Sekunden.Location = New System.Drawing.Point(142, 31)
        Me.L_Sekunden.Name = "L_Sekunden"
        Me.L_Sekunden.Size = New System.Drawing.Size(55, 13)
        Me.L_Sekunden.TabIndex = 101
        Me.L_Sekunden.Text = "Second(s)"
        '
        'L_Filterzeit
        '
        Me.L_Filterzeit.AutoSize = True
        Me.L_Filterzeit.Location = New System.Drawing.Point(6, 31)
        Me.L_Filterzeit.Name = "L_Filterzeit"
        Me.L_Filterzeit.Size = New System.Drawing.Size(51, 13)
        Me.L_Filterzeit.TabIndex = 99
        Me.L_Filterzeit.Text = "Filtertime:"
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(274, 144)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(194, 121)
        Me.TreeView1.TabIndex = 102
        Me.TreeView1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(249, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 22)
        Me.Button1.TabIndex = 103
        Me.Button1.Text = "Add DP-Slave"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(249, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(141, 22)
        Me.Button2.TabIndex = 104
        Me.Button2.Text = "Remove"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(249, 44)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(141, 22)
        Me.Button3.TabIndex = 106
        Me.Button3.Text = "Add Diagnoseslave"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 1
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown1.Location = New System.Drawing.Point(63, 29)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {255, 0, 0, 65536})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDown1.TabIndex = 107
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TB_Port)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TB_ipadress)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CB_Diagslave)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.TreeView1)
        Me.GroupBox1.Controls.Add(Me.L_Sekunden)
        Me.GroupBox1.Controls.Add(Me.L_Filterzeit)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(503, 290)
        Me.GroupBox1.TabIndex = 108
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ethernet Parameter"
        '
        'TB_Port
        '
        Me.TB_Port.Location = New System.Drawing.Point(63, 168)
        Me.TB_Port.Name = "TB_Port"
        Me.TB_Port.Size = New System.Drawing.Size(205, 20)
        Me.TB_Port.TabIndex = 113
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 112
        Me.Label2.Text = "Port:"
        '
        'TB_ipadress
        '
        Me.TB_ipadress.Location = New System.Drawing.Point(63, 141)
        Me.TB_ipadress.Name = "TB_ipadress"
        Me.TB_ipadress.Size = New System.Drawing.Size(205, 20)
        Me.TB_ipadress.TabIndex = 111
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 110
        Me.Label1.Text = "IP adress:"
        '
        'CB_Diagslave
        '
        Me.CB_Diagslave.AutoSize = True
        Me.CB_Diagslave.Location = New System.Drawing.Point(6, 105)
        Me.CB_Diagslave.Name = "CB_Diagslave"
        Me.CB_Diagslave.Size = New System.Drawing.Size(145, 17)
        Me.CB_Diagslave.TabIndex = 109
        Me.CB_Diagslave.Text = "Diagnosticslave ON/OFF"
        Me.CB_Diagslave.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(-16, -16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 108
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ControlPNParameter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ControlPNParameter"
        Me.Size = New System.Drawing.Size(505, 292)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_Sekunden As System.Windows.Forms.Label
    Friend WithEvents L_Filterzeit As System.Windows.Forms.Label
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CB_Diagslave As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TB_Port As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TB_ipadress As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
