' Each job of the print control, read off the example site as its host serves it on 127.0.0.1:8080.
Public Class PrintControlTests

    Private Const Site As String = "http://127.0.0.1:8080/"

    Private Shared Function Fetch(page As String) As String
        Using client As New WebClient()
            Return client.DownloadString(Site & page)
        End Using
    End Function

    ' The client ID that the registered printGridContent() looks up; it must be the id of a grid's table.
    Private Shared Sub AssertPrintsTable(html As String, clientId As String)
        Assert.Contains(String.Format("var prtContent = document.getElementById('{0}');", clientId), html)
        Assert.Matches(String.Format("<table [^>]*id=""{0}""", clientId), html)
    End Sub

    <Fact>
    Public Sub ShowsPrintButtonWithItsImage()
        Dim button = Regex.Match(Fetch("Default.aspx"), "<input type=""image""[^>]*>").Value
        Assert.Contains("title=""Print""", button)
        Assert.Contains("onclick=""javascript:printGridContent();return false;""", button)
        Dim image = Regex.Match(button, "src=""([^""]+)""").Groups(1).Value
        Assert.Equal("App_Themes/bank_theme1/OtherImages/Printer 3.jpg", image)
        Using client As New WebClient()
            Assert.NotEmpty(client.DownloadData(Site & image))
            Assert.Equal("image/jpeg", client.ResponseHeaders("Content-Type"))
        End Using
    End Sub

    <Fact>
    Public Sub GridToPrintNamesTheGridInThePlaceholder()
        AssertPrintsTable(Fetch("Default.aspx"), "ctl00_CPH_HelpDesk_GridView1")
    End Sub

    <Fact>
    Public Sub GridToPrintClientIDReplacesTheBuiltID()
        AssertPrintsTable(Fetch("Plain.aspx"), "Branches_Grid")
    End Sub

End Class
