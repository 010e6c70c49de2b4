' Stands in for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (ButtonArray, LabelArray,
' PictureBoxArray, PanelArray, RadioButtonArray): the designers fill them with SetIndex, the code reads
' them by index, and ButtonArray raises the Click of its buttons.

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' Unlike the library's control arrays, this stub has no Count, LBound, UBound or GetIndex; it
    ''' offers only SetIndex and the indexer.
    ''' </summary>
    Public Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly controls As New Dictionary(Of Short, T)

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetIndex(control As T, index As Short)
            controls(index) = control
        End Sub

        Default Public ReadOnly Property Item(index As Short) As T
            Get
                Return controls(index)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)
        Public Event Click As EventHandler

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        ''' <summary>
        ''' Only Click is relayed, while the library's ButtonArray also raises events such as
        ''' MouseDown and KeyPress.
        ''' </summary>
        Public Shadows Sub SetIndex(control As Button, index As Short)
            MyBase.SetIndex(control, index)
            AddHandler control.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class PictureBoxArray
        Inherits BaseControlArray(Of PictureBox)
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class PanelArray
        Inherits BaseControlArray(Of Panel)
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace
