' Who may open the page, and what it shows them.
Public Class PageTests
    Implements IClassFixture(Of Site)

    Private ReadOnly site As Site

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub SecurityAdministratorSeesTheHostTypes()
        Dim browser = site.SignIn("alice").Open(Site.PagePath)
        Assert.Equal(200, browser.Status)
        Assert.Contains("&nbsp;Host Types & Operating Systems</div>", browser.Body)
        Assert.Equal({"Database Server", "Firewall", "Hypervisor", "Linux", "Mac", "Mainframe", "Network Device", "Printer", "Storage", "Unix"}, browser.HostTypes())
    End Sub

    <Fact>
    Public Sub RequestWithoutSignedInUserGoesToSignInAndBack()
        Dim browser = New Browser(site).Open(Site.PagePath)
        Assert.Equal(302, browser.Status)
        ' The return address is the page path URL-encoded, with each slash as %2f.
        Assert.Equal("/signin.aspx?ReturnUrl=%2fadmin%2fhostsoperatingsystems%2fdefault.aspx", browser.Location)
        ' Following the redirect with a user added signs in and sends the browser back to the
        ' page.
        Assert.Equal(Site.PagePath, browser.Open(browser.Location & "&user=alice").Location)
    End Sub

    <Fact>
    Public Sub RoleIsCheckedByName()
        ' bob's role name is only the start of Role, and carol has no role row, so both must be
        ' turned away.
        site.Sql("INSERT INTO SecurityAdminRoles VALUES ('bob', 'PS Host Types');")
        For Each userName In {"bob", "carol"}
            Dim browser = site.SignIn(userName, hasRole:=False).Open(Site.PagePath)
            Assert.Equal(302, browser.Status)
            Assert.Equal("/error/nonsecurityadmin.aspx", browser.Location)
        Next
    End Sub

    <Fact>
    Public Sub HeadCarriesTheThemeStyle()
        ' The greedy match runs from the first <head to the last </head>, so the whole head is
        ' searched.
        Dim head = Regex.Match(site.SignIn("alice").Open(Site.PagePath).Body, "<head[\s\S]*</head>").Value
        Assert.Contains("<style type=""text/css"">.BaseColor { background-color: #2d7ab8;", head)
    End Sub

    <Fact>
    Public Sub AddAndViewButtonsOpenTheirPages()
        Dim browser = site.SignIn("alice").Open(Site.PagePath)
        Assert.Equal("/admin/hostsoperatingsystems/addhosttype.aspx", browser.PostBack("AddButton1").Location)
        ' The previous response was the redirect, with no form in its body, so the page is opened
        ' again before the next postback.
        Assert.Equal("/admin/hostsoperatingsystems/operatingsystems.aspx", browser.Open(Site.PagePath).PostBack("ViewOSButton").Location)
    End Sub
End Class
