Imports System.IO

''' <summary>The 四柱推命 chart: the button writes tmp.F10 and Form1 shows it.</summary>
Public Class ChartTests
    Inherits Ui

    Private Function Chart(y As String, m As String, d As String, h As String, mi As String) As Form1
        ' Fills the main window as a user would and presses its chart button.
        Main.TextBox1.Text = y : Main.ComboBox1.Text = m : Main.ComboBox2.Text = d
        Main.ComboBox3.Text = h : Main.ComboBox4.Text = mi : Main.TextBox2.Text = "山田太郎"
        Main.Button1.PerformClick()
        Pump()
        Return Opened(Of Form1)()
    End Function

    Private Shared Function Pillars() As String()
        ' Columns 1 and 2 of each pillar row are its stem and branch.
        Return Enumerable.Range(1, 4).Select(Function(i) C(i, 1) & C(i, 2)).ToArray()
    End Function

    <Fact>
    Public Sub ChartOfABirthShowsItsPillars()
        Dim f1 As Form1 = Chart("2000", "01", "01", "12", "00")
        Assert.False(Main.Visible)
        ' 12:00 puts the hour in 午 (hb 6) on a 戊 day, so the hour pillar is 戊午 like the day.
        Assert.Equal({"己卯", "丙子", "戊午", "戊午"}, Pillars())
        Assert.Contains("年柱 己卯　月柱 丙子　日柱 戊午　時柱 戊午", f1.Label2.Text)
        Assert.Equal("姓名　山田太郎", f1.Label7.Text)
        Assert.StartsWith("日主 戊土：", f1.Label3.Text)
        Assert.False(f1.Label4.Visible)
        Assert.False(f1.Label5.Bounds.IntersectsWith(f1.PictureBox1.Bounds))
        ' Row 3, column 11 is the day pillar's 天中殺 cell.
        Press(f1.PictureBox1, 3, 11)
        Assert.StartsWith("干支の不調和により子丑の年は", f1.Label5.Text)
        Press(f1.PictureBox1, 1, 3)
        Assert.StartsWith("劫財", C(1, 3))
        ' The label shows the explanation from its fourth character on.
        Assert.Equal(Mid(C(1, 3), 4), f1.Label5.Text.Split(vbCr)(0))
        f1.Button1.PerformClick()
        Pump()
        Assert.True(Main.Visible)
    End Sub

    <Fact>
    Public Sub YearAndMonthChangeAtTheMomentOfRisshun()
        ' 22:00 on the 3rd is still before 立春, so year and month stay 甲辰 and 丁丑; 01:00 on the 4th
        ' is after it.
        Chart("2025", "02", "03", "22", "00")
        Assert.Equal({"甲辰", "丁丑"}, Pillars().Take(2))
        Opened(Of Form1)().Button1.PerformClick()
        Chart("2025", "02", "04", "01", "00")
        Assert.Equal({"乙巳", "戊寅"}, Pillars().Take(2))
    End Sub

    <Fact>
    Public Sub NoHourLeavesTheHourPillarBlank()
        Dim f1 As Form1 = Chart("2000", "01", "01", "  ", "  ")
        Assert.Equal({"己卯", "丙子", "戊午", " "}, Pillars().Select(Function(p) p.Replace("  ", " ")))
        Assert.Contains("時柱 　　", f1.Label2.Text)
        ' meishiki writes all eleven columns of the fourth pillar as spaces.
        Assert.True(Enumerable.Range(1, 11).All(Function(j) C(4, j) = " "))
    End Sub

    <Fact>
    Public Sub TenStarsAndTwelveStagesFollowTheDayStem()
        Dim stars = Function(d As Integer) String.Concat(Enumerable.Range(0, 10).Select(Function(t) tsuhensei(t, d)))
        ' With day stem 甲 the names run in order; 乙 swaps each pair; 戊 starts at its own element,
        ' the fifth pair.
        Assert.Equal("比肩劫財食神傷官偏財正財偏官正官偏印印綬", stars(0))
        Assert.Equal("劫財比肩傷官食神正財偏財正官偏官印綬偏印", stars(1))
        Assert.Equal("偏官正官偏印印綬比肩劫財食神傷官偏財正財", stars(4))
        Dim stages = Function(d As Integer) String.Concat(Enumerable.Range(0, 12).Select(Function(b) juuniun(d, b)))
        Assert.Equal("沐浴冠帯建禄帝旺衰　病　死　墓　絶　胎　養　長生", stages(0))
        ' 乙 has 長生 at 午 and counts backward, so 子 gives 6, 病.
        Assert.Equal("病　衰　帝旺建禄冠帯沐浴長生養　胎　絶　墓　死　", stages(1))
    End Sub

    <Fact>
    Public Sub BrokenChartFileGivesFormOnesMessage()
        ' A chart file of only two lines.
        File.WriteAllLines(aa & "tmp.F10", {"作成日", "生年月日"})
        Main.Hide()
        Assert.Contains("tmp.F10が不良", Msg(Sub() Call New Form1().Show()))
        Assert.True(Main.Visible)
        Assert.Null(Opened(Of Form1)())
    End Sub
End Class
