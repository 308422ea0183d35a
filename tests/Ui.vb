Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: starts the main window as My.Application does, and closes every window afterwards.
''' </summary>
Public MustInherit Class Ui
    Implements IDisposable

    Protected Main As Forms

    Protected Sub New()
        Main = New Forms()
        Main.Show()
        Pump()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Pump(100)
    End Sub

    ''' <summary>Lets the windows handle their messages (Load, Activated, timers) for ms milliseconds.</summary>
    Protected Shared Sub Pump(Optional ms As Integer = 400)
        Dim t As Date = Now.AddMilliseconds(ms)
        Do While Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>The open window of type T, or Nothing.</summary>
    Protected Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>Clicks the grid that exe1 drew on c at (row, col), through its MouseDown handlers.</summary>
    Protected Shared Sub Press(c As Control, row As Integer, col As Integer)
        Dim x As Integer = (widthm(col) + widthm(col + 1)) \ 2
        Dim y As Integer = heightm(ng) - (heightm(ng - row) + heightm(ng - row - 1)) \ 2 + ivscr
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
        Pump(100)
    End Sub

    ''' <summary>Raises Click on c, as a click on a label does.</summary>
    Protected Shared Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Pump(100)
    End Sub

    ''' <summary>Runs act, closes the message box it shows and returns the box's text ("" if none).</summary>
    Protected Shared Function Msg(act As Action) As String
        Dim text As String = ""
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                                       f.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        act()
        Pump()
        t.Stop()
        Return text
    End Function

    ''' <summary>Opens the year calendar of year y from the main window.</summary>
    Protected Function Calendar(y As Integer) As Form2
        Main.TextBox1.Text = y
        Main.Button2.PerformClick()
        Pump()
        Return f2
    End Function
End Class
