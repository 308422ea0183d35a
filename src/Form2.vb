' Runs a calendar form whose header shows the year typed into fs.TextBox1 and whose picture box
' maps a click to a row and a state. Both come from gr3, and they decide whether another form
' opens or a hint appears in Label3. Activated starts Timer1 and recomputes the header through
' Label2_Click. The form reads and writes shared fields such as cc, ivscr, obj and obj1, so the
' order of those assignments matters.
Option Explicit On
Imports System.Drawing.Drawing2D

Public Class Form2

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf Form2_Load
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim x, y As Single
        x = e.X
        y = e.Y
        ' Flips the click height into a bottom-up coordinate before gr3 uses it. For example, if
        ' heightm(ng) is 500, a click at 120 with ivscr 0 becomes 380.
        y = heightm(ng) - y - ivscr
        ' The code after this call relies on k1 and l1. k1 picks the row, and a nonzero l1 means
        ' opening a form rather than showing a hint.
        gr3(x, y, k1, l1)
        If l1 = 0 Then GoTo label1
        ' For each day up to i1m(i3m), this fills cc entries before another form opens. Column 4
        ' "0月" is rewritten, and an empty column 3 takes "*" plus column 16.
        For j = 1 To 31
            For k = 1 To 15
                If j > i1m(i3m) Then GoTo label2
                If k = 4 And cc(i3m, j, k) = "0月" Then cc(i3m, j, k) = "閏月"
                If k = 3 And cc(i3m, j, 16) <> "" And cc(i3m, j, k) = "" Then cc(i3m, j, k) = "*" + cc(i3m, j, 16)
label2:
            Next
        Next
        ' k1 of 2 or less opens Form4, 4 opens Form4aa and 3 opens Form4a. Any other value opens
        ' nothing.
        If k1 <= 2 Then
            Dim fs4 As New Form4
            fs4.Show()
            GoTo label1
        End If
        If k1 = 4 Then
            For j = 1 To 31
                For k = 1 To 3
                    If j > i1m(i3m) Then GoTo label3
                    If k = 3 And cc(i3m, j, 16) <> "" And cc(i3m, j, k) = "" Then cc(i3m, j, k) = "*" + cc(i3m, j, 16)
label3:
                Next
            Next
            Dim fs4aa As New Form4aa
            fs4aa.Show()
            GoTo label1
        End If
        If k1 = 3 Then
            For j = 1 To 31
                For k = 1 To 3
                    If j > i1m(i3m) Then GoTo label4
                    If k = 3 And cc(i3m, j, 16) <> "" And cc(i3m, j, k) = "" Then cc(i3m, j, k) = "*" + cc(i3m, j, 16)
label4:
                Next
            Next
            Dim fs4a As New Form4a
            fs4a.Show()
            GoTo label1
        End If

label1:
        ' A hint is shown only when l1 is zero. The k1 values 1 to 4 each set their own Label3
        ' text.
        If l1 <> 0 Then
            Exit Sub
        End If

        If k1 = 1 Then
            Label3.Text = "この月の四柱推命開始日を示す。　又、この行クイックすれば月の干支早見カレンダーを表示"
            GoTo label13
        End If

        If k1 = 2 Then
            Label3.Text = "この月の四柱推命開始日の時間を示す。　又、この行クイックすれば月の干支早見カレンダーを表示"
            GoTo label13
        End If

        If k1 = 3 Then
            Label3.Text = "この月の干支を示す。　又、この行クイックすれば行事カレンダーを表示"
            GoTo label13
        End If

        If k1 = 4 Then
            Label3.Text = "この月の１日の干支を示す。　又、この行クイックすれば祭りカレンダーを表示"
            GoTo label13
        End If

label13:

    End Sub
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Val turns non-numeric input into 0. For example, 2024 gives kanshi(2020, 2020) in the
        ' header.
        Dim y As Integer = Val(fs.TextBox1.Text)
        Me.Text = "干支早見カレンダー"
        Me.Top = 100 : Me.Left = 100
        ' Every size and position is scaled by L6 horizontally and L7 vertically.
        Me.Width = 12000 * L6
        Me.Height = 8550 * L7
        PictureBox1.Top = 2250 * L7
        PictureBox1.Left = 240 * L6
        PictureBox1.Height = 1950 * L7
        PictureBox1.Width = 11000 * L6
        ' PictureBox2 shows the star that kyuusei picks; 3 to 11 only hold the star images.
        For Each p As PictureBox In New PictureBox() {PictureBox2, PictureBox3, PictureBox4, PictureBox5, PictureBox6, PictureBox7, PictureBox8, PictureBox9, PictureBox10, PictureBox11}
            p.Visible = False
        Next
        j3 = 0
        Button1.Top = 7500 * L7
        Button2.Top = 7500 * L7
        Button1.Left = 9000 * L6
        Button2.Left = 10500 * L6
        Button1.Text = "戻る"
        Button2.Text = "印刷"
        Button2.Visible = False
        Label1.Text = "干支早見カレンダー"
        Label1.Height = 360 * L7
        Label2.Text = y & "年　" & kanshi(y - 4, y - 4) & "　" & hoshi(nensei(y))
        Label3.Text = ""
        Label4.Text = "◆　見出しや月の欄をクリックして下さい。"
        Label5.Text = ""
        ivscr = 0
    End Sub
    Private Sub Form2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The first tick fires almost at once. The tick then stretches the interval, so exe1
        ' repeats every 100 seconds.
        Timer1.Interval = 1
        Timer1.Enabled = True
        Label2_Click(sender, e)
        ivscr = 0
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        fs.Show()
        ' Disposing the form rather than hiding it means returning here builds a new Form2.
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Interval = 100000
        exe1()
    End Sub
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' kyuusei is called only after obj and obj1 are pointed at this form's controls.
        obj = Label2
        obj1 = PictureBox2
        Call kyuusei()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub
End Class
