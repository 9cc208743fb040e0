<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class haupt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.explorer_listbox = New System.Windows.Forms.ListBox()
        Me.button_open = New System.Windows.Forms.Button()
        Me.button_reload = New System.Windows.Forms.Button()
        Me.erase_temp = New System.Windows.Forms.Button()
        Me.folder_del = New System.Windows.Forms.Button()
        Me.folder_add = New System.Windows.Forms.Button()
        Me.Statuslabel = New System.Windows.Forms.Label()
        Me.button_del = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'FolderBrowserDialog1
        '
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(6, 6)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(505, 379)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(516, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 38)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Decrypt"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(516, 50)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 38)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Encrypt"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"AES-256"})
        Me.ComboBox1.Location = New System.Drawing.Point(516, 360)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(80, 21)
        Me.ComboBox1.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(8, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 5
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(516, 138)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 38)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Open File"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(516, 94)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 38)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "Save Encrypt"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.RichTextBox1)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(602, 393)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Crypt"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(602, 393)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Info"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(-1, -1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(610, 419)
        Me.TabControl1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(191, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(147, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "See all my projects on Github"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(197, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 65)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "CryptoTool v1.0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Project of Jordan and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Friends"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.WindowsApplication1.My.Resources.Resources.CryBuchstabeKopie
        Me.PictureBox1.Location = New System.Drawing.Point(25, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(166, 141)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.button_del)
        Me.TabPage3.Controls.Add(Me.Statuslabel)
        Me.TabPage3.Controls.Add(Me.folder_add)
        Me.TabPage3.Controls.Add(Me.folder_del)
        Me.TabPage3.Controls.Add(Me.erase_temp)
        Me.TabPage3.Controls.Add(Me.button_reload)
        Me.TabPage3.Controls.Add(Me.button_open)
        Me.TabPage3.Controls.Add(Me.explorer_listbox)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(602, 393)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Explorer"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'explorer_listbox
        '
        Me.explorer_listbox.FormattingEnabled = True
        Me.explorer_listbox.Location = New System.Drawing.Point(7, 137)
        Me.explorer_listbox.Name = "explorer_listbox"
        Me.explorer_listbox.Size = New System.Drawing.Size(504, 238)
        Me.explorer_listbox.TabIndex = 0
        '
        'button_open
        '
        Me.button_open.Location = New System.Drawing.Point(517, 252)
        Me.button_open.Name = "button_open"
        Me.button_open.Size = New System.Drawing.Size(79, 41)
        Me.button_open.TabIndex = 1
        Me.button_open.Text = "Open"
        Me.button_open.UseVisualStyleBackColor = True
        '
        'button_reload
        '
        Me.button_reload.Location = New System.Drawing.Point(517, 299)
        Me.button_reload.Name = "button_reload"
        Me.button_reload.Size = New System.Drawing.Size(79, 41)
        Me.button_reload.TabIndex = 2
        Me.button_reload.Text = "Reload"
        Me.button_reload.UseVisualStyleBackColor = True
        '
        'erase_temp
        '
        Me.erase_temp.Location = New System.Drawing.Point(517, 184)
        Me.erase_temp.Name = "erase_temp"
        Me.erase_temp.Size = New System.Drawing.Size(80, 62)
        Me.erase_temp.TabIndex = 3
        Me.erase_temp.Text = "Erase Temp"
        Me.erase_temp.UseVisualStyleBackColor = True
        '
        'folder_del
        '
        Me.folder_del.Location = New System.Drawing.Point(207, 23)
        Me.folder_del.Name = "folder_del"
        Me.folder_del.Size = New System.Drawing.Size(94, 63)
        Me.folder_del.TabIndex = 5
        Me.folder_del.Text = "Remove Folder"
        Me.folder_del.UseVisualStyleBackColor = True
        '
        'folder_add
        '
        Me.folder_add.Location = New System.Drawing.Point(107, 23)
        Me.folder_add.Name = "folder_add"
        Me.folder_add.Size = New System.Drawing.Size(94, 63)
        Me.folder_add.TabIndex = 6
        Me.folder_add.Text = "Add Folder"
        Me.folder_add.UseVisualStyleBackColor = True
        '
        'Statuslabel
        '
        Me.Statuslabel.AutoSize = True
        Me.Statuslabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Statuslabel.Location = New System.Drawing.Point(117, 119)
        Me.Statuslabel.Name = "Statuslabel"
        Me.Statuslabel.Size = New System.Drawing.Size(0, 19)
        Me.Statuslabel.TabIndex = 7
        '
        'button_del
        '
        Me.button_del.Location = New System.Drawing.Point(517, 137)
        Me.button_del.Name = "button_del"
        Me.button_del.Size = New System.Drawing.Size(79, 41)
        Me.button_del.TabIndex = 8
        Me.button_del.Text = "Remove"
        Me.button_del.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 26)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Starting Dir:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{current_entry}"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(6, 62)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(94, 20)
        Me.TextBox1.TabIndex = 10
        '
        'haupt
        '
        Me.ClientSize = New System.Drawing.Size(606, 417)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "haupt"
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents explorer_listbox As ListBox
    Friend WithEvents button_open As Button
    Friend WithEvents button_reload As Button
    Friend WithEvents erase_temp As Button
    Friend WithEvents folder_del As Button
    Friend WithEvents folder_add As Button
    Friend WithEvents Statuslabel As Label
    Friend WithEvents button_del As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox1 As TextBox
End Class
