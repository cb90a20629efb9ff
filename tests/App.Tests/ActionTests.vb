' The row menu's Delete and the Grid Layout Actions, which change what is stored.
Public Class ActionTests
    Implements IClassFixture(Of Site)

    Private ReadOnly site As Site

    ' Ten more host types, after the built-in ones by name, give the grid three pages of ten.
    Public Sub New(site As Site)
        Me.site = site
        ' xUnit builds a new ActionTests for each test, so this runs before every one, and OR
        ' IGNORE keeps the rows from being added again. For i = 1 the row is (101, 'Zone 01', 0);
        ' the zero padding keeps 'Zone 10' after 'Zone 09' in a text sort.
        site.Sql("INSERT OR IGNORE INTO HostTypes (HostTypeID, HostType, Inbuilt) VALUES " &
                 String.Join(", ", Enumerable.Range(1, 10).Select(Function(i) "(" & (100 + i) & ", 'Zone " & i.ToString("00") & "', 0)")) & ";")
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheHostTypeOfItsRowAndItsOperatingSystemsOnly()
        ' Each test class gets its own Site from xUnit, so this delete changes only what later
        ' tests in this class see.
        Dim browser = site.SignIn("erin").Open(Site.PagePath).PostBack("RadGrid1$NextPage")
        Assert.Equal({"Windows", "Wireless Access Point", "Zone 01"}, browser.HostTypes().Take(3))
        Assert.Contains("class=""rmDisabled"" title=""You cannot delete Inbuilt Host Type records.""", browser.DeleteItem(0))
        Assert.DoesNotContain("rmDisabled", browser.DeleteItem(1))
        ' The argument 0:0 is the item path RadMenu renders into the postback: the first root
        ' item, then its first child, which this test treats as Delete.
        browser.PostBack("RadGrid1$Item1$RadMenu1", "0:0")
        ' Every row after the deleted one moves up, so Zone 02 now takes the third place on page
        ' 2.
        Assert.Equal({"Windows", "Zone 01", "Zone 02"}, browser.HostTypes().Take(3))
        Assert.Equal("0", site.Sql("SELECT COUNT(*) FROM OperatingSystems WHERE HostTypeID = 12;"))
        Assert.Equal("20", site.Sql("SELECT COUNT(*) FROM OperatingSystems;"))
    End Sub

    <Fact>
    Public Sub ResetTo20RecordsIsKeptForThatUserOnly()
        Dim frank = site.SignIn("frank").Open(Site.PagePath).PostBack("GridActionsComboBox1", comboValue:="20")
        Assert.Equal(20, frank.HostTypes().Count)
        ' A fresh GET carries no postback state and still shows 20 rows, so the choice was stored
        ' rather than carried in the form.
        Assert.Equal(20, frank.Open(Site.PagePath).HostTypes().Count)
        Assert.Equal(10, site.SignIn("grace").Open(Site.PagePath).HostTypes().Count)
    End Sub

    <Fact>
    Public Sub ResetToAllRecordsShowsEveryRowWithoutAPager()
        Dim browser = site.SignIn("ivan").Open(Site.PagePath).PostBack("GridActionsComboBox1", comboValue:="0")
        Assert.Equal(site.Sql("SELECT COUNT(*) FROM HostTypes;"), CStr(browser.HostTypes().Count))
        Assert.DoesNotContain("rgPager", browser.Body)
    End Sub

    <Fact>
    Public Sub SaveGridLayoutKeepsThePageSize()
        Dim browser = site.SignIn("judy").Open(Site.PagePath).PostBack("GridActionsComboBox1", comboValue:="20").PostBack("GridActionsComboBox1", comboValue:="Save")
        Assert.Equal(20, browser.HostTypes().Count)
        Assert.Equal("20", site.Sql("SELECT PageSize FROM GridSettings WHERE UserName = 'judy';"))
        browser.PostBack("GridActionsComboBox1", comboValue:="0").PostBack("GridActionsComboBox1", comboValue:="Save")
        Assert.Equal("0", site.Sql("SELECT PageSize FROM GridSettings WHERE UserName = 'judy';"))
    End Sub

    <Fact>
    Public Sub PageSizeSettingIsKeptPerGridAndScreenResolution()
        ' Values follow the table's column order. Neither row applies here: one is for another
        ' grid and the other is for a resolution this request doesn't match, so the default of ten
        ' stays.
        site.Sql("INSERT INTO GridSettings VALUES ('heidi', 'Other', '', 30), ('heidi', 'Hosts', '1920x1080', 40);")
        Assert.Equal(10, site.SignIn("heidi").Open(Site.PagePath).HostTypes().Count)
        site.Sql("INSERT INTO GridSettings VALUES ('heidi', 'Hosts', '', 15);")
        Assert.Equal(15, site.SignIn("heidi").Open(Site.PagePath).HostTypes().Count)
    End Sub
End Class
