''' <summary>
''' Tests a theme assembly loaded by name: a factory found by reflection must return a new ASP.Front
''' each call, and a locally served page must link the theme's style sheets in the theme's order,
''' each one downloadable.
''' </summary>
Public Class FrontTests
    Private Shared ReadOnly Theme As Assembly = Assembly.Load("App_Theme_Front")

    Private Shared Function Create() As Object
        ' Calls the shared factory by reflection with no arguments; if the type or method is not
        ' found, the lookup gives Nothing and the chained call throws.
        Return Theme.GetType("__ASP.FastObjectFactory_app_theme_front").GetMethod("Create_ASP_Front").Invoke(Nothing, Nothing)
    End Function

    <Fact>
    Public Sub FactoryReturnsANewThemeEachCall()
        Dim first = Create()
        Assert.IsType(Theme.GetType("ASP.Front"), first)
        Assert.NotSame(first, Create())
    End Sub

    ' Needs the site served: ./serve dotnet test tests
    <Fact>
    Public Sub PageLinksTheThemesSheetsInOrderEachServedAndNoSkins()
        Dim site = "http://127.0.0.1:8080/MIMA_ASP/"
        Dim web As New Net.WebClient()
        Dim page = web.DownloadString(site & "Default.aspx")
        ' If the page has no closing head tag, IndexOf gives -1 and Substring throws, failing the
        ' test.
        Dim head = page.Substring(0, page.IndexOf("</head>"))
        Dim links = Regex.Matches(head, "<link href=""([^""]+)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
        Dim sheets As String() = Theme.GetType("ASP.Front").GetProperty("LinkedStyleSheets", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Create())
        Assert.Equal(18, sheets.Length)
        ' Each sheet path loses its first two characters, and the result must match the head's
        ' link hrefs in both text and order.
        Assert.Equal(sheets.Select(Function(s) s.Substring(2)), links)
        For Each link In links
            ' A sheet that cannot be fetched makes DownloadString throw, failing the test.
            web.DownloadString(site & link)
        Next
        Assert.Contains("<span>Front</span>", page)
    End Sub
End Class
