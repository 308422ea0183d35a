''' <summary>
''' 暦の計算: 年ごとの節入り、干支、九星 (C, i1m) と毎日の暦 (cc)。四柱推命もここの関数を使う。
''' 時刻は日本時のユリウス日 (その日の正午が整数) で扱う。
''' </summary>
Module Koyomi
    ''' <summary>
    ''' Stems and branches are one character each, so a number is a position in these strings, found
    ''' with Mid or InStr.
    ''' </summary>
    Public Const kan As String = "甲乙丙丁戊己庚辛壬癸"
    Public Const shi As String = "子丑寅卯辰巳午未申酉戌亥"
    ''' <summary>
    ''' Each star name is four characters, so hoshi takes characters n × 4 − 3 to n × 4.
    ''' </summary>
    Const sei As String = "一白水星二黒土星三碧木星四緑木星五黄土星六白金星七赤金星八白土星九紫火星"
    ' 黄経 0, 15, 30 … 345 度の二十四節気
    Const sekki24 As String = "春分清明穀雨立夏小満芒種夏至小暑大暑立秋処暑白露秋分寒露霜降立冬小雪大雪冬至小寒大寒立春雨水啓蟄"
    Const shuku As String = "角亢氐房心尾箕斗牛女虚危室壁奎婁胃昴畢觜参井鬼柳星張翼軫"
    Const choku As String = "建除満平定執破危成納開閉"
    ''' <summary>
    ''' Six two-character names; a day's name comes from (lunar month + lunar day) Mod 6.
    ''' </summary>
    Const rokuyou As String = "大安赤口先勝友引先負仏滅"
    ' 一粒万倍日になる日の支、節月の寅月から丑月まで二つずつ
    Const manbai As String = "丑午酉寅子卯卯辰巳午酉午子未卯申酉午酉戌亥子卯子"
    ' 祝日と雑節、添字は ko と同じ (1月1日が 60)
    Private hol(461) As String, zs(461) As String
    ''' <summary>
    ''' Year and 1 January day number of the latest nenkeisan call; hset and getsu read them, so
    ''' they depend on that call having run.
    ''' </summary>
    Private yr As Integer, n0 As Integer

    ''' <summary>0 以上 b 未満の剰余 (a が負でも)</summary>
    Function md(ByVal a As Double, ByVal b As Double) As Double
        ' Floor keeps the result in [0, b): md(−3, 12) = −3 − 12 × (−1) = 9, where Mod would give
        ' −3.
        Return a - b * Math.Floor(a / b)
    End Function

    ''' <summary>干の番号 s と支の番号 b の干支、例えば (0, 0) は甲子</summary>
    Function kanshi(ByVal s As Integer, ByVal b As Integer) As String
        ' Stem and branch are reduced separately, so callers pass raw counts such as a day number
        ' plus 49; (12, 12) gives 丙子.
        Return Mid(kan, md(s, 10) + 1, 1) & Mid(shi, md(b, 12) + 1, 1)
    End Function

    ''' <summary>グレゴリオ暦の日のユリウス日番号 (Meeus)</summary>
    Function jdn(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As Integer
        If m <= 2 Then y -= 1 : m += 12
        ' January and February count as months 13 and 14 of the year before, so a leap day ends
        ' that year; the y \ 100 and y \ 400 terms are the Gregorian correction. Worked: (2000, 1,
        ' 1) runs with 1999 and 13, giving 2452653 + 428 + 1 + 2 − 19 + 4 − 1524 = 2451545.
        Return Int(365.25 * (y + 4716)) + Int(30.6001 * (m + 1)) + d + 2 - y \ 100 + y \ 400 - 1524
    End Function

    ''' <summary>ユリウス日番号 n の日のユリウス暦の日付、例えば "2026年12月2日"</summary>
    Function julian(ByVal n As Integer) As String
        ' Inverse of the jdn formula without the Gregorian correction, so the day number comes out
        ' as a Julian calendar date; c counts years from a March start and e is the month plus
        ' one, 14 and 15 meaning January and February of the next year.
        Dim c As Integer = Int((n + 1524 - 122.1) / 365.25)
        Dim e As Integer = Int((n + 1524 - Int(365.25 * c)) / 30.6001)
        Dim m As Integer = IIf(e < 14, e - 1, e - 13)
        Return (c - IIf(m > 2, 4716, 4715)) & "年" & m & "月" & (n + 1524 - Int(365.25 * c) - Int(30.6001 * e)) & "日"
    End Function

    ''' <summary>日本時 x の太陽の視黄経 (度、Meeus 25章の低精度式)</summary>
    Function koukei(ByVal x As Double) As Double
        ' t is Julian centuries from the J2000.0 epoch; subtracting 9/24 turns Japan time back
        ' into universal time.
        Dim t As Double = (x - 9 / 24 - 2451545) / 36525, r As Double = Math.PI / 180
        ' m is the Sun's mean anomaly in radians, and c the equation of center in degrees from its
        ' first three harmonics.
        Dim m As Double = (357.52911 + 35999.05029 * t) * r
        Dim c As Double = (1.914602 - 0.004817 * t) * Math.Sin(m) + 0.019993 * Math.Sin(2 * m) + 0.000289 * Math.Sin(3 * m)
        ' Mean longitude plus c gives the true longitude; −0.00569 and the sine of the Moon's node
        ' make it apparent, and md folds it into 0 to 360.
        Return md(280.46646 + 36000.76983 * t + c - 0.00569 - 0.00478 * Math.Sin((125.04 - 1934.136 * t) * r), 360)
    End Function

    ''' <summary>太陽の黄経が deg 度になる日本時、x の近くで反復して求める</summary>
    Function sekkiji(ByVal deg As Double, ByVal x As Double) As Double
        For n As Integer = 1 To 5
            ' The error is folded into −180 to 180 so each step moves toward the nearest crossing,
            ' then turned into days at 365.2422 per 360 degrees: 1 degree short moves x about 1.01
            ' days later.
            x += (md(deg - koukei(x) + 180, 360) - 180) * 365.2422 / 360
        Next
        Return x
    End Function

    ''' <summary>k 番目の新月の日本時 (k = 0 は 2000年1月6日、Meeus 49章の主な周期項)</summary>
    Function sakuji(ByVal k As Integer) As Double
        ' t counts centuries in lunations (1236.85 per century); e scales the terms of the Sun's
        ' anomaly m, mm is the Moon's anomaly and f its argument of latitude, each advancing per
        ' lunation k.
        Dim t As Double = k / 1236.85, r As Double = Math.PI / 180
        Dim e As Double = 1 - 0.002516 * t
        Dim m As Double = (2.5534 + 29.1053567 * k) * r
        Dim mm As Double = (201.5643 + 385.81693528 * k + 0.0107582 * t * t) * r
        Dim f As Double = (160.7108 + 390.67050284 * k - 0.0016118 * t * t) * r
        ' The sum starts from the mean new moon, adds 9/24 day for Japan time, then adds the
        ' periodic corrections.
        Return 2451550.09766 + 29.530588861 * k + 0.00015437 * t * t + 9 / 24 _
            - 0.4072 * Math.Sin(mm) + 0.17241 * e * Math.Sin(m) + 0.01608 * Math.Sin(2 * mm) + 0.01039 * Math.Sin(2 * f) _
            + 0.00739 * e * Math.Sin(mm - m) - 0.00514 * e * Math.Sin(mm + m) + 0.00208 * e * e * Math.Sin(2 * m) _
            - 0.00111 * Math.Sin(mm - 2 * f) - 0.00057 * Math.Sin(mm + 2 * f) + 0.00056 * e * Math.Sin(2 * mm + m) _
            - 0.00042 * Math.Sin(3 * mm) + 0.00042 * e * Math.Sin(m + 2 * f) + 0.00038 * e * Math.Sin(m - 2 * f) _
            - 0.00024 * e * Math.Sin(2 * mm - m) - 0.00017 * Math.Sin((124.7746 - 1.56375588 * k) * r)
    End Function

    ''' <summary>九星の名前、n = 1 (一白水星) … 9 (九紫火星)</summary>
    Function hoshi(ByVal n As Integer) As String
        Return Mid(sei, n * 4 - 3, 4)
    End Function

    ''' <summary>立春から始まる年 yy の九星の番号</summary>
    Function nensei(ByVal yy As Integer) As Integer
        ' Worked: yy = 2026 gives md(−2016, 9) = 0, star 1 (一白水星); each later year is one lower,
        ' wrapping from 1 to 9.
        Return md(10 - yy, 9) + 1
    End Function

    ''' <summary>年 yy の節月 k (0 = 寅月 … 11 = 丑月) の九星の番号</summary>
    Function tsukisei(ByVal yy As Integer, ByVal k As Integer) As Integer
        ' md(yy − 4, 12) Mod 3 sorts the year's branch: 0 for 子卯午酉, 1 for 丑辰未戌, 2 for 寅巳申亥, giving
        ' 8, 5 or 2 for 寅月 and one less each month. Worked: yy = 2025 is 巳 (5 Mod 3 = 2), so k =
        ' 11 gives md(−10, 9) + 1 = 9.
        Return md(7 - 3 * (md(yy - 4, 12) Mod 3) - k, 9) + 1
    End Function

    ''' <summary>年 yy の節月 k の干支</summary>
    Function tsukikanshi(ByVal yy As Integer, ByVal k As Integer) As String
        ' The 寅月 stem follows the year stem in a five-year cycle, and the branch is k + 2 because
        ' 寅 is branch 2. Worked: yy = 2025 gives 2 × 1 + 2 = 4, 戊寅.
        Return kanshi(2 * (md(yy - 4, 10) Mod 5) + 2 + k, k + 2)
    End Function

    ''' <summary>太陽黄経 kou の時の節月 (0 = 寅月、立春から)</summary>
    Function setsugetsu(ByVal kou As Double) As Integer
        ' Longitude 315 starts month 0 and each 30 degrees adds one: 300 gives md(−15, 360) / 30 =
        ' 11.5, so 11 (丑月).
        Return Int(md(kou - 315, 360) / 30)
    End Function

    ''' <summary>干支の番号 ds (0 = 甲子) の日の天中殺の二つの支 (その旬に無い支)</summary>
    Function tenchuu(ByVal ds As Integer) As String
        ' ds \ 10 is the ten-day group, which lacks the two branches after it: group 0 gives 10
        ' (戌亥), group 1 gives 8 (申酉). The start is even and at most 10, so the pair never wraps.
        Return Mid(shi, md(10 - 2 * (ds \ 10), 12) + 1, 2)
    End Function

    ''' <summary>年 y の C(1..5, m)、i1m(m) と毎日の cc(m, d, 1..18) を計算する</summary>
    Sub nenkeisan(ByVal y As Integer)
        ' Every day array below is indexed by day number − n0 + 60: 1 January is 60, 31 December
        ' 424 or 425, and 461 reaches into the next February.
        yr = y : n0 = jdn(y, 1, 1)
        ' ko(i): 日 n0 - 60 + i が終わる時 (24 時) の太陽黄経
        Dim ko(461) As Double
        For i As Integer = 0 To 461
            ' Taking each value at the day's end makes ko(i − 1) the value at its start, so a
            ' crossing between the two falls on day i; kousa and the checks below rely on this.
            ko(i) = koukei(n0 - 60 + i + 0.5)
        Next

        ' 旧暦: 新月の日から次の新月の前日までがひと月、その間の中気 (30 度の倍数) で月の番号が決まり、無ければ閏月
        Dim lm(461), ld(461) As Integer, ur(461) As Boolean
        ' Starts at the lunation whose new moon lies at or before index 0, counted from the epoch
        ' of sakuji(0) with the mean synodic month.
        Dim k As Integer = Math.Floor((n0 - 60 - 2451550.1) / 29.530588861), ts As Integer, e As Integer
        Do
            ' Int(x + 0.5) turns a noon-based time into the number of the day it falls in; s and e
            ' are the indexes of this and the next new moon's days.
            Dim s As Integer = Int(sakuji(k) + 0.5) - n0 + 60, ju As Boolean = True
            e = Int(sakuji(k + 1) + 0.5) - n0 + 60
            For i As Integer = Math.Max(s, 1) To Math.Min(e - 1, 461)
                ' A 30-degree boundary crossed within the month names it: crossing 330 (Int 11)
                ' gives month 1, crossing 0 gives month 2. A month with no crossing keeps the
                ' previous number in ts and is marked leap through ju.
                If Int(ko(i) / 30) <> Int(ko(i - 1) / 30) Then ts = (Int(ko(i) / 30) + 1) Mod 12 + 1 : ju = False
            Next
            ' This loop starts at index 0, while the scan above starts at 1 because it reads ko(i
            ' − 1).
            For i As Integer = Math.Max(s, 0) To Math.Min(e - 1, 461)
                lm(i) = ts : ld(i) = i - s + 1 : ur(i) = ju
            Next
            k += 1
        Loop While e <= 425

        ' 祝日 (その年の法律による)
        ReDim hol(461), zs(461)
        hset(1948, 9999, 1, 1, "元日")
        ' getsu's Monday dates use yr and n0, set at the top of this routine.
        hset(1948, 1999, 1, 15, "成人の日") : hset(2000, 9999, 1, getsu(1, 2), "成人の日")
        hset(1967, 9999, 2, 11, "建国記念の日")
        hset(1948, 1988, 4, 29, "天皇誕生日") : hset(1989, 2018, 12, 23, "天皇誕生日") : hset(2020, 9999, 2, 23, "天皇誕生日")
        hset(1989, 2006, 4, 29, "みどりの日") : hset(2007, 9999, 5, 4, "みどりの日") : hset(2007, 9999, 4, 29, "昭和の日")
        hset(1948, 9999, 5, 3, "憲法記念日") : hset(1948, 9999, 5, 5, "こどもの日")
        hset(1996, 2002, 7, 20, "海の日") : hset(2003, 9999, 7, getsu(7, 3), "海の日")
        hset(2016, 9999, 8, 11, "山の日")
        hset(1966, 2002, 9, 15, "敬老の日") : hset(2003, 9999, 9, getsu(9, 3), "敬老の日")
        hset(1966, 1999, 10, 10, "体育の日") : hset(2000, 2019, 10, getsu(10, 2), "体育の日") : hset(2020, 9999, 10, getsu(10, 2), "スポーツの日")
        hset(1948, 9999, 11, 3, "文化の日") : hset(1948, 9999, 11, 23, "勤労感謝の日")
        ' 春分・秋分の日と雑節
        For i As Integer = 4 To 430
            If kousa(ko, i, 0) Or kousa(ko, i, 180) Then
                ' A crossing of 0 has ko(i) near 0 and one of 180 near 180, so < 90 tells spring
                ' from autumn; the holiday starts in 1948, the 雑節 are set in every year.
                If y >= 1948 Then hol(i) = IIf(ko(i) < 90, "春分の日", "秋分の日")
                ' 彼岸 is marked three days before the equinox day.
                zs(i - 3) = "彼岸"
                ' 社日: 春分・秋分に最も近い戊の日 (同じ近さなら前の日)
                Dim dd As Integer = md(4 - (n0 - 60 + i + 49), 10)
                zs(i + IIf(dd >= 5, dd - 10, dd)) = "社日"
            End If
            ' 節分 is the day before the day 315 degrees is crossed.
            If kousa(ko, i, 315) Then zs(i - 1) = "節分"
            If kousa(ko, i, 80) Then zs(i) = "入梅"
            If kousa(ko, i, 297) Or kousa(ko, i, 27) Or kousa(ko, i, 117) Or kousa(ko, i, 207) Then zs(i) = "土用"
        Next
        ' A day's branch is (day number + 49) Mod 12 and 午 is 6, so the offset is the days from 1
        ' February to its first 午 day, for example 10 when the 1st is 申.
        zs(jdn(y, 2, 1) - n0 + 60 + md(6 - (jdn(y, 2, 1) + 49), 12)) = "初午"
        ' 振替休日 (日曜の祝日の後の祝日でない日) と国民の休日 (祝日にはさまれた日)
        For i As Integer = 60 To 426
            ' (day number + 1) Mod 7 = 0 is Sunday, the same numbering as the weekday field; a
            ' 振替休日 is skipped so it does not start another one.
            If y >= 1973 And hol(i) <> "" And hol(i) <> "振替休日" And (n0 - 60 + i + 1) Mod 7 = 0 Then
                Dim j As Integer = i + 1
                ' Walks over following holidays, so a Sunday holiday followed by two more gets its
                ' substitute on the third day after.
                Do While hol(j) <> ""
                    j += 1
                Loop
                hol(j) = "振替休日"
            End If
            ' Runs in the same forward pass, so a substitute already placed on i + 1 counts as a
            ' neighbouring holiday.
            If y >= 1986 And hol(i) = "" And hol(i - 1) <> "" And hol(i + 1) <> "" Then hol(i) = "国民の休日"
        Next

        For m As Integer = 1 To 12
            i1m(m) = Date.DaysInMonth(y, m)
            ' 月 m の節 (1月は小寒 285 度、2月は立春 315 度 …) の日と時刻、そこから始まる節月の干支と九星
            Dim x As Double = sekkiji(md(285 + 30 * (m - 1), 360), jdn(y, m, 6))
            ' Int(x + 0.5) is the day number of the moment, so this gives its day of the month.
            C(1, m) = (Int(x + 0.5) - jdn(y, m, 1) + 1) & "日"
            ' md(x + 0.5, 1) is the part of the day since midnight: 0.2 gives 288 minutes,
            ' "04:48".
            C(2, m) = Format(Int(md(x + 0.5, 1) * 1440) \ 60, "00") & ":" & Format(Int(md(x + 0.5, 1) * 1440) Mod 60, "00")
            ' (m + 10) Mod 12 gives 0 (寅月) for February and 11 (丑月) for January, which belongs to
            ' the year before.
            C(3, m) = tsukikanshi(IIf(m = 1, y - 1, y), (m + 10) Mod 12)
            C(4, m) = kanshi(jdn(y, m, 1) + 49, jdn(y, m, 1) + 49)
            C(5, m) = hoshi(tsukisei(IIf(m = 1, y - 1, y), (m + 10) Mod 12))
            For d As Integer = 1 To 31
                For f As Integer = 1 To 18
                    ' Fields 3 and 16 start empty and the others hold a space; days past the
                    ' month's end keep these, with only field 17 set to "0".
                    cc(m, d, f) = IIf(f = 3 Or f = 16, "", " ")
                Next
                If d > i1m(m) Then cc(m, d, 17) = "0" : Continue For
                Dim n As Integer = jdn(y, m, d), i As Integer = n - n0 + 60
                ' ko(i) is the longitude at the day's end, so the day a 節 falls on already counts
                ' in the new month.
                Dim sk As Integer = setsugetsu(ko(i))     ' 節月、節入りの日から変わる
                ' January and February days still in 子月 or 丑月 belong to the year before, since the
                ' year changes at 立春.
                Dim ny As Integer = IIf(m <= 2 And sk >= 10, y - 1, y)   ' 立春から始まる年
                ' ds = 0 is 甲子. Worked: day number 2451545 gives 2451594, Mod 60 = 54, 戊午.
                Dim db As Integer = (n + 49) Mod 12, ds As Integer = (n + 49) Mod 60
                cc(m, d, 1) = d
                ' (n + 1) Mod 7 is 0 on Sunday; 2451545 gives 6, 土.
                cc(m, d, 2) = Mid("日月火水木金土", (n + 1) Mod 7 + 1, 1)
                ' A leap month is stored as "0月".
                cc(m, d, 4) = IIf(ur(i), 0, lm(i)) & "月"
                cc(m, d, 5) = ld(i)
                cc(m, d, 6) = kanshi(ds, db)
                ' Worked: lunar month 1 day 1 gives 2, characters 5 to 6, 先勝.
                cc(m, d, 7) = Mid(rokuyou, ((lm(i) + ld(i)) Mod 6) * 2 + 1, 2)
                cc(m, d, 8) = Mid(shuku, (n + 11) Mod 28 + 1, 1)
                ' A 寅 day (db 2) in 寅月 (sk 0) gives 0, 建; each later month moves the start by one
                ' branch.
                cc(m, d, 9) = Mid(choku, md(db - sk - 2, 12) + 1, 1)
                If zs(i) <> "" Then cc(m, d, 10) = zs(i)
                cc(m, d, 11) = tsukikanshi(ny, sk)
                ' Worked: ny = 2026 gives 2022, stem 2 and branch 6, 丙午.
                cc(m, d, 12) = kanshi(ny - 4, ny - 4)
                ' Only on the day a 15-degree boundary is crossed; sekki24 starts at 0 degrees,
                ' two characters per term, so 315 gives term 21, 立春.
                If Int(ko(i) / 15) <> Int(ko(i - 1) / 15) Then cc(m, d, 13) = Mid(sekki24, Int(ko(i) / 15) * 2 + 1, 2)
                cc(m, d, 14) = hoshi(tsukisei(ny, sk))
                cc(m, d, 15) = tenchuu(ds)
                ' & "" turns an entry that ReDim left as Nothing into an empty string.
                cc(m, d, 16) = hol(i) & ""
                cc(m, d, 17) = julian(n)
                ' 選日: 天赦日、一粒万倍日、不成就日、三隣亡の最初に当たるもの
                If ds = Choose(sk \ 3 + 1, 14, 30, 44, 0) Then
                    cc(m, d, 18) = "赦"
                ElseIf InStr(Mid(manbai, sk * 2 + 1, 2), Mid(shi, db + 1, 1)) > 0 Then
                    cc(m, d, 18) = "万"
                ElseIf md(ld(i) - Val(Mid("321456", (lm(i) + 5) Mod 6 + 1, 1)), 8) = 0 Then
                    cc(m, d, 18) = "不"
                ElseIf db = Choose(sk Mod 3 + 1, 11, 2, 6) Then
                    cc(m, d, 18) = "三"
                End If
            Next
        Next
    End Sub

    ''' <summary>日 i の間に太陽黄経が deg 度を過ぎるか</summary>
    Private Function kousa(ByVal ko() As Double, ByVal i As Integer, ByVal deg As Double) As Boolean
        ' The distance past deg drops only when deg is passed: ko going from 359.5 to 0.5 against
        ' 0 gives 0.5 < 359.5.
        Return md(ko(i) - deg, 360) < md(ko(i - 1) - deg, 360)
    End Function

    ''' <summary>年 yr が y1 から y2 までなら、m 月 d 日を祝日 s にする</summary>
    Private Sub hset(ByVal y1 As Integer, ByVal y2 As Integer, ByVal m As Integer, ByVal d As Integer, ByVal s As String)
        ' Index as in hol, from the yr and n0 that nenkeisan sets.
        If yr >= y1 And yr <= y2 Then hol(jdn(yr, m, d) - n0 + 60) = s
    End Sub

    ''' <summary>年 yr の m 月の第 w 月曜日の日</summary>
    Private Function getsu(ByVal m As Integer, ByVal w As Integer) As Integer
        ' Monday is 1 in the (n + 1) Mod 7 numbering, so md(−n, 7) is the days from the 1st to its
        ' first Monday; if the 1st is a Monday, w = 2 gives 0 + 14 − 6 = 8.
        Return md(-jdn(yr, m, 1), 7) + 7 * w - 6
    End Function
End Module
