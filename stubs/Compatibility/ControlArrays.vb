' Stands in for Microsoft's VB6 compatibility library: the control arrays of the designers.

''' <summary>
''' Controls set under an index by the designer and read back through the default Item.
''' </summary>
Public MustInherit Class BaseControlArray(Of T As Control)
    Inherits Component
    Implements ISupportInitialize

    Private ReadOnly controls As New Collections.Generic.Dictionary(Of Short, T)

    Protected Sub New(ByVal Container As IContainer)
        Container.Add(Me)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Public Sub SetIndex(ByVal o As T, ByVal Index As Short)
        controls(Index) = o
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Short) As T
        Get
            Return controls(Index)
        End Get
    End Property
End Class

Public Class CheckBoxArray
    Inherits BaseControlArray(Of CheckBox)
    Public Sub New(ByVal Container As IContainer)
        MyBase.New(Container)
    End Sub
End Class

Public Class ComboBoxArray
    Inherits BaseControlArray(Of ComboBox)
    Public Sub New(ByVal Container As IContainer)
        MyBase.New(Container)
    End Sub
End Class

Public Class LabelArray
    Inherits BaseControlArray(Of Label)
    Public Sub New(ByVal Container As IContainer)
        MyBase.New(Container)
    End Sub
End Class

Public Class TextBoxArray
    Inherits BaseControlArray(Of TextBox)
    Public Sub New(ByVal Container As IContainer)
        MyBase.New(Container)
    End Sub
End Class
