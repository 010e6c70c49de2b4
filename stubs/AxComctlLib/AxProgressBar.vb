' Stands in for AxComctlLib, the ActiveX wrapper of the Common Controls: AxProgressBar as a WinForms
' ProgressBar with Min and Max, and the NodeClick event argument of the TreeView.
Namespace Global.AxComctlLib

    Public Class AxProgressBar
        Inherits ProgressBar
        Implements ComponentModel.ISupportInitialize

        ' The control's saved ActiveX state from the form's resources; kept, not read.
        Public Property OcxState As AxHost.State

        Public Property Min As Integer
            Get
                Return Minimum
            End Get
            Set(value As Integer)
                Minimum = value
            End Set
        End Property

        Public Property Max As Integer
            Get
                Return Maximum
            End Get
            Set(value As Integer)
                Maximum = value
            End Set
        End Property

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ITreeViewEvents_NodeClickEvent
        Public node As TreeNode

        Public Sub New(node As TreeNode)
            Me.node = node
        End Sub
    End Class

End Namespace
