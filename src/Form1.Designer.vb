<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.key_file = New System.Windows.Forms.TextBox()
        Me.start_dir = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(260, 20)
        Me.TextBox1.TabIndex = 0
        '
        'key_file
        '
        Me.key_file.Location = New System.Drawing.Point(12, 38)
        Me.key_file.Name = "key_file"
        Me.key_file.Size = New System.Drawing.Size(260, 20)
        Me.key_file.TabIndex = 1
        Me.key_file.Text = "key.txt"
        '
        'start_dir
        '
        Me.start_dir.Location = New System.Drawing.Point(12, 64)
        Me.start_dir.Name = "start_dir"
        Me.start_dir.Size = New System.Drawing.Size(260, 20)
        Me.start_dir.TabIndex = 2
        Me.start_dir.Text = "./"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(284, 96)
        Me.Controls.Add(Me.start_dir)
        Me.Controls.Add(Me.key_file)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents key_file As TextBox
    Friend WithEvents start_dir As TextBox
End Class
