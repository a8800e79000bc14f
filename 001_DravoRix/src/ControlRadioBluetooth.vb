<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ControlRadioBluetooth
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' InitializeComponent has to run first. Until it does, every control field below is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only dispose the components when called from Dispose(). During finalization they may
            ' already have been finalized.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes sure the base control is still disposed if disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ComboBoxWLANChannel2 As ComboBox
    Friend WithEvents LabelWLANChannel1 As Label
    Friend WithEvents ComboBoxWLANChannel1 As ComboBox
    Friend WithEvents LabelWatchdog As Label
    Friend WithEvents ComboBoxWatchdog As ComboBox
    Friend WithEvents LabelLinkPolicy As Label
    Friend WithEvents ComboBoxLinkPolicy As ComboBox
    Friend WithEvents TableLayoutPanelAdvanced As TableLayoutPanel
    Friend WithEvents TableLayoutPanelFunkModuleVersion As TableLayoutPanel
    Friend WithEvents LabelFunkSWVersion As Label
    Friend WithEvents LabelFunkSWVersionValue As Label
    Friend WithEvents TableLayoutPanelLocalAddress As TableLayoutPanel
    Friend WithEvents LabelLocalAddress As Label
    Friend WithEvents TextBoxLocalAddress As TextBox

    ''' <summary>
    ''' This is a public field, so it starts at 0 and can be changed from outside without the panel
    ''' being told.
    ''' </summary>
    Public CurrentAddressMode As Integer
    ''' <summary>
    ''' This is Nothing until something assigns it, so reading rows from it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim BLDeviceLibrary As DataTable

    ''' <summary>
    ''' The number before each dash is not the array index: index 1 holds "2 - IO Card selection"
    ''' and index 2 holds "8 - Address over UDP slave". Any code that maps a selected position to a
    ''' mode value has to read the number from the text.
    ''' </summary>
    Dim ConnectionMode() As String = {"0 - Bluetooth address", "2 - IO Card selection", "8 - Address over UDP slave"}

End Class
