' Stand-in for Telerik.Web.UI's RadMenu, written from the page's calls: the root item shows as its image
' and opens its child items when clicked; a click on an enabled child item calls the OnClientItemClicking
' function and, unless that cancels it, posts back and raises ItemClick.
Namespace Telerik.Web.UI

    Public Class RadMenu
        Inherits WebControl
        Implements IPostBackEventHandler

        ''' <summary>
        ''' The sender handed to the OnClientItemClicking function has only findItemByValue, and its
        ''' event arguments only get_item and set_cancel, while Telerik's client-side RadMenu and
        ''' its event arguments carry many more members.
        ''' </summary>
        Private Const MenuScript As String = "
function radMenuItem(link) {
    return link && {
        get_text: function () { return link.getAttribute('data-text'); },
        get_value: function () { return link.getAttribute('data-value'); },
        close: function () { var group = link.nextElementSibling; if (group) group.style.display = 'none'; }
    };
}
function radMenuToggle(link) {
    var group = link.nextElementSibling;
    group.style.display = group.style.display == 'none' ? '' : 'none';
}
function radMenuItemClicking(link, handlerName) {
    var menu = link.closest('.RadMenu'), cancelled = false;
    var sender = { findItemByValue: function (value) { return radMenuItem(menu.querySelector('a[data-value=""' + value + '""]')); } };
    if (handlerName) window[handlerName](sender, { get_item: function () { return radMenuItem(link); }, set_cancel: function (cancel) { cancelled = cancel; } });
    return !cancelled;
}"

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
            Items = New RadMenuItemCollection(Me)
        End Sub

        Public ReadOnly Property Items As RadMenuItemCollection
        Public Property Skin As String
        Public Property OnClientItemClicking As String = ""
        ''' <summary>
        ''' ClickToOpen is stored but never read. Here a parent item always opens its children on a
        ''' click, whereas Telerik's RadMenu opens them on hover unless ClickToOpen is true.
        ''' </summary>
        Public Property ClickToOpen As Boolean
        ''' <summary>
        ''' These animation settings are stored and never rendered, like GroupSettings and the
        ''' hovered and expanded images, so groups show and hide at once instead of animating as
        ''' Telerik's menu does.
        ''' </summary>
        Public ReadOnly Property ExpandAnimation As New AnimationSettings()
        Public ReadOnly Property CollapseAnimation As New AnimationSettings()

        Public Event ItemClick(sender As Object, e As RadMenuEventArgs)

        Public Function FindItemByText(text As String) As RadMenuItem
            Return FindItemByText(Items, text)
        End Function

        Private Shared Function FindItemByText(items As RadMenuItemCollection, text As String) As RadMenuItem
            For Each item In items
                If item.Text = text Then Return item
                Dim found = FindItemByText(item.Items, text)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            Page.ClientScript.RegisterClientScriptBlock(GetType(RadMenu), "RadMenu", MenuScript, True)
            Page.ClientScript.GetPostBackEventReference(Me, "")
        End Sub

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "RadMenu RadMenu_" & Skin)
            MyBase.AddAttributesToRender(writer)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            RenderItems(writer, Items, "")
        End Sub

        ' An item's path is its index at each level, joined by ":", so the postback names the clicked item.
        Private Sub RenderItems(writer As HtmlTextWriter, items As RadMenuItemCollection, path As String)
            If path <> "" Then writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none")
            writer.RenderBeginTag(HtmlTextWriterTag.Ul)
            For index = 0 To items.Count - 1
                Dim item = items(index)
                item.Attributes.AddAttributes(writer)
                writer.RenderBeginTag(HtmlTextWriterTag.Li)
                writer.AddAttribute(HtmlTextWriterAttribute.Href, "#")
                writer.AddAttribute("data-text", item.Text)
                writer.AddAttribute("data-value", item.Value)
                If Not item.Enabled Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Class, "rmDisabled")
                    writer.AddAttribute(HtmlTextWriterAttribute.Title, item.ToolTip)
                    writer.AddAttribute(HtmlTextWriterAttribute.Onclick, "return false;")
                ElseIf item.Items.Count > 0 Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Onclick, "radMenuToggle(this); return false;")
                Else
                    Dim postBack = If(item.PostBack, Page.ClientScript.GetPostBackEventReference(Me, path & index), "")
                    writer.AddAttribute(HtmlTextWriterAttribute.Onclick, "if (radMenuItemClicking(this, '" & OnClientItemClicking & "')) { " & postBack & " } return false;")
                End If
                writer.RenderBeginTag(HtmlTextWriterTag.A)
                If item.ImageUrl <> "" Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Src, ResolveClientUrl(item.ImageUrl))
                    writer.AddAttribute(HtmlTextWriterAttribute.Alt, "")
                    writer.RenderBeginTag(HtmlTextWriterTag.Img)
                    writer.RenderEndTag()
                End If
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
                If item.Items.Count > 0 Then RenderItems(writer, item.Items, path & index & ":")
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
        End Sub

        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            Dim item As RadMenuItem = Nothing
            Dim level = Items
            For Each index In eventArgument.Split(":"c)
                item = level(CInt(index))
                level = item.Items
            Next
            RaiseEvent ItemClick(Me, New RadMenuEventArgs(item))
        End Sub
    End Class

    Public Class RadMenuItem
        Inherits ControlItem

        Public Sub New()
            Items = New RadMenuItemCollection(Me)
        End Sub

        Public ReadOnly Property Items As RadMenuItemCollection
        Public ReadOnly Property GroupSettings As New MenuItemGroupSettings()
        Public Property PostBack As Boolean = True
        Public Property FocusedCssClass As String
        Public Property HoveredImageUrl As String
        Public Property ExpandedImageUrl As String
    End Class

    Public Class RadMenuItemCollection
        Inherits ControlItemCollection(Of RadMenuItem)

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class MenuItemGroupSettings
        Public Property OffsetX As Integer
        Public Property OffsetY As Integer
    End Class

    Public Class RadMenuEventArgs
        Inherits EventArgs

        Public Sub New(item As RadMenuItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As RadMenuItem
    End Class

End Namespace
