Public NotInheritable Class FormSplashScreen

  ''' <summary>
  ''' Version.Text is used as the format pattern "Version {0}.{1:00}", so version 2.5 shows "Version
  ''' 2.05"; this works only once, since the pattern is overwritten.
  ''' </summary>
  Private Sub SplashScreen3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Legen Sie den Anwendungstitel fest.
    If My.Application.Info.Title <> "" Then
      ApplicationTitle.Text = My.Application.Info.Title
    Else
      ' Wenn der Anwendungstitel fehlt, verwenden Sie stattdessen den Namen der Anwendung ohne die Erweiterung.
      ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
    End If

    ' Formatieren Sie den Text der Versions-Bezeichnung
    Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

    ' Copyrightinformationen festlegen
    Copyright.Text = My.Application.Info.Copyright
  End Sub

  Private Sub MainLayoutPanel_Paint(sender As Object, e As PaintEventArgs) Handles MainLayoutPanel.Paint

  End Sub

  Private Sub ApplicationTitle_Click(sender As Object, e As EventArgs) Handles ApplicationTitle.Click

  End Sub
End Class
