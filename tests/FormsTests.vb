Imports System.IO

''' <summary>The main window and the windows it opens: 生年月日集, バージョン情報 and the input checks.</summary>
Public Class FormsTests
    Inherits Ui

    Private Function Records() As Form30
        Main.Button3.PerformClick()
        Pump()
        Return Opened(Of Form30)()
    End Function

    <Fact>
    Public Sub RegisteredRecordIsSavedAndComesBack()
        ' Without the file the records window starts with no entries.
        File.Delete(aa & "shichu.f60")
        Dim f30 As Form30 = Records()
        Assert.False(Main.Visible)
        f30.TextBox0.Text = "1990" : f30.ComboBox0.Text = "05" : f30.ComboBox1.Text = "17"
        f30.ComboBox2.Text = "08" : f30.ComboBox3.Text = "30" : f30.TextBox5.Text = "山田花子" : f30.TextBox6.Text = "妹"
        ' Record 3 is chosen before saving.
        f30.ComboBox5.Text = "3"
        f30.Button3.PerformClick()
        ' Seven lines per record, so record 3 starts after 14 lines.
        Assert.Equal({"1990", "05", "17", "08", "30", "山田花子", "妹"}, File.ReadAllLines(aa & "shichu.f60").Skip(14).Take(7))
        f30.Button2.PerformClick()
        Pump()

        f30 = Records()
        ' Index 2 is record 3, read back from the saved file.
        f30.ComboBox5.SelectedIndex = 2
        Assert.Equal({"1990", "05", "17", "08", "30", "山田花子"}, {f30.TextBox0.Text, f30.ComboBox0.Text, f30.ComboBox1.Text, f30.ComboBox2.Text, f30.ComboBox3.Text, f30.TextBox5.Text})
    End Sub

    <Fact>
    Public Sub ShortRecordsFileIsKept()
        Dim lines() As String = {"1990", "05", "17", "08", "30", "山田花子", "妹", "2000", "12"}
        ' One record and two stray lines; opening the window must leave the file as it was.
        File.WriteAllLines(aa & "shichu.f60", lines)
        Dim f30 As Form30 = Records()
        Assert.Equal(lines, File.ReadAllLines(aa & "shichu.f60"))
        f30.ComboBox5.SelectedIndex = 0
        Assert.Equal("山田花子", f30.TextBox5.Text)
    End Sub

    <Fact>
    Public Sub ReturnPutsTheBirthIntoTheMainWindow()
        Dim f30 As Form30 = Records()
        f30.TextBox0.Text = "2000" : f30.ComboBox0.Text = "12" : f30.ComboBox1.Text = "31"
        f30.ComboBox2.Text = "23" : f30.ComboBox3.Text = "59" : f30.TextBox5.Text = "鈴木一郎"
        ' Return copies the record's fields into the main window and shows it.
        f30.Button1.PerformClick()
        Pump()
        Assert.True(Main.Visible)
        Assert.Equal({"2000", "12", "31", "23", "59", "鈴木一郎"}, {Main.TextBox1.Text, Main.ComboBox1.Text, Main.ComboBox2.Text, Main.ComboBox3.Text, Main.ComboBox4.Text, Main.TextBox2.Text})
    End Sub

    <Fact>
    Public Sub VersionWindowOpensAndReturns()
        Main.Button4.PerformClick()
        Pump()
        Dim fa As Frmabout = Opened(Of Frmabout)()
        Assert.False(Main.Visible)
        Assert.Equal("バージョン情報", fa.Text)
        fa.Button1.PerformClick()
        Pump()
        Assert.True(Main.Visible)
        ' The version window is closed, not just hidden, on return.
        Assert.True(fa.IsDisposed)
    End Sub

    <Fact>
    Public Sub EndClosesTheMainWindow()
        ' End closes, and so disposes, the main window.
        Main.Button5.PerformClick()
        Pump()
        Assert.True(Main.IsDisposed)
    End Sub

    <Fact>
    Public Sub WrongInputGivesAMessageAndOpensNothing()
        For Each y As String In {"abc", "1899", "2101"}
            Main.TextBox1.Text = y
            ' Both buttons go through the year check first.
            Assert.Contains("1900から2100", Msg(Sub() Main.Button2.PerformClick()))
            Assert.Contains("1900から2100", Msg(Sub() Main.Button1.PerformClick()))
        Next
        Main.TextBox1.Text = "2023" : Main.ComboBox1.Text = "02" : Main.ComboBox2.Text = "29"
        ' 2023 is not a leap year, so February day 29 is refused.
        Assert.Contains("生月と生日", Msg(Sub() Main.Button1.PerformClick()))
        Main.ComboBox2.Text = "28" : Main.ComboBox3.Text = "24"
        ' Hour 24 is out of range.
        Assert.Contains("時間と分", Msg(Sub() Main.Button1.PerformClick()))
        Main.ComboBox3.Text = "10" : Main.ComboBox4.Text = "60"
        ' Minute 60 is out of range.
        Assert.Contains("時間と分", Msg(Sub() Main.Button1.PerformClick()))
        Assert.True(Main.Visible)
        ' No message opened another window.
        Assert.Equal(1, Application.OpenForms.Count)
    End Sub
End Class
