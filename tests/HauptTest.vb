<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Starts haupt as the program does, from its default instance, in a folder of the test's own
' that holds the subfolders a and b and the key file key.txt (Form1's key_file) with the password "pw".
Public MustInherit Class HauptTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected ReadOnly Main As WindowsApplication1.haupt

    Protected Sub New()
        Directory.CreateDirectory(Path.Combine(Folder, "a"))
        Directory.CreateDirectory(Path.Combine(Folder, "b"))
        File.WriteAllText(Path.Combine(Folder, "key.txt"), "pw")
        Environment.CurrentDirectory = Folder
        Main = WindowsApplication1.My.Forms.haupt
        Main.Show()
    End Sub

    ' Clicks a button as a person does, on the tab page that holds it.
    Protected Sub Click(button As Button)
        Main.TabControl1.SelectedTab = CType(button.Parent, TabPage)
        button.PerformClick()
    End Sub

    ' Answers the modal dialog that the next click opens: the timer ticks inside the dialog's own loop.
    Protected Sub Answer(buttonText As String, Optional fileName As String = Nothing, Optional interval As Integer = 300)
        Dim timer As New Timer With {.Interval = interval}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   Dim dialog = Application.OpenForms.Cast(Of Form)().Last()
                                   If fileName IsNot Nothing Then dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                   dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = buttonText).PerformClick()
                               End Sub
        timer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WindowsApplication1.My.Forms.haupt = Nothing
        WindowsApplication1.My.Forms.Form1 = Nothing
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Folder, True)
    End Sub
End Class
