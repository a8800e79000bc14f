<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlDE3000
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
    Friend WithEvents L_Sekunden As System.Windows.Forms.Label
    Friend WithEvents L_Filterzeit As System.Windows.Forms.Label
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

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
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_Sekunden
        '
        Me.L_Sekunden.AutoSize = True
        Me.L_Sekunden.Location = New System.Drawing.Point(385, 107)
        Me.L_Sekunden.Name = "L_Sekunden"
        Me.L_Sekunden.Size = New System.Drawing.Size(55, 13)
        Me.L_Sekunden.TabIndex = 101
        Me.L_Sekunden.Text = "Second(s)"
        '
        'L_Filterzeit
        '
        Me.L_Filterzeit.AutoSize = True
        Me.L_Filterzeit.Location = New System.Drawing.Point(249, 107)
        Me.L_Filterzeit.Name = "L_Filterzeit"
        Me.L_Filterzeit.Size = New System.Drawing.Size(51, 13)
        Me.L_Filterzeit.TabIndex = 99
        Me.L_Filterzeit.Text = "Filtertime:"
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(6, 16)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(237, 268)
        Me.TreeView1.TabIndex = 102
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(249, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 22)
        Me.Button1.TabIndex = 103
        Me.Button1.Text = "Add DP-Slave"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(249, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(141, 22)
        Me.Button2.TabIndex = 104
        Me.Button2.Text = "Remove"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(249, 44)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(141, 22)
        Me.Button3.TabIndex = 106
        Me.Button3.Text = "Add Diagnoseslave"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 1
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown1.Location = New System.Drawing.Point(306, 105)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {255, 0, 0, 65536})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDown1.TabIndex = 107
        '
        'GroupBox1
        '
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
        Me.GroupBox1.Text = "DP Parameter"
        '
        'DE3000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "DE3000"
        Me.Size = New System.Drawing.Size(505, 292)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
