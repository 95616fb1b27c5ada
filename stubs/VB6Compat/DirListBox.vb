' Stand-in for the VB6 compatibility library: a list box of the folders under Path.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class DirListBox
        Inherits ListBox

        Private sPath As String

        Public Property Path() As String
            Get
                Return sPath
            End Get
            Set(ByVal value As String)
                sPath = value
                Items.Clear()
                Items.AddRange(System.IO.Directory.GetDirectories(value))
            End Set
        End Property
    End Class

End Namespace
