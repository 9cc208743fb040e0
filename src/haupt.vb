Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Turns text into Base64 ciphertext and back, keyed by the full contents of a key file whose path
''' is typed elsewhere, and lists folders under a start directory with a shell open action.
''' </summary>
Public Class haupt

    ''' <summary>
    ''' Holds the whole key file text; getkey fills it, and every encrypt and decrypt handler calls
    ''' getkey first.
    ''' </summary>
    Private keyPassword As String
    ''' <summary>
    ''' Backing store for EncryptedString, overwritten by each Encrypt call.
    ''' </summary>
    Private encryptedText As String
    Private keyLocation As String
    Private keyBytes As Byte()
    Private ivBytes As Byte()
    Private saltBytes As Byte()
    Private decryptedText As String

    ''' <summary>
    ''' Another Load handler, haupt_Load1, also runs on Load and copies the same text before filling
    ''' the folder list.
    ''' </summary>
    Private Sub haupt_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TextBox1.Text = Form1.TextBox1.Text

    End Sub

    ''' <summary>
    ''' Encrypts the text box and writes the Base64 result beside the key file, so key path
    ''' "C:\k.key" gives "C:\k.key.crpt"; then control returns to Form1 and this form closes.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        getkey()
        Encrypt(256, TextBox1.Text, keyPassword)
        TextBox1.Text = EncryptedString
        System.IO.File.WriteAllText(Form1.key_file.Text & ".crpt", TextBox1.Text)
        Form1.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' With start_dir "C:\data\", this creates the folder "C:\data\temp" but writes the file
    ''' "C:\data\temp.crpt" next to it, which is the pair erase_temp removes.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        getkey()
        Encrypt(256, RichTextBox1.Text, keyPassword)
        RichTextBox1.Text = EncryptedString
        System.IO.Directory.CreateDirectory(Form1.start_dir.Text & "temp")
        System.IO.File.WriteAllText(Form1.start_dir.Text & "temp.crpt", RichTextBox1.Text)
    End Sub

    ''' <summary>
    ''' A bad Base64 string raises FormatException and a wrong key usually raises
    ''' CryptographicException; both are shown in a message box and the text stays unchanged.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try
            getkey()
            Decrypt(256, RichTextBox1.Text, keyPassword)
            RichTextBox1.Text = DecryptedString
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is CryptographicException
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        OpenFileDialog1.Title = "Open a kasten file"
        OpenFileDialog1.DefaultExt = "kasten"
        OpenFileDialog1.Filter = "Kasten files (*.kasten)|*.kasten|All files (*.*)|*.*"

        ' Any result other than Cancel proceeds to read the chosen file as Base64 ciphertext.
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Try
                getkey()
                Decrypt(256, System.IO.File.ReadAllText(OpenFileDialog1.FileName), keyPassword)
                RichTextBox1.Text = DecryptedString
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is CryptographicException
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The path is written to keylocaion.txt in the working directory and read back, so only its
    ''' first line is used; an empty path leaves no line and First throws.
    ''' </summary>
    Public Sub getkey()
        System.IO.File.WriteAllText("keylocaion.txt", Form1.key_file.Text)
        keyLocation = System.IO.File.ReadLines("keylocaion.txt").First()
        keyPassword = System.IO.File.ReadAllText(keyLocation)
    End Sub

    ''' <summary>
    ''' Key and IV come from the password alone with no salt, so the same password always yields the
    ''' same pair; Decrypt repeats these steps to rebuild it.
    ''' </summary>
    Public Sub Encrypt(AESKeySize As Integer, DecryptedString As String, Password As String)

        Dim msEncrypted As IO.MemoryStream
        Dim psPassword As Security.Cryptography.PasswordDeriveBytes
        Dim riAES As Security.Cryptography.RijndaelManaged
        Dim trCrypto As Security.Cryptography.ICryptoTransform
        Dim csEncrypt As Security.Cryptography.CryptoStream
        Dim swEncrypt As IO.StreamWriter

        msEncrypted = New IO.MemoryStream
        ' ASCII encoding turns every non-ASCII password character into '?', so such passwords can
        ' share a key.
        psPassword = New Security.Cryptography.PasswordDeriveBytes(Encoding.ASCII.GetBytes(Password), Nothing)
        riAES = New RijndaelManaged

        Try
            ' With AESKeySize 256 this takes 32 bytes for the key.
            riAES.Key = psPassword.GetBytes(AESKeySize \ 8)

            ' The next 16 bytes (128-bit block) continue the same derived stream, so the IV
            ' differs from the key.
            riAES.IV = psPassword.GetBytes(riAES.BlockSize \ 8)
            trCrypto = riAES.CreateEncryptor()

            Try
                csEncrypt = New Security.Cryptography.CryptoStream(msEncrypted, trCrypto, Security.Cryptography.CryptoStreamMode.Write)

                swEncrypt = New IO.StreamWriter(csEncrypt, New UTF8Encoding)
                Try
                    swEncrypt.Write(DecryptedString)

                Finally
                    ' Closing the writer also closes the CryptoStream, which writes the final
                    ' padded block.
                    swEncrypt.Close()
                End Try

            Finally
                csEncrypt.Close()
            End Try

            msEncrypted.Flush()

            ' ToArray still works after the CryptoStream has closed the memory stream, so the full
            ' ciphertext is kept.
            Me.encryptedText = System.Convert.ToBase64String(msEncrypted.ToArray)

        Finally
            msEncrypted.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Decodes Base64, then decrypts with the key and IV derived as in Encrypt; it lets exceptions
    ''' reach the caller, and the click handlers catch them.
    ''' </summary>
    Public Sub Decrypt(AESKeySize As Integer, EncryptedString As String, Password As String)

        Dim msDecrypted As IO.MemoryStream
        Dim psPassword As Security.Cryptography.PasswordDeriveBytes
        Dim riAES As Security.Cryptography.RijndaelManaged
        Dim trCrypto As Security.Cryptography.ICryptoTransform
        Dim csDecrypt As Security.Cryptography.CryptoStream
        Dim srDecrypt As IO.StreamReader

        msDecrypted = New IO.MemoryStream(System.Convert.FromBase64String(EncryptedString))

        psPassword = New Security.Cryptography.PasswordDeriveBytes(Encoding.ASCII.GetBytes(Password), Nothing)
        riAES = New Security.Cryptography.RijndaelManaged

        Try
            riAES.Key = psPassword.GetBytes(AESKeySize \ 8)

            riAES.IV = psPassword.GetBytes(riAES.BlockSize \ 8)
            trCrypto = riAES.CreateDecryptor()

            Try
                csDecrypt = New Security.Cryptography.CryptoStream(msDecrypted, trCrypto, Security.Cryptography.CryptoStreamMode.Read)

                srDecrypt = New IO.StreamReader(csDecrypt, New UTF8Encoding)
                Try
                    ' A wrong key usually fails on padding here, and decryptedText keeps its old
                    ' value.
                    Me.decryptedText = srDecrypt.ReadToEnd

                Finally
                    srDecrypt.Close()
                End Try

            Finally
                csDecrypt.Close()
            End Try

        Finally
            msDecrypted.Close()
        End Try

    End Sub

    Public ReadOnly Property EncryptedString() As String
        Get
            Return encryptedText
        End Get
    End Property

    Public ReadOnly Property DecryptedString() As String
        Get
            Return decryptedText
        End Get
    End Property

    Private Sub haupt_Load1(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = Form1.TextBox1.Text
        explorerladen()
    End Sub
    ''' <summary>
    ''' Sorted is turned off while adding and back on afterwards, so the list is sorted once at the
    ''' end; text.txt ends up holding the last folder added.
    ''' </summary>
    Public Sub explorerladen()

        Dim NeuerOrdner As String
        explorer_listbox.Sorted = False

        For Each NeuerOrdner In System.IO.Directory.GetDirectories(Form1.start_dir.Text)
            System.IO.File.WriteAllText("text.txt", NeuerOrdner)

            explorer_listbox.Items.Add(NeuerOrdner)

        Next NeuerOrdner
        explorer_listbox.Sorted = True
    End Sub

    ''' <summary>
    ''' Rebuilds the list like explorerladen, after clearing it, so folders removed from disk
    ''' disappear.
    ''' </summary>
    Private Sub button_reload_Click(sender As Object, e As EventArgs) Handles button_reload.Click
        Dim NeuerOrdner As String

        explorer_listbox.Items.Clear()
        explorer_listbox.Sorted = False

        For Each NeuerOrdner In System.IO.Directory.GetDirectories(Form1.start_dir.Text)
            System.IO.File.WriteAllText("text.txt", NeuerOrdner)

            explorer_listbox.Items.Add(NeuerOrdner)

        Next NeuerOrdner
        explorer_listbox.Sorted = True
    End Sub

    ''' <summary>
    ''' Always removes the first selected item, because each removal shifts the selection; only the
    ''' list changes, not the disk.
    ''' </summary>
    Private Sub button_del_Click(sender As Object, e As EventArgs) Handles button_del.Click

        While explorer_listbox.SelectedItems.Count > 0
            explorer_listbox.Items.Remove(explorer_listbox.SelectedItems(0))
        End While
    End Sub

    Private Sub folder_add_Click(sender As Object, e As EventArgs) Handles folder_add.Click

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            System.IO.File.WriteAllText("text.txt", FolderBrowserDialog1.SelectedPath)

            ' The path goes through text.txt and only its first line is added.
            Dim s As String = System.IO.File.ReadLines("text.txt").First()

            explorer_listbox.Items.Add(s)
        End If

    End Sub

    Private Sub folder_del_Click(sender As Object, e As EventArgs) Handles folder_del.Click
        While explorer_listbox.SelectedItems.Count > 0
            explorer_listbox.Items.Remove(explorer_listbox.SelectedItems(0))
        End While
    End Sub

    ''' <summary>
    ''' Directory.Delete without recursion works only on an empty temp folder; temp.crpt sits beside
    ''' it, not inside it.
    ''' </summary>
    Private Sub erase_temp_Click(sender As Object, e As EventArgs) Handles erase_temp.Click
        If System.IO.Directory.Exists(Form1.start_dir.Text & "temp") = True Then
            If System.IO.File.Exists(Form1.start_dir.Text & "temp.crpt") = True Then
                System.IO.File.Delete(Form1.start_dir.Text & "temp.crpt")

            End If
            System.IO.Directory.Delete(Form1.start_dir.Text & "temp")

            Statuslabel.Text = "temp deleted"
        Else
            Statuslabel.Text = "temp folder not found"
        End If

    End Sub

    ''' <summary>
    ''' The selection goes through temp.location; an entry that is neither an existing file nor a
    ''' folder leaves that file in place and shows the prompt.
    ''' </summary>
    Private Sub button_open_Click(sender As Object, e As EventArgs) Handles button_open.Click
        Dim prozesspfad As String
        System.IO.File.WriteAllText("temp.location", explorer_listbox.SelectedItem)
        prozesspfad = System.IO.File.ReadAllText("temp.location")
        If (System.IO.File.Exists(prozesspfad)) = True Then
            System.IO.File.Delete("temp.location")
            ' Process.Start opens the path with its associated program, so a folder opens in the
            ' shell.
            Process.Start(prozesspfad)
            Statuslabel.Text = "File opened"
        ElseIf (System.IO.Directory.Exists(prozesspfad)) = True Then
            System.IO.File.Delete("temp.location")
            Process.Start(prozesspfad)
            Statuslabel.Text = "Directory opened"
        Else
            Statuslabel.Text = "Please select a file"

        End If

    End Sub

    Private Sub TabPage1_Enter(sender As Object, e As EventArgs) Handles TabPage1.Enter

    End Sub

    Private Sub TextBox1_Click(sender As Object, e As EventArgs) Handles TextBox1.Click

    End Sub

    Private Sub RichTextBox1_Click(sender As Object, e As EventArgs) Handles RichTextBox1.Click

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        ' Each click opens a separate form2 window.
        Dim secondForm As New form2
        secondForm.Show()
    End Sub
End Class
