' A site that runs as the passive node of a pair shows the page read-only.
Public Class PassiveNodeTests
    Implements IClassFixture(Of PassiveNodeSite)

    Private ReadOnly site As Site

    Public Sub New(site As PassiveNodeSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub PassiveNodeDisablesAddGridActionsAndEveryDelete()
        Dim browser = site.SignIn("alice").Open(Site.PagePath)
        Assert.Matches("<a id=""AddButton1"" class=""[^""]*stLink_Disabled"">", browser.Body)
        Assert.Matches("<select name=""GridActionsComboBox1""[^>]* disabled=""disabled""", browser.Body)
        Assert.All(Enumerable.Range(0, 10), Sub(index) Assert.Contains("rmDisabled", browser.DeleteItem(index)))
    End Sub
End Class
