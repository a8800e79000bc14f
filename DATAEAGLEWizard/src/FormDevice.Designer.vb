<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormDevice
    Inherits DravoRix.FormDeviceTemplate

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDevice))
        CType(Me.PictureBoxBannerLeft, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBannerCenter, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBannerRight, ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxBannerLeft
        '
        Me.PictureBoxBannerLeft.Image = Global.DATAEAGLE_Wizard.My.Resources.Resources.BannerLeft
        '
        'PictureBoxBannerCenter
        '
        Me.PictureBoxBannerCenter.Image = Global.DATAEAGLE_Wizard.My.Resources.Resources.BannerCenter
        '
        'PictureBoxBannerRight
        '
        Me.PictureBoxBannerRight.Image = Global.DATAEAGLE_Wizard.My.Resources.Resources.BannerRight
        '
        'FormDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1192, 661)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormDevice"
        CType(Me.PictureBoxBannerLeft, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBannerCenter, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBannerRight, ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
