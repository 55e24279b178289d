Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports MySqlConnector
Imports Xunit

''' <summary>
''' Tests over HTTP against the page that ./run.sh test has started (PSI_URL: its address, PSI_SITE: the site's folder).
''' Each test puts in and removes its own rows.
''' </summary>
Public Class PsiReportPageTests
    ''' <summary>
    ''' The page's address, used both for the plain GET and for the async postback in ChooseGroup.
    ''' </summary>
    Private ReadOnly _url As String = Environment.GetEnvironmentVariable("PSI_URL")
    Private ReadOnly _site As String = Environment.GetEnvironmentVariable("PSI_SITE")
    ''' <summary>
    ''' Reads the DBConnection connection string from the site's own web.config, so the test rows
    ''' land in the same database the page reads; construction throws if PSI_SITE is unset or the
    ''' entry is missing.
    ''' </summary>
    Private ReadOnly _connectionString As String = XDocument.Load(Path.Combine(_site, "web.config"))...<connectionStrings>.<add>.
        First(Function(a) a.@name = "DBConnection").@connectionString

    <Fact>
    Public Sub PageOpensWithTitleFilterBarAndYearsNewestFirst()
        Dim html As String = GetPage()
        Assert.Matches("<title>\s*Department Wise PSI Report\s*</title>", html)
        Assert.Contains("id=""topbar""", html)
        Assert.Contains("PSI : Patient Satisfaction Index", html)
        ' Collects the hidden year values in page order; the expected values are 1990 up to the
        ' current year, newest first: in 2000, Range(1990, 11) gives 1990 to 2000, reversed to
        ' start at 2000.
        Dim years = Regex.Matches(html, "id='hdnEntryDate' value='(\d+)'").Cast(Of Match)().Select(Function(m) CInt(m.Groups(1).Value))
        Assert.Equal(Enumerable.Range(1990, Date.Now.Year - 1989).Reverse(), years)
    End Sub

    <Fact>
    Public Sub FormListShowsAllThenOnlyTheFormsWithStatusY()
        ' Inserts one form with status Y and one with status N; the Finally block deletes both
        ' even when an assertion fails.
        Db("INSERT INTO PF_FEEDBACKFORM VALUES (@p0, @p1, 'Y'), (@p2, @p3, 'N')", 9001, "Test open form", 9002, "Test closed form")
        Try
            Dim items As List(Of String) = Options(GetPage(), "ddlFormName")
            Assert.Equal("..All..=..All..", items(0))
            Assert.Contains("9001=Test open form", items)
            ' Both lists are sorted before comparing, so the page's order doesn't matter; the
            ' expected set is read from the table, so forms already there with status Y still
            ' pass, while 9002 must not appear.
            Assert.Equal(Column("SELECT CONCAT(FB_SLNO, '=', FBC_FORMNAME) FROM PF_FEEDBACKFORM WHERE FBC_STATUS = @p0", "Y").OrderBy(Function(s) s), items.Skip(1).OrderBy(Function(s) s))
        Finally
            Db("DELETE FROM PF_FEEDBACKFORM WHERE FB_SLNO IN (@p0, @p1)", 9001, 9002)
        End Try
    End Sub

    <Fact>
    Public Sub GroupListShowsAllThenEveryGroup()
        Db("INSERT INTO PF_GROUP VALUES (@p0, @p1), (@p2, @p3)", "TG1", "Test group one", "TG2", "Test group two")
        Try
            Dim items As List(Of String) = Options(GetPage(), "ddlGroup")
            Assert.Equal("..All..=..All..", items(0))
            Assert.Contains("TG2=Test group two", items)
            ' This is the same check as for forms but with no status filter: every group row must
            ' appear after the ..All.. entry.
            Assert.Equal(Column("SELECT CONCAT(GR_CODE, '=', GRC_DESC) FROM PF_GROUP").OrderBy(Function(s) s), items.Skip(1).OrderBy(Function(s) s))
        Finally
            Db("DELETE FROM PF_GROUP WHERE GR_CODE IN (@p0, @p1)", "TG1", "TG2")
        End Try
    End Sub

    <Fact>
    Public Sub ChoosingAGroupPutsItsCodeInHdnTypeAndKeepsTheYearShown()
        Db("INSERT INTO PF_GROUP VALUES (@p0, @p1)", "TG1", "Test group one")
        Try
            ' Posts the first page's view state back with TG1 chosen; the reply must carry the
            ' code in hdnType and the showCurrentDate() call that keeps the year shown.
            Dim reply As String = ChooseGroup(GetPage(), "TG1")
            Assert.Equal("TG1", HiddenValue(reply, "hdnType"))
            Assert.Contains("showCurrentDate();", reply)
            ' The second postback builds on the delta reply, so Field must find the view state in
            ' its |hiddenField| form; choosing ..All.. must leave hdnType empty.
            reply = ChooseGroup(reply, "..All..")
            Assert.Equal("", HiddenValue(reply, "hdnType"))
        Finally
            Db("DELETE FROM PF_GROUP WHERE GR_CODE = @p0", "TG1")
        End Try
    End Sub

    <Fact>
    Public Sub UnreadableTablesAreLoggedAndShownAsErrors()
        Dim log As String = Path.Combine(_site, "App_Data", "ErrorLog.txt")
        ' Remembers the log's length so that only text appended during this test is searched; it
        ' is 0 when no log exists yet.
        Dim before As Integer = If(File.Exists(log), File.ReadAllText(log).Length, 0)
        ' Renaming both tables makes both list queries fail; the Finally renames them back, or
        ' every later test would fail too.
        Db("RENAME TABLE PF_GROUP TO PF_GROUP_AWAY, PF_FEEDBACKFORM TO PF_FEEDBACKFORM_AWAY")
        Try
            Dim html As String = GetPage()
            Assert.Contains("ShowError('Error','Failed to Fill Groups.');", html)
            Assert.Contains("ShowError('Error','Failed to Fill Form Name.');", html)
            Dim added As String = File.ReadAllText(log).Substring(before)
            Assert.Contains("Method : loadGroups", added)
            Assert.Contains("Method : loadFormName", added)
        Finally
            Db("RENAME TABLE PF_GROUP_AWAY TO PF_GROUP, PF_FEEDBACKFORM_AWAY TO PF_FEEDBACKFORM")
        End Try
    End Sub

    Private Function GetPage() As String
        Using client As New WebClient With {.Encoding = Encoding.UTF8}
            Return client.DownloadString(_url)
        End Using
    End Function

    ''' <summary>What the browser sends when the Group list changes: the UpdatePanel's postback through the hidden Load button.</summary>
    Private Function ChooseGroup(previous As String, code As String) As String
        ' These are the fields a browser sends on an async postback: ScriptManager1 names the
        ' panel and the triggering button, and __ASYNCPOST with the X-MicrosoftAjax header asks
        ' for a delta reply instead of a whole page; hdnType is carried over from the previous
        ' reply.
        Dim form As New NameValueCollection From {
            {"ScriptManager1", "UpdatePanel1|btnLoadIngredients"}, {"__EVENTTARGET", ""}, {"__EVENTARGUMENT", ""},
            {"__VIEWSTATE", Field(previous, "__VIEWSTATE")}, {"__EVENTVALIDATION", Field(previous, "__EVENTVALIDATION")},
            {"hdnMode", ""}, {"ddlFormName", "..All.."}, {"ddlGroup", code}, {"hdnType", HiddenValue(previous, "hdnType")},
            {"hdnGroup", ""}, {"hdnForm", ""}, {"__ASYNCPOST", "true"}, {"btnLoadIngredients", "Load"}}
        Using client As New WebClient With {.Encoding = Encoding.UTF8}
            client.Headers.Add("X-MicrosoftAjax", "Delta=true")
            Return Encoding.UTF8.GetString(client.UploadValues(_url, form))
        End Using
    End Function

    ''' <summary>A hidden field of a whole page or of an UpdatePanel's delta reply.</summary>
    Private Shared Function Field(html As String, name As String) As String
        ' The first alternative matches an input tag in a whole page, the second the
        ' pipe-separated delta format; the value ends at a quote or a pipe, and a missing field
        ' gives "".
        Return Regex.Match(html, "(?:id=""" & name & """ value=""|\|hiddenField\|" & name & "\|)([^""|]*)").Groups(1).Value
    End Function

    Private Shared Function HiddenValue(html As String, id As String) As String
        ' The whole input tag with this id is found first, so the value attribute may stand before
        ' or after the id.
        Dim tag As String = Regex.Match(html, "<input[^>]*id=""" & id & """[^>]*>").Value
        Return Regex.Match(tag, "value=""([^""]*)""").Groups(1).Value
    End Function

    ''' <summary>The list's options as "value=text".</summary>
    Private Shared Function Options(html As String, id As String) As List(Of String)
        ' Singleline lets the lazy .*? cross the line breaks between options and stop at the first
        ' closing select tag.
        Dim list As String = Regex.Match(html, "<select[^>]*id=""" & id & """[^>]*>(.*?)</select>", RegexOptions.Singleline).Groups(1).Value
        ' HTML entities are decoded so the entries compare equal to the raw database text built
        ' with CONCAT.
        Return Regex.Matches(list, "<option[^>]*value=""([^""]*)""[^>]*>([^<]*)</option>").Cast(Of Match)().
            Select(Function(m) WebUtility.HtmlDecode(m.Groups(1).Value) & "=" & WebUtility.HtmlDecode(m.Groups(2).Value)).ToList()
    End Function

    Private Function Command(con As MySqlConnection, sql As String, values As Object()) As MySqlCommand
        Dim cmd As New MySqlCommand(sql, con)
        For i As Integer = 0 To values.Length - 1
            ' Parameters are named @p0, @p1 and so on by position, matching the placeholders in
            ' the SQL strings of the callers.
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd
    End Function

    Private Function Connect() As MySqlConnection
        Dim con As New MySqlConnection(_connectionString)
        con.Open()
        Return con
    End Function

    Private Sub Db(sql As String, ParamArray values As Object())
        ' Each statement opens its own connection, which is disposed as soon as the statement has
        ' run.
        Using con As MySqlConnection = Connect(), cmd As MySqlCommand = Command(con, sql, values)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Column(sql As String, ParamArray values As Object()) As List(Of String)
        Dim result As New List(Of String)
        Using con As MySqlConnection = Connect(), cmd As MySqlCommand = Command(con, sql, values), reader As MySqlDataReader = cmd.ExecuteReader()
            While reader.Read()
                ' Only the first column is read, as a string; the callers' CONCAT queries return
                ' exactly one string column.
                result.Add(reader.GetString(0))
            End While
        End Using
        Return result
    End Function
End Class
