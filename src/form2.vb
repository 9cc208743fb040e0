''' <summary>
''' Form class with no members here; a start test expects haupt's Label2 to open it.
''' </summary>
Public Class form2

End Class
