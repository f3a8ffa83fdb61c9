''' <summary>
''' Tests the Notes tab against the notes file under the working directory. The test writes the file
''' and refreshes, then checks that the box shows its text read-only. It edits and cancels,
''' expecting the file's text back in the box. It then edits and saves, expecting the new text in
''' the file and the box locked again.
''' </summary>
Public Class NotesTests

    Private Shared ReadOnly NotesFile As String = Path.Combine("Data", "DB", "DBSupport", "Notes.txt")

    <Fact>
    Public Sub EditSaveCancelAndRefreshTheNotes()
        File.WriteAllText(Path.Combine(Environment.CurrentDirectory, NotesFile), "First note")
        Click(Main.btn_RefreshNotes)
        Assert.Equal("First note", OnUi(Function() Main.rtxt_Notes.Text))
        Assert.True(OnUi(Function() Main.rtxt_Notes.ReadOnly))

        Click(Main.btn_EditNote)
        Assert.False(OnUi(Function() Main.rtxt_Notes.ReadOnly))
        OnUi(Sub() Main.rtxt_Notes.Text = "Changed, not kept")
        Click(Main.btn_CancelNotes)
        Assert.Equal("First note", OnUi(Function() Main.rtxt_Notes.Text))

        Click(Main.btn_EditNote)
        OnUi(Sub() Main.rtxt_Notes.Text = "Second note")
        Click(Main.btn_SaveNotes)
        Assert.Equal("Second note", File.ReadAllText(Path.Combine(Environment.CurrentDirectory, NotesFile)))
        ' Not binds tighter than And, so this reads as: ReadOnly, Edit enabled, and Save not
        ' enabled.
        Assert.True(OnUi(Function() Main.rtxt_Notes.ReadOnly And Main.btn_EditNote.Enabled And Not Main.btn_SaveNotes.Enabled))
    End Sub

End Class
