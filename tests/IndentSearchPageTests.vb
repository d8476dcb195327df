Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Npgsql
Imports Xunit

' Drives the Indent Wise Search page as served by the start script (SITE_URL), the way a browser does:
' signs in through /Login.aspx, then posts the page's form back with the Search button.
Public Class IndentSearchPageTests
    ''' <summary>
    ''' Each test gets its own instance, so the constructor reseeds the indent rows of the test
    ''' stores before every test and each instance holds one cookie-aware client. SignIn must come
    ''' first: it stores the counter in the session that the client's cookie then carries to each
    ''' page request. Search reposts the hidden state fields of the HTML it is given, so every
    ''' search builds on the page returned by the previous call. Rows and SearchBox only parse
    ''' returned HTML, and the failure test also reads the site's error log through SiteDir.
    ''' </summary>
    Private Shared ReadOnly SiteUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8081")
    ''' <summary>
    ''' Two levels up from the test output folder, then into src; both Web.config and
    ''' App_Data/ErrorLog.txt are read from here.
    ''' </summary>
    Private Shared ReadOnly SiteDir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "src")
    ''' <summary>
    ''' Uses the first add element under connectionStrings, so the seeding and the grants change the
    ''' same database the site queries.
    ''' </summary>
    Private Shared ReadOnly ConnectionString As String =
        XDocument.Load(Path.Combine(SiteDir, "Web.config")).Descendants("connectionStrings").Elements("add").First().Attribute("connectionString").Value

    ''' <summary>
    ''' Redirects are not followed, so the 302 answers from sign-in and from the session check can
    ''' be asserted.
    ''' </summary>
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = False})

    Public Sub New()
        ' TEST-B reuses number 000042, so a search that crosses stores would show an extra row.
        ' Dates go in as yyyy-mm-dd, and the page is expected to show them day first: 2026-11-03
        ' becomes 03/11/2026.
        Sql("DELETE FROM indent WHERE store_counter IN ('TEST-A', 'TEST-B');" &
            "INSERT INTO indent (in_no, ind_date, ouc_desc, store_counter) VALUES " &
            "('000100', '2026-12-01', 'Pharmacy', 'TEST-A'), ('000042', '2026-11-03', 'Casualty', 'TEST-A'), " &
            "('000007', '2026-10-21', 'Ward 3', 'TEST-A'), ('000042', '2026-11-04', 'Theatre', 'TEST-B')")
    End Sub

    Private Shared Sub Sql(text As String)
        Using con As New NpgsqlConnection(ConnectionString)
            con.Open()
            Using cmd As New NpgsqlCommand(text, con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function SignIn(storeCounter As String) As String
        ' The sign-in page answers 302 once it has stored a non-empty counter.
        Dim login = client.PostAsync(SiteUrl & "/Login.aspx", New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"StoreCounter", storeCounter}})).Result
        Assert.Equal(HttpStatusCode.Found, login.StatusCode)
        Dim page = client.GetAsync(SiteUrl & "/PharmacyStore/IndentSearch.aspx").Result
        Assert.Equal(HttpStatusCode.OK, page.StatusCode)
        Return page.Content.ReadAsStringAsync().Result
    End Function

    ' Posts the form of the page last shown, with the Indent# box holding text, as the Search button does.
    Private Function Search(shown As String, text As String) As String
        Dim fields As New Dictionary(Of String, String)
        ' Only hidden inputs whose names start with two underscores are copied. They are
        ' HTML-decoded because the form post encodes them again.
        For Each hidden As Match In Regex.Matches(shown, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            fields(hidden.Groups(1).Value) = WebUtility.HtmlDecode(hidden.Groups(2).Value)
        Next
        fields("INTsearchTxt") = text
        fields("INTsearchBtn") = "Search"
        Dim answer = client.PostAsync(SiteUrl & "/PharmacyStore/IndentSearch.aspx", New FormUrlEncodedContent(fields)).Result
        Assert.Equal(HttpStatusCode.OK, answer.StatusCode)
        Return answer.Content.ReadAsStringAsync().Result
    End Function

    ' The rows under the results table's header row: Indent#, date and department of each.
    Private Shared Function Rows(html As String) As String()
        Dim header = Regex.Match(html, "<th>Indent#</th>\s*<th>Date</th>\s*<th>Department</th>\s*</tr>")
        Assert.True(header.Success, "no results table header row")
        ' The slice ends at the first </table> after the header, so rows of any later table are
        ' not counted.
        Dim table = html.Substring(header.Index, html.IndexOf("</table>", header.Index) - header.Index)
        ' The department is captured lazily up to the input that follows it in the third cell,
        ' then trimmed. A row becomes, for example, "000042 03/11/2026 Casualty".
        Return Regex.Matches(table, "<tr>\s*<td[^>]*>\s*(\S*)\s*</td>\s*<td[^>]*>\s*(\S*)\s*</td>\s*<td[^>]*>\s*([^<]*?)\s*<input").
            Cast(Of Match)().Select(Function(m) m.Groups(1).Value & " " & m.Groups(2).Value & " " & m.Groups(3).Value).ToArray()
    End Function

    Private Shared Function SearchBox(html As String) As String
        Return Regex.Match(html, "<input type=""text""[^>]*name=""INTsearchTxt""[^>]*>").Value
    End Function

    <Fact>
    Public Sub SignedInStoreGetsThePageWithItsSearchBoxAndButton()
        Dim html = SignIn("TEST-A")
        Assert.Contains("Indent# </div>", html)
        Assert.NotEmpty(SearchBox(html))
        Assert.Contains("<input type=""submit"" name=""INTsearchBtn"" value=""Search""", html)
    End Sub

    <Fact>
    Public Sub WithoutASessionThePageRedirectsToTheSignIn()
        Dim answer = client.GetAsync(SiteUrl & "/PharmacyStore/IndentSearch.aspx").Result
        Assert.Equal(HttpStatusCode.Found, answer.StatusCode)
        Assert.EndsWith("/Login.aspx", answer.Headers.Location.ToString())
    End Sub

    <Fact>
    Public Sub SearchingANumberPadsItAndListsThatIndentOfTheStoreAlone()
        Dim html = Search(SignIn("TEST-A"), "42")
        ' After a search for "42", the box is expected to show the number padded to six digits.
        Assert.Contains("value=""000042""", SearchBox(html))
        Assert.Equal({"000042 03/11/2026 Casualty"}, Rows(html))
    End Sub

    <Fact>
    Public Sub AnEmptyBoxListsEveryIndentOfTheStoreInNumberOrder()
        Dim html = Search(SignIn("TEST-A"), "")
        Assert.Equal({"000007 21/10/2026 Ward 3", "000042 03/11/2026 Casualty", "000100 01/12/2026 Pharmacy"}, Rows(html))
    End Sub

    <Fact>
    Public Sub AFailedSearchIsLoggedAndShownAsAFailureInPlaceOfTheRowsShownBefore()
        Dim listed = Search(SignIn("TEST-A"), "")
        Dim logFile = Path.Combine(SiteDir, "App_Data", "ErrorLog.txt")
        ' The log length is noted first, so Substring later reads only the entries written by this
        ' test.
        Dim logged = If(File.Exists(logFile), File.ReadAllText(logFile).Length, 0)
        ' Without SELECT on the table, the page's query fails. Finally restores the grant even
        ' when a search throws, so later tests can still read the table.
        Sql("REVOKE SELECT ON indent FROM CURRENT_USER")
        Dim numberSearch, emptySearch As String
        Try
            numberSearch = Search(listed, "7")
            emptySearch = Search(listed, "")
        Finally
            Sql("GRANT SELECT ON indent TO CURRENT_USER")
        End Try
        Dim log = File.ReadAllText(logFile).Substring(logged)
        Assert.Contains("Method : INTsearchBtn_Click , Exception: ", log)
        Assert.Contains("Method : loadful , Exception: ", log)
        For Each html In {numberSearch, emptySearch}
            Assert.DoesNotContain("<th>Indent#</th>", html)
            Assert.Contains("alert('The search failed. Please try again.');", html)
        Next
    End Sub
End Class
