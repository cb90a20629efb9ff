' Admin page that lists host types in a RadGrid, with a per-row menu for deleting a host type and
' links to add a host type or view operating systems. On first load it checks session status,
' injects CSS, applies saved grid settings and redirects users who lack the host types and
' operating systems security-admin role. The grid gets its rows through NeedDataSource.
' ItemDataBound writes each row's HostTypeID into that row's Delete menu item, and
' RadMenu1_ItemClick reads it back. The layout combo box saves paging and layout under the "Hosts"
' key for the session's screen resolution, and a passive node disables all editing.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Telerik.Web.UI
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class admin_hostsoperatingsystems_default
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents litHead As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents RadCodeBlock1 As Global.Telerik.Web.UI.RadCodeBlock
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents RadScriptManager1 As Global.Telerik.Web.UI.RadScriptManager
    Protected WithEvents RadAjaxManager1 As Global.Telerik.Web.UI.RadAjaxManager
    Protected WithEvents Image2 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents RadGrid1 As Global.Telerik.Web.UI.RadGrid
    Protected WithEvents SqlDataSource2 As Global.System.Web.UI.WebControls.SqlDataSource
    Protected WithEvents AddButton1 As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents ViewOSButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents GridActionsComboBox1 As Global.Telerik.Web.UI.RadComboBox
    Protected WithEvents GridActions As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents MainPanel As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property


    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then

            Passwordstate.Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine + Passwordstate.Common.ReturnCSSStyling()

            ' Settings are keyed by the session's screen resolution, so one user can have
            ' different layouts on different displays.
            Passwordstate.GridSetting.LoadGridSettings("Hosts", CStr(Session("ScreenResolution")), RadGrid1)

            ' Redirect with True ends the response, so nothing below runs for a user without this
            ' role.
            If Passwordstate.SecurityAdmin.QueryIfSecurityAdminRole("PS Host Types & Operating Systems") = False Then
                Response.Redirect("/error/nonsecurityadmin.aspx", True)
            End If

            ' On a passive node, adding and layout saving are disabled. Clearing OnClientClick
            ' also removes the client-side script so the link does nothing in the browser.
            If Session("PassiveNode") = True Then
                GridActionsComboBox1.Enabled = False
                AddButton1.Enabled = False
                AddButton1.OnClientClick = Nothing
                AddButton1.CssClass = "stLink_Disabled"
            End If
        End If
    End Sub

    Protected Sub GridActionsComboBox1_SelectedIndexChanged(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs) Handles GridActionsComboBox1.SelectedIndexChanged
        Dim strPageSize As String = GridActionsComboBox1.SelectedValue

        ' A value of "0" turns paging off, and 0 is saved as the page size. "Save" keeps the
        ' current page size (0 while paging is off) and saves the current layout. Any other value
        ' must be a whole number, or CInt throws.
        If strPageSize = "0" Then
            RadGrid1.AllowPaging = False
        Else
            If strPageSize = "Save" Then
                strPageSize = If(RadGrid1.AllowPaging, CStr(RadGrid1.PageSize), "0")
            Else
                RadGrid1.AllowPaging = True
                RadGrid1.PageSize = CInt(strPageSize)
            End If
        End If

        ' The page size is saved as an integer. Picking "25" saves 25, and "Save" with paging off
        ' saves 0.
        Passwordstate.GridSetting.SaveGridSettings("Hosts", CStr(Session("ScreenResolution")), RadGrid1, CInt(strPageSize))

        ' Returning to the first page keeps the current page index valid after the page size
        ' changes or paging is turned off.
        RadGrid1.CurrentPageIndex = 0
        RadGrid1.Rebind()
        ' Resetting the combo box to its prompt item means picking the same action again still
        ' counts as a change and raises this event.
        GridActionsComboBox1.SelectedValue = "Grid Layout Actions..."

        Const cstext As String = "displayPopupMessage('Grid Settings Successfully Saved.');"
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "runJavaScript", cstext, True)
    End Sub

    ''' <summary>
    ''' Value holds the HostTypeID that RadGrid1_ItemDataBound stored. Splitting on ¿ and taking the
    ''' first field turns a value of "7" into rowClicked(0) = "7". Only the Delete item is handled,
    ''' and the grid rebinds afterwards so the removed row is gone.
    ''' </summary>
    Protected Sub RadMenu1_ItemClick(sender As Object, e As RadMenuEventArgs)
        ' The row command to which a word is registered, determines the action to take
        Dim rowClicked() As String
        rowClicked = e.Item.Value.Split("¿"c)
        Dim itemSelected As String = e.Item.Text

        Select Case itemSelected
            Case "Delete"
                Passwordstate.HostType.DeleteHostType(CInt(rowClicked(0)))
                RadGrid1.Rebind()
        End Select
    End Sub

    Protected Sub RadGrid1_ItemDataBound(sender As Object, e As GridItemEventArgs) Handles RadGrid1.ItemDataBound
        If TypeOf e.Item Is GridDataItem Then

            Dim menu1 As RadMenu = CType(e.Item.FindControl("RadMenu1"), RadMenu)
            ' Both keys must be listed in the table's DataKeyNames. A missing key yields Nothing
            ' from the Hashtable, and ToString then throws.
            Dim strHostTypeID As String = DirectCast(e.Item.OwnerTableView.DataKeyValues(e.Item.ItemIndex), Hashtable)("HostTypeID").ToString()
            Dim strInbuilt As String = DirectCast(e.Item.OwnerTableView.DataKeyValues(e.Item.ItemIndex), Hashtable)("Inbuilt").ToString()

            Dim MenuItem As RadMenuItem = menu1.FindItemByText("Delete")
            MenuItem.Value = strHostTypeID

            ' Inbuilt is compared as the Boolean's string form, so only a true value blocks
            ' deletion.
            If strInbuilt = "True" Then
                menu1.FindItemByText("Delete").Enabled = False
                menu1.FindItemByText("Delete").ToolTip = "You cannot delete Inbuilt Host Type records."
            End If

            ' This check runs separately from the Inbuilt check, so a passive node blocks deletion
            ' on every row.
            If Session("PassiveNode") = True Then
                menu1.FindItemByText("Delete").Enabled = False
            End If
        End If
    End Sub

    Protected Sub RadGrid1_PreRender(sender As Object, e As System.EventArgs) Handles RadGrid1.PreRender
        ' loop through all expanded rows
        For Each nestedViewItem As GridNestedViewItem In _
            RadGrid1.MasterTableView.GetItems(GridItemType.NestedView)

            ' find your label in NestedViewTemplate
            Dim nestedLabel As Label = DirectCast(nestedViewItem.FindControl("Label1"), Label)

            ' check if the datasource returned no records for NestedGridView
            If nestedLabel.Text = "" Then
                ' get reference to parent row of the expanded row as
                ' GridTableRow object
                Dim parentItem As GridDataItem = nestedViewItem.ParentItem

                ' access the ExpandColumn table cell and clear the content
                Dim tc As TableCell = parentItem("ExpandColumn")
                ' This runs in PreRender, after binding has filled the nested labels. Removing the
                ' expand control stops users from expanding rows that have nothing to show.
                tc.Controls.Clear()
            End If
        Next
    End Sub

    Protected Sub RadGrid1_NeedDataSource(ByVal source As Object, ByVal e As Telerik.Web.UI.GridNeedDataSourceEventArgs) Handles RadGrid1.NeedDataSource
        ' The grid raises this whenever it needs data, including after each Rebind call above, so
        ' deletions and paging changes reload from QueryHostTypes.
        RadGrid1.DataSource = Passwordstate.HostType.QueryHostTypes(New String() {""})
    End Sub

    Protected Sub AddButton1_Click(sender As Object, e As EventArgs) Handles AddButton1.Click
        ' Navigation needs no state from this page, so a plain redirect is enough.
        Response.Redirect("addhosttype.aspx")
    End Sub

    Protected Sub ViewOSButton_Click(sender As Object, e As EventArgs) Handles ViewOSButton.Click
        Response.Redirect("operatingsystems.aspx")
    End Sub

End Class
