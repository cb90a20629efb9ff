' Serves a copy of site/ with a fresh database of its own through the start command, on a free
' loopback port, until the tests that share it are done.
Public Class Site
    Implements IDisposable

    Public Const PagePath As String = "/admin/hostsoperatingsystems/default.aspx"
    Public Const Role As String = "PS Host Types & Operating Systems"

    ''' <summary>
    ''' Each Site gets a new folder, so fixtures running side by side share neither files nor a
    ''' database.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "site-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly server As Process
    Public ReadOnly Url As String

    Public Sub New()
        Me.New(False)
    End Sub

    Protected Sub New(passiveNode As Boolean)
        Dim repo = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test binaries to the first folder holding a file named start.
        ' BaseDirectory ends in a separator, and GetDirectoryName of '/a/b/' gives '/a/b', so the
        ' slash is trimmed first or the loop would not move up.
        Do Until File.Exists(Path.Combine(repo, "start"))
            repo = Path.GetDirectoryName(repo.TrimEnd("/"c))
        Loop
        Dim siteFolder = Path.Combine(repo, "site")
        ' Any path containing App_Data is skipped, so no database file is copied from site/.
        For Each file In Directory.GetFiles(siteFolder, "*", SearchOption.AllDirectories).Where(Function(f) Not f.Contains("App_Data"))
            Dim target = root & file.Substring(siteFolder.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            IO.File.Copy(file, target)
        Next
        If passiveNode Then
            Dim config = Path.Combine(root, "web.config")
            ' This works only if web.config holds exactly that text; otherwise Replace changes
            ' nothing and the site stays active.
            IO.File.WriteAllText(config, IO.File.ReadAllText(config).Replace("key=""PassiveNode"" value=""False""", "key=""PassiveNode"" value=""True"""))
        End If

        ' Port 0 lets the system pick a free port, and the listener is stopped at once so the
        ' server can bind it.
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = DirectCast(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Url = "http://127.0.0.1:" & port
        server = Process.Start(New ProcessStartInfo("bash", "start " & port & " " & root) With {.WorkingDirectory = repo, .UseShellExecute = False, .RedirectStandardOutput = True})

        Dim started = DateTime.Now
        ' Polls every half second for at most 90 seconds. If the server never answers, the
        ' constructor still returns and every later Open reports Status 0.
        Do
            Threading.Thread.Sleep(500)
            If New Browser(Me).Open("/signin.aspx").Status = 200 Then Exit Do
        Loop Until DateTime.Now - started > TimeSpan.FromSeconds(90)
    End Sub

    ' Runs SQL on the site's database and returns what sqlite3 prints.
    Public Function Sql(statement As String) As String
        Dim sqlite = Process.Start(New ProcessStartInfo("sqlite3", Path.Combine(root, "App_Data", "site.db")) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        sqlite.StandardInput.WriteLine(statement)
        sqlite.StandardInput.Close()
        ' sqlite3 reads the statement until stdin is closed. Its output is read to the end before
        ' waiting, one row per line with columns joined by |, and trimmed, so a count comes back
        ' as "20".
        Dim output = sqlite.StandardOutput.ReadToEnd().Trim()
        sqlite.WaitForExit()
        Return output
    End Function

    ' A browser signed in as userName, who holds the role when hasRole is set.
    Public Function SignIn(userName As String, Optional hasRole As Boolean = True) As Browser
        ' Signing the same user in again skips the insert wherever the table rejects a duplicate
        ' row.
        If hasRole Then Sql("INSERT OR IGNORE INTO SecurityAdminRoles VALUES ('" & userName & "', '" & Role & "');")
        Return New Browser(Me).Open("/signin.aspx?user=" & userName)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' kill sends SIGTERM to the bash process started above, and the folder is deleted only
        ' after waiting up to ten seconds.
        Process.Start("kill", "-TERM " & server.Id).WaitForExit()
        server.WaitForExit(10000)
        Directory.Delete(root, True)
    End Sub
End Class

''' <summary>
''' This is a separate fixture type, so xUnit builds a distinct site with the passive-node setting
''' for the tests that ask for it.
''' </summary>
Public Class PassiveNodeSite
    Inherits Site

    Public Sub New()
        MyBase.New(True)
    End Sub
End Class

' Requests the site's pages as a browser does: it keeps its cookies and, for a postback, posts the
' form's hidden fields and the combo box's choice back.
Public Class Browser
    Private ReadOnly site As Site
    ''' <summary>
    ''' One cookie jar serves all requests, so whatever the sign-in sets goes with every later Open.
    ''' </summary>
    Private ReadOnly cookies As New CookieContainer()
    ''' <summary>
    ''' These describe the last response and are overwritten by each Open that gets one.
    ''' </summary>
    Public Status As Integer
    Public Location As String
    Public Body As String

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    Public Function Open(path As String, Optional form As String = Nothing) As Browser
        Dim request = DirectCast(WebRequest.Create(site.Url & path), HttpWebRequest)
        request.CookieContainer = cookies
        ' Redirects are not followed, so tests see the 302 and its Location.
        request.AllowAutoRedirect = False
        If form IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            Using writer As New StreamWriter(request.GetRequestStream())
                writer.Write(form)
            End Using
        End If
        Dim response As HttpWebResponse
        Try
            response = DirectCast(request.GetResponse(), HttpWebResponse)
        Catch e As WebException When e.Response IsNot Nothing
            response = DirectCast(e.Response, HttpWebResponse)
        Catch e As WebException
            ' No response at all, as when nothing is listening yet, gives Status 0 and leaves
            ' Location and Body from the previous request.
            Status = 0
            Return Me
        End Try
        Using response
            Status = CInt(response.StatusCode)
            Location = response.Headers("Location")
            Body = New StreamReader(response.GetResponseStream()).ReadToEnd()
        End Using
        Return Me
    End Function

    ' Posts the page back as __doPostBack(target, argument) does; comboValue is the combo box's choice.
    Public Function PostBack(target As String, Optional argument As String = "", Optional comboValue As String = Nothing) As Browser
        Dim fields As New Dictionary(Of String, String)
        ' Only hidden inputs written with type, name, id and value in that order are found, and
        ' their values are HTML-decoded.
        For Each field As Match In Regex.Matches(Body, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            fields(field.Groups(1).Value) = WebUtility.HtmlDecode(field.Groups(2).Value)
        Next
        Dim combo = Regex.Match(Body, "<select name=""(\w+)""([^>]*)>[\s\S]*?<option value=""([^""]*)"" selected")
        ' A disabled select is left out, as a browser posts no disabled control; otherwise
        ' comboValue, or else the selected option, is sent.
        If Not combo.Groups(2).Value.Contains("disabled") Then fields(combo.Groups(1).Value) = If(comboValue, combo.Groups(3).Value)
        fields("__EVENTTARGET") = target
        fields("__EVENTARGUMENT") = argument
        ' Always posts to PagePath, as URL-encoded key=value pairs joined by &.
        Return Open(Site.PagePath, String.Join("&", fields.Select(Function(f) WebUtility.UrlEncode(f.Key) & "=" & WebUtility.UrlEncode(f.Value))))
    End Function

    ' The host types of the grid's rows, in their order.
    Public Function HostTypes() As List(Of String)
        ' For each grid row, takes the trimmed text of the left-aligned cell that closes the row.
        Return Regex.Matches(Body, "<tr id=""RadGrid1_Item\d+""[\s\S]*?<td align=""left"">\s*([^<]*?)\s*</td>\s*</tr>").Cast(Of Match)().Select(Function(row) row.Groups(1).Value).ToList()
    End Function

    ' The operating systems that the expanded row's nested view lists.
    Public Function OperatingSystems(itemIndex As Integer) As List(Of String)
        ' An unexpanded row has no nested view, so this match is empty and so is the list.
        Dim nestedView = Regex.Match(Body, "<tr id=""RadGrid1_NestedView" & itemIndex & """[\s\S]*?</tr>").Value
        Return Regex.Matches(nestedView, "<div style=""padding-left: 83px; padding-bottom: 5px;"">\s*(.*?)\s*<br />").Cast(Of Match)().Select(Function(os) os.Groups(1).Value).ToList()
    End Function

    ' The Delete item of the row's menu.
    Public Function DeleteItem(itemIndex As Integer) As String
        ' Returns the markup from the row's menu div through the Delete anchor's opening tag, so
        ' its class, title and onclick can be checked.
        Return Regex.Match(Body, "<div class=""RadMenu[^""]*"" id=""RadGrid1_Item" & itemIndex & "_RadMenu1[\s\S]*?<a [^>]*data-text=""Delete""[^>]*>").Value
    End Function
End Class
