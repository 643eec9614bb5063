Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' Every test reads the page HTML fetched once by the shared Site fixture, so all tests share one
''' running server and one first load.
''' </summary>
Public Class PageTests
    Implements IClassFixture(Of Site)

    Private ReadOnly Client As Net.Http.HttpClient
    Private ReadOnly Html As String

    Public Sub New(site As Site)
        Client = site.Client
        Html = site.Html
    End Sub

    <Fact>
    Public Sub PageOpensWithTitleAndBothLinks()
        Assert.Matches("Trial has expired[\s\S]+>Request Extension</a>[\s\S]+>Close</a>", Html)
    End Sub

    <Fact>
    Public Sub HeadCarriesStylingOnceOnFirstLoadAndAfterPostback()
        ' Collects each double-underscore hidden field from the first load, with its value, so the
        ' post replays the form as a postback.
        Dim fields = Regex.Matches(Html, "name=""(__\w+)"" id=""\w+"" value=""([^""]*)""").ToDictionary(Function(m) m.Groups(1).Value, Function(m) m.Groups(2).Value)
        Dim postback = Client.PostAsync("trialinformation.aspx", New Net.Http.FormUrlEncodedContent(fields)).Result.Content.ReadAsStringAsync().Result
        For Each page In {Html, postback}
            ' Cuts each page at its head close and requires exactly one matching style block
            ' there, so a postback that repeats it fails.
            Assert.Single(Regex.Matches(page.Remove(page.IndexOf("</head>")), "<style type=""text/css"">body { font-family: Arial; font-size: 12px; }"))
        Next
    End Sub

    <Fact>
    Public Sub EveryFileThePageNamesIsServed()
        Dim files = Regex.Matches(Html, "(?:href|src)=""/?([^""]+\.(?:css|js|png))""")
        ' Expects exactly four css, js or png references; any leading slash is dropped so each
        ' path resolves against the client base address.
        Assert.Equal(4, files.Count)
        For Each file As Match In files
            Client.GetAsync(file.Groups(1).Value).Result.EnsureSuccessStatusCode()
        Next
    End Sub

    <Fact>
    Public Sub LinksAskForExtensionByMailAndCloseTheWindow()
        ' Fakes the browser location and window so node can run the site script, then each onclick
        ' handler in its own wrapped function.
        Dim script = "var location={host:'127.0.0.1:8080'},window={close:()=>console.log('closed')};" & Client.GetStringAsync("App_JScript/cs_library-8136.min.js").Result
        For Each click As Match In Regex.Matches(Html, "onclick=""([^""]*)""")
            script &= ";(function(){" & click.Groups(1).Value & "})()"
        Next
        Dim node = Process.Start(New ProcessStartInfo("node") With {.RedirectStandardInput = True, .RedirectStandardOutput = True})
        node.StandardInput.Write(script & ";console.log(location.href)")
        node.StandardInput.Close()
        ' Handlers run in page order, but location.href prints only at the end, so closed comes
        ' first and the mailto link built from the faked host follows.
        Assert.Equal("closed" & vbLf & "mailto:?subject=Request%20for%20a%20trial%20extension&body=Please%20extend%20the%20trial%20of%20the%20site%20at%20127.0.0.1%3A8080." & vbLf, node.StandardOutput.ReadToEnd())
    End Sub
End Class
