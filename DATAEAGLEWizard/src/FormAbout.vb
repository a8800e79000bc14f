''' <summary>
''' The program's About box: the library's template, filled from this program's assembly information.
''' </summary>
Public Class FormAbout
    Inherits DravoRix.FormAboutTemplate
End Class
