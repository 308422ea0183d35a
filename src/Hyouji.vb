''' <summary>
''' exe1: 各フォームのタイマーから呼ばれ、アクティブなフォームの PictureBox1 に表を描く
''' (Form1 命式、Form2 年の早見、Form4 月の暦、Form4a 行事、Form4aa 祭り)。
''' </summary>
Module Hyouji
    Sub exe1()
        Dim f As Form = Form.ActiveForm
        ' With no active window, or one of another kind, every TypeOf test fails and nothing is
        ' drawn.
        If Not (TypeOf f Is Form1 Or TypeOf f Is Form2 Or TypeOf f Is Form4 Or TypeOf f Is Form4a Or TypeOf f Is Form4aa) Then Exit Sub
        Dim pb As PictureBox = f.Controls("PictureBox1")
        ' A fresh bitmap sized to the picture is drawn completely and only assigned to pb.Image at
        ' the end, so the picture changes in one step.
        Dim bm As New Bitmap(pb.Width, pb.Height)
        g = Graphics.FromImage(bm)
        If TypeOf f Is Form1 Then
            ' 命式: 見出しの行と年柱、月柱、日柱、時柱、説明の付いた項目はキーだけ描く
            waku(12, 5, 700, 990, 420)
            Dim mi() As String = Split("柱 天干 地支 通変星 蔵干 蔵干通変 十二運 天干五行 地支五行 貴人 特殊星 羊刃・空亡")
            For j As Integer = 0 To 11
                gr2(0, j, mi(j))
            Next
            For i As Integer = 1 To 4
                gr2(i, 0, Mid("年柱月柱日柱時柱", i * 2 - 1, 2))
                For j As Integer = 1 To 11
                    ' Columns 3 to 10 hold a line that starts with its two-character key, as hyou
                    ' returns it, so only the key goes in the cell; columns 1, 2 and 11 show their
                    ' whole text.
                    gr2(i, j, IIf(j >= 3 And j <= 10, Left(C(i, j), 2), C(i, j)))
                Next
            Next
        ElseIf TypeOf f Is Form2 Then
            ' 年の早見: 月は右から左へ (m 月は 13 - m 列)
            waku(13, 5, 1400, 800, 380)
            Dim mi() As String = Split("　 節入日 節入時刻 月の干支 １日の干支")
            For i As Integer = 0 To 4
                gr2(i, 0, mi(i))
                For m As Integer = 1 To 12
                    ' Row 0 holds the month names; month 1 lands in column 12 and month 12 in
                    ' column 1.
                    gr2(i, 13 - m, IIf(i = 0, m & "月", C(i, m)))
                Next
            Next
        ElseIf TypeOf f Is Form4 Then
            ' 月の暦: 日は右から左へ (d 日は 32 - d 列)、r 行は cc の r + 1 番目 (15 行は 18 番目)、一文字ずつ縦に
            waku(32, 16, 900, 325, 240, 240, 1440, 440, 240, 440, 440, 240, 240, 440, 440, 440, 440, 840, 440, 240)
            Dim mi() As String = Split("日 曜日 祝日 旧暦月 旧暦日 日干支 六曜 二十八宿 十二直 雑節 月干支 年干支 節気 九星 天中殺 選日")
            For r As Integer = 0 To 15
                gr2(r, 0, mi(r))
                For d As Integer = 1 To 31
                    gr2V(r, 32 - d, cc(i3m, d, IIf(r = 15, 18, r + 1)))
                Next
            Next
        Else
            ' 行事 (cc1 の 2) と祭り (cc1 の 1): 日、曜日、祝日の下に名前をその日の列に縦に書く
            Dim kind As Integer = IIf(TypeOf f Is Form4a, 2, 1)
            ' nx(d) counts rows already used below the name row for day d, so a second event on
            ' that day starts under the first.
            Dim nx(31) As Integer
            waku(32, 12, 900, 325, 240, 240, 1440, 1150)
            Dim mi() As String = Split("日 曜日 祝日 " & IIf(kind = 2, "行事", "祭り"))
            For r As Integer = 0 To 3
                gr2(r, 0, mi(r))
                For d As Integer = 1 To 31
                    If r < 3 Then gr2V(r, 32 - d, cc(i3m, d, r + 1))
                Next
            Next
            ' i2m holds how many events were loaded for this kind and month; with none, nothing is
            ' written.
            For k As Integer = 1 To i2m(kind, i3m)
                Dim d As Integer = Val(cc1(kind, i3m, k, 2))
                gr2V(3 + nx(d), 32 - d, cc1(kind, i3m, k, 3))
                ' Worked: a five-character name takes 1000 \ 1150 + 1 = 1 row, a six-character one
                ' 1200 \ 1150 + 1 = 2 rows.
                nx(d) += Len(cc1(kind, i3m, k, 3)) * 200 \ 1150 + 1    ' 長い名前は次の行にも掛かる
            Next
        End If
        pb.Image = bm
    End Sub

    ''' <summary>
    ''' m 列 n 行の枠を描く: 0 列の幅 w0、他の列の幅 w、行の高さ h (上の行から、足りない分は最後の値)、すべて twip。
    ''' </summary>
    Private Sub waku(ByVal m As Integer, ByVal n As Integer, ByVal w0 As Integer, ByVal w As Integer, ByVal ParamArray h() As Integer)
        ' mg and ng stay set after drawing; the tests' Inked reads them together with widthm and
        ' heightm.
        mg = m : ng = n
        widthm(0) = 0
        heightm(0) = 0
        For j As Integer = 1 To mg
            ' widthm(j) is the left edge of column j: 0, w0, w0 + w and so on, so column c spans
            ' widthm(c) to widthm(c + 1).
            widthm(j) = w0 + (j - 1) * w
        Next
        For j As Integer = 1 To ng
            ' heightm builds up from the bottom row, and the Math.Min index makes row r as tall as
            ' h(r), or the last h beyond the list; in the event grid rows 5 to 11 all take 1150.
            heightm(j) = heightm(j - 1) + h(Math.Min(ng - j, UBound(h)))
        Next
        gr0()
        gr1()
    End Sub
End Module
