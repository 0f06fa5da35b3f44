''' <summary>
''' Drives Divine as the program joins it: the start's main form is the menu, the menu's buttons
''' open the levels, keys reach a level through its Button1 and time through its Timer1.
''' </summary>
Public Class DivineTests
    Implements IDisposable

    ''' <summary>
    ''' Every lookup by name below, such as My.MyApplication and MODULE_DIVINE, goes through this
    ''' assembly, the one holding the menu form.
    ''' </summary>
    Private Shared ReadOnly Program As Assembly = GetType(Global.Divine.Form1).Assembly
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' Menu button, level form, then its drain per tick for intervals above 70, 51 to 70, 31 to 50
    ' and 1 to 30 ms.
    Public Shared ReadOnly Levels As New TheoryData(Of String, String, Integer, Integer, Integer, Integer) From {
        {"Button1", "facile", 7, 9, 13, 16},
        {"Button2", "moyen", 13, 15, 17, 20},
        {"Button3", "difficile", 15, 17, 19, 22},
        {"Button4", "impossible", 17, 19, 22, 25}}

    ' The start as My.Application makes it: OnCreateMainForm names the main form, which is shown.
    Private Shared Function Start() As Form
        ' The second argument lets Activator use a non-public constructor.
        Dim app = Activator.CreateInstance(Program.GetType("Divine.My.MyApplication"), True)
        ' This must run before MainForm is read, because this call is what sets the main form.
        app.GetType().GetMethod("OnCreateMainForm", Hidden).Invoke(app, Nothing)
        Dim menu = CType(app.GetType().GetProperty("MainForm", Hidden).GetValue(app), Form)
        menu.Show()
        Return menu
    End Function

    Private Shared Function Open(menu As Form, button As String, name As String) As Form
        ' PerformClick runs the menu's click handler, which shows the level. The level is then
        ' looked up among the open forms by name, so the name must match the form's Name.
        CType(menu.Controls(button), Button).PerformClick()
        Return Application.OpenForms(name)
    End Function

    Private Shared Function Labels(level As Form) As Label()
        ' The row is Label1 to Label8 in order, so index 0 is Label1.
        Return Enumerable.Range(1, 8).Select(Function(i) CType(level.Controls("Label" & i), Label)).ToArray()
    End Function

    Private Shared Function Timer1(level As Form) As Timer
        ' A Timer is a component, not a control, so it is read through a non-public property
        ' rather than through Controls.
        Return CType(level.GetType().GetProperty("Timer1", Hidden).GetValue(level), Timer)
    End Function

    Private Shared Function Bar(level As Form) As ProgressBar
        Return CType(level.Controls("ProgressBar1"), ProgressBar)
    End Function

    Private Shared Sub Press(level As Form, key As Keys)
        ' Calling OnKeyDown directly on the level's Button1 raises its key event with no real
        ' keystroke or focus.
        GetType(Control).GetMethod("OnKeyDown", Hidden).Invoke(level.Controls("Button1"), {New KeyEventArgs(key)})
    End Sub

    Private Shared Sub Tick(level As Form)
        ' Calling OnTick runs the Tick handlers once without waiting for the interval, so each
        ' call is exactly one step of drain.
        GetType(Timer).GetMethod("OnTick", Hidden).Invoke(Timer1(level), {EventArgs.Empty})
    End Sub

    ' Types the first letter still shown until the row is dealt again.
    Private Shared Sub TypeRow(level As Form)
        For n = 1 To 8
            ' The first visible label is the letter the level expects next, so the row is typed
            ' left to right.
            Dim shown = Labels(level).First(Function(l) l.Visible)
            ' Each label holds one capital letter, which Enum.Parse turns into its Keys value,
            ' such as "E" into Keys.E.
            Press(level, CType([Enum].Parse(GetType(Keys), shown.Text), Keys))
            ' Eight visible labels again means a new row was dealt. This can come before eight
            ' presses when equal neighbours go together.
            If Labels(level).All(Function(l) l.Visible) Then Return
        Next
        Assert.Fail("eight letters typed and no new row")
    End Sub

    ' MsgBox is modal: this timer runs in the box's own message loop, hands the box over (Mono's
    ' MessageBoxForm keeps its text in msgbox_text) and closes it.
    Private Shared Sub DismissNextBox(seen As Action(Of Form))
        ' This is a Windows Forms timer, so its Tick runs on the UI thread inside the modal box's
        ' message loop.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick,
            Sub()
                Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Return
                ' The timer is stopped before the callback so a later tick cannot hand over the
                ' same box twice.
                closer.Stop()
                ' The callback runs while the box is still open, so it records the state as the
                ' box appeared.
                seen(box)
                box.Close()
            End Sub
        closer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied into an array first, so disposing them does not change the list
        ' being walked. Each test starts the program again from nothing.
        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
            f.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub StartShowsTheMenuWithOneButtonForEachLevel()
        Dim menu = Start()
        Assert.IsType(Of Global.Divine.Form1)(menu)
        Assert.Equal("Divine", menu.Text)
        Assert.Equal({"Facile", "Moyen", "Difficile", "Impossible"},
                     {"Button1", "Button2", "Button3", "Button4"}.Select(Function(b) menu.Controls(b).Text))
    End Sub

    <Theory, MemberData(NameOf(Levels))>
    Public Sub LevelFromTheMenuDealsRowsAndEndsWithPerduBackAtTheMenu(button As String, name As String, step1 As Integer, step2 As Integer, step3 As Integer, step4 As Integer)
        Dim menu = Start()
        Dim level = Open(menu, button, name)
        Assert.True(level.Visible)
        Assert.False(menu.Visible)
        Assert.All(Labels(level), Sub(l) Assert.Matches("^[A-Z]$", l.Text))
        Assert.Equal(97, Timer1(level).Interval)

        Tick(level)
        ' One tick drains step1 from a full bar of 1000, for example 1000 - 7 = 993 on facile.
        Assert.Equal(1000 - step1, Bar(level).Value)
        TypeRow(level)
        ' A finished row refills the bar to 1000 and takes 3 ms off the interval, from 97 to 94.
        Assert.Equal(1000, Bar(level).Value)
        Assert.Equal(94, Timer1(level).Interval)

        Dim text As String = Nothing, menuShown = False, levelClosed = False
        DismissNextBox(Sub(box)
                           text = CStr(box.GetType().GetField("msgbox_text", Hidden).GetValue(box))
                           menuShown = menu.Visible
                           levelClosed = level.IsDisposed
                       End Sub)
        ' An interval of 94 is still above 70, so each tick drains step1. For example, 1000 \ 7 +
        ' 1 = 143 ticks on facile drain 1001 and empty the bar.
        For n = 1 To 1000 \ step1 + 1
            Tick(level)
            If level.IsDisposed Then Exit For
        Next
        Assert.Equal("Perdu !", text)
        ' Both of these were checked while the loss box was still up.
        Assert.True(menuShown)
        Assert.True(levelClosed)
    End Sub

    <Fact>
    Public Sub XOrTheCloseBoxLeavesTheRoundForTheMenuAndTheLevelStartsAgainFresh()
        Dim menu = Start()
        Dim level = Open(menu, "Button1", "facile")
        TypeRow(level)
        Tick(level)
        ' The level's Button1 is its X.
        CType(level.Controls("Button1"), Button).PerformClick()
        Assert.True(menu.Visible)
        Assert.True(level.IsDisposed)

        Dim again = Open(menu, "Button1", "facile")
        ' A new instance shows the level was rebuilt, so the timer, bar and labels start over.
        Assert.NotSame(level, again)
        Assert.Equal(97, Timer1(again).Interval)
        Assert.Equal(1000, Bar(again).Value)
        Assert.All(Labels(again), Sub(l) Assert.True(l.Visible))

        ' The window manager's close box closes the form as Close does.
        again.Close()
        ' The menu shows again through the FormClosed handler it attached when opening the level.
        Assert.True(menu.Visible)
    End Sub

    <Theory, MemberData(NameOf(Levels))>
    Public Sub EqualNeighboursGoWithOnePressAndAWrongKeyChangesNothing(button As String, name As String, step1 As Integer, step2 As Integer, step3 As Integer, step4 As Integer)
        Dim level = Open(Start(), button, name)
        Dim row = Labels(level)
        row(0).Text = "E" : row(1).Text = "E" : row(2).Text = "B" : row(3).Text = "Z"
        ' Q is not the first letter, so nothing is hidden.
        Press(level, Keys.Q)
        Assert.All(row, Sub(l) Assert.True(l.Visible))
        Press(level, Keys.E)
        ' One E hides both neighbouring Es.
        Assert.Equal({False, False, True, True}, row.Take(4).Select(Function(l) l.Visible))
        Press(level, Keys.E)
        ' B is now expected, so a second E changes nothing.
        Assert.True(row(2).Visible)
        Press(level, Keys.B)
        Assert.Equal({False, False, False, True}, row.Take(4).Select(Function(l) l.Visible))
    End Sub

    <Theory, MemberData(NameOf(Levels))>
    Public Sub EachRowTakesThreeMillisecondsOffTheTimerDownToOneAndEachBandDrainsItsStep(button As String, name As String, step1 As Integer, step2 As Integer, step3 As Integer, step4 As Integer)
        Dim level = Open(Start(), button, name)
        ' The interval runs 97, 94, down to 1, which is 33 rows.
        For interval = 97 To 1 Step -3
            Assert.Equal(interval, Timer1(level).Interval)
            Tick(level)
            ' For example, an interval of 52 on moyen falls in the 51 to 70 band and drains 15.
            Dim drain = If(interval > 70, step1, If(interval > 50, step2, If(interval > 30, step3, step4)))
            Assert.Equal(1000 - drain, Bar(level).Value)
            TypeRow(level)
        Next
        ' A row typed at 1 ms leaves the interval at 1.
        Assert.Equal(1, Timer1(level).Interval)
    End Sub

    <Fact>
    Public Sub HasardDrawsEveryWholeNumberFromMiniToMaxi()
        Dim hasard = Program.GetType("Divine.MODULE_DIVINE").GetMethod("Hasard")
        ' Distinct and OrderBy keep one copy of each value drawn in 600 draws. Matching exactly 1
        ' to 6 shows that both bounds are reached and no value falls outside them.
        Dim drawn = Enumerable.Range(0, 600).Select(Function(n) CInt(hasard.Invoke(Nothing, {1, 6}))).Distinct().OrderBy(Function(v) v)
        Assert.Equal({1, 2, 3, 4, 5, 6}, drawn)
    End Sub
End Class
