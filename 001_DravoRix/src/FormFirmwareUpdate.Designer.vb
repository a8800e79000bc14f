<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFirmwareUpdate
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxUPDFilename As System.Windows.Forms.TextBox
End Class
