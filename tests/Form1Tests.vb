''' <summary>
''' Drives the editor form through its menus and checks its text box, file name label, menu enabling
''' and the files it writes. Each test gets a fresh form and a private temp folder, both torn down
''' in Dispose. The Run helper drives modal dialogs: a UI-thread timer finds each new visible dialog
''' while the menu action blocks. It fills the dialog's first text field with the next scripted
''' answer and presses OK, or presses Cancel for Nothing. It records every dialog caption in
''' captions, so tests can also assert which dialogs appeared.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new class instance per test, so each test starts from an untouched form.
    ''' </summary>
    Private ReadOnly form As New Form1()
    ''' <summary>
    ''' A random name keeps parallel or repeated runs apart; Dispose deletes it recursively along
    ''' with any files the tests wrote.
    ''' </summary>
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly captions As New List(Of String)

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        ' The form must be shown so that Visible and the dialogs opened from it behave as at run
        ' time.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        IO.Directory.Delete(folder, True)
    End Sub

    ' Runs the job; each dialog it opens gets the next answer typed in and OK pressed, or Cancel where the answer is Nothing; OK alone once the answers run out.
    Private Sub Run(job As Action, ParamArray answers() As String)
        Dim pending As New Queue(Of String)(answers)
        Dim seen As New List(Of Form)
        ' A Windows Forms timer ticks on the UI thread, and it does so even while job sits inside
        ' a modal dialog's message loop.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms
                    ' The main form, hidden forms and dialogs already answered are skipped. A
                    ' dialog that is still closing would otherwise take a second answer.
                    If dialog Is form OrElse Not dialog.Visible OrElse seen.Contains(dialog) Then Continue For
                    seen.Add(dialog)
                    captions.Add(dialog.Text)
                    ' Only a queued Nothing means Cancel. An exhausted queue yields "", which is
                    ' typed in before OK is pressed.
                    Dim answer = If(pending.Count = 0, "", pending.Dequeue())
                    If answer Is Nothing Then
                        CType(dialog.CancelButton, Button).PerformClick()
                    Else
                        Dim field = FindField(dialog)
                        If field IsNot Nothing Then field.Text = answer
                        CType(dialog.AcceptButton, Button).PerformClick()
                    End If
                    ' Only one dialog is handled per tick; a dialog that opens from inside another
                    ' waits for the next tick.
                    Exit For
                Next
            End Sub
        timer.Start()
        job()
        timer.Dispose()
        ' Fails when fewer dialogs opened than answers were scripted, so a skipped prompt cannot
        ' pass silently.
        Assert.Empty(pending)
    End Sub

    Private Function FindField(parent As Control) As Control
        For Each child As Control In parent.Controls
            ' The search is depth-first and returns the first TextBox found. A ComboBox counts
            ' only in DropDown style, since a DropDownList cannot be typed into.
            If TypeOf child Is TextBox OrElse (TypeOf child Is ComboBox AndAlso CType(child, ComboBox).DropDownStyle = ComboBoxStyle.DropDown) Then Return child
            Dim found = FindField(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub StartShowsEmptyDisabledEditor()
        Assert.Equal("FAKEEDITOR", form.Text)
        Assert.False(form.TextBox1.Enabled)
        Assert.True(form.HintLabel.Visible)
        Assert.Equal("(None)", form.fn.Text)
        Assert.False(form.cls.Enabled Or form.SaveToolStripMenuItem.Enabled Or form.SaveASToolStripMenuItem.Enabled Or form.LockYourFileToolStripMenuItem.Enabled Or form.UnlockYourFileToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub CreateOpensEmptyEditorUnlessNameIsEmpty()
        ' An empty name leaves the editor disabled and the label at "(None)".
        Run(AddressOf form.CreateToolStripMenuItem.PerformClick, "")
        Assert.False(form.TextBox1.Enabled)
        Assert.Equal("(None)", form.fn.Text)
        Run(AddressOf form.CreateToolStripMenuItem.PerformClick, "notes.txt")
        Assert.True(form.TextBox1.Enabled)
        Assert.False(form.HintLabel.Visible)
        Assert.Equal("", form.TextBox1.Text)
        Assert.Equal("notes.txt", form.fn.Text)
        Assert.True(form.SaveASToolStripMenuItem.Enabled And form.LockYourFileToolStripMenuItem.Enabled And form.UnlockYourFileToolStripMenuItem.Enabled)
        Assert.False(form.CreateToolStripMenuItem.Enabled Or form.OPENAFILEToolStripMenuItem.Enabled)
    End Sub

    <Theory>
    <InlineData(True, "SRFile|*.srf|Batch File|*.bat")>
    <InlineData(False, "All Files|*.*")>
    Public Sub OpenShowsFileInEditor(srFile As Boolean, filter As String)
        Dim path = IO.Path.Combine(folder, If(srFile, "run.srf", "notes.txt"))
        IO.File.WriteAllText(path, "first" & vbLf & "second")
        ' Both menu items share the SRFile dialog; the Filter assert shows which item set it.
        Run(AddressOf If(srFile, form.SRFileToolStripMenuItem, form.OtherFileToolStripMenuItem).PerformClick, path)
        Assert.Equal(filter, form.SRFile.Filter)
        Assert.Equal("first" & vbLf & "second", form.TextBox1.Text)
        Assert.Equal(path, form.fn.Text)
        Assert.True(form.SaveToolStripMenuItem.Enabled)
    End Sub

    ''' <summary>
    ''' The path is returned so that callers can read the file back after saving.
    ''' </summary>
    Private Function OpenNewFile() As String
        Dim path = IO.Path.Combine(folder, "open.txt")
        IO.File.WriteAllText(path, "old")
        Run(AddressOf form.OtherFileToolStripMenuItem.PerformClick, path)
        Return path
    End Function

    <Fact>
    Public Sub SaveWritesOpenFile()
        Dim path = OpenNewFile()
        form.TextBox1.Text = "new text"
        Run(AddressOf form.SaveToolStripMenuItem.PerformClick)
        Assert.Equal("new text", IO.File.ReadAllText(path))
    End Sub

    <Fact>
    Public Sub SaveAsWritesChosenPath()
        Dim path = IO.Path.Combine(folder, "copy.txt")
        Run(AddressOf form.CreateToolStripMenuItem.PerformClick, "draft")
        form.TextBox1.Text = "saved as"
        Run(AddressOf form.SaveASToolStripMenuItem.PerformClick, path)
        Assert.Equal("saved as", IO.File.ReadAllText(path))
        Assert.Equal(path, form.fn.Text)
    End Sub

    <Fact>
    Public Sub CloseFileEmptiesEditor()
        OpenNewFile()
        Run(AddressOf form.cls.PerformClick)
        Assert.False(form.TextBox1.Enabled)
        Assert.Equal("", form.TextBox1.Text)
        Assert.Equal("(None)", form.fn.Text)
        Assert.True(form.CreateToolStripMenuItem.Enabled And form.OPENAFILEToolStripMenuItem.Enabled)
        Assert.False(form.cls.Enabled Or form.SaveToolStripMenuItem.Enabled Or form.SaveASToolStripMenuItem.Enabled Or form.LockYourFileToolStripMenuItem.Enabled Or form.UnlockYourFileToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub LockGivesXorCodesAndRefusesNonNumericPassword()
        Run(AddressOf form.CreateToolStripMenuItem.PerformClick, "secret")
        form.TextBox1.Text = "hi"
        ' "h" is 104 and "i" is 105, and XOR 7 gives 111 and 110, each followed by a space.
        Run(AddressOf form.LockYourFileToolStripMenuItem.PerformClick, "7")
        Assert.Equal("111 110 ", form.TextBox1.Text)
        ' "seven" answers the password prompt, and the empty second answer closes the dialog
        ' captioned "error". The locked text must stay unchanged.
        Run(AddressOf form.LockYourFileToolStripMenuItem.PerformClick, "seven", "")
        Assert.Equal("error", captions.Last())
        Assert.Equal("111 110 ", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub UnlockGivesTextBack()
        Run(AddressOf form.CreateToolStripMenuItem.PerformClick, "secret")
        form.TextBox1.Text = "meet me at noon 中文 가"
        Run(AddressOf form.LockYourFileToolStripMenuItem.PerformClick, "42")
        Run(AddressOf form.UnlockYourFileToolStripMenuItem.PerformClick, "42")
        Assert.Equal("meet me at noon 中文 가", form.TextBox1.Text)
        Run(AddressOf form.LockYourFileToolStripMenuItem.PerformClick, "2334")
        ' With password 2334, the first code equals "m" (109) XOR 10000, which is 10109.
        Assert.Equal(CStr(AscW("m"c) Xor 10000), form.TextBox1.Text.Split(" "c)(0))
        Run(AddressOf form.UnlockYourFileToolStripMenuItem.PerformClick, "2334")
        Assert.Equal("meet me at noon 中文 가", form.TextBox1.Text)
        ' A 32768-character text checks that lock and unlock round-trip on long input. The assert
        ' further down confirms no error dialog appeared anywhere in the test.
        form.TextBox1.Text = New String("z"c, 32768)
        Run(AddressOf form.LockYourFileToolStripMenuItem.PerformClick, "42")
        Run(AddressOf form.UnlockYourFileToolStripMenuItem.PerformClick, "42")
        Assert.Equal(New String("z"c, 32768), form.TextBox1.Text)
        Assert.DoesNotContain("error", captions)
    End Sub

    <Fact>
    Public Sub BannedWordIsReplaced()
        Run(AddressOf form.CreateToolStripMenuItem.PerformClick, "words")
        form.TextBox1.Text = "a clean line"
        ' Setting the text runs the form's change handling; clean text is kept as typed.
        Assert.Equal("a clean line", form.TextBox1.Text)
        form.TextBox1.Text = "what the FUCK"
        Assert.Equal("You can't Enter this word.", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ExitAndClosingAnsweredCancelKeepRunning()
        ' The array holds one Nothing element; a bare Nothing would bind to the ParamArray itself
        ' and pass a null array.
        Run(AddressOf form.EXITToolStripMenuItem1.PerformClick, {Nothing})
        Run(AddressOf form.Close, {Nothing})
        ' Both the Exit item and closing the form show a dialog captioned CANCEL, and cancelling
        ' it keeps the form open.
        Assert.Equal({"CANCEL", "CANCEL"}, captions)
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub HelpShowsAboutAndBuild()
        ' "" just confirms each information dialog so that its caption is recorded.
        Run(AddressOf form.ABOUTToolStripMenuItem.PerformClick, "")
        Run(AddressOf form.BuildToolStripMenuItem.PerformClick, "")
        Assert.Equal({"ABOUT", "BUILD"}, captions)
    End Sub
End Class
