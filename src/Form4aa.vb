''' <summary>
''' Shows a month's festival table in PictureBox1, with the month taken from i3m. Timer1 runs exe1:
''' Activated or a double-click sets a 1 ms interval so it fires at once, and each tick pushes the
''' interval to 100000 ms. A mouse press turns the point into a row and column through gr3 and shows
''' a matching entry's text in Label1. Double-click toggles ivscr, the vertical offset.
''' </summary>
Public Class Form4aa
    Dim i6000 As Integer
    Private Sub Form4aa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "月の祭りカレンダー"
        Me.Top = 100
        Me.Left = 100
        Me.Width = 12000 * L6
        Me.Height = 8550 * L7

        PictureBox1.Top = 1050 * L7
        PictureBox1.Left = 460 * L6
        PictureBox1.Height = 6350 * L7
        PictureBox1.Width = 10980 * L6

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

        Label2.Left = 330 * L6
        Label2.Height = 240 * L7
        Label2.Top = 7500 * L7
        Label2.Width = 7400 * L6
        Label2.Text = "◆　表内の祭りをクリックすれば、詳細表示します。"

        Label3.Height = 360 * L7
        Label3.Text = Str(i3m) + "月の祭りカレンダー"

        Label4.Text = "（" + C(5, i3m) + "）"

        i6000 = 6000  ' 行間
        ' Start unshifted; a double-click toggles this between 0 and -i6000 * L7.
        ivscr = 0
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' Cleared first, so a click with no matching entry leaves the label blank.
        Label1.Text = " "

        Dim x, y As Single
        x = e.X
        y = e.Y

        ' y is measured upward from heightm(ng) and shifted by ivscr; e.g. heightm(ng)=500, click
        ' at 100, ivscr=0 gives 400.
        y = heightm(ng) - y + ivscr
        ' i3m is saved here and put back after gr3, so the month shown stays the same.
        isu = i3m
        ' gr3 leaves k1 as it was for a point outside the rows.
        k1 = 0
        Call gr3(x, y, k1, l1)
        i3m = isu

        If k1 >= 3 And k1 <= 11 Then
            For k = 1 To i2m(1, i3m)
                ' Column l1 matches an entry whose field 2 equals 32 - l1 (l1=12 matches 20); if
                ' several match, the last one wins.
                If 32 - l1 = Val(cc1(1, i3m, k, 2)) Then
                    Label1.Text = cc1(1, i3m, k, 4)
                End If
            Next
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        f2.Show()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The first tick runs at 1 ms; the next comes 100000 ms later.
        Timer1.Interval = 100000
        Call exe1()
    End Sub


    Private Sub Form4aa_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Timer1.Interval = 1
        Timer1.Enabled = True
    End Sub

    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        If ivscr = 0 Then
            ivscr = -i6000 * L7
        Else
            ivscr = 0
        End If
        Timer1.Interval = 1
        Timer1.Enabled = True
    End Sub


End Class
