Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FinderForSpecial.frmFinderForSpecialFiles
        End Sub
    End Class
End Namespace
