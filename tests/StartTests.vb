''' <summary>
''' Checks haupt right after start: the explorer list holds the subfolders a and b, and the Info tab
''' shows a logo at its natural size.
''' </summary>
Public Class StartTests
    Inherits HauptTest

    <Fact>
    Public Sub StartListsTheSubfoldersOfTheStartFolder()
        Assert.Equal({"./a", "./b"}, Main.explorer_listbox.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub InfoTabShowsTheLogoAndItsLabelOpensForm2()
        Main.TabControl1.SelectedTab = Main.TabPage1
        Assert.Equal(Main.PictureBox1.Size, Main.PictureBox1.Image.Size)
        ' A Label has no PerformClick, so its protected OnClick is called by reflection.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main.Label2, {EventArgs.Empty})
        Dim opened = Application.OpenForms.OfType(Of WindowsApplication1.form2)().Single()
        Assert.True(opened.Visible)
        opened.Close()
    End Sub
End Class
