''' <summary>
''' Requests the VB sample's pages from the site that the test command serves at
''' PAGETEMPLATESAMPLEVB_URL, and reads the template around each page's content.
''' </summary>
Public Class SiteTests

    Private Const PipedNavigation As String = "About Us</a>\s*\|\s*<a [^>]*>Products &amp; Services</a>\s*\|\s*<a [^>]*>Our Portfolio</a>\s*\|\s*<a [^>]*>Contact Us</a>"
    Private Const LineBreakNavigation As String = "About Us</a>\s*<br>\s*<a [^>]*>Products &amp; Services</a>\s*<br>\s*<a [^>]*>Our Portfolio</a>\s*<br>\s*<a [^>]*>Contact Us</a>"

    ''' <summary>
    ''' Gets a page of the site and checks that it is one HTML document.
    ''' </summary>
    Private Shared Function GetDocument(ByVal path As String) As String
        Dim html As String
        Using client As New WebClient()
            html = client.DownloadString(Environment.GetEnvironmentVariable("PAGETEMPLATESAMPLEVB_URL") & path)
        End Using
        Assert.StartsWith("<html>", html.Trim())
        Assert.EndsWith("</html>", html.Trim())
        Assert.Equal(html.IndexOf("<html>"), html.LastIndexOf("<html>"))
        Return html
    End Function

    ''' <summary>
    ''' Checks that the parts stand in the page in the order given.
    ''' </summary>
    Private Shared Sub AssertInOrder(ByVal html As String, ByVal ParamArray parts() As String)
        Dim index As Integer = 0
        For Each part As String In parts
            index = html.IndexOf(part, index)
            Assert.True(index >= 0, "Not found in this order: " & part)
            index += part.Length
        Next
    End Sub

    ''' <summary>
    ''' Checks that the division template's controls stand around the page's content, in order.
    ''' </summary>
    Private Shared Sub AssertDivisionTemplateAround(ByVal html As String, ByVal content As String)
        AssertInOrder(html, "<h1>Division</h1>", "<div id=""parentNavigation"">", "GeneralNavigation_lnkAboutUs", "</div>", _
            "<div id=""divisionContent"">", "lblDivNavTitle", "lnkProduct3", content, _
            "lblProductReviews", "<div id=""footer"">Division</div>", "</body>")
    End Sub

    <Fact()> _
    Public Sub DefaultPage_HasTheDivisionTemplateAroundItsLabelAndPipesInTheNavigation()
        Dim html As String = GetDocument("/Default.aspx")

        AssertDivisionTemplateAround(html, "<span id=""lblContentTitle"">")
        Assert.Matches(PipedNavigation, html)
    End Sub

    <Fact()> _
    Public Sub RootPage_HasTheMainTemplateAroundItsContentAndLineBreaksInTheNavigation()
        Dim html As String = GetDocument("/Templates/Root.aspx")

        AssertInOrder(html, "<h1>Page Template Sample</h1>", "<div id=""navigation"">", "GeneralNavigation_lnkAboutUs", "</div>", _
            "<div id=""content"">", "<p>A page in the main template", "</div>", "<div id=""footer"">Page Template Sample</div>")
        Assert.Matches(LineBreakNavigation, html)
    End Sub

    <Fact()> _
    Public Sub DivisionPage_GetsTheDivisionTemplateThroughItsExpression()
        Dim html As String = GetDocument("/Templates/Division.aspx")

        AssertDivisionTemplateAround(html, "<p>A page in the division template")
        Assert.Matches(LineBreakNavigation, html)
    End Sub

End Class
