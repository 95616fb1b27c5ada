Imports System.IO
Imports FinderForSpecial

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test drives the program's own form. Its message boxes and dialogs are modal: Answer queues
' what to do with each of them, and a timer does it while the dialog waits.
Public Class FinderTests
    Implements IDisposable

    Private ReadOnly form As New frmFinderForSpecialFiles
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly ini As String = Application.StartupPath & form.sFinder
    Private ReadOnly answers As New Queue(Of String)
    ' The caption and text of each dialog that was answered.
    Private ReadOnly shown As New List(Of String)
    Private ReadOnly timer As New Timer With {.Interval = 100}
    Private lastDialog As Form

    <Runtime.InteropServices.DllImport("libX11.so.6")>
    Private Shared Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function

    ' Under the test host, Mono's own first XOpenDisplay (made after XInitThreads) now and then
    ' fails with "Could not open display"; a display opened once before it keeps it from failing.
    Shared Sub New()
        XOpenDisplay(IntPtr.Zero)
    End Sub

    Public Sub New()
        Directory.CreateDirectory(root)
        AddHandler timer.Tick, AddressOf AnswerDialog
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
        form.Dispose()
        If File.Exists(ini) Then File.Delete(ini)
        Directory.Delete(root, True)
    End Sub

    ' An answer is the text of the button to click, or a path: the file dialog saves to it, the
    ' folder dialog is given it before OK.
    Private Sub Answer(ByVal ParamArray texts() As String)
        For Each t As String In texts
            answers.Enqueue(t)
        Next
        lastDialog = Nothing
        timer.Start()
    End Sub

    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        For Each d As Form In Application.OpenForms
            If d IsNot form AndAlso d.Visible AndAlso d IsNot lastDialog Then
                lastDialog = d
                Dim text = d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                shown.Add(d.Text & ": " & If(text Is Nothing, "", text.GetValue(d)))
                Dim a As String = answers.Dequeue()
                If answers.Count = 0 Then timer.Stop()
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
                FindControl(Of Button)(d, a).PerformClick()
                Exit For
            End If
        Next
    End Sub

    Private Function FindControl(Of T As Control)(ByVal parent As Control, ByVal text As String) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso (text Is Nothing OrElse c.Text = text) Then Return CType(c, T)
            Dim inner As T = FindControl(Of T)(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Private Function MakeFile(ByVal name As String, ByVal content As String) As String
        Dim p As String = Path.Combine(root, name)
        Directory.CreateDirectory(Path.GetDirectoryName(p))
        File.WriteAllText(p, content)
        Return p
    End Function

    <Fact>
    Public Sub StartFillsVersionLabels()
        Assert.Equal("Program version: " & form.ProductVersion & ", Copyright John Sample 2011", form.Label5.Text)
        Dim d As Date = File.GetLastWriteTime(Application.ExecutablePath)
        Assert.StartsWith("File version: " & d.Year & "-" & MonthName(d.Month).Substring(0, 3).ToUpper & "-" & d.ToString("dd") & "T", form.Label6.Text)
    End Sub

    ' The program's own way to a start folder: the stored folder, taken on Cancel.
    Private Sub ChooseFolder(ByVal folder As String)
        File.WriteAllText(ini, folder)
        Answer("Cancel")
        form.cmdSelectFolder.PerformClick()
    End Sub

    <Theory>
    <InlineData("", True, "3 files found in 3 folders", "one.vb a/two.vb c/inner/three.vb")>
    <InlineData("", False, "1 files found in 1 folders", "one.vb")>
    <InlineData("*.txt", True, "4 files found in 3 folders", "one.vb a/two.vb b/four.txt c/inner/three.vb")>
    <InlineData("*.txt", False, "1 files found in 1 folders", "one.vb")>
    Public Sub FileSearchListsMatchingFiles(ByVal patternB As String, ByVal subfolders As Boolean, ByVal amount As String, ByVal names As String)
        MakeFile("one.vb", "12345")
        MakeFile("a/two.vb", "1234567")
        MakeFile("b/four.txt", "123")
        MakeFile("b/five.vbx", "1")
        MakeFile("c/inner/three.vb", "")
        ChooseFolder(root)
        form.txtPatternB.Text = patternB
        form.chkIncludeSubfolders.Checked = subfolders
        form.chkInListbox.Checked = subfolders
        form.cmdStartSearch.PerformClick()
        Dim expected = names.Split(" "c).Select(Function(n) Path.Combine(root, n)).ToArray()
        Assert.Equal(expected.OrderBy(Function(n) n), form.ListBox.Items.Cast(Of String)().OrderBy(Function(n) n))
        Assert.Equal(subfolders, form.ListBox.GetItemChecked(0))
        Assert.Equal(amount, form.txtAmount.Text)
        Dim size As Long = expected.Sum(Function(n) New FileInfo(n).Length)
        Assert.EndsWith(" = " & Format(size, "#,###,###,##0") & " bytes", form.txtSize.Text)
        Assert.True(form.cmdContents.Visible)
    End Sub

End Class
