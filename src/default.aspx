<%@ Page Language="vb" AutoEventWireup="false" CodeFile="default.aspx.vb" Inherits="admin_hostsoperatingsystems_default" ViewStateEncryptionMode="Always" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
<link href="~/App_Themes/stylesheet-8000.css" rel="stylesheet" type="text/css" />
<link href="~/App_Themes/Menu.Metro.css" rel="stylesheet" type="text/css" />
<script type="text/javascript" src="/App_JScript/jquery-3.3.1.min.js"></script>
<script type="text/javascript" src="/App_JScript/cs_library-8397.min.js"></script>
<title></title>
<asp:Literal ID="litHead" runat="server" />
<telerik:RadCodeBlock runat="server">
<script type="text/javascript" src="<%= Telerik.Web.SkinRegistrar.GetWebResourceUrl(Page, GetType(Telerik.Web.UI.RadGrid), "Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png") %>"></script>
</telerik:RadCodeBlock>
<telerik:RadCodeBlock ID="RadCodeBlock1" runat="server">
<script type="text/javascript" language="javascript">

    function onGridMenuClicked1(sender, eventArgs) {
        var item = eventArgs.get_item();

        // ¿ is used so we can extract multiple values
        // Arg(0) = BadPasswordID

        if (item.get_text() == 'Delete') {
            var alertMessage = "Are you sure you want to delete the selected Host Type - all associated Operating Systems will also be deleted?";
            var proceed = confirm(alertMessage);
            if (!proceed) {
                eventArgs.set_cancel(true);
                sender.findItemByValue("RootMenu").close();
            }
            else
                displayPopupMessage('Host Type Successfully Deleted');
        }
    }
        
    //We have to cancel Ajax if the user clicks on the ExportButton, due to the error below (remember to include the ClientEvents for RadAjaxManager, and the AjaxUpdateControl as well):
    //Sys.WebForms.PageRequestManagerParserErrorException: The message received from the server could not be parsed. Common causes for this error are when the response is modified by calls to Response.Write(), response filters, HttpModules, or server trace is enabled.
    function onRequestStart(sender, args) {

        if (args.get_eventTarget().indexOf("ExportButton") >= 0) {
            args.set_enableAjax(false);
        }

    }

    function GridActionsIndexChanging(sender, eventArgs) {
        var numberRecords = eventArgs.get_item().get_value()

        if (numberRecords == '0') {
            var alertMessage = "Are you sure you want to display All Records - this could cause slow page loading times depending on how many records there are to display?";
            var proceed = confirm(alertMessage);
            if (!proceed)
                eventArgs.set_cancel(true);
        }
    }
</script>
</telerik:RadCodeBlock>
</head>
<body>
    <form id="form1" runat="server">
     <telerik:RadScriptManager ID="RadScriptManager1" AsyncPostBackTimeout="3600" runat="server"></telerik:RadScriptManager>
    <telerik:RadAjaxManager AsyncPostBackTimeout="3600" ID="RadAjaxManager1" runat="server">
        <ClientEvents OnRequestStart="onRequestStart" />
        <AjaxSettings>

            <telerik:AjaxSetting AjaxControlID="RadGrid1">
                <UpdatedControls>
                    <telerik:AjaxUpdatedControl ControlID="RadGrid1" />
                </UpdatedControls>
            </telerik:AjaxSetting>

            <telerik:AjaxSetting AjaxControlID="ExportButton">
                <UpdatedControls>
                    <telerik:AjaxUpdatedControl ControlID="RadGrid1" />
                </UpdatedControls>
            </telerik:AjaxSetting>

        </AjaxSettings>
    </telerik:RadAjaxManager>
    <div id="outerPageContainer" class="outerPageContainer">
        <telerik:RadAjaxPanel ID="MainPanel" runat="server" Width="100%" Height="100%" CssClass="mainPanel">
        <div id="innerPageContainer" class="innerPageContainer" style="overflow: visible;">
            <div id="paddingContainer" class="paddingContainer">
     <div class="title"><asp:Image ID="Image2" runat="server" ImageUrl="~/images/black-hosts-os-16.png" ImageAlign="Baseline" />&nbsp;Host Types & Operating Systems</div> 
    <div class="line" style="width: 270px;"></div> 
    Below are all the Host Types and Operating Systems data types which can be used for any Host records added to Passwordstate.
    <br /><br />

     <table style="border: 0px;">

         <tr>
             <td style="vertical-align: top; height: 30px;"><div class="title">Host Types & Operating Systems</div></td>
         </tr>

         <tr>
             <td style="vertical-align: top;">
                 <telerik:RadGrid AllowPaging="True" AllowSorting="True" PageSize="10" Skin="Metro" ID="RadGrid1" ShowStatusBar="True" AutoGenerateColumns="False" EnableLinqExpressions="false" runat="server" AllowColumnResize="True">
                 <MasterTableView ClientDataKeyNames="HostTypeID,Inbuilt" DataKeyNames="HostTypeID,Inbuilt" PagerStyle-Mode="NextPrev" HierarchyLoadMode="ServerBind">
                            <Columns>

                                <telerik:GridTemplateColumn DataField="HostTypeID" HeaderText="HostTypeID" SortExpression="HostTypeID" UniqueName="HostTypeID" Visible="False" DataType="System.Int16">
                                    <ItemTemplate><%#Eval("HostTypeID")%></ItemTemplate>
                                    <ItemStyle />
                                </telerik:GridTemplateColumn>

                                <telerik:GridTemplateColumn UniqueName="ActionsColumn" HeaderText="Actions" AllowFiltering="False" ItemStyle-Width="60px" HeaderStyle-Width="60px" ItemStyle-HorizontalAlign="Left" HeaderStyle-HorizontalAlign="Center">
                                    <ItemTemplate>
                            <telerik:RadMenu ID="RadMenu1" runat="server" Skin="Metro" ClickToOpen="true" Style="padding-left: 15px; z-index: 10;" OnClientItemClicking="onGridMenuClicked1" BorderColor="Transparent" ForeColor="Transparent" BackColor="Transparent"
                                                 CollapseAnimation-Duration="1" ExpandAnimation-Duration="1" Value="RootMenu" OnItemClick="RadMenu1_ItemClick">
                                                <Items>
                                                    <telerik:RadMenuItem Style="height:18px; margin-top: -2px; cursor: pointer;" ImageUrl="~/images/action3.png" HoveredImageUrl="~/images/action3_hover.png" ExpandedImageUrl="~/images/action3_expanded.png" PostBack="false">
                                                        <GroupSettings OffsetX="1" OffsetY="2" />
                                                        <Items>
                                                            <telerik:RadMenuItem FocusedCssClass="BaseColor" Text="Delete" ImageUrl="~/images/black-delete-16.png" Style="cursor: pointer;"></telerik:RadMenuItem>
                                                        </Items>
                                                    </telerik:RadMenuItem>
                                                </Items>
                                            </telerik:RadMenu>
                                        </ItemTemplate>
                                </telerik:GridTemplateColumn>

                                <telerik:GridTemplateColumn UniqueName="HostType" SortExpression="HostType" DataField="HostType" HeaderText="Host Type" CurrentFilterFunction="Contains" AutoPostBackOnFilter="true" HeaderStyle-HorizontalAlign="Left" ItemStyle-HorizontalAlign="Left">
                                    <ItemTemplate>
                                <%# Iif(HttpUtility.HtmlEncode(DataBinder.Eval(Container.DataItem, "HostType").ToString()) = "", "&nbsp;", HttpUtility.HtmlEncode(Eval("HostType").ToString()))%>
                                </ItemTemplate>
                                </telerik:GridTemplateColumn>

                            </Columns>
                            <NestedViewTemplate>
                            <!-- Don't need to see the following label - it's just there so we can test in the RadGrid1_PreRender method if we need to hide the expansion arrow image if there are no records -->
                            <asp:Label ID="Label1" runat="server" Text='<%# Bind("HostTypeID") %>' Visible="False"></asp:Label>
        
                            <asp:Repeater ID="Repeater1" DataSourceID="SqlDataSource2" runat="server">
                                <ItemTemplate>
             
                                     <div style="padding-left: 83px; padding-bottom: 5px;">
                                         <%# HttpUtility.HtmlEncode(DataBinder.Eval(Container.DataItem, "OperatingSystem")) %> 
                                         <br />
                                    </div>

                              </ItemTemplate>
                            </asp:Repeater>
                        </NestedViewTemplate>
                           <NestedViewSettings DataSourceID="SqlDataSource2">
                           <ParentTableRelation>
                              <telerik:GridRelationFields DetailKeyField="HostTypeID" MasterKeyField="HostTypeID" />
                           </ParentTableRelation>
                        </NestedViewSettings>
                        </MasterTableView>

                    <GroupingSettings CaseSensitive="false" />                   
                    <ClientSettings EnableRowHoverStyle="true" ColumnsReorderMethod="Reorder" AllowColumnsReorder="true" ReorderColumnsOnClient="false" >
                    <Selecting AllowRowSelect="false" />
                        <Resizing AllowColumnResize="true" AllowResizeToFit="True" AllowRowResize="False" ClipCellContentOnResize="False" EnableRealTimeResize="False" ResizeGridOnColumnResize="False" />
                    </ClientSettings>

                    <FilterMenu Skin="Metro" EnableTheming="True">
                        <CollapseAnimation Type="OutQuint" Duration="200"></CollapseAnimation>
                    </FilterMenu>
                    </telerik:RadGrid>
                  <asp:SqlDataSource ID="SqlDataSource2" ProviderName="System.Data.SqlClient" SelectCommand="SELECT OperatingSystems.HostTypeID, OperatingSystems.OperatingSystem FROM [OperatingSystems] INNER JOIN [HostTypes] ON HostTypes.HostTypeID = OperatingSystems.HostTypeID WHERE OperatingSystems.HostTypeID=@HostTypeID ORDER BY OperatingSystems.OperatingSystem" runat="server" ConnectionString="<%$ ConnectionStrings:PasswordstateConnectionString %>">
                      <SelectParameters>
                          <asp:Parameter Name="HostTypeID" />
                      </SelectParameters>
                  </asp:SqlDataSource>

                     <div style="margin-top: 8px;">
                        <asp:LinkButton ID="AddButton1" runat="server" CssClass="stLink" CausesValidation="False">Add Host Type</asp:LinkButton>&nbsp;|&nbsp;
                        <asp:LinkButton ID="ViewOSButton" runat="server" CssClass="stLink" CausesValidation="False">View Operating Systems</asp:LinkButton>&nbsp;|&nbsp;
                        <div id="GridActions" runat="server" style="display:inline;">
                            <telerik:RadComboBox ID="GridActionsComboBox1" Skin="Metro" Width="160" AutoPostBack="true" OnClientSelectedIndexChanging="GridActionsIndexChanging" runat="server">
                                <Items>
                                    <telerik:RadComboBoxItem Text="Grid Layout Actions..." Font-Italic="true" />
                                    <telerik:RadComboBoxItem Text="Save Grid Layout" Value="Save" ImageUrl="/images/black-save-16.png" />
                                    <telerik:RadComboBoxItem Text="Reset to 10 Records" Value="10" ImageUrl="/images/black-bars-10-16.png" />
                                    <telerik:RadComboBoxItem Text="Reset to 20 Records" Value="20" ImageUrl="/images/black-bars-20-16.png" />
                                    <telerik:RadComboBoxItem Text="Reset to 30 Records" Value="30" ImageUrl="/images/black-bars-30-16.png" />
                                    <telerik:RadComboBoxItem Text="Reset to 40 Records" Value="40" ImageUrl="/images/black-bars-40-16.png" />
                                    <telerik:RadComboBoxItem Text="Reset to 50 Records" Value="50" ImageUrl="/images/black-bars-50-16.png" />
                                    <telerik:RadComboBoxItem Text="Reset to All Records" Value="0" ImageUrl="/images/black-bars-all-16.png" />
                                </Items>
                            </telerik:RadComboBox>
                        </div>
                   </div>
             </td>
         </tr>
     </table>
    </div>
    </div>
    </telerik:RadAjaxPanel>
    </div>
    

    </form>
</body>
</html>
