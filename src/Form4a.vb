''' <summary>
''' Shows a month event calendar picture, laid out with the L6 and L7 scale factors, and titled from
''' i3m and C(5, i3m). It shares ivscr and the timer pattern with the other calendar form.
''' Activation and double-clicks arm Timer1 at 1 ms, and its tick calls exe1 to draw. The Back
''' button shows f2 and disposes this form.
''' </summary>
Public Class Form4a
    Private i6000 As Integer
    Private Sub Form4a_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "月の行事カレンダー"
        Me.Top = 100 : Me.Left = 100
        Me.Width = 12000 * L6
        Me.Height = 8550 * L7
        '
        PictureBox1.Top = 1050 * L7
        PictureBox1.Left = 460 * L6
        PictureBox1.Height = 6350 * L7
        PictureBox1.Width = 10980 * L6
        '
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
        Label3.Height = 360 * L7
        Label3.Text = Str(i3m) & "月の行事カレンダー"
        Label4.Text = "（" & C(5, i3m) & "）"
        ' i6000 is how far a double-click shifts the view.
        i6000 = 6000
        ivscr = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        f2.Show()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The tick stretches the interval so it does not fire again right away, then draws through
        ' exe1.
        Timer1.Interval = 100000               ' タイマーキャンセル
        exe1()                                 ' イベントプロシージャーの実行
    End Sub

    Private Sub Form4a_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Timer1.Interval = 1                ' タイマーを起動
        Timer1.Enabled = True
    End Sub

    Private Sub PictureBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        If ivscr = 0 Then
            ' Alternates ivscr between 0 and -i6000 * L7, then rearms the timer so exe1 redraws at
            ' the new offset.
            ivscr = -i6000 * L7    '  表示の上下変更
        Else
            ivscr = 0                    '  画面を0位置に
        End If
        Timer1.Interval = 1                ' タイマーを起動
        Timer1.Enabled = True
    End Sub

End Class
