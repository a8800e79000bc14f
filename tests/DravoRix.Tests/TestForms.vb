''' <summary>Helpers the test classes share.</summary>
Friend Module TestForms

    ''' <summary>Runs action while closing each message box it opens beside form; returns how many it opened.</summary>
    Friend Function ClosingMessageBoxes(form As Form, action As Action) As Integer
        Dim boxes As Integer = 0
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                                           box.Close()
                                           boxes += 1
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return boxes
    End Function
End Module
