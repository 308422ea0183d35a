' Holds the program's shared state in module fields and draws a ruled grid on the Graphics object
' g. gr0 clears g, shifts it by ivscr and scales the edge arrays widthm and heightm by L6 and L7.
' gr1 then rules the grid, gr2, gr2V and gr2h write text into a cell, and gr3 maps a point back to
' a cell. g, mg, ng, the edges and the scale factors must be set before these run. kyuusei shows
' or hides picture obj1 depending on the text of control obj.
Imports System.Speech.Synthesis
Module Module1
    Public Computer As New SpeechSynthesizer()
    Public filename2 As String

    Public grwin As Integer
    Public C(5, 13) As String
    Public cc(12, 31, 18) As String
    Public i1m(12) As Short
    Public i2m(2, 12) As Short
    Public cc1(2, 12, 75, 4) As String
    Public cc2(83) As String
    Public cc3(50) As String
    Public a As String
    Public aa As String
    Public L6, L7 As Single
    Public seimei As String
    Public i3m, j3 As Short
    Public obj As Control
    Public obj1 As PictureBox
    Public ret As Integer
    ''' <summary>
    ''' Column edges are widthm(0..mg) and row edges are heightm(0..ng), so mg can be at most 32 and
    ''' ng at most 16.
    ''' </summary>
    Public widthm(32) As Integer
    Public heightm(16) As Integer
    ''' <summary>
    ''' These are shared loop counters. gr0, gr1 and kyuusei overwrite i and j, and gr2V, gr2h and
    ''' gr3 overwrite i1, i2, j1 and j2, so callers must not keep values in them across these calls.
    ''' </summary>
    Public i, j, k, n As Short
    Public l As Integer
    Public dumm As Short
    Public isu As Short
    Public ng, mg As Short
    Public l1, k1 As Short
    Public j1, i1, i2, j2 As Short
    Public g As Drawing.Graphics
    Public ivscr As Short
    Public fs As Forms
    Public f2 As Form2
    Public L61, L71 As Single
    Public hirix, hiriy As Single
    Public x1, y1 As Single
    Public ipsw As Integer
    Public lm, km As Integer
    Public filenamez As String

    ''' <summary>
    ''' The edges are scaled in place and rounded back to Integer, so each call compounds the
    ''' scaling: widthm(1)=100 with L6=1.5 becomes 150, and 225 after a second call. The translation
    ''' is added to g's existing transform.
    ''' </summary>
    Sub gr0()
        g.Clear(Color.LightGray)
        g.TranslateTransform(0, ivscr)

        For i = 0 To mg
            widthm(i) = widthm(i) * L6
        Next
        For j = 0 To ng
            heightm(j) = heightm(j) * L7
        Next
    End Sub
    Sub gr1()
        Dim pen1 As Pen = New Pen(Color.Black, 1)
        Dim sb As Drawing.SolidBrush = New SolidBrush(ColorTranslator.FromOle(RGB(255, 255, 192)))
        Try
            ' Fills columns 1 to mg between y heightm(ng)-heightm(ng-1) and
            ' heightm(ng)-heightm(0). With heightm={0,80,160} and ng=2 that is y 80 to 160. If ng
            ' is 0, the index fails and the Catch reports it.
            g.FillRectangle(sb, widthm(1), heightm(ng) - heightm(ng - 1), widthm(mg) - widthm(1), heightm(ng - 1) - heightm(0))
            ' Row edges are drawn flipped, so i=0 lies at the bottom and i=ng at y 0.
            For i = 0 To ng
                g.DrawLine(pen1, widthm(0), heightm(ng) - heightm(i), widthm(mg), heightm(ng) - heightm(i))
            Next i
            For j = 0 To mg
                g.DrawLine(pen1, widthm(j), heightm(ng) - heightm(0), widthm(j), 0)
            Next
        Catch Exp As Exception
            MsgBox("gr1　error")
        End Try
        pen1.Dispose() : sb.Dispose()
    End Sub
    Sub gr2(ByRef i3 As Short, ByRef j3 As Short, ByRef a As String)
        Dim sb As New SolidBrush(Color.Blue)
        Dim myFont As New System.Drawing.Font("MS 明朝", 9)
        Try
            ' Rows count down from the top: i3=1 with heightm={0,80,160} and ng=2 puts the text at
            ' y 80 plus 40*L7. On any failure a message is shown and End stops the program.
            g.DrawString(a, myFont, sb, widthm(j3) + 60 * L6, heightm(ng) - heightm(ng - i3) + 40 * L7)
        Catch Exp As Exception
            MsgBox("row(" + Str(j3) + "),col(" + Str(ng - 1) + ")が不良")
            End
        End Try
        sb.Dispose() : myFont.Dispose()
    End Sub
    Sub gr2V(ByRef i3 As Short, ByRef j3 As Short, ByRef a As String)
        Dim sb As New SolidBrush(Color.Blue)
        Dim myFont As New System.Drawing.Font("MS 明朝", 8.5)
        Dim aa As String

        i1 = 0
        i2 = 0
        Try
            For j1 = 1 To Len(a)
                '数字2桁の処理
                If i1 = 1 Then
                    i1 = 0 : GoTo continue0
                End If
                If IsNumeric(Mid(a, j1, 1)) And IsNumeric(Mid(a, j1 + 1, 1)) Or Mid(a, j1, 1) = " " And IsNumeric(Mid(a, j1 + 1, 1)) Then

                    aa = Mid(a, j1, 1) + Mid(a, j1 + 1, 1)
                    i1 = 1
                Else
                    aa = Mid(a, j1, 1)
                End If
                i2 = i2 + 1
                j2 = heightm(ng) - heightm(ng - i3) + 200 * (i2 - 1) * L7   ' 2.5*80+150
                g.DrawString(aa, myFont, sb, widthm(j3) + 60 * L6, j2)
continue0:
            Next
        Catch Exp As Exception
            MsgBox("row(" + Str(j3) + "),col(" + Str(ng - 1) + ")が不良")
            End
        End Try
        sb.Dispose() : myFont.Dispose()
    End Sub
    Sub gr2h(ByRef i3 As Short, ByRef j3 As Short, ByRef a As String)
        Dim sb As New SolidBrush(Color.Blue)
        Dim myFont As New System.Drawing.Font("MS 明朝", 9)
        Dim aa As String

        i1 = 0
        i2 = 0
        Try
            j2 = 1
            If Len(a) > 4 Then
                j2 = 2
            End If
            ' The For bound is read once at the start, so reusing j2 as the y coordinate inside
            ' the loop does not change the number of passes. Text longer than four characters
            ' becomes the first four characters and then the rest, placed 220*L7 lower.
            For j1 = 1 To j2
                If j1 = 1 Then
                    aa = Mid(a, 1, 4)
                Else
                    aa = Mid(a, 5, Len(a))
                End If
                i2 = i2 + 1
                j2 = heightm(ng) - heightm(ng - i3) + (220 * (i2 - 1) + 1) * L7   ' 2.5*80+150
                g.DrawString(aa, myFont, sb, widthm(j3) + 60 * L6, j2)
            Next
        Catch Exp As Exception
            MsgBox("row(" + Str(j3) + "),col(" + Str(ng - 1) + ")が不良")
            End
        End Try
        sb.Dispose() : myFont.Dispose()
    End Sub
    Sub gr3(ByRef X As Single, ByRef Y As Single, ByRef k1 As Short, ByRef l1 As Short)
        ' Columns are numbered from the right: with widthm={0,100,200,300}, mg=3 and X=150, l1=1
        ' matches and i3m becomes 2. If X lies in no column, the sub returns with k1 unchanged.
        For l1 = 0 To mg - 1
            If X >= widthm(l1) And X < widthm(l1 + 1) Then
                i3m = mg - l1
                GoTo found1
            End If
        Next
        Exit Sub
found1:
        For j1 = 0 To ng - 1
            ' Y is compared to heightm without the flip used when drawing and is then reversed
            ' with ng-1-j1. A Y outside every row leaves k1 unchanged.
            If Y >= heightm(j1) And Y < heightm(j1 + 1) Then
                k1 = ng - 1 - j1
                Exit For
            End If
        Next
    End Sub
    Sub kyuusei()
        Dim a(9) As String
        a(5) = "五黄"
        a(4) = "四緑"
        a(3) = "三碧"
        a(2) = "二黒"
        a(1) = "一白"
        a(9) = "九紫"
        a(8) = "八白"
        a(7) = "七赤"
        a(6) = "六白"
        ' Works as a toggle through j3. When j3 is 0, the first of a(1) to a(9) found in obj.Text
        ' selects PictureBox3 to PictureBox11 of f2, brings obj1 to the front and sets j3 to 1.
        ' Otherwise, or on any error, obj1 is hidden and j3 is reset to 0.
        Try
            If j3 = 0 Then
                For j = 1 To 9
                    isu = InStr(1, obj.Text, a(j))
                    If isu > 0 Then
                        Select Case j
                            Case 1
                                obj1.Image = f2.PictureBox3.Image
                            Case 2
                                obj1.Image = f2.PictureBox4.Image
                            Case 3
                                obj1.Image = f2.PictureBox5.Image
                            Case 4
                                obj1.Image = f2.PictureBox6.Image
                            Case 5
                                obj1.Image = f2.PictureBox7.Image
                            Case 6
                                obj1.Image = f2.PictureBox8.Image
                            Case 7
                                obj1.Image = f2.PictureBox9.Image
                            Case 8
                                obj1.Image = f2.PictureBox10.Image
                            Case 9
                                obj1.Image = f2.PictureBox11.Image
                        End Select
                        obj1.Visible = True
                        j3 = 1
                        obj1.BringToFront()
                        GoTo continue1
                    End If
                Next
                obj1.Visible = False
                j3 = 0
                obj1.SendToBack()
            Else
                obj1.Visible = False
                j3 = 0
                obj1.SendToBack()
            End If
        Catch Exp As Exception
            obj1.Visible = False
            j3 = 0
            obj1.SendToBack()
        End Try
continue1:
    End Sub
End Module
