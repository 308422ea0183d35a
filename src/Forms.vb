''' <summary>
''' Runs the main window: on load it fills the birth date and time pickers and reads shichu.f20 from
''' the program's directory into the shared tables cc2, cc3 (the explanation lines that hyou
''' searches) and cc1, with the per-kind, per-month event counts in i2m. Its chart and year-calendar
''' buttons first pass nencheck on the year. They then call meishiki or nenkeisan, so the shared
''' results exist before Form1 or Form2 opens. Every button that opens a window hides this one
''' instead of closing it, so the loaded tables and typed input stay in place; the last button
''' closes it.
''' </summary>
Public Class Forms

    Private Sub Forms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fs = Me
        L6 = 1 / 15 : L7 = 1 / 15
        aa = My.Application.Info.DirectoryPath & "\"
        Me.Top = 100 : Me.Left = 100
        ' One pass of 0 to 59 fills all four pickers with two-digit text: months 01–12, days
        ' 01–31, hours 00–23 and minutes 00–59.
        For i = 0 To 59
            If i >= 1 And i <= 12 Then ComboBox1.Items.Add(Format(i, "00"))
            If i >= 1 And i <= 31 Then ComboBox2.Items.Add(Format(i, "00"))
            If i <= 23 Then ComboBox3.Items.Add(Format(i, "00"))
            ComboBox4.Items.Add(Format(i, "00"))
        Next i
        ComboBox1.Text = "01" : ComboBox2.Text = "01"
        ' Hour and minute start blank, which Button1 accepts and meishiki turns into a chart
        ' without an hour pillar.
        ComboBox3.Text = "  " : ComboBox4.Text = "  "

        ' shichu.f20: 83 lines of cc2, 50 chart texts (cc3), then one line an event:
        ' kind,month,place,day,name,description (kind 1 祭り, 2 行事).
        FileOpen(20, aa + "shichu.f20", OpenMode.Input)
        For i = 1 To 83
            cc2(i) = LineInput(20)
        Next i
        For i = 1 To 50
            cc3(i) = LineInput(20)
        Next i
        ' Zeroes the event counts so each line read below takes the next free slot for its kind
        ' and month.
        ReDim i2m(2, 12)
        While Not EOF(20)
            Dim s() As String = Split(LineInput(20), ",")
            ' Only lines with exactly six fields are stored; kind and month index i2m and cc1
            ' directly, so they must be numbers in range.
            If UBound(s) = 5 Then
                i2m(s(0), s(1)) += 1
                For j = 1 To 4
                    ' Fields 2 to 5 land in slots 1 to 4, so slot 2 is the day and slot 3 the
                    ' name, as exe1 reads them.
                    cc1(s(0), s(1), i2m(s(0), s(1)), j) = s(j + 1)
                Next j
            End If
        End While
        FileClose(20)
    End Sub

    ''' <summary>
    ''' The year must be a number from 1900 to 2100; otherwise a message and False.
    ''' </summary>
    Private Function nencheck() As Boolean
        If Not IsNumeric(TextBox1.Text) OrElse Val(TextBox1.Text) < 1900 OrElse Val(TextBox1.Text) > 2100 Then
            MsgBox("生年(西暦）は1900から2100までの数字で入力して下さい")
            Return False
        End If
        Return True
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not nencheck() Then Exit Sub
        Dim y As Integer = Val(TextBox1.Text), m As Integer = Val(ComboBox1.Text), d As Integer = Val(ComboBox2.Text)
        ' OrElse keeps the month check ahead of Date.DaysInMonth, which throws for a month outside
        ' 1 to 12; a day 29 in a non-leap February is refused here.
        If m < 1 OrElse m > 12 OrElse d < 1 OrElse d > Date.DaysInMonth(y, m) Then
            MsgBox("生月と生日が正しくありません")
            Exit Sub
        End If
        Dim h As String = Trim(ComboBox3.Text), mi As String = Trim(ComboBox4.Text)
        ' And binds tighter than Or, so each half tests one field: a blank hour or minute passes,
        ' while 24 or 60 is refused.
        If h <> "" And Not (IsNumeric(h) AndAlso Val(h) >= 0 And Val(h) <= 23) Or mi <> "" And Not (IsNumeric(mi) AndAlso Val(mi) >= 0 And Val(mi) <= 59) Then
            MsgBox("生まれ時間と分が正しくありません")
            Exit Sub
        End If
        ' tmp.F10 is written here, before Form1 exists, so the new window has a chart to read.
        meishiki(y, m, d, h, mi, TextBox2.Text)
        ' Hidden rather than closed, so the loaded tables and typed input remain when it is shown
        ' again.
        Me.Hide()
        Dim f1 As New Form1
        f1.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Not nencheck() Then Exit Sub
        nenkeisan(Val(TextBox1.Text))
        Me.Hide()
        ' nenkeisan has already filled C and cc for the year; f2 keeps the window in a shared
        ' field.
        f2 = New Form2
        f2.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
        Dim f30 As New Form30
        f30.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
        Dim fa As New Frmabout
        fa.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
