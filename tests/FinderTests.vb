<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test drives the program's own form. Its message boxes and dialogs are modal: Answer queues
' what to do with each of them, and a timer does it while the dialog waits.
Public Class FinderTests
    Implements IDisposable

    Private ReadOnly form As New frmFinderForSpecialFiles
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' The file the program keeps its stored start folder in; the tests write it to set the folder
    ''' offered and read it to see what was saved.
    ''' </summary>
    Private ReadOnly ini As String = Application.StartupPath & form.sFinder
    Private ReadOnly answers As New Queue(Of String)
    ' The caption and text of each dialog that was answered.
    Private ReadOnly shown As New List(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks through the message loop that a modal dialog keeps running, so
    ''' AnswerDialog runs while the PerformClick that opened the dialog is still blocked.
    ''' </summary>
    Private ReadOnly timer As New Timer With {.Interval = 100}
    ''' <summary>
    ''' The dialog answered last, so a dialog that is still visible while it closes is not given the
    ''' next queued answer too.
    ''' </summary>
    Private lastDialog As Form

    <Runtime.InteropServices.DllImport("libX11.so.6")>
    Private Shared Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function chmod(ByVal path As String, ByVal mode As Integer) As Integer
    End Function

    ' Under the test host, Mono's own first XOpenDisplay (made after XInitThreads) now and then
    ' fails with "Could not open display"; a display opened once before it keeps it from failing.
    Shared Sub New()
        XOpenDisplay(IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so every test gets its
    ''' own form, temp folder and settings file.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(root)
        AddHandler timer.Tick, AddressOf AnswerDialog
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
        form.Dispose()
        ' The settings file is removed so that a folder stored by one test is not offered to the
        ' next; root goes last, with everything made under it.
        If File.Exists(ini) Then File.Delete(ini)
        Directory.Delete(root, True)
    End Sub

    ' An answer is the text of the button to click, or a path: the file dialog saves to it, the
    ' folder dialog is given it before OK.
    Private Sub Answer(ByVal ParamArray texts() As String)
        For Each t As String In texts
            answers.Enqueue(t)
        Next
        ' Cleared so that the next dialog is answered even when it is the same form object as the
        ' one answered before.
        lastDialog = Nothing
        ' Started before the click that opens the dialog, because that click does not return until
        ' the dialog closes.
        timer.Start()
    End Sub

    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        For Each d As Form In Application.OpenForms
            ' The first visible form other than the program's main form and the dialog just
            ' answered is taken to be the open dialog.
            If d IsNot form AndAlso d.Visible AndAlso d IsNot lastDialog Then
                lastDialog = d
                ' Message boxes keep their text in a private field msgbox_text; a dialog without
                ' that field is recorded with an empty text, so each entry reads "caption: text".
                Dim text = d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                shown.Add(d.Text & ": " & If(text Is Nothing, "", text.GetValue(d)))
                ' Dequeue throws when no answer is left, so the timer is stopped as the last
                ' answer is taken.
                Dim a As String = answers.Dequeue()
                If answers.Count = 0 Then timer.Stop()
                ' A rooted answer is a path: a dialog with a ComboBox reading *.txt is handled as
                ' the save dialog, any other as the folder dialog, whose path goes through the
                ' program's own dlgSelectfolder.
                If Path.IsPathRooted(a) Then
                    Dim box = FindControl(Of ComboBox)(d, "*.txt")
                    If box Is Nothing Then
                        form.dlgSelectfolder.SelectedPath = a
                        a = "OK"
                    Else
                        box.Text = a
                        a = "Save"
                    End If
                End If
                ' If no button carries this text, FindControl gives Nothing and this call throws.
                FindControl(Of Button)(d, a).PerformClick()
                ' Only one dialog is answered per tick; a second queued answer waits for the next
                ' tick.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Depth-first search for the first control of type T whose Text equals text; a Nothing text
    ''' accepts any text, and Nothing comes back when nothing matches.
    ''' </summary>
    Private Function FindControl(Of T As Control)(ByVal parent As Control, ByVal text As String) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso (text Is Nothing OrElse c.Text = text) Then Return CType(c, T)
            Dim inner As T = FindControl(Of T)(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Takes a path relative to root, makes its folders first, and returns the full path.
    ''' </summary>
    Private Function MakeFile(ByVal name As String, ByVal content As String) As String
        Dim p As String = Path.Combine(root, name)
        Directory.CreateDirectory(Path.GetDirectoryName(p))
        File.WriteAllText(p, content)
        Return p
    End Function

    <Theory>
    <InlineData("fi-FI")>
    <InlineData("en-US")>
    Public Sub StartFillsVersionLabels(ByVal culture As String)
        Dim before As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The month name in the label follows the current culture, so the test runs under two
        ' cultures; Finally puts the culture back because the tests share this thread.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
        Try
            ' A second form, so that its start-up runs under the culture set above; the form made
            ' by the constructor was shown before the culture changed.
            Using started As New frmFinderForSpecialFiles
                started.Show()
                Assert.Equal("Program version: " & started.ProductVersion & ", Copyright John Sample 2011", started.Label5.Text)
                Dim d As Date = File.GetLastWriteTime(Application.ExecutablePath)
                ' MonthName uses the current culture, so under en-US a file written in March
                ' expects MAR.
                Assert.StartsWith("File version: " & d.Year & "-" & MonthName(d.Month).Substring(0, 3).ToUpper & "-" & d.ToString("dd") & "T", started.Label6.Text)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = before
        End Try
    End Sub

    ' The program's own way to a start folder: the stored folder, taken on Cancel.
    Private Sub ChooseFolder(ByVal folder As String)
        File.WriteAllText(ini, folder)
        ' Queued before the click, which blocks in the folder dialog until the timer presses
        ' Cancel.
        Answer("Cancel")
        form.cmdSelectFolder.PerformClick()
    End Sub

    <Fact>
    Public Sub SelectFolderOkStoresTheChosenFolder()
        MakeFile("chosen/sub/x.vb", "")
        Dim chosen As String = Path.Combine(root, "chosen")
        ' The stored value is longer than the chosen folder, so the equality below shows that the
        ' file is rewritten as a whole.
        File.WriteAllText(ini, root & "/a/much/longer/folder/name")
        Answer(chosen)
        form.cmdSelectFolder.PerformClick()
        Assert.Equal(chosen, File.ReadAllText(ini))
        Assert.True(form.txtPath.Visible)
        Assert.Equal(chosen, form.txtPath.Text)
        ' mydir lists only the folders directly under the chosen one.
        Assert.Equal({Path.Combine(chosen, "sub")}, form.mydir.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub SelectFolderCancelTakesTheStoredFolderOnlyIfItExists()
        ChooseFolder(root & "/gone")
        ' A stored folder that is missing still reaches the dialog, but Cancel then leaves the
        ' path box hidden.
        Assert.Equal(root & "/gone", form.dlgSelectfolder.SelectedPath)
        Assert.False(form.txtPath.Visible)
        MakeFile("sub/x.vb", "")
        ChooseFolder(root)
        Assert.True(form.txtPath.Visible)
        Assert.Equal(root, form.txtPath.Text)
        Assert.Equal({Path.Combine(root, "sub")}, form.mydir.Items.Cast(Of String)())
    End Sub

    <Theory>
    <InlineData("", True, "3 files found in 3 folders", "one.vb a/two.vb c/inner/three.vb")>
    <InlineData("", False, "1 files found in 1 folders", "one.vb")>
    <InlineData("*.txt", True, "4 files found in 3 folders", "one.vb a/two.vb b/four.txt c/inner/three.vb")>
    <InlineData("*.txt", False, "1 files found in 1 folders", "one.vb")>
    <InlineData("*.txt", True, "1 files found in 3 folders", "b/four.txt", "")>
    Public Sub FileSearchListsMatchingFiles(ByVal patternB As String, ByVal subfolders As Boolean, ByVal amount As String, ByVal names As String, Optional ByVal patternA As String = "*.vb")
        ' The sizes are 5, 7, 3, 1 and 0 bytes; with *.vb, *.txt and subfolders the sum is 5+7+3+0
        ' = 15, so the size text ends " = 15 bytes", and five.vbx matches neither pattern.
        MakeFile("one.vb", "12345")
        MakeFile("a/two.vb", "1234567")
        MakeFile("b/four.txt", "123")
        MakeFile("b/five.vbx", "1")
        MakeFile("c/inner/three.vb", "")
        ' A subfolder that the user may not read is passed over (root may read it).
        Dim locked As String = Directory.CreateDirectory(Path.Combine(root, "c/locked")).FullName
        ' Mode 0 takes away all permission bits; they are set back after the search so that
        ' Dispose can delete the folder.
        chmod(locked, 0)
        ChooseFolder(root)
        form.txtPatternA.Text = patternA
        form.txtPatternB.Text = patternB
        form.chkIncludeSubfolders.Checked = subfolders
        form.chkInListbox.Checked = subfolders
        form.cmdStartSearch.PerformClick()
        chmod(locked, &O755)
        ' The names in a row are relative and separated by spaces; both sides are sorted because
        ' the order of the results is not asserted.
        Dim expected = names.Split(" "c).Select(Function(n) Path.Combine(root, n)).ToArray()
        Assert.Equal(expected.OrderBy(Function(n) n), form.ListBox.Items.Cast(Of String)().OrderBy(Function(n) n))
        ' The file list is a checked list box, and its first item is checked exactly when
        ' chkInListbox was.
        Assert.Equal(subfolders, form.ListBox.GetItemChecked(0))
        Assert.Equal(amount, form.txtAmount.Text)
        Dim size As Long = expected.Sum(Function(n) New FileInfo(n).Length)
        Assert.EndsWith(" = " & Format(size, "#,###,###,##0") & " bytes", form.txtSize.Text)
        Assert.True(form.cmdContents.Visible)
    End Sub

    <Fact>
    Public Sub FileSearchReportsNoMatchAndRefusesAShortPath()
        MakeFile("one.vb", "")
        ChooseFolder(root)
        form.txtPatternA.Text = "*.cs"
        form.cmdStartSearch.PerformClick()
        ' The no-match message takes the place of the list, sets bNoFile and keeps the content
        ' search button hidden.
        Assert.Equal({"NO FILES WITH SELECTED EXTENSION(S) FOND IN PATH"}, form.ListBox.Items.Cast(Of String)())
        Assert.True(form.bNoFile)
        Assert.False(form.cmdContents.Visible)
        ' /tm is refused with a message box, and the list still holds only the no-match message.
        form.txtPath.Text = "/tm"
        Answer("OK")
        form.cmdStartSearch.PerformClick()
        Assert.Equal("Exiting: You cannot select /tm as starting point." & vbCrLf & vbCrLf & "Please select a real folder", shown.Last())
        Assert.Equal(1, form.ListBox.Items.Count)
    End Sub

    ' A file search for *.vb under root, then a content search for text.
    Private Sub SearchContents(ByVal text As String)
        ChooseFolder(root)
        form.cmdStartSearch.PerformClick()
        ' The content search ends with a message box, answered OK.
        form.txtSearch.Text = text
        Answer("OK")
        form.cmdContents.PerformClick()
    End Sub

    <Fact>
    Public Sub ContentSearchListsCheckedFilesHoldingTheString()
        Dim one As String = MakeFile("one.vb", "Dim Hello As String")
        Dim two As String = MakeFile("a/two.vb", "hello world")
        MakeFile("b/three.vb", "nothing")
        ' The text is trimmed and lowered, so " HELLO " becomes "hello" and matches one.vb and
        ' two.vb without regard to case; the closing dialog reads "count now: 3" for the three
        ' listed .vb files.
        SearchContents(" HELLO ")
        Assert.Equal("count now: 3", shown.Last())
        Assert.Equal("hello", form.txtSearch.Text)
        Assert.Equal({two, one}, form.lstFound.Items.Cast(Of String)().OrderBy(Function(n) n))
        Assert.Equal("2", form.txtCount.Text)

        ' With the case-sensitive option, "Hello" matches one.vb only.
        form._optCaseSensitive_0.Checked = True
        form.txtSearch.Text = "Hello"
        Answer("OK")
        form.cmdContents.PerformClick()
        Assert.Equal({one}, form.lstFound.Items.Cast(Of String)())

        form._optCaseSensitive_1.Checked = True
        ' Case is ignored again, but one.vb is unchecked, and only checked files are searched, so
        ' only two.vb is found.
        form.ListBox.SetItemChecked(form.ListBox.Items.IndexOf(one), False)
        Answer("OK")
        form.cmdContents.PerformClick()
        Assert.Equal({two}, form.lstFound.Items.Cast(Of String)())
        Assert.Equal("1", form.txtCount.Text)
    End Sub

    <Fact>
    Public Sub ContentSearchReportsNothingFound()
        MakeFile("one.vb", "nothing")
        SearchContents("hello")
        Assert.Equal({"NO FILE WITH SELECTED STRING WAS FOUND IN FILE SELECTION"}, form.lstFound.Items.Cast(Of String)())
        Assert.Equal("0", form.txtCount.Text)
        ' Clicking the message item opens no file.
        form.lstFound.SelectedIndex = 0

        ' No answer is queued for the next two clicks, so neither of them is expected to show a
        ' dialog.
        form.txtPatternA.Text = "*.cs"
        form.cmdStartSearch.PerformClick()
        form.cmdContents.PerformClick()
        Assert.Equal({"YOU CANNOT SEARCH BECAUSE THERE WERE NO FILES FOUND"}, form.lstFound.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ClickOnAFoundFileShowsEachHitInContext()
        ' near.vb holds two hits, and the blank line between them does not appear in the text
        ' shown.
        Dim near As String = MakeFile("near.vb", "Hello," & vbCrLf & vbCrLf & "and HELLO")
        Dim far As String = MakeFile("far.vb", New String("x"c, 1000) & "hello" & New String("y"c, 2000))
        SearchContents("hello")
        Dim caption As String = near & " OK=find next place: "
        Dim context As String = "Hello," & vbCrLf & "and HELLO"
        Clipboard.SetText("before")
        shown.Clear()
        ' Two OKs walk through both hits of near.vb; setting SelectedItem opens the file, so the
        ' answers must be queued first.
        Answer("OK", "OK")
        form.lstFound.SelectedItem = near
        Assert.Equal({caption & context, caption & context}, shown)
        Assert.Equal(context, Clipboard.GetText())

        shown.Clear()
        ' With copying off and Cancel after the first hit, the clipboard keeps its old text.
        form.chkCopyMsgBox.Checked = False
        Clipboard.SetText("before")
        Answer("Cancel")
        form.lstFound.SelectedItem = far
        ' The hit at 1001 shows characters 501 to 2201.
        Assert.Equal({far & " OK=find next place: " & New String("x"c, 500) & "hello" & New String("y"c, 1196)}, shown)
        Assert.Equal("before", Clipboard.GetText())
        ' Nothing selected, as when the list is cleared: no file is opened.
        form.lstFound.SelectedIndex = -1
    End Sub

    <Fact>
    Public Sub SaveWritesTheChosenListOneNameALine()
        ' First no save option is chosen, then _optSave_0 with no search done yet; each click ends
        ' in a message box.
        Answer("OK")
        form.cmdSave.PerformClick()
        form._optSave_0.Checked = True
        Answer("OK")
        form.cmdSave.PerformClick()
        Assert.Equal({"Exiting: No selection!", "Exiting: No files names to save!"}, shown)

        Dim one As String = MakeFile("one.vb", "hello")
        Dim two As String = MakeFile("two.vb", "nothing")
        SearchContents("hello")
        Dim files As String = Path.Combine(root, "files.txt")
        ' A rooted answer fills the save dialog's name box; option 0 saves the file list, so both
        ' .vb files are written.
        Answer(files)
        form.cmdSave.PerformClick()
        Assert.Equal({one, two}, File.ReadAllLines(files).OrderBy(Function(n) n))
        Dim found As String = Path.Combine(root, "found.txt")
        ' Option 1 saves the found list, and only one.vb holds "hello".
        form._optSave_1.Checked = True
        Answer(found)
        form.cmdSave.PerformClick()
        Assert.Equal({one}, File.ReadAllLines(found))
    End Sub

End Class
