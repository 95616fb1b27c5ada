' Stand-in for the VB6 compatibility library: the control arrays that the form's designer code makes.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class ControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Protected ReadOnly Controls As New Dictionary(Of Short, T)

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal control As T, ByVal index As Short)
            Controls(index) = control
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' EndInit does nothing in this stub, unlike the VB6 compatibility library, whose EndInit
        ''' hooks the array's events to its controls.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelArray
        Inherits ControlArray(Of Label)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits ControlArray(Of RadioButton)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Short) As RadioButton
            Get
                Return Controls(index)
            End Get
        End Property
    End Class

End Namespace
