''' <summary>
''' Tests haupt's encryption buttons through its UI, with the key.txt password pw that HauptTest
''' writes. Button4 turns the rich text box into Base64 ciphertext and saves it, and Button1
''' decrypts the box in place. Button2 encrypts the text box into a file beside the key file, and
''' Button3 decrypts a file picked in a dialog. Failure paths queue an Answer before the click,
''' because the click opens a modal box.
''' </summary>
Public Class CryptTests
    Inherits HauptTest

    ''' <summary>
    ''' Fills the rich text box and clicks Button4, which replaces the text with its ciphertext.
    ''' </summary>
    Private Sub SaveEncrypt(text As String)
        Main.RichTextBox1.Text = text
        Click(Main.Button4)
    End Sub

    <Fact>
    Public Sub SaveEncryptWritesTheCiphertextToTempCrptInTheStartFolderWhereEraseTempFindsIt()
        ' The relative start folder a/ puts temp.crpt and temp inside the test folder's subfolder
        ' a.
        WindowsApplication1.My.Forms.Form1.start_dir.Text = "a/"
        SaveEncrypt("hello")
        Dim cipher = Main.RichTextBox1.Text
        Assert.NotEqual("hello", cipher)
        ' Throws unless the box holds valid Base64, so this checks the format and not just a
        ' change.
        Assert.NotEmpty(Convert.FromBase64String(cipher))
        Assert.Equal(cipher, File.ReadAllText("a/temp.crpt"))
        Assert.True(Directory.Exists("a/temp"))

        Click(Main.erase_temp)
        Assert.Equal("temp deleted", Main.Statuslabel.Text)
        Assert.False(File.Exists("a/temp.crpt"))
    End Sub

    <Fact>
    Public Sub DecryptGivesBackTheTextOnlyUnderTheSamePasswordAndTellsWhenItCannot()
        SaveEncrypt("Grüße")
        Click(Main.Button1)
        Assert.Equal("Grüße", Main.RichTextBox1.Text)

        Main.RichTextBox1.Text = "plain text"
        ' Text that is not ciphertext raises a message box; the queued OK closes it, and the text
        ' stays.
        Answer("OK")
        Click(Main.Button1)
        Assert.Equal("plain text", Main.RichTextBox1.Text)

        SaveEncrypt("hello")
        Dim cipher = Main.RichTextBox1.Text
        ' A different password in the key file makes decryption fail, so the ciphertext must stay
        ' untouched.
        File.WriteAllText("key.txt", "other")
        Answer("OK")
        Click(Main.Button1)
        Assert.Equal(cipher, Main.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub EncryptWritesTheCiphertextBesideTheKeyFileAndTheProgramStaysWithForm1()
        Dim form1 = WindowsApplication1.My.Forms.Form1
        Dim form1Stayed As Boolean
        ' Button2 ends by disposing haupt, so the test runs the application's own loop and clicks
        ' from a timer inside it, then records Form1's visibility and closes it so Run returns.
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
        Assert.Equal("pw", File.ReadAllText("key.txt"))
        Main.Decrypt(256, File.ReadAllText("key.txt.crpt"), "pw")
        Assert.Equal("hello", Main.DecryptedString)
    End Sub

    <Fact>
    Public Sub OpenFileDecryptsTheChosenFileAndLeavesItUnlessCancelled()
        Dim chosen = Path.Combine(Folder, "in.kasten")
        SaveEncrypt("hello")
        Dim cipher = Main.RichTextBox1.Text
        File.WriteAllText(chosen, cipher)
        Main.RichTextBox1.Text = ""
        Main.OpenFileDialog1.InitialDirectory = Folder
        Answer("Open", chosen)
        Click(Main.Button3)
        Assert.Equal("hello", Main.RichTextBox1.Text)
        Assert.Equal(cipher, File.ReadAllText(chosen))

        Main.RichTextBox1.Text = ""
        Answer("Cancel")
        Click(Main.Button3)
        Assert.Equal("", Main.RichTextBox1.Text)

        File.WriteAllText(chosen, "plain text")
        Answer("Open", chosen)
        ' This fires after the Open answer, so it reaches the message box that the plain-text file
        ' raises.
        Answer("OK", interval:=900)
        Click(Main.Button3)
        Assert.Equal("", Main.RichTextBox1.Text)
    End Sub
End Class
