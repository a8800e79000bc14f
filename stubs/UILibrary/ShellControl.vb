' Stand-in for the UILibrary shell control, which can't be had: a read-only text box that shows
' the text handed to WriteText, in the colours and font the BLE diagnostics windows set.
Public Class ShellControl
    Inherits UserControl

    Private ReadOnly Shell As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill}

    Public Property Prompt As String = ">"

    Public Sub New()
        Controls.Add(Shell)
    End Sub

    Public Property ShellTextBackColor As Color
        Get
            Return Shell.BackColor
        End Get
        Set(value As Color)
            Shell.BackColor = value
        End Set
    End Property

    Public Property ShellTextForeColor As Color
        Get
            Return Shell.ForeColor
        End Get
        Set(value As Color)
            Shell.ForeColor = value
        End Set
    End Property

    Public Property ShellTextFont As Font
        Get
            Return Shell.Font
        End Get
        Set(value As Font)
            Shell.Font = value
        End Set
    End Property

    ''' <summary>Appends the device's text as it came.</summary>
    Public Sub WriteText(text As String)
        Shell.AppendText(text)
    End Sub
End Class
