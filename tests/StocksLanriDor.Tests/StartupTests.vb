<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartupTests

    <Fact>
    Public Sub ProgramOpensMainWindowWithSevenTabs()
        Dim tabs = OnUi(Function() Main.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text).ToArray())
        Assert.Equal("Stocks LanriDor", OnUi(Function() Main.Text))
        Assert.Equal({"Home", "Load Data", "Manage Main Data", "Manage Split Data", "Get Quote", "Tools", "Notes"}, tabs)
    End Sub

    <Fact>
    Public Sub HelpAboutShowsTheProgramName()
        Dim started = Begin(Sub() Main.MainMenu_Help_About.PerformClick())
        Dim about = NextDialog()
        Assert.Contains("Stocks LanriDor", DialogText(about))
        Answer(about, "OK")
        Finish(started)
    End Sub

End Class
