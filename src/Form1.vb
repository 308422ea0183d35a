' Displays a chart that is read from the text file tmp.F10 in folder aa, and explains any part of
' it the user clicks. Form1_Load fills the labels from the file's header lines. It also fills C(i,
' j) and tate1 from 44 grid lines and splits the remaining lines between Label3 and Label4.
' PictureBox1_MouseDown converts a click into k1 and l1, then looks up text through kise.
Option Explicit
Public Class Form1

    ''' <summary>
    ''' hika1 holds the clicked C entry, hika2 holds the tate1 line matched by kise, and itab counts
    ''' the filled tate1 slots.
    ''' </summary>
    Dim hika1 As String, hika2 As String, itab As Int16
    ''' <summary>
    ''' Only slots 1 to 32 are used, one for each i from 1 to 4 and j from 3 to 10, so 4 × 8 = 32.
    ''' </summary>
    Dim tate1(32) As String
    Dim ax2 As String

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim xp As Single, yp As Single
        xp = e.X : yp = e.Y
        ' Measures yp from the bottom by subtracting it from heightm(ng); k1 and l1 are read after
        ' gr3 returns.
        yp = heightm(ng) - yp
        gr3(xp, yp, k1, l1)
        Label5.Text = " "
        hika1 = C(k1, l1)
        ' l1 = 0 and l1 = 11 give fixed text, l1 from 2 to 10 uses the tate1 lookup, and l1 = 1 or
        ' any other value leaves the single space.
        If l1 = 0 Then
            If k1 = 1 Then Label5.Text = "先祖、親、目上の人そして自分の初年期の運命"
            If k1 = 2 Then Label5.Text = "兄弟と自分の中年期の運命"
            If k1 = 3 Then Label5.Text = "自分自身の運命"
            If k1 = 4 Then Label5.Text = "子孫と自分の晩年期の運命"
        ElseIf l1 = 1 Then
        ElseIf l1 > 1 And l1 < 11 Then
            kise()
            ' Drops the first three characters; when nothing matched, hika2 is " " and this gives
            ' an empty string.
            Label5.Text = Mid(hika2, 4)
        ElseIf l1 = 11 Then
            If k1 = 2 And hika1 <> " " Then Label5.Text = "思いどうりにする積極性や強い精神力がある｡ "
            If k1 = 3 Then Label5.Text = "干支の不調和により" + Trim(hika1) + "の年は天のエネルギーの助けがない。"
        End If
        Label5.Text = Label5.Text + vbCrLf + ax2
    End Sub

    ''' <summary>
    ''' Keeps the first tate1 entry, scanning from 1 to itab, that contains hika1.
    ''' </summary>
    Private Sub kise()
        hika2 = " "
        For i = 1 To itab
            If InStr(tate1(i), hika1) > 0 Then
                hika2 = tate1(i) : Exit For
            End If
        Next i
        dumm = 1
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "四柱推命の命式"
        ' Every position and size is a fixed figure scaled by L6 horizontally or L7 vertically.
        Me.Width = 12000 * L6 : Me.Height = 8900 * L7
        Me.Top = 100 : Me.Left = 100
        Label1.Text = "四柱推命の命式"
        Button1.Top = 7500 * L7 : Button1.Left = 9000 * L6
        Button1.Text = "戻る"
        Label3.Width = 8745 * L6 : Label3.Height = 3750 * L7
        Label3.Top = 4020 * L7 : Label3.Left = 170 * L6
        Label4.Width = 2655 * L6 : Label4.Height = 3210 * L7
        Label4.Top = 4020 * L7 : Label4.Left = 9090 * L6
        PictureBox1.Top = 1500 * L7
        PictureBox1.Left = 130 * L6
        PictureBox1.Height = 2100 * L7
        PictureBox1.Width = 11600 * L6
        Label5.Top = 3600 * L7

        Try
            FileOpen(10, aa + "\tmp.F10", OpenMode.Input)
            Dim y1 As String, y2 As String
            y1 = LineInput(10) : Label6.Text = y1
            y1 = LineInput(10) : a = LineInput(10)
            y2 = LineInput(10) : ax2 = LineInput(10)
            ' The first 15 characters of line three go here, and Label7 takes the characters from
            ' position 16 onward, as many as line four is long.
            Label2.Text = y1 + "     " + Mid(a, 1, 15) + vbCrLf + "  " + y2
            Label5.Text = " " + vbCrLf + ax2
            Label7.Text = "姓名　" + Mid(a, 16, Len(y2))
            itab = 0
            For i = 1 To 4
                For j = 1 To 11
                    C(i, j) = LineInput(10)
                    ' For example, i = 2 and j = 3 becomes tate1(9), because the first column
                    ' already filled slots 1 to 8.
                    If j > 2 And j < 11 Then
                        itab += 1 : tate1(itab) = C(i, j)
                    End If
                Next j
            Next i
            i1 = 0
            While Not EOF(10)
                a = LineInput(10)
                If InStr(a, "大運（後天的運勢）") <> 0 Then
                    i1 = 1
                End If
                ' Lines before the marker go to Label3; the marker line and every line after it go
                ' to Label4.
                If i1 = 0 Then
                    Label3.Text = Label3.Text + a + vbCrLf
                Else
                    Label4.Text = Label4.Text + a + vbCrLf
                End If
            End While
            If i1 = 0 Then Label4.Visible = False
            FileClose(10)
        Catch ex As Exception
            ' Any read failure closes the file, reports it, shows fs and disposes this form.
            FileClose(10)
            MsgBox("四柱推命error: 四柱推命用ファイル" + aa + "\tmp.F10が不良")
            fs.Show() : Me.Dispose()
            Exit Sub
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        fs.Show() : Me.Dispose()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Activation sets the interval to 1, so exe1 runs almost at once; later ticks come every
        ' 100000 ms until the next activation.
        Timer1.Interval = 100000
        exe1()
    End Sub

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Timer1.Interval = 1 : Timer1.Enabled = True
    End Sub
End Class
