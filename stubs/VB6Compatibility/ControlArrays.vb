' Stand-in for Microsoft.VisualBasic.Compatibility.VB6, the VB6 upgrade library, which is not to be
' had here: the control arrays (controls addressed by a Short index, their events raised by the array
' with the control as sender) and the item data of list controls. Only the members the project calls.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly controls As New Dictionary(Of Short, T)

        Protected Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Short) As T
            Get
                Return controls(index)
            End Get
        End Property

        Public Sub SetIndex(ByVal control As T, ByVal index As Short)
            controls(index) = control
            HookEvents(control)
        End Sub

        Public Function GetIndex(ByVal control As T) As Short
            Return controls.First(Function(p) p.Value Is control).Key
        End Function

        ''' <summary>
        ''' LabelArray, GroupBoxArray and RadioButtonArray keep this empty body, so those arrays
        ''' raise no events in this stub, and the other two pass on one event each, unlike the VB6
        ''' compatibility library, whose arrays also pass on events such as Click.
        ''' </summary>
        Protected Overridable Sub HookEvents(ByVal control As T)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)
        Public Event CheckStateChanged As EventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub HookEvents(ByVal control As CheckBox)
            AddHandler control.CheckStateChanged, Sub(s, e) RaiseEvent CheckStateChanged(s, e)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)
        Public Event TextChanged As EventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub HookEvents(ByVal control As TextBox)
            AddHandler control.TextChanged, Sub(s, e) RaiseEvent TextChanged(s, e)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits BaseControlArray(Of GroupBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    ''' <summary>VB6's ItemData: a number kept beside each entry of a list control.</summary>
    Public Module Support
        Private ReadOnly itemData As New System.Runtime.CompilerServices.ConditionalWeakTable(Of ListControl, Dictionary(Of Integer, Integer))

        Public Sub SetItemData(ByVal list As ListControl, ByVal index As Integer, ByVal data As Integer)
            itemData.GetOrCreateValue(list)(index) = data
        End Sub

        Public Function GetItemData(ByVal list As ListControl, ByVal index As Integer) As Integer
            Dim data As Integer
            itemData.GetOrCreateValue(list).TryGetValue(index, data)
            Return data
        End Function
    End Module

End Namespace
