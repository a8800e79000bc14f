<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSeriennummer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSeriennummer))
        Me.L_Seriennummer = New System.Windows.Forms.Label()
        Me.L_Hardwarestand = New System.Windows.Forms.Label()
        Me.TB_Seriennummer = New System.Windows.Forms.TextBox()
        Me.TB_Hardwarestand = New System.Windows.Forms.TextBox()
        Me.L_Ser_okay = New System.Windows.Forms.Label()
        Me.L_HW_okay = New System.Windows.Forms.Label()
        Me.B_Übernehmen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'L_Seriennummer
        '
        Me.L_Seriennummer.AutoSize = True
        Me.L_Seriennummer.Location = New System.Drawing.Point(37, 38)
        Me.L_Seriennummer.Name = "L_Seriennummer"
        Me.L_Seriennummer.Size = New System.Drawing.Size(71, 13)
        Me.L_Seriennummer.TabIndex = 0
        Me.L_Seriennummer.Text = "Serialnumber:"
        '
        'L_Hardwarestand
        '
        Me.L_Hardwarestand.AutoSize = True
        Me.L_Hardwarestand.Location = New System.Drawing.Point(37, 64)
        Me.L_Hardwarestand.Name = "L_Hardwarestand"
        Me.L_Hardwarestand.Size = New System.Drawing.Size(90, 13)
        Me.L_Hardwarestand.TabIndex = 1
        Me.L_Hardwarestand.Text = "Hardwareversion:"
        '
        'TB_Seriennummer
        '
        Me.TB_Seriennummer.Location = New System.Drawing.Point(120, 35)
        Me.TB_Seriennummer.Name = "TB_Seriennummer"
        Me.TB_Seriennummer.Size = New System.Drawing.Size(100, 20)
        Me.TB_Seriennummer.TabIndex = 2
        '
        'TB_Hardwarestand
        '
        Me.TB_Hardwarestand.Location = New System.Drawing.Point(120, 61)
        Me.TB_Hardwarestand.Name = "TB_Hardwarestand"
        Me.TB_Hardwarestand.Size = New System.Drawing.Size(100, 20)
        Me.TB_Hardwarestand.TabIndex = 3
        '
        'L_Ser_okay
        '
        Me.L_Ser_okay.AutoSize = True
        Me.L_Ser_okay.Location = New System.Drawing.Point(230, 38)
        Me.L_Ser_okay.Name = "L_Ser_okay"
        Me.L_Ser_okay.Size = New System.Drawing.Size(39, 13)
        Me.L_Ser_okay.TabIndex = 4
        Me.L_Ser_okay.Text = "Label1"
        '
        'L_HW_okay
        '
        Me.L_HW_okay.AutoSize = True
        Me.L_HW_okay.Location = New System.Drawing.Point(230, 64)
        Me.L_HW_okay.Name = "L_HW_okay"
        Me.L_HW_okay.Size = New System.Drawing.Size(39, 13)
        Me.L_HW_okay.TabIndex = 5
        Me.L_HW_okay.Text = "Label2"
        '
        'B_Übernehmen
        '
        Me.B_Übernehmen.Location = New System.Drawing.Point(97, 231)
        Me.B_Übernehmen.Name = "B_Übernehmen"
        Me.B_Übernehmen.Size = New System.Drawing.Size(102, 23)
        Me.B_Übernehmen.TabIndex = 6
        Me.B_Übernehmen.Text = "OK"
        Me.B_Übernehmen.UseVisualStyleBackColor = True
        '
        'Seriennummer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.B_Übernehmen)
        Me.Controls.Add(Me.L_HW_okay)
        Me.Controls.Add(Me.L_Ser_okay)
        Me.Controls.Add(Me.TB_Hardwarestand)
        Me.Controls.Add(Me.TB_Seriennummer)
        Me.Controls.Add(Me.L_Hardwarestand)
        Me.Controls.Add(Me.L_Seriennummer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Seriennummer"
        Me.Text = "{0} {1}.{2:00}"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_Seriennummer As Windows.Forms.Label
    Friend WithEvents L_Hardwarestand As Windows.Forms.Label
    Friend WithEvents TB_Seriennummer As Windows.Forms.TextBox
    Friend WithEvents TB_Hardwarestand As Windows.Forms.TextBox
    Friend WithEvents L_Ser_okay As Windows.Forms.Label
    Friend WithEvents L_HW_okay As Windows.Forms.Label
    Friend WithEvents B_Übernehmen As Windows.Forms.Button
End Class
