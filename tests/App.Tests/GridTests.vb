' The grid's sorting, paging and nested views, and the combo box's postback.
Public Class GridTests
    Implements IClassFixture(Of Site)

    Private ReadOnly site As Site

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub SortsByHostTypeBothWays()
        Dim ascending = {"Database Server", "Firewall", "Hypervisor", "Linux", "Mac", "Mainframe", "Network Device", "Printer", "Storage", "Unix"}
        Dim browser = site.SignIn("alice").Open(Site.PagePath)
        ' Each SortHostType postback moves the sort one step on from the state the previous page
        ' carried, so the three calls must run on one browser in this order.
        Assert.Equal(ascending, browser.PostBack("RadGrid1$SortHostType").HostTypes())
        Assert.Equal({"Wireless Access Point", "Windows", "Unix", "Storage", "Printer", "Network Device", "Mainframe", "Mac", "Linux", "Hypervisor"}, browser.PostBack("RadGrid1$SortHostType").HostTypes())
        ' This list is also the page's default order, so the check holds whether the third click
        ' sorts ascending again or clears the sort.
        Assert.Equal(ascending, browser.PostBack("RadGrid1$SortHostType").HostTypes())
    End Sub

    <Fact>
    Public Sub PagingStopsAtTheLastPage()
        ' This class's fixture holds twelve host types, so with ten per page, page 2 holds two.
        Dim browser = site.SignIn("alice").Open(Site.PagePath).PostBack("RadGrid1$NextPage")
        Assert.Equal({"Windows", "Wireless Access Point"}, browser.HostTypes())
        Assert.Contains("Page 2 of 2", browser.Body)
        Assert.DoesNotContain("RadGrid1$NextPage", browser.Body)
        Assert.Equal("Database Server", browser.PostBack("RadGrid1$PrevPage").HostTypes().First())
    End Sub

    <Fact>
    Public Sub NestedViewListsOnlyItsOwnHostTypesOperatingSystems()
        Dim browser = site.SignIn("lee").Open(Site.PagePath).PostBack("RadGrid1$Item0$Expand").PostBack("RadGrid1$Item1$Expand")
        Assert.Equal({"Microsoft SQL Server", "PostgreSQL"}, browser.OperatingSystems(0))
        Assert.Equal({"FortiOS", "PAN-OS"}, browser.OperatingSystems(1))
        ' Row 2 was never expanded, so it has no nested view and the list is empty.
        Assert.Empty(browser.OperatingSystems(2))
        browser.PostBack("GridActionsComboBox1", comboValue:="20")
        Assert.Equal({"Microsoft SQL Server", "PostgreSQL"}, browser.OperatingSystems(0))
        ' Expand on a row that is already open closes it, while row 1 stays open across both
        ' postbacks.
        browser.PostBack("RadGrid1$Item0$Expand")
        Assert.Empty(browser.OperatingSystems(0))
        Assert.Equal({"FortiOS", "PAN-OS"}, browser.OperatingSystems(1))
    End Sub

    <Fact>
    Public Sub ComboBoxRaisesSelectedIndexChangedOnlyWhenItsSelectionChanged()
        Const saved As String = "displayPopupMessage('Grid Settings Successfully Saved.');"
        Dim browser = site.SignIn("kim").Open(Site.PagePath)
        Assert.Contains(saved, browser.PostBack("GridActionsComboBox1", comboValue:="30").Body)
        ' With no comboValue, PostBack sends the option the page shows as selected, which is 30
        ' after the last postback, so the selection is unchanged.
        Assert.DoesNotContain(saved, browser.PostBack("GridActionsComboBox1").Body)
    End Sub
End Class
