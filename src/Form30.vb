''' <summary>
''' Keeps a table of 50 records, seven text fields each, in a2 and mirrors it to the file aa +
''' "shichu.f60", one line per field. Each activation reloads the whole table from that file, or
''' writes a blank file when it is missing or empty. Picking a record number in ComboBox5 copies
''' that row into the controls, and Button3 stores the controls back into the row and rewrites all
''' 350 lines. Button1 hands the current fields to fs, Button2 returns to fs without them, and both
''' dispose this form.
''' </summary>
Public Class Form30
    Dim a2(50, 7) As String
    Private Sub Form30_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Any read error, including a missing file or one shorter than 350 lines, jumps to L0,
        ' which writes blank records only where the file is missing or empty.
        On Error GoTo L0
        FileOpen(60, aa + "shichu.f60", OpenMode.Input)
        ' An empty file reaches L0 with Err.Number still 0, so it takes the blank-file branch.
        If EOF(60) Then GoTo L0

        For i = 1 To 50
            For j = 0 To 6
                a2(i, j) = LineInput(60)
            Next j
        Next i
        FileClose(60)
        ' Val("1") is 1, so Register stores into record 1 until another number is picked; the L1
        ' path sets 0 instead, on which Register does nothing.
        ComboBox5.Text = 1


        Exit Sub

L0:
        FileClose(60)
        ' Error 53 is a missing file; a file that can't be read whole keeps its records.
        If Err.Number <> 0 And Err.Number <> 53 Then GoTo L1
        ' Writes 350 single-space lines in the layout the read loop expects, so the next
        ' activation reads the file in full.
        FileOpen(60, aa + "shichu.f60", OpenMode.Output)
        For i = 1 To 50
            For j = 0 To 6
                a2(i, j) = " "
                PrintLine(60, a2(i, j))
            Next j
        Next i
        FileClose(60)
L1:
        ComboBox5.Text = 0

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Edits not yet registered live only in the controls and are dropped here.
        fs.Show()
        Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        fs.Show()
        ' Passes the birth fields and TextBox5 to fs; TextBox6 is not passed.
        fs.TextBox1.Text = TextBox0.Text
        fs.ComboBox1.Text = ComboBox0.Text
        fs.ComboBox2.Text = ComboBox1.Text
        fs.ComboBox3.Text = ComboBox2.Text
        fs.ComboBox4.Text = ComboBox3.Text
        fs.TextBox2.Text = TextBox5.Text

        Dispose()

    End Sub

    Private Sub ComboBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.Click

    End Sub

    Private Sub Form30_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "生年月日集"

        Top = 100
        Left = 100
        Width = 544
        Height = 280 + 104

        For i = 1 To 9
            ' Two-digit items 01 to 12; the loops below add days 01 to 31, hours 00 to 23 and
            ' minutes 00 to 59.
            ComboBox0.Items.Add("0" + LTrim(Str(i)))
        Next i
        For i = 10 To 12
            ComboBox0.Items.Add(LTrim(Str(i)))
        Next i

        For i = 1 To 9
            ComboBox1.Items.Add("0" + LTrim(Str(i)))
        Next i
        For i = 10 To 31
            ComboBox1.Items.Add(LTrim(Str(i)))
        Next i

        For i = 0 To 9
            ComboBox2.Items.Add("0" + LTrim(Str(i)))
        Next i
        For i = 10 To 23
            ComboBox2.Items.Add(LTrim(Str(i)))
        Next i

        For i = 0 To 9
            ComboBox3.Items.Add("0" + LTrim(Str(i)))
        Next i
        For i = 10 To 59
            ComboBox3.Items.Add(LTrim(Str(i)))
        Next i

        ComboBox0.Text = "01"
        ComboBox1.Text = "01"
        ' Hour and minute start blank, so a birth time can be left out.
        ComboBox2.Text = "  "
        ComboBox3.Text = "  "


        For j = 1 To 50
            ' Str puts a leading space before each positive number, giving " 1" to " 50"; Val
            ' ignores that space when the choice is read.
            ComboBox5.Items.Add(Str(j))
        Next j


        TextBox1.Visible = False

        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False
        Button1.Top = 312
        Button2.Top = 312

        Button1.Text = "戻る"
        Button2.Text = "キャンセル"
        Button3.Text = "登録"

        Label1.Text = "生年(西暦）"
        Label2.Text = "生月" + "　   　" + "生日"
        Label3.Text = "生まれ時間と分"
        Label4.Text = "姓名"
        Label5.Text = "備考"
        Label6.Text = "レコード番号"
        Label7.Text = "："
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' An empty or non-numeric entry gives Val 0, which falls outside 1 to 50, so nothing is
        ' stored.
        i1 = Val(ComboBox5.Text)
        If i1 > 0 And i1 < 51 Then
            a2(i1, 0) = TextBox0.Text
            a2(i1, 1) = ComboBox0.Text
            a2(i1, 2) = ComboBox1.Text
            a2(i1, 3) = ComboBox2.Text
            a2(i1, 4) = ComboBox3.Text

            a2(i1, 5) = TextBox5.Text

            a2(i1, 6) = TextBox6.Text

            ' Rewrites every record in the same row-major order the Activated read uses, keeping
            ' each record's seven lines together.
            FileOpen(60, aa + "shichu.f60", OpenMode.Output)
            For i = 1 To 50
                For j = 0 To 6
                    PrintLine(60, a2(i, j))
                Next j
            Next i
            FileClose(60)

        End If

    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        i1 = Val(ComboBox5.Text)
        If i1 > 0 And i1 < 51 Then
            ' Shows the stored row; an out-of-range number leaves the controls unchanged.
            TextBox0.Text = a2(i1, 0)
            ComboBox0.Text = a2(i1, 1)
            ComboBox1.Text = a2(i1, 2)
            ComboBox2.Text = a2(i1, 3)
            ComboBox3.Text = a2(i1, 4)
            TextBox5.Text = a2(i1, 5)
            TextBox6.Text = a2(i1, 6)

        End If
    End Sub

End Class
