''' <summary>
''' Drives the game's forms from xUnit tests without real input. Raise reaches a protected On…
''' handler by reflection, as the form's own window would, and Cot reads Form1's private cot
''' counter. Each test builds its form in a Using block, raises events in the order a real click or
''' tick would, then checks the shown or stored count.
''' </summary>
Public Class FormsTests
    ''' <summary>
    ''' Non-public instance members, used to look up the On… handlers, the cot field and the Timer
    ''' property.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' Raises an event the way the form's own window would, through its protected On… method.
    Private Shared Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, Hidden).Invoke(target, {e})
    End Sub

    Private Shared Function Cot(form As Form1) As Integer
        ' GetValue returns Object, which the return converts to Integer.
        Return GetType(Form1).GetField("cot", Hidden).GetValue(form)
    End Function

    <Fact>
    Public Sub StartShowsForm1ThenMainGameAndEndsWhenForm1Closes()
        ' MyApplication is looked up by name in Form1's assembly, so the test starts the program
        ' as its entry point would; Run blocks until the program ends.
        Dim app = Activator.CreateInstance(GetType(Form1).Assembly.GetType("SpeedClick.My.MyApplication"))
        Dim titles As New List(Of String)
        Dim stillRunning = False
        Using poll As New Timer With {.Interval = 500}
            ' The first tick closes Form1; a second one only comes if that did not end the program.
            AddHandler poll.Tick, Sub()
                                      ' A second tick means closing Form1 left the program
                                      ' running, so the failure is recorded and Exit ends the
                                      ' loop.
                                      If titles.Count > 0 Then stillRunning = True : Application.Exit() : Return
                                      For Each f As Form In Application.OpenForms
                                          titles.Add(f.Text)
                                      Next
                                      Application.OpenForms("Form1").Close()
                                  End Sub
            poll.Start()
            app.Run(New String() {})
        End Using
        ' Titles are in Application.OpenForms order, so this also checks which form opened first.
        Assert.Equal({"SpeedClick", "Form2"}, titles)
        Assert.False(stillRunning)
    End Sub

    <Fact>
    Public Sub MainGameCountsClicksOnTheFormButNotOnLabel1()
        Using game As New MainGame
            game.Show()
            Dim label = game.Controls("Label1")
            Raise(game, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 600, 300, 0))
            Raise(game, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 600, 300, 0))
            Assert.Equal("2", label.Text)
            Raise(label, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            ' The label click arrives both ways a real click would, and neither may change the
            ' count.
            Raise(label, "OnClick", EventArgs.Empty)
            Assert.Equal("2", label.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Form1AddsTwoForAClickAndOneForATimerTick()
        Using form As New Form1
            ' Loading at clock millisecond 0 must not set the Timer's Interval to 0.
            Do
            Loop Until DateTime.Now.Millisecond = 0
            Raise(form, "OnLoad", EventArgs.Empty)
            ' A real click raises both OnMouseClick and OnClick, and together they must add
            ' exactly two.
            Raise(form, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Raise(form, "OnClick", EventArgs.Empty)
            Assert.Equal(2, Cot(form))
            ' The tick is raised directly instead of waiting for the interval.
            Raise(GetType(Form1).GetProperty("Timer", Hidden).GetValue(form), "OnTick", EventArgs.Empty)
            Assert.Equal(3, Cot(form))
        End Using
    End Sub

    <Fact>
    Public Sub SettingsMenuScalesByDpiOnceLoaded()
        Using menu As New SettingsMenu
            menu.Show()
            ' Read after Show, so any change made while loading is included.
            Assert.Equal(AutoScaleMode.Dpi, menu.AutoScaleMode)
        End Using
    End Sub
End Class
