''' <summary>
''' 四柱推命: 生まれた時から命式を計算して tmp.F10 に書く (Form1 が読む)。説明の文は cc3 から取る。
''' </summary>
Module Shichu
    Const tsuhen As String = "比肩劫財食神傷官偏財正財偏官正官偏印印綬"
    ''' <summary>
    ''' Twelve two-character names, one-character ones padded with a full-width space, so juuniun
    ''' indexes by twos.
    ''' </summary>
    Const unsei As String = "長生沐浴冠帯建禄帝旺衰　病　死　墓　絶　胎　養　"
    Const gogyou As String = "木火土金水"
    ' 子から亥までの支の五行と蔵干 (本気) の干の番号
    Const shigyou As String = "水土木木土火火土金金土水"
    ''' <summary>
    ''' Digit b is the stem number of branch b's main hidden stem.
    ''' </summary>
    Const zoukan As String = "950142356748"
    ' 甲から癸までの日干の十二運の長生の支、天乙貴人の二つの支、羊刃の支
    Const chousei As String = "亥午寅酉寅酉巳子申卯"
    Const tenotsu As String = "丑未子申亥酉亥酉丑未子申丑未午寅巳卯巳卯"
    ''' <summary>
    ''' Only yang stems have a 羊刃 branch; yin stems hold a full-width space, which no branch
    ''' matches.
    ''' </summary>
    Const youjin As String = "卯　午　午　酉　子　"

    ''' <summary>cc3 で key から始まる行、無ければ key</summary>
    Function hyou(ByVal key As String) As String
        ' The first line with the key wins; a key with no line comes back as itself, so the chart
        ' still shows the key.
        For n As Integer = 1 To 50
            If Left(cc3(n), 2) = key Then Return cc3(n)
        Next
        Return key
    End Function

    ''' <summary>日干 d から見た干 t の通変星</summary>
    Function tsuhensei(ByVal t As Integer, ByVal d As Integer) As String
        ' t \ 2 − d \ 2 is the element step from the day stem and picks a pair of names; equal
        ' parity takes the first of the pair. Worked: t = 2 (丙), d = 0 (甲) gives step 1, same
        ' parity, name 2, 食神.
        Return Mid(tsuhen, (md(t \ 2 - d \ 2, 5) * 2 + IIf(t Mod 2 = d Mod 2, 0, 1)) * 2 + 1, 2)
    End Function

    ''' <summary>日干 d の支 b での十二運 (二文字、一文字のものは全角空白で埋める)</summary>
    Function juuniun(ByVal d As Integer, ByVal b As Integer) As String
        Dim s As Integer = InStr(shi, Mid(chousei, d + 1, 1)) - 1
        ' Yang stems count forward from the 長生 branch s, yin ones backward: 甲 has s = 11 (亥), so 子
        ' gives md(−11, 12) = 1, 沐浴.
        Return Mid(unsei, md(IIf(d Mod 2 = 0, b - s, s - b), 12) * 2 + 1, 2)
    End Function

    ''' <summary>y 年 m 月 d 日 h 時 mi 分 (h が "" なら時柱なし、12 時とする) 生まれの na の命式を tmp.F10 に書く</summary>
    Sub meishiki(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer, ByVal h As String, ByVal mi As String, ByVal na As String)
        ' 年と月は立春・節入りの時刻で変わる
        Dim sk As Integer = setsugetsu(koukei(jdn(y, m, d) - 0.5 + (IIf(h = "", 12, Val(h)) * 60 + Val(mi)) / 1440))
        Dim ny As Integer = IIf(m <= 2 And sk >= 10, y - 1, y), n As Integer = jdn(y, m, d) + 49
        ' Two-hour blocks with 23 and 0 both in 子, since \ binds tighter than Mod: (23 + 1) \ 2 =
        ' 12, Mod 12 = 0; a blank hour also gives 0.
        Dim hb As Integer = (Val(h) + 1) \ 2 Mod 12
        ' The hour stem starts at 2 × (day stem Mod 5): a 戊 day (4) at 12:00 has hb = 6 and stem
        ' 14, 戊午.
        Dim p() As String = {"", kanshi(ny - 4, ny - 4), tsukikanshi(ny, sk), kanshi(n, n), kanshi(2 * (n Mod 10 Mod 5) + hb, hb)}
        Dim ds As Integer = n Mod 10, db As Integer = n Mod 12
        Dim tc As String = tenchuu(n Mod 60)
        Dim su(4) As Integer
        FileOpen(10, aa + "\tmp.F10", OpenMode.Output)
        PrintLine(10, "作成日 " & Format(Now, "yyyy/MM/dd"))
        PrintLine(10, "生年月日")
        PrintLine(10, Left(Format(y, "0000") & "/" & Format(m, "00") & "/" & Format(d, "00") & " " & IIf(h = "", "", Format(Val(h), "00") & Format(Val(mi), "00")) & Space(15), 15) & na)
        PrintLine(10, "年柱 " & p(1) & "　月柱 " & p(2) & "　日柱 " & p(3) & "　時柱 " & IIf(h = "", "　　", p(4)))
        PrintLine(10, "日主 " & Left(p(3), 1) & Mid(gogyou, ds \ 2 + 1, 1) & "　天中殺 " & tc)
        For i As Integer = 1 To 4
            Dim t As Integer = InStr(kan, Left(p(i), 1)) - 1, b As Integer = InStr(shi, Right(p(i), 1)) - 1
            Dim z As Integer = Val(Mid(zoukan, b + 1, 1)), bs As String = Mid(shi, b + 1, 1)
            ' c(1) to c(11) follow the chart's columns; the day pillar's column 3 holds 日主 instead
            ' of its ten-star, and column 10 is filled below.
            Dim c() As String = {"", Left(p(i), 1), bs, hyou(IIf(i = 3, "日主", tsuhensei(t, ds))),
                hyou(Mid(kan, z + 1, 1) & Mid(gogyou, z \ 2 + 1, 1)), hyou(tsuhensei(z, ds)), hyou(juuniun(ds, b)),
                hyou(Left(p(i), 1) & Mid(gogyou, t \ 2 + 1, 1)), hyou(bs & Mid(shigyou, b + 1, 1)),
                IIf(InStr(Mid(tenotsu, ds * 2 + 1, 2), bs) > 0, hyou("天乙"), " "), " ",
                IIf(i = 3, tc, IIf(Mid(youjin, ds + 1, 1) = bs, "羊刃", " "))}
            ' 駅馬、華蓋、桃花は日支の三合 (申子辰、巳酉丑、寅午戌、亥卯未) で決まる
            For j As Integer = 0 To 2
                ' db Mod 4 picks the 三合 group: 申子辰 all give 0, so 駅馬 is 寅, 華蓋 辰 and 桃花 酉; the
                ' first match stays.
                If c(10) = " " And Mid(Choose(j + 1, "寅亥申巳", "辰丑戌未", "酉午卯子"), db Mod 4 + 1, 1) = bs Then c(10) = hyou(Choose(j + 1, "駅馬", "華蓋", "桃花"))
            Next
            If i = 4 And h = "" Then
                ' Without an hour the fourth pillar is all spaces and adds nothing to the element
                ' counts.
                c = {"", " ", " ", " ", " ", " ", " ", " ", " ", " ", " ", " "}
            Else
                ' Each counted pillar adds its stem's and its branch's element, so the five counts
                ' sum to 8, or 6 with no hour.
                su(t \ 2) += 1 : su(InStr(gogyou, Mid(shigyou, b + 1, 1)) - 1) += 1
            End If
            For j As Integer = 1 To 11
                ' Eleven lines per pillar, in column order.
                PrintLine(10, c(j))
            Next
        Next
        PrintLine(10, "日主 " & hyou(Left(p(3), 1) & Mid(gogyou, ds \ 2 + 1, 1)))
        PrintLine(10, "五行の数　木" & su(0) & "　火" & su(1) & "　土" & su(2) & "　金" & su(3) & "　水" & su(4))
        ' Mid from 4 skips the two-character key and the character after it.
        PrintLine(10, "天中殺 " & tc & "：" & Mid(hyou("天中"), 4))
        FileClose(10)
    End Sub
End Module
