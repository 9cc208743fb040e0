''' <summary>
''' Tests haupt's explorer tab. It covers the listbox of ./-prefixed folders, and the buttons that
''' reload, remove, add and open entries. It also covers erase_temp, which deletes temp and
''' temp.crpt from the current folder. Each test starts in HauptTest's fresh folder, which holds
''' only the subfolders a and b.
''' </summary>
Public Class ExplorerTests
    Inherits HauptTest

    <Fact>
    Public Sub NoRightHandButtonLiesUnderAnother()
        For Each button In {Main.button_del, Main.erase_temp, Main.button_open, Main.button_reload}
            ' The centre is in the tab page's coordinates; if another control covered it,
            ' GetChildAtPoint would return that control instead.
            Dim centre As New Drawing.Point(button.Left + button.Width \ 2, button.Top + button.Height \ 2)
            Assert.Same(button, Main.TabPage3.GetChildAtPoint(centre))
        Next
    End Sub

    <Fact>
    Public Sub ReloadListsAFolderMadeAfterTheStart()
        Directory.CreateDirectory("c")
        Click(Main.button_reload)
        ' Folder c was made after haupt started, so it appears only if reload reads the folder
        ' again.
        Assert.Equal({"./a", "./b", "./c"}, Main.explorer_listbox.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub RemoveAndRemoveFolderTakeTheSelectedEntryOut()
        Main.explorer_listbox.SelectedItem = "./a"
        Click(Main.button_del)
        Main.explorer_listbox.SelectedItem = "./b"
        Click(Main.folder_del)
        Assert.Empty(Main.explorer_listbox.Items)
    End Sub

    <Fact>
    Public Sub AddFolderListsTheFolderChosenInTheDialog()
        Dim chosen = Path.Combine(Folder, "a")
        Main.FolderBrowserDialog1.SelectedPath = chosen
        Answer("OK")
        Click(Main.folder_add)
        Assert.Contains(chosen, Main.explorer_listbox.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub EraseTempDeletesTempAndTempCrptOrSaysTheyAreMissing()
        Directory.CreateDirectory("temp")
        File.WriteAllText("temp.crpt", "x")
        Click(Main.erase_temp)
        Assert.False(Directory.Exists("temp"))
        Assert.False(File.Exists("temp.crpt"))
        Assert.Equal("temp deleted", Main.Statuslabel.Text)

        Click(Main.erase_temp)
        Assert.Equal("temp folder not found", Main.Statuslabel.Text)
    End Sub

    <Fact>
    Public Sub OpenStartsTheSelectedFileOrAsksForOne()
        Click(Main.button_open)
        Assert.Equal("Please select a file", Main.Statuslabel.Text)

        Dim script = Path.Combine(Folder, "run.sh")
        ' A shell script that creates the file ran proves the selected file was really started;
        ' chmod makes it executable.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch ran" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Main.explorer_listbox.Items.Add(script)
        Main.explorer_listbox.SelectedItem = script
        Click(Main.button_open)
        Assert.Equal("File opened", Main.Statuslabel.Text)
        Dim waited = Stopwatch.StartNew()
        ' The started process runs on its own, so the test polls up to ten seconds for its mark.
        While Not File.Exists("ran") AndAlso waited.Elapsed.TotalSeconds < 10
            Threading.Thread.Sleep(100)
        End While
        Assert.True(File.Exists("ran"))
    End Sub
End Class
