' Holds the diagnostic form's state fields, its constructor and its disposal of owned components.
Imports System.ComponentModel
Imports System.Net

Partial Public Class FormDiagnose
    Inherits Form

    Dim retries As Integer = 3

    ''' <summary>
    ''' Nine slots, indexes 0 to 8, all Nothing until assigned.
    ''' </summary>
    Dim PN_IP() As IPAddress = New IPAddress(8) {}
    Dim reset_counters As Boolean = False
    Dim send_zone As Boolean = False

    ''' <summary>
    ''' Bound 10 gives eleven flags, indexes 0 to 10.
    ''' </summary>
    Dim checked_pages(10) As Boolean
    Dim first_load As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Base disposal still runs if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
