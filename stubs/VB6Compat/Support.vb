' Stand-in for the VB6 compatibility library: the helper functions that the form calls as VB6.Format and VB6.GetItemString.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Public Function Format(ByVal expression As Object, ByVal style As String) As String
            Return Strings.Format(expression, style)
        End Function

        Public Function GetItemString(ByVal listBox As ListBox, ByVal index As Integer) As String
            Return listBox.GetItemText(listBox.Items(index))
        End Function
    End Module

End Namespace
