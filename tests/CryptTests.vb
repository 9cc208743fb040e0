Public Class CryptTests
    Inherits HauptTest

    Private Sub SaveEncrypt(text As String)
        Main.TextBox1.Text = text
        Click(Main.Button4)
    End Sub

    <Fact>
    Public Sub SaveEncryptWritesTheCiphertextToTempCrpt()
        SaveEncrypt("hello")
        Dim cipher = Main.RichTextBox1.Text
        Assert.NotEqual("hello", cipher)
        Assert.NotEmpty(Convert.FromBase64String(cipher))
        Assert.Equal(cipher, File.ReadAllText("temp.crpt"))
        Assert.True(Directory.Exists("temp"))
    End Sub

    <Fact>
    Public Sub DecryptGivesBackTheTextOnlyUnderTheSamePassword()
        SaveEncrypt("hello")
        Click(Main.Button1)
        Assert.Equal("hello", Main.RichTextBox1.Text)

        SaveEncrypt("hello")
        File.WriteAllText("key.txt", "other")
        Try
            Click(Main.Button1)
        Catch ex As Security.Cryptography.CryptographicException
        End Try
        Assert.NotEqual("hello", Main.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub EncryptWritesTheCiphertextToTheKeyFileAndTheProgramStaysWithForm1()
        Dim form1 = WindowsApplication1.My.Forms.Form1
        Dim form1Stayed As Boolean
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   If Main.IsDisposed Then
                                       timer.Stop()
                                       form1Stayed = form1.Visible
                                       form1.Close()
                                   Else
                                       Main.TextBox1.Text = "hello"
                                       Click(Main.Button2)
                                   End If
                               End Sub
        timer.Start()
        WindowsApplication1.My.Application.Run({})
        Assert.True(form1Stayed)
        Main.Decrypt(256, File.ReadAllText("key.txt"), "pw")
        Assert.Equal("hello", Main.DecryptedString)
    End Sub

    <Fact>
    Public Sub OpenFileWritesTheDecryptedTextToTheChosenFileUnlessCancelled()
        Dim chosen = Path.Combine(Folder, "out.kasten")
        File.WriteAllText(chosen, "")
        SaveEncrypt("hello")
        Answer("Open", chosen)
        Click(Main.Button3)
        Assert.Equal("hello", File.ReadAllText(chosen))

        File.WriteAllText(chosen, "")
        SaveEncrypt("hello")
        Answer("Cancel")
        Click(Main.Button3)
        Assert.Equal("", File.ReadAllText(chosen))
    End Sub
End Class
