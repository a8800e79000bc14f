' Designer-side part of a user control for radio connection settings: it declares the child
' controls and grid columns, plus shared feature flags and lists that pair display text with
' RadioFunctions values. Shared members hold one value for every instance, so changing a flag or
' list affects all such controls at once.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ControlRadioSettings
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in the class attach to these controls with Handles clauses.
    ''' </summary>
    Friend WithEvents TableLayoutPanelConnectionSettings As TableLayoutPanel
    Friend WithEvents TableLayoutPanelConnectionOrigin As TableLayoutPanel
    Friend WithEvents LabelConnectionOrigin As Label
    Friend WithEvents ComboBoxConnectionOrigin As ComboBox
    Friend WithEvents ColumnPartnerIDX As DataGridViewTextBoxColumn
    Friend WithEvents ColumnAdd As DataGridViewImageColumn
    Friend WithEvents ColumnRemove As DataGridViewImageColumn
    Friend WithEvents ColumnEdit As DataGridViewImageColumn
    Friend WithEvents ColumnActive As DataGridViewCheckBoxColumn
    Friend WithEvents ColumnIOCardSlotIndex As DataGridViewTextBoxColumn
    Friend WithEvents ColumnPartnerAddress As DataGridViewComboBoxColumn
    Friend WithEvents ColumnBluetoothMAC As DataGridViewTextBoxColumn
    Friend WithEvents ColumnConnectionMode As DataGridViewComboBoxColumn
    Friend WithEvents PictureBoxShowHelpConnectionInitiator As PictureBox
    Friend WithEvents FlowLayoutPanelHFSecurity As FlowLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents LabelNetworkID As Label
    Friend WithEvents NumericUpDownRadioNetworkID As NumericUpDown
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn2 As DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn3 As DataGridViewImageColumn

    ''' <summary>
    ''' Shared flags: each is a single process-wide switch rather than a per-control setting.
    ''' </summary>
    Public Shared FeatureSlaveConnect As Boolean = True
    Public Shared FeatureBLEMaxPartners As Boolean = False
    Public Shared FeatureBLEConnectByName As Boolean = False
    Private radioType As Integer
    Private radioRole As Integer
    Private radioMaxPartners As Integer
    ''' <summary>
    ''' Fixed partner limits of 8 and 32, kept as constants so they cannot change at run time.
    ''' </summary>
    Private Const bleMaxPartners As Integer = 8
    Private Const amberMaxPartners As Integer = 32
    Private CurrentFrequency As Integer
    Private CurrentRadioChannel As Integer
    ''' <summary>
    ''' These two fields have no As clause, so they are typed Object rather than String.
    ''' </summary>
    Public Shared StrMACFilterOff = "MAC filter off"
    ''' <summary>
    ''' Twelve characters, the length of a MAC address written as hex digits with no separators.
    ''' </summary>
    Public Shared StrMACDeactivate = "000000000000"
    ''' <summary>
    ''' BindingList raises ListChanged when items are added or removed, so controls bound to it
    ''' refresh; the number prefixed to each label matches its position in the list.
    ''' </summary>
    Public Shared ListConnectionModePartner As New System.ComponentModel.BindingList(Of ControlRadioSettings.DisplayValue) From {
        New ControlRadioSettings.DisplayValue("0 - Default", RadioFunctions.ConnectionMode.BluetoothMAC),
        New ControlRadioSettings.DisplayValue("1 - Reserved", RadioFunctions.ConnectionMode.Undefined1),
        New ControlRadioSettings.DisplayValue("2 - Slave connect", RadioFunctions.ConnectionMode.SlaveConnect)}
    Public Shared ListConnectionMode As New System.ComponentModel.BindingList(Of ControlRadioSettings.DisplayValue) From {
        New ControlRadioSettings.DisplayValue("Bluetooth MAC", RadioFunctions.ConnectionMode.BluetoothMAC),
        New ControlRadioSettings.DisplayValue("IO Card selection", RadioFunctions.ConnectionMode.IOCardIndex)}
    ''' <summary>
    ''' Has no initializer, so it stays Nothing until assigned.
    ''' </summary>
    Private Shared ListPartnerAddress As BindingList(Of ControlRadioSettings.DisplayValue)
    ''' <summary>
    ''' Master comes first and is marked as the default choice.
    ''' </summary>
    Private Shared ListConnectionOrigin As New BindingList(Of ControlRadioSettings.DisplayValue) From {
        New ControlRadioSettings.DisplayValue("Master (Default)", RadioFunctions.ConnectionOriginVal.Master),
        New ControlRadioSettings.DisplayValue("Slave", RadioFunctions.ConnectionOriginVal.Slave)}

    ''' <summary>
    ''' Win32 HideCaret hides the caret of the window whose handle is passed and returns nonzero on
    ''' success.
    ''' </summary>
    Private Declare Function HideCaret Lib "user32" (ByVal hwnd As Integer) As Integer
End Class
