<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartupTests

    <Fact>
    Public Sub ProgramOpensMainWindowWithSevenTabs()
        ' Tab captions are read in display order, and the assertion compares the arrays in that
        ' order.
        Dim tabs = OnUi(Function() Main.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text).ToArray())
        Assert.Equal("Stocks LanriDor", OnUi(Function() Main.Text))
        Assert.Equal({"Home", "Load Data", "Manage Main Data", "Manage Split Data", "Get Quote", "Tools", "Notes"}, tabs)
    End Sub

    <Fact>
    Public Sub HelpAboutShowsTheProgramName()
        ' The About dialog is open while the click runs, so the click is started with Begin, and
        ' the dialog is read and answered before Finish.
        Dim started = Begin(Sub() Main.MainMenu_Help_About.PerformClick())
        Dim about = NextDialog()
        Assert.Contains("Stocks LanriDor", DialogText(about))
        Answer(about, "OK")
        Finish(started)
    End Sub

    <Fact>
    Public Sub ClockShowsTheTimeAndMinimiseButtonMinimises()
        ' Clearing the label first means any non-empty text must come from the clock writing it;
        ' the parsed time must then lie within a minute of now.
        OnUi(Sub() Main.lbl_Clock.Text = "")
        WaitUntil(Function() OnUi(Function() Main.lbl_Clock.Text) <> "")
        Assert.True(Date.Now.Subtract(Date.Parse(OnUi(Function() Main.lbl_Clock.Text))).Duration() < TimeSpan.FromMinutes(1))

        ' With no window manager on Xvfb the window can't be iconified, so the test reads the state
        ' Mono's form asked for, before it reads the actual state back from X.
        ShowTabOf(Main.btn_MinimizeApplication)
        Dim requested = OnUi(Function()
                                 Main.btn_MinimizeApplication.PerformClick()
                                 ' window_state is a private field of Form, read by reflection in
                                 ' the same UI call, right after the click.
                                 Return GetType(Form).GetField("window_state", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Main)
                             End Function)
        Assert.Equal(FormWindowState.Minimized, requested)
        ' The window is set back to Normal for the tests that follow.
        OnUi(Sub() Main.WindowState = FormWindowState.Normal)
    End Sub

    <Fact>
    Public Sub ExitAndTheCloseButtonEndTheProgram()
        Dim reasons As New List(Of CloseReason)
        ' The handler records each close reason and cancels the close, so the program keeps
        ' running for later tests.
        Dim refuse As FormClosingEventHandler = Sub(sender, e)
                                                    reasons.Add(e.CloseReason)
                                                    e.Cancel = True
                                                End Sub
        OnUi(Sub() AddHandler Main.FormClosing, refuse)
        Try
            OnUi(Sub() Main.MainMenu_File_Exit.PerformClick())
            Click(Main.btn_ExitApplication)
        Finally
            ' The handler is removed in Finally so that a failing click cannot leave later closes
            ' refused.
            OnUi(Sub() RemoveHandler Main.FormClosing, refuse)
        End Try
        ' The menu item and the button are each expected to close through an application exit,
        ' giving ApplicationExitCall twice.
        Assert.Equal(New CloseReason() {CloseReason.ApplicationExitCall, CloseReason.ApplicationExitCall}, reasons.ToArray())
    End Sub

End Class
