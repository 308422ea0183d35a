''' <summary>
''' Sets this window's caption, position and size and fills four labels with the application's
''' title, version, executable name and contact details when it loads. The button shows the shared
''' form fs and then disposes this window.
''' </summary>
Public Class Frmabout

    Private Sub Frmabout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "バージョン情報"
        Me.Top = 100 : Me.Left = 100
        Me.Width = 544 : Me.Height = 384
        Button1.Top = 312
        Button1.Text = "戻る"
        Label1.Text = "アプリケーションタイトル　　干支早見カレンダーと四柱推命ウイザード"
        Label2.Text = "バージョン情報　　　　　　　Ｖ９．５"
        Label3.Text = "アプリケーションの名前　    四柱推命wiz.exe"
        Label4.Text = "連絡先　　　　　　　　　　　東都府見本市" + ControlChars.CrLf + "　　　　　　　　　　　　　　　　山田太郎" + ControlChars.CrLf + "　　　　　　　　　　　　　　　　E-mail:  contact@author.example"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        fs.Show()
        Me.Dispose()
    End Sub

End Class
