''' <summary>
''' Shows a month calendar picture and, when the user clicks an item in it, puts that item's details
''' in Label1. The click point is flipped vertically and offset by the scroll value ivscr, then gr3
''' converts it into a row k1 and a column l1. These pick an entry in cc. Some rows show a cc field
''' directly. Other rows set a range of cc2 that kise searches for a matching description. Drawing
''' is deferred to Timer1, which Activated and DoubleClick restart so that exe1 runs once the form
''' is up.
''' </summary>
Public Class Form4
    Private hika1 As String
    Private hika2 As String
    Private itab1 As Integer
    Private itab2 As Integer
    Private icolo As Integer
    Private i1425 As Integer
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Label1.Text = " "
        Dim x As Single = e.X
        Dim y As Single = e.Y
        ' Picture coordinates grow downward, but the calendar layout counts upward from
        ' heightm(ng). The scroll offset ivscr is added so that clicks still map correctly after a
        ' double-click has shifted the view.
        y = heightm(ng) - y + ivscr  '上下反転させている
        ' i3m is copied into isu before gr3 and read back afterwards, so whatever isu holds after
        ' the call becomes the month index used below.
        isu = i3m
        gr3(x, y, k1, l1)           ' K1=選択された項目の行番号,Ｌ1=選択された項目の列番号
        i3m = isu
        ' Columns are read mirrored: l1 = 3 reads column 29. Field k1 + 1 holds the two-character
        ' code for row k1.
        hika1 = cc(i3m, 32 - l1, k1 + 1)      ' 選択した項目を表す２文字を得る
        If k1 = 2 Then             '祝日の場合
            Label1.Text = cc(i3m, 32 - l1, 16)
        ElseIf k1 = 0 Then        '陰陽暦の場合
            If cc(i3m, 32 - l1, 17) <> "0" Then
                Label1.Text = "ユリウス暦は" & cc(i3m, 32 - l1, 17)
            End If
        Else                          '特殊項目の場合
            ' Each row kind owns a fixed slice of cc2. For any other k1 value, itab1 and itab2
            ' keep the range set by an earlier click, or 0 To 0 before any click.
            If k1 = 6 Then         ' 六曜の場合
                itab1 = 71 : itab2 = 79
            ElseIf k1 = 7 Then     ' 二十八宿の場合
                itab1 = 1 : itab2 = 28
            ElseIf k1 = 8 Then     ' 十二直の場合
                itab1 = 29 : itab2 = 40
            ElseIf k1 = 9 Then     ' 二十四節気の場合
                itab1 = 41 : itab2 = 46
            ElseIf k1 = 12 Then     ' 季の場合
                itab1 = 47 : itab2 = 70
            ElseIf k1 = 15 Then     ' 雑の場合
                itab1 = 80 : itab2 = 83
                hika1 = cc(i3m, 32 - l1, 18) & "　"        '雑の場合は後半部にも同じ内容が入っている
            End If
            ' kise reads hika1, itab1 and itab2, and leaves its answer in hika2.
            kise()                    ' 配列要素を探す
            Label1.Text = hika2       ' Label1に結果を表示
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        f2.Show()
        Me.Dispose()
    End Sub

    Private Sub Form4_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' A 1 ms tick defers the exe1 drawing call until after activation finishes.
        Timer1.Interval = 1                ' タイマーを起動
        Timer1.Enabled = True
    End Sub
    Sub kise()                           ' 配列要素を探す
            hika2 = " "
            For i = itab1 To itab2    ' 六曜などは表ごとに項目の範囲が決まっているので、それを設定する
                ' Matches when hika1 occurs in the first two characters of the table entry. The
                ' first hit wins, and hika2 stays " " if none matches.
                If InStr(Mid(cc2(i), 1, 2), hika1) > 0 Then
                    hika2 = cc2(i) : Exit For
                End If
            Next i
            dumm = 1                         ' ダミー文
    End Sub
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "月の干支早見カレンダー"
        Me.Top = 100 : Me.Left = 100
        ' Layout values are multiplied by L6 horizontally and L7 vertically.
        Me.Width = 12000 * L6
        Me.Height = 8550 * L7
        '
        PictureBox1.Top = 1050 * L7
        PictureBox1.Left = 460 * L6
        PictureBox1.Height = 6390 * L7
        PictureBox1.Width = 11000 * L6
        '
        PictureBox2.Top = 0
        PictureBox2.Left = 0
        PictureBox2.Width = 2300 * L6
        PictureBox2.Height = 2300 * L7
        ' PictureBox2 starts hidden and is only handed to kyuusei through obj1 when Label4 is
        ' clicked.
        PictureBox2.Visible = False
        j3 = 0
        Button1.Top = 7500 * L7
        Button2.Top = 7500 * L7
        Button1.Left = 9000 * L6
        Button2.Left = 10500 * L6
        Button1.Text = "戻る"
        Button2.Text = "印刷"
        Button2.Visible = False
        Label1.Left = 810 * L6
        Label1.Height = 315 * L7
        Label1.Top = 7750 * L7
        Label1.Width = 7400 * L6
        Label2.Left = 330 * L6
        Label2.Height = 240 * L7
        Label2.Top = 7500 * L7
        Label2.Width = 7800 * L6
        Label2.Text = "◆　日、祝日、九星、２８宿、１２直、六曜、２４節気、四季をクリックして下さい詳細表示します。"
        Label3.Height = 360 * L7
        Label3.Text = Str(i3m) & "月の干支早見カレンダー"
        Label4.Text = "（" & C(5, i3m) & "）"
        ' i1425 is the distance the double-click scrolls the view.
        i1425 = 1425
        ivscr = 0
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        ' kyuusei receives its controls through the shared obj and obj1 rather than as arguments.
        obj = Label4
        obj1 = PictureBox2
        kyuusei()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The long interval keeps the tick from repeating right away after exe1 redraws.
        Timer1.Interval = 100000               ' タイマーキャンセル
        exe1()                                 ' イベントプロシージャーの実行
    End Sub

    Private Sub PictureBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        If ivscr = 0 Then
            ' Toggles between the top position and a position shifted by i1425 * L7, then restarts
            ' the timer to redraw at the new offset.
            ivscr = -i1425 * L7    '  表示の上下変更
        Else
            ivscr = 0                    '  画面を0位置に
        End If
        Timer1.Interval = 1                ' タイマーを起動
        Timer1.Enabled = True
    End Sub
End Class
