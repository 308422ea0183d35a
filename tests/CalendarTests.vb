''' <summary>The year calendar (Form2), the month calendar (Form4) and the 行事 and 祭り calendars (Form4a, Form4aa).</summary>
Public Class CalendarTests
    Inherits Ui

    ''' <summary>Opens the window that a click on (row, month) of the year calendar opens.</summary>
    Private Function Month(Of T As Form)(f As Form2, row As Integer, m As Integer) As T
        ' exe1 puts month m in column 13 − m; the row picks which window opens.
        Press(f.PictureBox1, row, 13 - m)
        Pump()
        Return Opened(Of T)()
    End Function

    ''' <summary>Whether exe1 wrote text into the cell (row, col) of the picture.</summary>
    Private Shared Function Inked(pb As PictureBox, row As Integer, col As Integer) As Boolean
        Dim bm As Bitmap = pb.Image
        ' Stays 2 pixels inside the cell; heightm counts up from the bottom, so row r spans
        ' heightm(ng) − heightm(ng − r) to heightm(ng) − heightm(ng − r − 1), shifted by ivscr.
        For x As Integer = widthm(col) + 2 To widthm(col + 1) - 2
            For y As Integer = heightm(ng) - heightm(ng - row) + ivscr + 2 To heightm(ng) - heightm(ng - row - 1) + ivscr - 2
                Dim p As Color = bm.GetPixel(x, y)
                ' Only a strongly blue pixel counts as written text.
                If p.B > 150 And p.R < 120 And p.G < 120 Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Public Sub YearCalendarShowsTheYear()
        Dim f As Form2 = Calendar(2026)
        Assert.False(Main.Visible)
        Assert.Equal("2026年　丙午　一白水星", f.Label2.Text)
        ' C(1, 2) is the day of February's 節.
        Assert.Equal("4日", C(1, 2))
        ' A range, because the time comes from low-precision, iterated solar formulas.
        Assert.InRange(TimeSpan.Parse(C(2, 2)), TimeSpan.Parse("04:50"), TimeSpan.Parse("05:15"))
        ' 庚寅 follows from tsukikanshi with yy = 2026: stem 2 × 2 + 2 = 6.
        Assert.Equal({"庚寅", "乙亥", "八白土星"}, {C(3, 2), C(4, 1), C(5, 2)})
        ' Row 1, column 11 is February's 節 day.
        Assert.True(Inked(f.PictureBox1, 1, 11))
        Assert.True(f.PictureBox2.Visible)
        Click(f.Label2)
        Assert.False(f.PictureBox2.Visible)
        Press(f.PictureBox1, 3, 0)
        Assert.StartsWith("この月の干支", f.Label3.Text)
        f.Button1.PerformClick()
        Pump()
        Assert.True(Main.Visible)
    End Sub

    <Fact>
    Public Sub RisshunOf2025IsOnTheThird()
        nenkeisan(2025)
        Assert.Equal("3日", C(1, 2))
        ' 節分 lands on the day before 立春.
        Assert.Equal("節分", cc(2, 2, 10))
    End Sub

    <Fact>
    Public Sub MonthStarsFollowTheYearBranch()
        ' 寅月: 八白 in 子午卯酉 years, 五黄 in 丑未辰戌, 二黒 in 寅申巳亥; one less each 節月, 九 after 一.
        For Each t In {(2024, "五黄土星"), (2025, "二黒土星"), (2026, "八白土星")}
            nenkeisan(t.Item1)
            Assert.Equal(t.Item2, C(5, 2))
        Next
        Assert.Equal("九紫火星", C(5, 1)) ' 2026年1月 is 丑月 of 2025, eleven after 二黒
    End Sub

    <Fact>
    Public Sub MonthStemsFollowTheYearStem()
        ' The 寅月 stem repeats every five years: 2027 gives 8 (壬), 2028 gives 10 (甲), 2030 gives 4
        ' (戊).
        For Each t In {(2024, "丙寅"), (2025, "戊寅"), (2027, "壬寅"), (2028, "甲寅"), (2030, "戊寅")}
            nenkeisan(t.Item1)
            Assert.Equal(t.Item2, C(3, 2))
        Next
        ' Still from nenkeisan(2030): January uses 2029, stem 2 × 0 + 2 + 11 = 13, 丁丑.
        Assert.Equal("丁丑", C(3, 1)) ' 丑月 of 2029 (己)
    End Sub

    <Fact>
    Public Sub MonthCalendarExplainsItsCells()
        ' Row 1 of month 1 in the year calendar opens the month calendar for January.
        Dim f4 As Form4 = Month(Of Form4)(Calendar(2025), 1, 1)
        Assert.Equal("（三碧木星）", f4.Label4.Text)
        For Each t In {(6, "仏滅："), (7, "柳宿："), (8, "納：")}
            ' Column 28 is day 4; rows 6, 7 and 8 are 六曜, 二十八宿 and 十二直.
            Press(f4.PictureBox1, t.Item1, 28)
            Assert.StartsWith(t.Item2, f4.Label1.Text)
        Next
        ' Column 31 is day 1, and row 2 is the holiday row.
        Press(f4.PictureBox1, 2, 31)
        Assert.Equal("元日", f4.Label1.Text)
        Press(f4.PictureBox1, 0, 31)
        ' Row 0 of day 1 shows the Julian date kept in field 17.
        Assert.Equal("ユリウス暦は2024年12月19日", f4.Label1.Text)
    End Sub

    <Fact>
    Public Sub LeapMonthOf2025StartsOnJuly25()
        Dim f As Form2 = Calendar(2025)
        ' Before the month window opens, the leap month reads "0月", with day 1 on its first day.
        Assert.Equal({"6月", "0月", "1"}, {cc(7, 24, 4), cc(7, 25, 4), cc(7, 25, 5)})
        Month(Of Form4)(f, 2, 7)
        ' It reads 閏月 once the July month window has opened.
        Assert.Equal("閏月", cc(7, 25, 4))
        Assert.Equal("7月", cc(8, 23, 4))
    End Sub

    <Fact>
    Public Sub HolidaysFollowTheLawOfTheYear()
        nenkeisan(2026)
        ' Day 3 is a Sunday holiday, so the substitute walks past days 4 and 5 to day 6.
        Assert.Equal({"憲法記念日", "みどりの日", "こどもの日", "振替休日", ""}, Enumerable.Range(3, 5).Select(Function(d) cc(5, d, 16)))
        ' Day 22 lies between two holidays and becomes 国民の休日.
        Assert.Equal({"敬老の日", "国民の休日", "秋分の日"}, {cc(9, 21, 16), cc(9, 22, 16), cc(9, 23, 16)})
        Assert.Equal({"春分の日", "成人の日", "天皇誕生日", "スポーツの日"}, {cc(3, 20, 16), cc(1, 12, 16), cc(2, 23, 16), cc(10, 12, 16)})
        nenkeisan(1985)
        ' cc(5, 4) stays empty as 国民の休日 starts in 1986, cc(9, 16) is the substitute for a Sunday
        ' 敬老の日, and cc(7, 20) is empty as 海の日 starts in 1996.
        Assert.Equal({"成人の日", "天皇誕生日", "", "振替休日", "体育の日", ""}, {cc(1, 15, 16), cc(4, 29, 16), cc(5, 4, 16), cc(9, 16, 16), cc(10, 10, 16), cc(7, 20, 16)})
    End Sub

    <Fact>
    Public Sub JulianDateAndEmptyDays()
        nenkeisan(2026)
        Assert.Equal("2026年12月2日", cc(12, 15, 17))
        ' Day 30 of February: field 17 is "0" and the others keep their placeholders.
        Assert.Equal({"0", " ", ""}, {cc(2, 30, 17), cc(2, 30, 6), cc(2, 30, 16)})
    End Sub

    <Fact>
    Public Sub SelectedDaysOfEachKind()
        nenkeisan(2024)
        ' 甲子 in 子月 is 天赦日 before 一粒万倍日; 癸亥 in 子月 一粒万倍日; 丙寅 in 子月 三隣亡.
        Assert.Equal({"万", "赦", "三"}, {cc(12, 25, 18), cc(12, 26, 18), cc(12, 28, 18)})
        nenkeisan(2025)
        ' Lunar month 12 starts its 不成就日 at day 6.
        Assert.Equal("不", cc(1, 5, 18)) ' 旧12月6日
    End Sub

    <Fact>
    Public Sub EventCalendarWritesNamesInTheirDays()
        Dim f4a As Form4a = Month(Of Form4a)(Calendar(2026), 3, 7)
        Assert.Equal(" 7月の行事カレンダー", f4a.Label3.Text)
        ' Day d's events go in column 32 − d, starting at row 3.
        Assert.True(Inked(f4a.PictureBox1, 3, 32 - 7))
        Assert.True(Inked(f4a.PictureBox1, 3, 32 - 15))
        Assert.False(Inked(f4a.PictureBox1, 3, 32 - 20))
    End Sub

    <Fact>
    Public Sub FestivalCalendarExplainsAFestival()
        Dim f4aa As Form4aa = Month(Of Form4aa)(Calendar(2026), 4, 7)
        Assert.True(Inked(f4aa.PictureBox1, 3, 32 - 17))
        Press(f4aa.PictureBox1, 3, 32 - 17)
        Assert.StartsWith("八坂神社", f4aa.Label1.Text)
        Press(f4aa.PictureBox1, 3, 32 - 20)
        ' A cell with no event gives a single space.
        Assert.Equal(" ", f4aa.Label1.Text)
    End Sub
End Class
