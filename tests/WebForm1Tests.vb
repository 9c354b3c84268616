' Drives WebForm1.aspx as run.sh serves it, over HTTP.
Public Class WebForm1Tests
    ''' <summary>
    ''' Every test talks to a server already listening on this local port, and the relative page
    ''' paths below resolve against this base address.
    ''' </summary>
    Private ReadOnly Client As New HttpClient With {.BaseAddress = New Uri("http://127.0.0.1:8080/")}

    Private Shared Function Field(ByVal html As String, ByVal name As String) As String
        ' The lookahead lets the name attribute sit anywhere in the input tag before value; with
        ' no match the group is empty, so a missing field yields an empty string rather than an
        ' error.
        Return WebUtility.HtmlDecode(Regex.Match(html, "<input(?=[^>]*name=""" & Regex.Escape(name) & """)[^>]*value=""([^""]*)""").Groups(1).Value)
    End Function

    Private Async Function Click(ByVal html As String, ByVal button As String, ByVal text As String, ByVal textBox As String) As Task(Of String)
        ' Sending back the previous page's hidden state fields makes this a postback of that page,
        ' and the button's name/value pair tells the page which button was clicked.
        Dim form As New Dictionary(Of String, String) From {
            {"__VIEWSTATE", Field(html, "__VIEWSTATE")},
            {"__EVENTVALIDATION", Field(html, "__EVENTVALIDATION")},
            {"TextBox1", textBox},
            {button, text}}
        Dim response = Await Client.PostAsync("WebForm1.aspx", New FormUrlEncodedContent(form))
        response.EnsureSuccessStatusCode()
        Return Await response.Content.ReadAsStringAsync()
    End Function

    <Fact>
    Public Async Function FirstRequestShowsZeroAndTheButtonsInTheStyledPanel() As Task
        Dim html = Await Client.GetStringAsync("WebForm1.aspx")
        Assert.Equal("0", Field(html, "TextBox1"))
        ' The dollar signs in the control names are escaped because a bare dollar sign is an
        ' anchor in a regular expression.
        Assert.Matches("<DIV id=""Spin1_pnlGrid"" style=""POSITION: absolute; LEFT: 8px; TOP: 48px"">\s*<input [^>]*name=""Spin1\$butUp"" value=""Up""[^>]*>\s*<input [^>]*name=""Spin1\$butDown"" value=""Down""", html)
    End Function

    <Fact>
    Public Async Function UpUpThenDownWithAnEmptyTextBoxShowsTwoThenOne() As Task
        Dim html = Await Client.GetStringAsync("WebForm1.aspx")
        html = Await Click(html, "Spin1$butUp", "Up", "0")
        html = Await Click(html, "Spin1$butUp", "Up", "1")
        Assert.Equal("2", Field(html, "TextBox1"))
        ' The text box is posted empty, yet the result is 2 minus 1, so the count does not come
        ' from the posted text box.
        html = Await Click(html, "Spin1$butDown", "Down", "")
        Assert.Equal("1", Field(html, "TextBox1"))
    End Function
End Class
