Imports System.ComponentModel

Partial Public Class ControlRadioSettings
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer

    Dim radioPartnerCount As Integer = 0

#Region "Array definitions for combo boxes with different HF radio modules"

    Dim hfPowerAmber() As String = {
        "12 dBm",
        "18 dBm",
        "21 dBm",
        "25 dBm"
        }

    Dim hfRateAmber869() As String = {
        "20k",
        "38.4k",
        "50k",
        "100k"
        }

    Dim hfRateAmber915() As String = {
        "30k",
        "240k",
        "400k"
         }
    ''' <summary>
    ''' Entry i describes the rate at index i of hfRateAmber869, so both arrays must keep the same
    ''' length and order.
    ''' </summary>
    Dim hfRateAmber869ChannelText As String() = {
        "(LR DSSS FEC) @ 100 kHz Bandwidth",
        "(GFSK) @ 100 kHz Bandwidth",
        "(GFSK) @ 200 kHz Bandwidth",
        "(GFSK) @ 200 kHz Bandwidth"
    }

    ''' <summary>
    ''' Matches hfRateAmber915 by index, three entries each.
    ''' </summary>
    Dim hfRateAmber915ChannelText As String() = {
        "(LR DSSS FEC) @ 500 kHz Bandwidth",
        "(LR DSSS FEC) @ 500 kHz Bandwidth",
        "(GFSK) @ 500 kHz Bandwidth"
    }


    Dim isLoading As Boolean = True 'Avoids change events executing program logic when the form is loading
#End Region

    'Contain BLE settings
#Region "Array definitions for BLE Bluetooth"

    'Connection mode descriptions
    Dim connectionModeBLE As String() = {
        "Bluetooth address (Master)",
        "IO Card selection",
        "Discovery mode",
        "Address over UDP slave",
        "Bluetooth address (Slave)"
    }

    'Link policies - to be loaded into paired partners->link policy combo box
    Dim linkPolicyBLE As String() = {
        "Coded PHY",
        "2 Mbit PHY",
        "1 Mbit PHY"
        }
#End Region

    'Partner Table properties
    'Configure these settings in one place
    Dim partnerTableColumnHeaderHeight As Integer = 40
    Dim partnerTableRowHeight As Integer = 30
    Dim partnerTableMaxVisibleRows As Integer = 8
    ''' <summary>
    ''' Tallest the partner table may grow: header, eight rows and one extra pixel, so 40 + 30 * 8 +
    ''' 1 = 281. It is worked out once when the field is set, so later changes to the inputs do not
    ''' update it.
    ''' </summary>
    Dim partnerTableMaxHeight = partnerTableColumnHeaderHeight + (partnerTableRowHeight * partnerTableMaxVisibleRows) + 1

    'Used to force the configuration into memory in combination with radio partners 
    Dim currentConnectionOrigin As Integer = -1

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base class is still disposed if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
