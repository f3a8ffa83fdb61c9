''' <summary>
''' Starts the program once for the whole run as users do: its own entry point on an STA thread,
''' which creates and shows the main form. Tests act on the UI thread through OnUi and answer the
''' program's modal dialogs (message boxes, input and file dialogs) through the dialog helpers.
''' </summary>
Public Module AppHost

    Private m_Main As FRM_MAIN
    Private ReadOnly StartLock As New Object

    Public ReadOnly Property Main As FRM_MAIN
        Get
            SyncLock StartLock
                If m_Main Is Nothing Then Start()
            End SyncLock
            Return m_Main
        End Get
    End Property

    Private Sub Start()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim ui As New Thread(Sub() GetType(FRM_MAIN).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        m_Main = WaitFor(Function() Application.OpenForms.OfType(Of FRM_MAIN)().FirstOrDefault(Function(f) f.IsHandleCreated AndAlso f.Visible))
    End Sub

    ''' <summary>
    ''' Polls until the function gives something other than Nothing, for at most the timeout.
    ''' </summary>
    Public Function WaitFor(Of T As Class)(getter As Func(Of T), Optional seconds As Integer = 60) As T
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            Dim value As T = Nothing
            Try
                value = getter()
            Catch ex As InvalidOperationException
            End Try
            If value IsNot Nothing Then Return value
            If Now > until Then Throw New TimeoutException("Timed out waiting")
            Thread.Sleep(100)
        Loop
    End Function

    Public Sub WaitUntil(condition As Func(Of Boolean), Optional seconds As Integer = 30)
        WaitFor(Function() If(condition(), "", Nothing), seconds)
    End Sub

    Public Function OnUi(Of T)(f As Func(Of T)) As T
        Return CType(Main.Invoke(f), T)
    End Function

    Public Sub OnUi(a As Action)
        Main.Invoke(a)
    End Sub

    ''' <summary>
    ''' Shows the tab that holds the control, as a user does before using it.
    ''' </summary>
    Public Sub ShowTabOf(control As Control)
        OnUi(Sub()
                 Dim p As Control = control.Parent
                 Do Until p Is Nothing
                     If TypeOf p Is TabPage Then Main.TabControl1.SelectedTab = CType(p, TabPage)
                     p = p.Parent
                 Loop
             End Sub)
    End Sub

    ''' <summary>
    ''' Shows the tab that holds the button and clicks it, as a user would.
    ''' </summary>
    Public Sub Click(button As Button)
        ShowTabOf(button)
        OnUi(Sub() button.PerformClick())
    End Sub

    ''' <summary>
    ''' Starts the action on the UI thread without waiting, so that a test can answer the modal
    ''' dialogs it opens; Finish waits for it.
    ''' </summary>
    Public Function Begin(a As Action) As IAsyncResult
        Return Main.BeginInvoke(a)
    End Function

    Public Sub Finish(started As IAsyncResult)
        If Not started.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The action is still running")
        Main.EndInvoke(started)
    End Sub

    ''' <summary>
    ''' Waits for the next modal dialog (any visible form besides the main one) and gives it.
    ''' </summary>
    Public Function NextDialog() As Form
        Return WaitFor(Function() OnUi(Function() Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f IsNot Main AndAlso f.Visible AndAlso f.Modal)))
    End Function

    ''' <summary>
    ''' The texts of a dialog's labels, joined; for a message box, its message.
    ''' </summary>
    Public Function DialogText(dialog As Form) As String
        ' Mono's message box paints its message from a string field instead of showing it in a label.
        Dim painted = dialog.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.DeclaredOnly).
            Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(dialog)))
        Return OnUi(Function() String.Join(" ", Descendants(dialog).Select(Function(c) c.Text).Concat(painted)))
    End Function

    ''' <summary>
    ''' Clicks the dialog's button with this caption (the mnemonic "&amp;" aside).
    ''' </summary>
    Public Sub Answer(dialog As Form, caption As String)
        Dim button = OnUi(Function() Descendants(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = caption))
        Main.BeginInvoke(New Action(AddressOf button.PerformClick))
        WaitUntil(Function() OnUi(Function() Not dialog.Visible))
    End Sub

    ''' <summary>
    ''' Runs the action on the UI thread and answers each modal dialog it opens in turn with the
    ''' given button caption; gives the texts of those dialogs.
    ''' </summary>
    Public Function Answering(action As Action, ParamArray captions As String()) As String()
        Dim started = Begin(action)
        Dim texts As New List(Of String)
        For Each caption In captions
            Dim dialog = NextDialog()
            texts.Add(DialogText(dialog))
            Answer(dialog, caption)
        Next
        Finish(started)
        Return texts.ToArray()
    End Function

    ''' <summary>
    ''' Answers a file dialog: types the path into its file name box and clicks Open or Save.
    ''' </summary>
    Public Sub ChooseFile(dialog As Form, path As String)
        OnUi(Sub() Descendants(dialog).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox)).Text = path)
        Answer(dialog, If(DialogText(dialog).Contains("Save"), "Save", "Open"))
    End Sub

    ''' <summary>
    ''' Types the text into the dialog's text box (an input box) and clicks the button.
    ''' </summary>
    Public Sub TypeAndAnswer(dialog As Form, text As String, caption As String)
        OnUi(Sub() Descendants(dialog).OfType(Of TextBox)().First().Text = text)
        Answer(dialog, caption)
    End Sub

    ''' <summary>
    ''' Clicks a grid pop-up menu's Find item, types the text into its input box and confirms.
    ''' </summary>
    Public Sub FindWith(item As ToolStripMenuItem, text As String)
        Dim started = Begin(Sub() item.PerformClick())
        TypeAndAnswer(NextDialog(), text, "OK")
        Finish(started)
    End Sub

    ''' <summary>
    ''' The newest file in the folder of the program's output folder, after the given time.
    ''' </summary>
    Public Function NewestFile(folder As String, since As Date) As String
        Return WaitFor(Function() New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, folder)).GetFiles().Where(Function(f) f.LastWriteTime >= since AndAlso f.Length > 0).OrderBy(Function(f) f.LastWriteTime).Select(Function(f) f.FullName).LastOrDefault(), 10)
    End Function

    ''' <summary>
    ''' Right-clicks the grid, as a user opens its pop-up menu.
    ''' </summary>
    Public Sub RightClick(grid As DataGridView)
        OnUi(Sub() grid.GetType().GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                 Invoke(grid, {New MouseEventArgs(MouseButtons.Right, 1, 300, 20, 0)}))
    End Sub

    Public Function Descendants(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

End Module
