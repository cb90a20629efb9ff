' Stand-in for Telerik.Web.UI's RadComboBox, written from the page's calls: a drop-down of its items
' that, with AutoPostBack, first calls the OnClientSelectedIndexChanging function (which may cancel the
' choice) and then posts back; the server raises SelectedIndexChanged when the selection changed.
Namespace Telerik.Web.UI

    Public Class RadComboBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Private Const ComboBoxScript As String = "
function radComboBoxChanging(select, handlerName) {
    var option = select.options[select.selectedIndex], cancelled = false;
    var item = { get_text: function () { return option.text; }, get_value: function () { return option.value; } };
    if (handlerName) window[handlerName](select, { get_item: function () { return item; }, set_cancel: function (cancel) { cancelled = cancel; } });
    if (cancelled) select.selectedIndex = select.getAttribute('data-selected');
    return !cancelled;
}"

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Select)
            Items = New RadComboBoxItemCollection(Me)
        End Sub

        Public ReadOnly Property Items As RadComboBoxItemCollection
        Public Property Skin As String
        Public Property AutoPostBack As Boolean
        Public Property OnClientSelectedIndexChanging As String = ""

        Public Event SelectedIndexChanged(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs)

        Private Property SelectedIndex As Integer
            Get
                Return CInt(If(ViewState("SelectedIndex"), 0))
            End Get
            Set(value As Integer)
                ViewState("SelectedIndex") = value
            End Set
        End Property

        Public Property SelectedValue As String
            Get
                Return Items(SelectedIndex).Value
            End Get
            Set(value As String)
                Dim index = IndexOfValue(value)
                If index >= 0 Then SelectedIndex = index
            End Set
        End Property

        Private Function IndexOfValue(value As String) As Integer
            Return Items.ToList().FindIndex(Function(item) item.Value = value)
        End Function

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            Page.ClientScript.RegisterClientScriptBlock(GetType(RadComboBox), "RadComboBox", ComboBoxScript, True)
        End Sub

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "RadComboBox RadComboBox_" & Skin)
            writer.AddAttribute("data-selected", CStr(SelectedIndex))
            If AutoPostBack Then
                ' Here the OnClientSelectedIndexChanging function gets the select element as
                ' sender and an args object with only get_item and set_cancel. Telerik passes its
                ' client RadComboBox object and full cancel event args, so a handler that calls
                ' other client methods fails in this stub.
                writer.AddAttribute(HtmlTextWriterAttribute.Onchange, "if (radComboBoxChanging(this, '" & OnClientSelectedIndexChanging & "')) { " & Page.ClientScript.GetPostBackEventReference(Me, "") & " }")
            End If
            MyBase.AddAttributesToRender(writer)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            For index = 0 To Items.Count - 1
                writer.AddAttribute(HtmlTextWriterAttribute.Value, Items(index).Value)
                If index = SelectedIndex Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                writer.RenderBeginTag(HtmlTextWriterTag.Option)
                writer.WriteEncodedText(Items(index).Text)
                writer.RenderEndTag()
            Next
        End Sub

        Public Function LoadPostData(postDataKey As String, postCollection As Specialized.NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim index = IndexOfValue(postCollection(postDataKey))
            If index < 0 OrElse index = SelectedIndex Then Return False
            SelectedIndex = index
            Return True
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            RaiseEvent SelectedIndexChanged(Me, New RadComboBoxSelectedIndexChangedEventArgs())
        End Sub
    End Class

    Public Class RadComboBoxItem
        Inherits ControlItem
    End Class

    Public Class RadComboBoxItemCollection
        Inherits ControlItemCollection(Of RadComboBoxItem)

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class RadComboBoxSelectedIndexChangedEventArgs
        Inherits EventArgs
    End Class

End Namespace
