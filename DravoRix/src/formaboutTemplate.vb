''' <summary>
''' Fills an about dialog from the assembly metadata in My.Application.Info when it loads, and
''' closes it when OK is clicked.
''' </summary>
Public Class FormAboutTemplate
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    Public Sub AboutBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Der Titel des Formulars wird eingestellt.
        Dim applicationTitle As String = ""
        ' If Title is empty, the caption falls back to the assembly name without its extension.
        ' LabelProductName still shows Title directly, so that label can be blank.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("Info {0}", applicationTitle)
        ' Die Dialogfeldbeschreibung wird konfiguriert.
        Me.LabelProductName.Text = My.Application.Info.Title
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click

        Me.Close()
    End Sub

End Class
