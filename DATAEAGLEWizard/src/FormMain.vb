' Main MDI window that gives the DravoRix library its device and application names, puts the
' product name and version in its caption, and creates device child windows in ten numbered slots.
' ChildFormNumber(1 to 10) marks which slots are taken. ShowNewForm opens a window at once, while
' AddNewForm returns the new window through its ByRef argument along with its slot number, or -1
' when all slots are full.
Imports DravoRix

Public Class FormMain
  Inherits DravoRix.FormMainTemplate

  Public Sub New()

    MyBase.New()

    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    ' Geräte-Text überschreiben
    DravoRix.DravoRix.GlobalDeviceName = My.Resources.DeviceName

    DravoRix.DravoRix.ApplicationName = My.Application.Info.ProductName

    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

  End Sub

  Public Sub FormMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' The designer caption is a format string, so a bad template throws here and the caption stays
    ' unchanged.
    Try
      'Version updates
      Text = String.Format(Text, My.Application.Info.ProductName, My.Application.Info.Version.Major, My.Application.Info.Version.Minor, "Build:", My.Application.Info.Version.Build)
    Catch ex As Exception
    End Try
    SetToolsMenuVisibility(True)

  End Sub

  Public Overrides Sub ShowNewForm(sender As Object, e As EventArgs)
    For i As Integer = 1 To 10
      If ChildFormNumber(i) = False Then
        Dim keithleyForm As New FormDevice
        keithleyForm.MdiParent = Me
        keithleyForm.Text = "{0} {1}.{2:00} - " + GlobalDeviceName + " " + i.ToString
        keithleyForm.Show()

        SetStatusToolStripText(GlobalDeviceName + " " + i.ToString + " added")
        ChildFormNumber(i) = True
        Exit For ' ---->
      Else
        ' Reached only when all ten slots are taken, so the message appears once per call.
        If i = 10 Then
          MsgBox("Max. 10 " + GlobalDeviceName + " supported")
        End If
      End If
    Next
  End Sub

  Public Overrides Function AddNewForm(ByRef childform As DravoRix.FormDeviceTemplate) As Integer
    Dim newform As Integer
    For i As Integer = 1 To 10
      If ChildFormNumber(i) = False Then
        childform = New FormDevice
        childform.MdiParent = Me
        childform.Text = "{0} {1}.{2:00} - " + GlobalDeviceName + " " + i.ToString

        ChildFormNumber(i) = True
        ' The window is not shown here, so the caller must show it.
        newform = i
        Exit For ' ---->
      Else
        If i = 10 Then
          ShowMessageBox("Max. 10 " + GlobalDeviceName + " supported", MsgBoxStyle.OkOnly, "")
          newform = -1
          Exit For ' ---->
        End If
      End If
    Next
    Return newform
  End Function

  Public Overrides Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs)
    ' The about dialog is modal, so the base handler runs only after it closes.
    FormAbout.ShowDialog()

    MyBase.AboutToolStripMenuItem_Click(sender, e)
  End Sub


End Class
