Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmFinderForSpecialFiles

    '*******************************************
    '               FINDER FOR SPECIAL FILES
    '*******************************************
    'MAIN PURPOSE: find special files in spesified
    'folder and its subfolders (if wanted), esp.
    'in Visual Basic system a lot of files,
    'which do not easily reveal their interrelationship.
    'Futher, search for special data in those files.
    Public sStartFolder As String
    ''' <summary>
    ''' The leading backslash is needed because this is appended to Application.StartupPath.
    ''' </summary>
    Public sFinder As String = "\FinderForSpecial.ini"    'file name storing the starting folder path
    Public bNoFile As Boolean = False 'No file which fits the search criteria and folder(s)
    ''' <summary>
    ''' This is shared with lstFound_SelectedIndexChanged, which searches with the text from the
    ''' last content search.
    ''' </summary>
    Dim sSearch As String  'search text
    Dim sf() As String
    'main routine, which writes form
    ' -  display only form elements for file name search
    ' - search fo special data in files
    ' - animanage file saves
    Private Sub cmdContents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdContents.Click
        If bNoFile = True Then
            lstFound.Items.Add("YOU CANNOT SEARCH BECAUSE THERE WERE NO FILES FOUND")
            Exit Sub
        End If
        MsgBox(ListBox.Items.Count, MsgBoxStyle.ApplicationModal, "count now")
        sSearch = Trim(txtSearch.Text)

        'display case sensitive search text
        If optCaseSensitive(1).Checked = True Then
            ' When the search is not case-sensitive, sSearch is kept in upper case and the file
            ' text is upper-cased too. The box shows the lower-case form.
            sSearch = sSearch.ToUpper
            txtSearch.Text = sSearch.ToLower()
        End If

        'clean display box
        lstFound.Items.Clear()

        'set progress bar for display
        progBar.Minimum = 0
        ' The maximum is the count minus 1, so the loop index stays inside the bar's range.
        progBar.Maximum = ListBox.Items.Count - 1
        Dim I As Integer
        'search for file contents and find places for searched data
        For I = 0 To ListBox.Items.Count - 1
            progBar.Value = I
            If ListBox.GetItemCheckState(I) = CheckState.Checked Then
                Dim smfname As String = ListBox.Items(I)
                If smfname <> "" Then
                    Dim iFF As Short = FreeFile()
                    ' The buffer is sized to the file length so that one FileGet reads the whole
                    ' file.
                    Dim llen As Integer = CInt(FileLen(smfname))
                    Dim s As String = Space(llen)
                    FileOpen(iFF, smfname, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
                    FileGet(iFF, s, -1, False)
                    FileClose(iFF)
                    If optCaseSensitive(1).Checked = True Then s = UCase(s)
                    If InStr(s, sSearch) > 0 Then lstFound.Items.Add(smfname)
                End If
            End If
        Next I
        txtCount.Text = lstFound.Items.Count
        If lstFound.Items.Count = 0 Then lstFound.Items.Add("NO FILE WITH SELECTED STRING WAS FOUND IN FILE SELECTION")
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim lstSave As Object
        'Select listbox for file names to save
        If optSave(0).Checked = True Then
            ' Object lets the same Items code work for both list types.
            lstSave = Me.ListBox
        ElseIf optSave(1).Checked = True Then
            lstSave = Me.lstFound
        Else
            MsgBox("No selection!", MsgBoxStyle.Exclamation, "Exiting")
            Exit Sub
        End If

        'there are no file names
        If lstSave.Items.Count = 0 Then
            MsgBox("No files names to save!", MsgBoxStyle.Exclamation, "Exiting")
            Exit Sub
        End If

        'get file name from dialog
        Dim strFileNameSAVE As String = fGetFileNameSave()
        If strFileNameSAVE = "" Then Exit Sub
        Dim iFileNameSave As Short = FreeFile()
        'write selected file names to selected file
        FileOpen(iFileNameSave, strFileNameSAVE, OpenMode.Output)

        Dim i As Integer
        For i = 0 To lstSave.Items.Count - 1
            ' Every item is written, checked or not, one per line.
            PrintLine(iFileNameSave, lstSave.Items.Item(i))
        Next i
        FileClose(iFileNameSave)
    End Sub

    Public Sub cmdStartSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStartSearch.Click
        ' txtPath only becomes visible once a folder has been chosen or loaded.
        If Me.txtPath.Visible = False Then Exit Sub
        Dim ltotalsize As Long
        ' A length of 3 or less rejects a drive root such as "C:\".
        If Len(txtPath.Text.Trim) <= 3 Then
            MsgBox("You cannot select " & txtPath.Text & " as starting point." & vbCrLf & vbCrLf & "Please select a real folder", MsgBoxStyle.Critical, "Exiting")
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        progBar.Value = progBar.Minimum
        Me.ListBox.Items.Clear()
        Me.lstFound.Items.Clear()

        Dim folderpath As String = txtPath.Text
        Dim spattern As String = txtPatternA.Text.Trim
        Dim spatternB As String = txtPatternB.Text.Trim

        Dim ifolders As Integer
        Dim ifiles As Integer
        If spatternB = "" Then
            If chkIncludeSubfolders.CheckState = CheckState.Checked Then
                sf = fGetFilesReadable(folderpath, spattern)
                Dim folders() As String = System.IO.Directory.GetDirectories(folderpath)
                ' Only the immediate subfolders are counted. With 5 of them the upper bound is 4,
                ' and 1 is added to give 5.
                ifolders = 1 + folders.GetUpperBound(0)
            Else
                sf = System.IO.Directory.GetFiles(folderpath, spattern, System.IO.SearchOption.TopDirectoryOnly)
                ifolders = 1
            End If
            ' The upper bound is the count minus 1, so an empty result gives 0 files.
            ifiles = 1 + sf.GetUpperBound(0)
            ltotalsize = 0
            For i As Integer = 0 To ifiles - 1
                Me.ListBox.Items.Add(sf(i), chkInListbox.Checked)
                ltotalsize = ltotalsize + FileLen(sf(i))
            Next
        Else
            ' With two patterns every file is listed and then filtered by its ending.
            Dim sf_all() As String
            If chkIncludeSubfolders.CheckState = CheckState.Checked Then
                sf_all = fGetFilesReadable(folderpath, "*.*")
                Dim folders() As String = System.IO.Directory.GetDirectories(folderpath)
                ifolders = 1 + folders.GetUpperBound(0)
            Else
                sf_all = System.IO.Directory.GetFiles(folderpath, "*.*", System.IO.SearchOption.TopDirectoryOnly)
                ifolders = 1
            End If
            Dim iallfiles As Integer = 1 + sf_all.GetUpperBound(0)
            ' This is sized for every file and trimmed below to the matches. With no matches it
            ' becomes an empty array.
            ReDim sf(iallfiles - 1)
            ltotalsize = 0
            ifiles = 0
            ' Dropping the first character turns "*.vb" into ".vb" so EndsWith can test the
            ' extension. An empty pattern A takes pattern B. The match ignores case, so "X.VB"
            ' matches ".vb".
            If spattern = "" Then spattern = spatternB
            spattern = spattern.Substring(1, Len(spattern) - 1)
            spatternB = spatternB.Substring(1, Len(spatternB) - 1)
            For i As Integer = 0 To iallfiles - 1
                If sf_all(i).EndsWith(spattern, StringComparison.OrdinalIgnoreCase) Or sf_all(i).EndsWith(spatternB, StringComparison.OrdinalIgnoreCase) Then
                    sf(ifiles) = sf_all(i)
                    Me.ListBox.Items.Add(sf(ifiles), chkInListbox.Checked)
                    ltotalsize = ltotalsize + FileLen(sf(ifiles))
                    ifiles += 1
                End If
            Next
            ReDim Preserve sf(ifiles - 1)
        End If

        Me.txtAmount.Text = ifiles.ToString() & " files found in " & ifolders.ToString() & " folders"
        ' The total is shown with group separators, e.g. 1234567 becomes "1,234,567".
        Me.txtSize.Text = "Size of files found under " & vbCrLf & folderpath & vbCrLf & " = " & VB6.Format(ltotalsize, "#,###,###,##0") & " bytes"
        bNoFile = False
        ' An empty list still gets a message item. Because of that, cmdContents tests bNoFile
        ' rather than the item count.
        If Me.ListBox.Items.Count = 0 Then
            bNoFile = True
            Me.ListBox.Items.Add("NO FILES WITH SELECTED EXTENSION(S) FOND IN PATH")
        Else
            Me.cmdContents.Visible = True
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    'Files in folderpath and its subfolders, like GetFiles with AllDirectories,
    'but a subfolder that the user may not read is skipped
    Private Function fGetFilesReadable(ByVal folderpath As String, ByVal spattern As String) As String()
        Dim files As New List(Of String)(System.IO.Directory.GetFiles(folderpath, spattern, System.IO.SearchOption.TopDirectoryOnly))
        For Each subfolder As String In System.IO.Directory.GetDirectories(folderpath)
            Try
                files.AddRange(fGetFilesReadable(subfolder, spattern))
            Catch ex As UnauthorizedAccessException
            End Try
        Next
        Return files.ToArray()
    End Function

    'Search data from file, when user has selected file clicking
    'text in MsgBox declares appropriate the string surroundings
    Private Sub lstFound_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFound.SelectedIndexChanged

        Dim s, stxt As String
        stxt = ""
        Dim ihits, loppu As Integer
        ihits = 0
        Dim iselected As Integer
        iselected = lstFound.SelectedIndex
        ' Nothing is selected once the list is cleared, and a message item names no file.
        If iselected < 0 Then Exit Sub
        Dim fname As String
        fname = VB6.GetItemString(Me.lstFound, iselected)
        If Not System.IO.File.Exists(fname) Then Exit Sub
        Dim iFF As Short = FreeFile()
        Dim llen As Integer = CInt(FileLen(fname))
        s = Space(llen)
        FileOpen(iFF, fname, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        FileGet(iFF, s, -1, False)
        FileClose(iFF)
        ' The search runs in stxt, but the text is cut from s, so the message keeps the file's own
        ' case.
        If optCaseSensitive(1).Checked = True Then stxt = UCase(s) Else stxt = s
        Dim tmp As String
        Dim kmin, kmax As Integer
        Dim nextpos As Integer = 1
        Dim Vastaus As Short
        Vastaus = vbOK
        ' Cancel, or setting Vastaus to vbCancel, ends the loop.
        Do While Vastaus = vbOK
            loppu = InStr(nextpos, stxt, sSearch)
            ' The next search starts one character after this hit, so overlapping hits are also
            ' shown.
            If loppu <> 0 Then nextpos = loppu + 1
            If loppu > 0 Then
                ' A hit past character 300 shows from 500 before it to 1200 after it. For example,
                ' a hit at 1000 gives characters 500 to 2200. An earlier hit shows characters 1 to
                ' 1700.
                If loppu > 300 Then
                    kmin = loppu - 500
                    kmax = loppu + 1200
                Else
                    kmin = 1
                    kmax = 1700
                End If
                If kmax > llen Then kmax = llen
                If kmin < 1 Then kmin = 1
                ' Substring is zero-based while InStr positions start at 1. Characters 500 to 2200
                ' therefore give start 499 and length 1701.
                tmp = s.Substring(kmin - 1, kmax - kmin + 1)
                If tmp <> "" Then
                    'Replace double empty rows with single empty row
                    tmp = Replace(tmp, vbCrLf & vbCrLf, vbCrLf)
                    If chkCopyMsgBox.Checked = True Then
                        Clipboard.Clear()
                        Clipboard.SetText(tmp)
                    End If
                    Vastaus = MsgBox(tmp, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, fname & " OK=find next place")
                    If ihits >= 0 Then
                        ihits = ihits + 1
                    Else
                        Vastaus = vbCancel
                    End If
                Else
                    Vastaus = vbCancel
                End If
            Else
                Vastaus = vbCancel
            End If
        Loop
    End Sub

    Private Function fGetFileNameSave() As String
        On Error GoTo ErrorHandler
        ' The filter is made of description and pattern pairs joined by "|".
        Const SEP As String = "|"
        Dim strFilter As String
        Dim DefExt As String
        Dim iResponse As Short

        fGetFileNameSave = ""
        DefExt = "txt"
        myComDlgSave.FileName = "*.txt"
        myComDlgSave.DefaultExt = DefExt
        myComDlgSave.Title = "Select the file name for saving!"
        strFilter = "Score data (." & DefExt & ")" & SEP & "*." & DefExt & SEP & "All files (*.*)" & SEP & "*.*"
        myComDlgSave.Filter = strFilter
        myComDlgSave.FilterIndex = 1
        ' From here on, an error jumps to Done and returns the "" already set.
        On Error GoTo Done
        If myComDlgSave.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            fGetFileNameSave = myComDlgSave.FileName
        Else
            fGetFileNameSave = ""
        End If
Done:   Exit Function
' Retry runs the failing statement again. Ignore continues after it.
ErrorHandler: iResponse = MsgBox(Err.Description, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Critical, "JDS informs of error")
        Select Case iResponse
            Case MsgBoxResult.Abort
                Exit Function
            Case MsgBoxResult.Retry
                Resume
            Case MsgBoxResult.Ignore
                Resume Next
        End Select
    End Function

    Private Sub cmdSelectFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectFolder.Click
        Dim sfilepath As String = ""
        Dim ifile As Integer = 0
        Dim sfolder As String = ""
        Dim ilen As Integer = 0
        sfilepath = Application.StartupPath & Me.sFinder
        Debug.WriteLine(sfilepath)
        If System.IO.File.Exists(sfilepath) Then
            ifile = FreeFile()
            ilen = CInt(FileLen(sfilepath))
            ' An empty ini file leaves sfolder as "", so no folder is preselected.
            If ilen > 0 Then
                sfolder = Space(ilen)
                FileOpen(ifile, sfilepath, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
                FileGet(ifile, sfolder, -1, False)
                FileClose()
            End If
        End If
        Debug.WriteLine(sfolder)
        Me.txtPath.Enabled = True
        Me.mydir.Enabled = True
        Me.dlgSelectfolder.Description = "Select starting folder for search. If you click 'Cancel', data comes from an ini-file. Also if you click 'Ok' immediately the same happens. Default folder is: " & sfolder & ". You can select another folder and then click 'OK'."
        Me.dlgSelectfolder.ShowNewFolderButton = False
        Me.dlgSelectfolder.SelectedPath = sfolder
        If dlgSelectfolder.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.sStartFolder = Me.dlgSelectfolder.SelectedPath
            Me.mydir.Path = Me.sStartFolder
            Me.mydir.Update()
            Me.txtPath.Text = Me.sStartFolder
            Me.txtPath.Visible = True
            Me.mydir.Visible = True
            ' Binary mode does not shorten an existing file, so it is deleted first. Otherwise a
            ' shorter path would keep the old path's tail, and the read above takes the whole file
            ' as the path.
            If System.IO.File.Exists(sfilepath) Then Kill(sfilepath)
            ifile = FreeFile()
            sfolder = Me.sStartFolder
            FileOpen(ifile, sfilepath, OpenMode.Binary, OpenAccess.Default)
            FilePut(ifile, sfolder)
            FileClose()
        Else
            ' On Cancel the stored folder is used only if it still exists. Otherwise txtPath stays
            ' hidden and the file search does nothing.
            If System.IO.Directory.Exists(sfolder) Then
                Debug.WriteLine("exists")
                Me.txtPath.Visible = True
                Me.mydir.Visible = True
                Me.mydir.Path = sfolder
                Me.mydir.Refresh()
                Me.txtPath.Text = sfolder
            End If
        End If
        ' These are disabled again so the path changes only through the dialog.
        Me.txtPath.Enabled = False
        Me.mydir.Enabled = False
    End Sub

    Private Sub frmFinderForSpecialFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label5.Text = "Program version: " & Me.ProductVersion & ", Copyright " & My.Application.Info.Copyright
        Dim sdate As String = FileDateTime(Application.ExecutablePath).ToString("d.M.yyyy H:mm:ss")
        Dim sp, sfile As String()
        ' The date part is day.month.year with dots and a space before the time, whatever the
        ' culture. A one-digit day is padded to two digits.
        sp = Split(sdate, " ")
        sfile = Split(sp(0), ".")
        If Len(sfile(0)) = 1 Then sfile(0) = "0" + sfile(0)
        sdate = "File version: " & sfile(2) & "-" & MonthName(CInt(sfile(1)), False).Substring(0, 3).ToUpper & "-" & sfile(0) & "T" & sp(1)
        Me.Label6.Text = sdate
    End Sub
End Class
