' Stand-in for Telerik.Web.UI's item base class and item collections, written from the page's calls.
' Items are child controls of their owner, so what the page sets on them after they are added (Value,
' Enabled, ToolTip) is kept in view state across postbacks.
Namespace Telerik.Web.UI

    Public Class ControlItem
        Inherits WebControl

        Public Property Text As String = ""
        Public Property ImageUrl As String = ""

        ' An item without a Value has its Text as Value, as a ListItem does.
        Public Property Value As String
            Get
                Return If(CStr(ViewState("Value")), Text)
            End Get
            Set(value As String)
                ViewState("Value") = value
            End Set
        End Property
    End Class

    Public Class ControlItemCollection(Of T As ControlItem)
        Implements IEnumerable(Of T)

        Private ReadOnly owner As Control

        Public Sub New(owner As Control)
            Me.owner = owner
        End Sub

        Public Sub Add(item As T)
            owner.Controls.Add(item)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return owner.Controls.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return DirectCast(owner.Controls(index), T)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return owner.Controls.Cast(Of T)().GetEnumerator()
        End Function

        Private Function GetObjectEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace
