<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinderForSpecialFiles
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chkIncludeSubfolders As System.Windows.Forms.CheckBox
    Public WithEvents _optSave_2 As System.Windows.Forms.RadioButton
    Public myComDlgSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents _optSave_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optSave_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txtCount As System.Windows.Forms.TextBox
    Public WithEvents _optCaseSensitive_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optCaseSensitive_0 As System.Windows.Forms.RadioButton
    Public WithEvents frCase As System.Windows.Forms.GroupBox
    Public WithEvents txtSearch As System.Windows.Forms.TextBox
    Public WithEvents cmdContents As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents frmSearch As System.Windows.Forms.GroupBox
    Public WithEvents progBar As System.Windows.Forms.ProgressBar
    Public WithEvents lstFound As System.Windows.Forms.ListBox
    Public WithEvents mydir As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Public WithEvents txtSize As System.Windows.Forms.TextBox
    Public WithEvents txtAmount As System.Windows.Forms.TextBox
    Public WithEvents txtPatternA As System.Windows.Forms.TextBox
    Public WithEvents txtPath As System.Windows.Forms.TextBox
    Public WithEvents cmdStartSearch As System.Windows.Forms.Button
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents optCaseSensitive As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents optSave As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinderForSpecialFiles))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkIncludeSubfolders = New System.Windows.Forms.CheckBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.chkCopyMsgBox = New System.Windows.Forms.CheckBox
        Me._optSave_2 = New System.Windows.Forms.RadioButton
        Me.cmdSave = New System.Windows.Forms.Button
        Me._optSave_1 = New System.Windows.Forms.RadioButton
        Me._optSave_0 = New System.Windows.Forms.RadioButton
        Me.myComDlgSave = New System.Windows.Forms.SaveFileDialog
        Me.frmSearch = New System.Windows.Forms.GroupBox
        Me.txtCount = New System.Windows.Forms.TextBox
        Me.frCase = New System.Windows.Forms.GroupBox
        Me._optCaseSensitive_1 = New System.Windows.Forms.RadioButton
        Me._optCaseSensitive_0 = New System.Windows.Forms.RadioButton
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.cmdContents = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me.progBar = New System.Windows.Forms.ProgressBar
        Me.lstFound = New System.Windows.Forms.ListBox
        Me.mydir = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.txtSize = New System.Windows.Forms.TextBox
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.txtPatternA = New System.Windows.Forms.TextBox
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.cmdStartSearch = New System.Windows.Forms.Button
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.optCaseSensitive = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.optSave = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.txtPatternB = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ListBox = New System.Windows.Forms.CheckedListBox
        Me.chkInListbox = New System.Windows.Forms.CheckBox
        Me.LabelArray1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdSelectFolder = New System.Windows.Forms.Button
        Me.dlgSelectfolder = New System.Windows.Forms.FolderBrowserDialog
        Me.Frame1.SuspendLayout()
        Me.frmSearch.SuspendLayout()
        Me.frCase.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseSensitive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelArray1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkIncludeSubfolders
        '
        Me.chkIncludeSubfolders.BackColor = System.Drawing.SystemColors.Control
        Me.chkIncludeSubfolders.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeSubfolders.Checked = True
        Me.chkIncludeSubfolders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeSubfolders.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkIncludeSubfolders.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIncludeSubfolders.Location = New System.Drawing.Point(10, 268)
        Me.chkIncludeSubfolders.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkIncludeSubfolders.Name = "chkIncludeSubfolders"
        Me.chkIncludeSubfolders.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkIncludeSubfolders.Size = New System.Drawing.Size(193, 21)
        Me.chkIncludeSubfolders.TabIndex = 28
        Me.chkIncludeSubfolders.Text = "Include subfolders in search"
        Me.chkIncludeSubfolders.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeSubfolders.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkCopyMsgBox)
        Me.Frame1.Controls.Add(Me._optSave_2)
        Me.Frame1.Controls.Add(Me.cmdSave)
        Me.Frame1.Controls.Add(Me._optSave_1)
        Me.Frame1.Controls.Add(Me._optSave_0)
        Me.Frame1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(219, 16)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(1045, 50)
        Me.Frame1.TabIndex = 23
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Save to file"
        '
        'chkCopyMsgBox
        '
        Me.chkCopyMsgBox.AutoSize = True
        Me.chkCopyMsgBox.Checked = True
        Me.chkCopyMsgBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCopyMsgBox.Location = New System.Drawing.Point(182, 20)
        Me.chkCopyMsgBox.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkCopyMsgBox.Name = "chkCopyMsgBox"
        Me.chkCopyMsgBox.Size = New System.Drawing.Size(110, 14)
        Me.chkCopyMsgBox.TabIndex = 28
        Me.chkCopyMsgBox.Text = "Copy msgbox to clipboard"
        Me.chkCopyMsgBox.UseVisualStyleBackColor = True
        '
        '_optSave_2
        '
        Me._optSave_2.BackColor = System.Drawing.SystemColors.Control
        Me._optSave_2.Checked = True
        Me._optSave_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSave_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSave.SetIndex(Me._optSave_2, CType(2, Short))
        Me._optSave_2.Location = New System.Drawing.Point(794, 24)
        Me._optSave_2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me._optSave_2.Name = "_optSave_2"
        Me._optSave_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSave_2.Size = New System.Drawing.Size(128, 18)
        Me._optSave_2.TabIndex = 27
        Me._optSave_2.TabStop = True
        Me._optSave_2.Text = "No save at all"
        Me._optSave_2.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(9, 15)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(166, 26)
        Me.cmdSave.TabIndex = 26
        Me.cmdSave.Text = "Select file and save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        '_optSave_1
        '
        Me._optSave_1.BackColor = System.Drawing.SystemColors.Control
        Me._optSave_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSave_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSave.SetIndex(Me._optSave_1, CType(1, Short))
        Me._optSave_1.Location = New System.Drawing.Point(529, 23)
        Me._optSave_1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me._optSave_1.Name = "_optSave_1"
        Me._optSave_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSave_1.Size = New System.Drawing.Size(144, 18)
        Me._optSave_1.TabIndex = 25
        Me._optSave_1.TabStop = True
        Me._optSave_1.Text = "Found files with data"
        Me._optSave_1.UseVisualStyleBackColor = False
        '
        '_optSave_0
        '
        Me._optSave_0.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._optSave_0.BackColor = System.Drawing.SystemColors.Control
        Me._optSave_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSave_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSave.SetIndex(Me._optSave_0, CType(0, Short))
        Me._optSave_0.Location = New System.Drawing.Point(344, 23)
        Me._optSave_0.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me._optSave_0.Name = "_optSave_0"
        Me._optSave_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._optSave_0.Size = New System.Drawing.Size(164, 18)
        Me._optSave_0.TabIndex = 24
        Me._optSave_0.TabStop = True
        Me._optSave_0.Text = "Files found with extension"
        Me._optSave_0.UseVisualStyleBackColor = False
        '
        'frmSearch
        '
        Me.frmSearch.BackColor = System.Drawing.SystemColors.Control
        Me.frmSearch.Controls.Add(Me.txtCount)
        Me.frmSearch.Controls.Add(Me.frCase)
        Me.frmSearch.Controls.Add(Me.txtSearch)
        Me.frmSearch.Controls.Add(Me.cmdContents)
        Me.frmSearch.Controls.Add(Me.Label2)
        Me.frmSearch.Controls.Add(Me._Label1_4)
        Me.frmSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.frmSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSearch.Location = New System.Drawing.Point(8, 462)
        Me.frmSearch.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.frmSearch.Name = "frmSearch"
        Me.frmSearch.Padding = New System.Windows.Forms.Padding(0)
        Me.frmSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSearch.Size = New System.Drawing.Size(195, 180)
        Me.frmSearch.TabIndex = 14
        Me.frmSearch.TabStop = False
        Me.frmSearch.Text = "Search for Specific String in Files"
        '
        'txtCount
        '
        Me.txtCount.AcceptsReturn = True
        Me.txtCount.BackColor = System.Drawing.SystemColors.Window
        Me.txtCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCount.Location = New System.Drawing.Point(120, 146)
        Me.txtCount.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtCount.MaxLength = 0
        Me.txtCount.Name = "txtCount"
        Me.txtCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCount.Size = New System.Drawing.Size(48, 20)
        Me.txtCount.TabIndex = 22
        Me.txtCount.Text = "Text1"
        Me.txtCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frCase
        '
        Me.frCase.BackColor = System.Drawing.SystemColors.Control
        Me.frCase.Controls.Add(Me._optCaseSensitive_1)
        Me.frCase.Controls.Add(Me._optCaseSensitive_0)
        Me.frCase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.frCase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frCase.Location = New System.Drawing.Point(15, 49)
        Me.frCase.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.frCase.Name = "frCase"
        Me.frCase.Padding = New System.Windows.Forms.Padding(0)
        Me.frCase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frCase.Size = New System.Drawing.Size(167, 50)
        Me.frCase.TabIndex = 18
        Me.frCase.TabStop = False
        Me.frCase.Text = "Case Sensitive"
        '
        '_optCaseSensitive_1
        '
        Me._optCaseSensitive_1.BackColor = System.Drawing.SystemColors.Control
        Me._optCaseSensitive_1.Checked = True
        Me._optCaseSensitive_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCaseSensitive_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCaseSensitive.SetIndex(Me._optCaseSensitive_1, CType(1, Short))
        Me._optCaseSensitive_1.Location = New System.Drawing.Point(90, 15)
        Me._optCaseSensitive_1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me._optCaseSensitive_1.Name = "_optCaseSensitive_1"
        Me._optCaseSensitive_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCaseSensitive_1.Size = New System.Drawing.Size(40, 18)
        Me._optCaseSensitive_1.TabIndex = 20
        Me._optCaseSensitive_1.TabStop = True
        Me._optCaseSensitive_1.Text = "No"
        Me._optCaseSensitive_1.UseVisualStyleBackColor = False
        '
        '_optCaseSensitive_0
        '
        Me._optCaseSensitive_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCaseSensitive_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCaseSensitive_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCaseSensitive.SetIndex(Me._optCaseSensitive_0, CType(0, Short))
        Me._optCaseSensitive_0.Location = New System.Drawing.Point(10, 16)
        Me._optCaseSensitive_0.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me._optCaseSensitive_0.Name = "_optCaseSensitive_0"
        Me._optCaseSensitive_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCaseSensitive_0.Size = New System.Drawing.Size(44, 18)
        Me._optCaseSensitive_0.TabIndex = 19
        Me._optCaseSensitive_0.TabStop = True
        Me._optCaseSensitive_0.Text = "Yes"
        Me._optCaseSensitive_0.UseVisualStyleBackColor = False
        '
        'txtSearch
        '
        Me.txtSearch.AcceptsReturn = True
        Me.txtSearch.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch.Location = New System.Drawing.Point(74, 26)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtSearch.MaxLength = 0
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch.Size = New System.Drawing.Size(109, 20)
        Me.txtSearch.TabIndex = 16
        Me.txtSearch.Text = "to search for"
        Me.txtSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdContents
        '
        Me.cmdContents.BackColor = System.Drawing.SystemColors.Control
        Me.cmdContents.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdContents.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdContents.Location = New System.Drawing.Point(15, 106)
        Me.cmdContents.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmdContents.Name = "cmdContents"
        Me.cmdContents.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdContents.Size = New System.Drawing.Size(167, 26)
        Me.cmdContents.TabIndex = 15
        Me.cmdContents.Text = "Start search for file contents"
        Me.cmdContents.UseVisualStyleBackColor = True
        Me.cmdContents.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(15, 146)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(92, 18)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Files Count"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(15, 24)
        Me._Label1_4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(39, 18)
        Me._Label1_4.TabIndex = 17
        Me._Label1_4.Text = "String:"
        Me._Label1_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'progBar
        '
        Me.progBar.Location = New System.Drawing.Point(8, 648)
        Me.progBar.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(195, 12)
        Me.progBar.TabIndex = 13
        '
        'lstFound
        '
        Me.lstFound.BackColor = System.Drawing.SystemColors.Window
        Me.lstFound.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFound.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstFound.HorizontalScrollbar = True
        Me.lstFound.Location = New System.Drawing.Point(747, 83)
        Me.lstFound.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.lstFound.Name = "lstFound"
        Me.lstFound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstFound.Size = New System.Drawing.Size(517, 511)
        Me.lstFound.TabIndex = 12
        '
        'mydir
        '
        Me.mydir.BackColor = System.Drawing.SystemColors.Window
        Me.mydir.Cursor = System.Windows.Forms.Cursors.Default
        Me.mydir.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mydir.FormattingEnabled = True
        Me.mydir.IntegralHeight = False
        Me.mydir.Location = New System.Drawing.Point(8, 67)
        Me.mydir.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.mydir.Name = "mydir"
        Me.mydir.Size = New System.Drawing.Size(196, 175)
        Me.mydir.TabIndex = 10
        Me.mydir.Visible = False
        '
        'txtSize
        '
        Me.txtSize.AcceptsReturn = True
        Me.txtSize.BackColor = System.Drawing.SystemColors.Window
        Me.txtSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSize.Location = New System.Drawing.Point(8, 407)
        Me.txtSize.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtSize.MaxLength = 0
        Me.txtSize.Multiline = True
        Me.txtSize.Name = "txtSize"
        Me.txtSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSize.Size = New System.Drawing.Size(196, 51)
        Me.txtSize.TabIndex = 4
        Me.txtSize.Text = "Here comes info about total file size" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtAmount
        '
        Me.txtAmount.AcceptsReturn = True
        Me.txtAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmount.Location = New System.Drawing.Point(8, 384)
        Me.txtAmount.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtAmount.MaxLength = 0
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmount.Size = New System.Drawing.Size(196, 20)
        Me.txtAmount.TabIndex = 3
        Me.txtAmount.Text = "Here comes file count"
        '
        'txtPatternA
        '
        Me.txtPatternA.AcceptsReturn = True
        Me.txtPatternA.BackColor = System.Drawing.SystemColors.Window
        Me.txtPatternA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPatternA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPatternA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPatternA.Location = New System.Drawing.Point(89, 327)
        Me.txtPatternA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtPatternA.MaxLength = 0
        Me.txtPatternA.Name = "txtPatternA"
        Me.txtPatternA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPatternA.Size = New System.Drawing.Size(55, 23)
        Me.txtPatternA.TabIndex = 2
        Me.txtPatternA.Text = "*.vb"
        Me.txtPatternA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPath
        '
        Me.txtPath.AcceptsReturn = True
        Me.txtPath.BackColor = System.Drawing.SystemColors.Window
        Me.txtPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPath.Location = New System.Drawing.Point(44, 245)
        Me.txtPath.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtPath.MaxLength = 0
        Me.txtPath.Name = "txtPath"
        Me.txtPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPath.Size = New System.Drawing.Size(159, 20)
        Me.txtPath.TabIndex = 1
        Me.txtPath.Text = "H:\"
        Me.txtPath.Visible = False
        '
        'cmdStartSearch
        '
        Me.cmdStartSearch.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStartSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStartSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStartSearch.Location = New System.Drawing.Point(8, 353)
        Me.cmdStartSearch.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmdStartSearch.Name = "cmdStartSearch"
        Me.cmdStartSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStartSearch.Size = New System.Drawing.Size(195, 26)
        Me.cmdStartSearch.TabIndex = 0
        Me.cmdStartSearch.Text = "Start file search for file names"
        Me.cmdStartSearch.UseVisualStyleBackColor = True
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(760, 67)
        Me._Label1_3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(164, 18)
        Me._Label1_3.TabIndex = 9
        Me._Label1_3.Text = "Files containing searched data"
        Me._Label1_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(217, 67)
        Me._Label1_2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(64, 18)
        Me._Label1_2.TabIndex = 8
        Me._Label1_2.Text = "Files found"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(9, 328)
        Me._Label1_1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(76, 18)
        Me._Label1_1.TabIndex = 6
        Me._Label1_1.Text = "File pattern(s)"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(8, 245)
        Me._Label1_0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(41, 18)
        Me._Label1_0.TabIndex = 5
        Me._Label1_0.Text = "Path"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPatternB
        '
        Me.txtPatternB.AcceptsReturn = True
        Me.txtPatternB.BackColor = System.Drawing.SystemColors.Window
        Me.txtPatternB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPatternB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPatternB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPatternB.Location = New System.Drawing.Point(148, 327)
        Me.txtPatternB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtPatternB.MaxLength = 0
        Me.txtPatternB.Name = "txtPatternB"
        Me.txtPatternB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPatternB.Size = New System.Drawing.Size(56, 23)
        Me.txtPatternB.TabIndex = 29
        Me.txtPatternB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(363, 67)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(372, 18)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Select the files for which searching is done"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(996, 67)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(245, 18)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Click file name to view contents"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListBox
        '
        Me.ListBox.FormattingEnabled = True
        Me.ListBox.HorizontalScrollbar = True
        Me.ListBox.Location = New System.Drawing.Point(219, 87)
        Me.ListBox.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ListBox.Name = "ListBox"
        Me.ListBox.Size = New System.Drawing.Size(517, 559)
        Me.ListBox.TabIndex = 32
        '
        'chkInListbox
        '
        Me.chkInListbox.BackColor = System.Drawing.SystemColors.Control
        Me.chkInListbox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInListbox.Checked = True
        Me.chkInListbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInListbox.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkInListbox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInListbox.Location = New System.Drawing.Point(10, 294)
        Me.chkInListbox.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkInListbox.Name = "chkInListbox"
        Me.chkInListbox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkInListbox.Size = New System.Drawing.Size(193, 21)
        Me.chkInListbox.TabIndex = 33
        Me.chkInListbox.Text = "Select all files in listbox"
        Me.chkInListbox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInListbox.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(750, 613)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(146, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Copyright John Sample 2011"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(750, 643)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Visual Basic .bas files"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(750, 629)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(424, 13)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "This program was designed, because Windows search did not look into Visual Basic " & _
            "files"
        '
        'cmdSelectFolder
        '
        Me.cmdSelectFolder.Location = New System.Drawing.Point(7, 32)
        Me.cmdSelectFolder.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmdSelectFolder.Name = "cmdSelectFolder"
        Me.cmdSelectFolder.Size = New System.Drawing.Size(195, 24)
        Me.cmdSelectFolder.TabIndex = 37
        Me.cmdSelectFolder.Text = "Select Folder"
        Me.cmdSelectFolder.UseVisualStyleBackColor = True
        '
        'frmFinderForSpecialFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(963, 599)
        Me.Controls.Add(Me.cmdSelectFolder)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkInListbox)
        Me.Controls.Add(Me.ListBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPatternB)
        Me.Controls.Add(Me.chkIncludeSubfolders)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.frmSearch)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.lstFound)
        Me.Controls.Add(Me.mydir)
        Me.Controls.Add(Me.txtSize)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.txtPatternA)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.cmdStartSearch)
        Me.Controls.Add(Me._Label1_3)
        Me.Controls.Add(Me._Label1_2)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(5, 38)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "frmFinderForSpecialFiles"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Finder for Special Files"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.frmSearch.ResumeLayout(False)
        Me.frmSearch.PerformLayout()
        Me.frCase.ResumeLayout(False)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseSensitive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelArray1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtPatternB As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ListBox As System.Windows.Forms.CheckedListBox
    Public WithEvents chkInListbox As System.Windows.Forms.CheckBox
    Friend WithEvents LabelArray1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdSelectFolder As System.Windows.Forms.Button
    Friend WithEvents dlgSelectfolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkCopyMsgBox As System.Windows.Forms.CheckBox
End Class
