Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web
Imports Npgsql
Imports Passwordstate
Imports Xunit

' Each job of the Edit Operating System page, through the site that tests/run starts, signed in with
' host/users' sign-ins; then the rules that the jobs rest on. Every test makes its own rows.
Public Class EditOperatingSystemTests
    Implements IDisposable

    ''' <summary>
    ''' The constructor grants this role to admin only, so user never holds it, which the sent-away
    ''' test relies on.
    ''' </summary>
    Const Role As String = "PS Host Types & Operating Systems"
    ''' <summary>
    ''' Prefixes "test-" to the first eight hex digits of a new Guid; every row a test makes carries
    ''' it in a name, so Dispose removes only rows whose names start with it.
    ''' </summary>
    Private ReadOnly Tag As String = "test-" & Guid.NewGuid().ToString("N").Substring(0, 8) & "-"
    ''' <summary>
    ''' The site's port comes from the PORT environment variable, and each request appends the
    ''' record ID.
    ''' </summary>
    Private ReadOnly PageUrl As String = "http://127.0.0.1:" & Environment.GetEnvironmentVariable("PORT") & "/admin/hostsoperatingsystems/editoperatingsystem.aspx?OperatingSystemID="

    Public Sub New()
        ' xUnit builds a new instance for each test, so this runs before every test; ON CONFLICT
        ' DO NOTHING lets a grant that already exists pass without error.
        Sql("INSERT INTO SecurityAdminRoles VALUES ('admin', @p0) ON CONFLICT DO NOTHING", Role)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Hosts go first, then operating systems, then host types, so no tagged row is removed
        ' while a tagged row still points at it; operating systems are found through their host
        ' type, since every test creates them under a tagged one.
        Sql("DELETE FROM Hosts WHERE HostName LIKE @p0; " &
            "DELETE FROM OperatingSystems WHERE HostTypeID IN (SELECT HostTypeID FROM HostTypes WHERE HostType LIKE @p0); " &
            "DELETE FROM HostTypes WHERE HostType LIKE @p0", Tag & "%")
    End Sub

    <Fact>
    Public Sub OpeningARecordShowsItsValuesAmongAllHostTypes()
        ' B is created before A, so creation order and name order disagree; the last ordering
        ' assertion confirms that A sorts first.
        Dim second As Integer = NewHostType("B")
        Dim first As Integer = NewHostType("A")
        Dim id As Integer = NewOperatingSystem(second, 22, 2, True)

        Dim html As String = Fetch("admin", id).Content.ReadAsStringAsync().Result

        ' Captures each option's value and whether it carries selected="selected", in exactly the
        ' attribute form the combo box writes.
        Dim options As MatchCollection = Regex.Matches(html, "<option value=""(\d+)""( selected=""selected"")?>")
        Dim listed = options.Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
        ' The expected list holds every host type in the database, not only this test's, ordered
        ' by name.
        Dim ordered = Sql("SELECT HostTypeID FROM HostTypes ORDER BY HostType").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()).ToList()
        Assert.Equal(ordered, listed)
        ' Only the record's own host type is marked selected.
        Assert.Equal({second.ToString()}, options.Cast(Of Match)().Where(Function(m) m.Groups(2).Success).Select(Function(m) m.Groups(1).Value))
        Assert.True(ordered.IndexOf(first.ToString()) < ordered.IndexOf(second.ToString()))
        Assert.Equal(Tag & "OS", Field(html, "OperatingSystem"))
        ' The record was made with Inbuilt True, and its name field must come back disabled.
        Assert.Contains("disabled=""disabled""", Input(html, "OperatingSystem"))
        Assert.Equal(Tag & "AD", Field(html, "ADAttribute"))
        ' Stored hours 22 and 2 come back as zero-padded hh:mm text, 22:00 and 02:00.
        Assert.Equal("22:00", Field(html, "HeartbeatStartHour$DateEndPeriod"))
        Assert.Equal("02:00", Field(html, "HeartbeatEndHour$DateInput1"))
    End Sub

    <Fact>
    Public Sub AUserWithoutTheRoleIsSentAway()
        Dim id As Integer = NewOperatingSystem(NewHostType("A"), 9, 17, False)
        ' Fetch does not follow redirects, so this reads the Location header of the first
        ' response.
        Assert.Equal("/error/nonsecurityadmin.aspx", Fetch("user", id).Headers.Location.OriginalString)
    End Sub

    <Fact>
    Public Sub AnUnknownRecordIsNotFound()
        ' One more than the largest ID, or 1 on an empty table, so no record has it: a highest ID
        ' of 41 gives 42.
        Dim unknown As Integer = CInt(Sql("SELECT COALESCE(MAX(OperatingSystemID), 0) + 1 FROM OperatingSystems").Rows(0)(0))
        Assert.Equal("/error/recordnotfound.aspx", Fetch("admin", unknown).Headers.Location.OriginalString)
    End Sub

    <Fact>
    Public Sub SavingNewHoursStoresTheRecordAndMovesItsHostsHeartbeats()
        Dim other As Integer = NewHostType("B")
        Dim id As Integer = NewOperatingSystem(NewHostType("A"), 9, 17, False)
        Dim elsewhere As Integer = NewOperatingSystem(other, 9, 17, False)
        ' Three hosts go under the edited record and one under a second record with the same name
        ' and hours, all at noon.
        For Each os As Integer In {id, id, id, elsewhere}
            NewHost(os, "12:00:00")
        Next

        Dim response = PostBack(id, "SaveButton", New Dictionary(Of String, String) From {
            {"HostTypes", other.ToString()}, {"OperatingSystem", Tag & "Renamed"}, {"ADAttribute", Tag & "NewAD"},
            {"HeartbeatStartHour$DateEndPeriod", "13:00"}, {"HeartbeatEndHour$DateInput1", "20:30"}})

        Assert.Equal("/admin/hostsoperatingsystems/operatingsystems.aspx", response.Headers.Location.OriginalString)
        Dim row As DataRow = Record(id)
        ' Hours are stored whole, so 20:30 is saved as 20.
        Assert.Equal({CObj(other), Tag & "Renamed", Tag & "NewAD", 13, 20},
                     {row("HostTypeID"), row("OperatingSystem"), row("ADAttribute"), row("HeartbeatStartHour"), row("HeartbeatEndHour")})
        ' From hours 13 and 20, RandomizeHeartbeatTimes gets a window of ((20-13+23) Mod 24 + 1) *
        ' 3600 = 25200 seconds starting at 46800, so the latest possible time is 46800 + 25199
        ' seconds, 19:59:59.
        Assert.All(HeartbeatTimes(id), Sub(time) Assert.InRange(time, TimeSpan.FromHours(13), TimeSpan.FromHours(20) - TimeSpan.FromTicks(1)))
        ' The other record keeps the old name and hours, yet its host stays at noon, so only the
        ' edited record's hosts move.
        Assert.Equal({TimeSpan.FromHours(12)}, HeartbeatTimes(elsewhere))
    End Sub

    <Fact>
    Public Sub SavingUnchangedHoursLeavesTheHeartbeatsAlone()
        Dim id As Integer = NewOperatingSystem(NewHostType("A"), 9, 17, False)
        NewHost(id, "12:34:56")

        ' 09:45 still has hour 9, so the stored hours do not change; only the AD attribute does.
        PostBack(id, "SaveButton", New Dictionary(Of String, String) From {
            {"ADAttribute", Tag & "NewAD"}, {"HeartbeatStartHour$DateEndPeriod", "09:45"}})

        Assert.Equal(Tag & "NewAD", Record(id)("ADAttribute"))
        Assert.Equal({New TimeSpan(12, 34, 56)}, HeartbeatTimes(id))
    End Sub

    <Fact>
    Public Sub CancelStoresNothing()
        Dim id As Integer = NewOperatingSystem(NewHostType("A"), 9, 17, False)

        Dim response = PostBack(id, "CancelButton", New Dictionary(Of String, String) From {
            {"OperatingSystem", Tag & "Renamed"}, {"HeartbeatStartHour$DateEndPeriod", "13:00"}})

        Assert.Equal("/admin/hostsoperatingsystems/operatingsystems.aspx", response.Headers.Location.OriginalString)
        Dim row As DataRow = Record(id)
        ' These are the values the record was created with, although the post carried others.
        Assert.Equal({CObj(Tag & "OS"), 9}, {row("OperatingSystem"), row("HeartbeatStartHour")})
    End Sub

    ' The web server always signs a request in, so this check is made in-process, in a domain of its
    ' own: System.Web takes over the configuration of the domain that it runs in.
    <Fact>
    Public Sub ARequestWithoutASignedInUserIsSentToSessionExpired()
        ' The site's folder is found two levels above the test binaries' folder.
        Dim site As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../src/"))
        Dim domain As AppDomain = AppDomain.CreateDomain("site", Nothing, AppDomain.CurrentDomain.SetupInformation)
        ' Sets the application path and virtual root in the new domain; the worker request reads
        ' .appPath back inside the callback.
        domain.SetData(".appPath", site)
        domain.SetData(".appVPath", "/")
        Try
            domain.DoCallBack(AddressOf CheckSessionOfAnonymousRequest)
        Finally
            ' Unloading in Finally drops the domain and its System.Web state whether the check
            ' passes or fails.
            AppDomain.Unload(domain)
        End Try
    End Sub

    Private Shared Sub CheckSessionOfAnonymousRequest()
        ' A bare worker request sets no REMOTE_USER, so the session check finds no signed-in user;
        ' page output goes to a throwaway writer.
        HttpContext.Current = New HttpContext(New Hosting.SimpleWorkerRequest("/", CStr(AppDomain.CurrentDomain.GetData(".appPath")), "admin/page.aspx", "", New StringWriter()))
        Common.QuerySessionStatus("/admin/page.aspx")
        ' HttpUtility.UrlEncode writes its escapes in lowercase, hence %2f.
        Assert.Equal("/error/sessionexpired.aspx?Page=%2fadmin%2fpage.aspx", HttpContext.Current.Response.RedirectLocation)
    End Sub

    <Fact>
    Public Sub AHeartbeatWindowRunsPastMidnightWhenItEndsNoLaterThanItStarts()
        ' Hours 22 and 2 give ((2-22+23) Mod 24 + 1) * 3600 = 14400 seconds starting at 79200, so
        ' sums reach 93599; PostgreSQL's time arithmetic wraps past 24 hours, which puts the late
        ' draws between 00:00 and 01:59:59.
        Dim id As Integer = NewOperatingSystem(NewHostType("A"), 22, 2, False)
        ' Thirty hosts make it very likely that draws land on both sides of midnight.
        For host As Integer = 1 To 30
            NewHost(id, "12:00:00")
        Next

        Host.RandomizeHeartbeatTimes(Tag & "OS", 22, 2)

        ' The accepted times form the union of 22:00–24:00 and 00:00–02:00, and a failure reports
        ' the offending time.
        Assert.All(HeartbeatTimes(id), Sub(time) Assert.True(time >= TimeSpan.FromHours(22) OrElse time < TimeSpan.FromHours(2), time.ToString()))
    End Sub

    <Fact>
    Public Sub TheLookupMatchesAnyNameButOnlyAKnownID()
        Dim id As Integer = NewOperatingSystem(NewHostType("A"), 9, 17, False)

        ' The name filter is either empty or exact, and the ID must match as text.
        Assert.Equal(1, Passwordstate.OperatingSystem.QueryOperatingSystems("", id.ToString()).Rows.Count)
        Assert.Equal(0, Passwordstate.OperatingSystem.QueryOperatingSystems(Tag & "Other", id.ToString()).Rows.Count)
        Assert.Equal(0, Passwordstate.OperatingSystem.QueryOperatingSystems("", (id + 1000).ToString()).Rows.Count)
        ' Nothing becomes an empty string, which no ID's text equals.
        Assert.Equal(0, Passwordstate.OperatingSystem.QueryOperatingSystems("", Nothing).Rows.Count)
    End Sub

    Private Function NewHostType(ByVal Name As String) As Integer
        Return CInt(Sql("INSERT INTO HostTypes (HostType) VALUES (@p0) RETURNING HostTypeID", Tag & Name).Rows(0)(0))
    End Function

    Private Function NewOperatingSystem(ByVal HostTypeID As Integer, ByVal StartHour As Integer, ByVal EndHour As Integer, ByVal Inbuilt As Boolean) As Integer
        ' Every record gets the same name and AD attribute, so two records made in one test share
        ' a name.
        Return CInt(Sql("INSERT INTO OperatingSystems (HostTypeID, OperatingSystem, ADAttribute, HeartbeatStartHour, HeartbeatEndHour, Inbuilt) " &
                        "VALUES (@p0, @p1, @p2, @p3, @p4, @p5) RETURNING OperatingSystemID", HostTypeID, Tag & "OS", Tag & "AD", StartHour, EndHour, Inbuilt).Rows(0)(0))
    End Function

    Private Sub NewHost(ByVal OperatingSystemID As Integer, ByVal HeartbeatTime As String)
        Sql("INSERT INTO Hosts (HostName, OperatingSystemID, HeartbeatTime) VALUES (@p0, @p1, CAST(@p2 AS time))", Tag & "host", OperatingSystemID, HeartbeatTime)
    End Sub

    Private Shared Function Record(ByVal OperatingSystemID As Integer) As DataRow
        ' Rows(0) is read unchecked, so this throws if the record is gone.
        Return Sql("SELECT * FROM OperatingSystems WHERE OperatingSystemID = @p0", OperatingSystemID).Rows(0)
    End Function

    Private Function HeartbeatTimes(ByVal OperatingSystemID As Integer) As List(Of TimeSpan)
        ' Npgsql reads a PostgreSQL time column as a TimeSpan, which this cast relies on.
        Return Sql("SELECT HeartbeatTime FROM Hosts WHERE OperatingSystemID = @p0", OperatingSystemID).Rows.Cast(Of DataRow)().Select(Function(r) CType(r(0), TimeSpan)).ToList()
    End Function

    Private Shared Function Sql(ByVal Statement As String, ByVal ParamArray Values() As Object) As DataTable
        ' Values become parameters p0, p1 and so on by position, which is how the statements here
        ' refer to them.
        Return Query(Statement, Values.Select(Function(value, i) New NpgsqlParameter("p" & i, value)).ToArray())
    End Function

    ' Opens the record's page as the user, without following a redirect.
    Private Function Fetch(ByVal User As String, ByVal OperatingSystemID As Integer, Optional ByVal Form As Dictionary(Of String, String) = Nothing) As HttpResponseMessage
        ' With redirects turned off, a redirect comes back as it is, so its Location can be read.
        Using client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
            ' Sends Basic credentials that use the user name as its own password.
            client.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Basic", Convert.ToBase64String(Encoding.UTF8.GetBytes(User & ":" & User)))
            If Form Is Nothing Then Return client.GetAsync(PageUrl & OperatingSystemID).Result
            Return client.PostAsync(PageUrl & OperatingSystemID, New FormUrlEncodedContent(Form)).Result
        End Using
    End Function

    ' Opens the page as admin, then posts its form back as a browser would, with the changes made
    ' and the link button as the event target.
    Private Function PostBack(ByVal OperatingSystemID As Integer, ByVal Target As String, ByVal Changes As Dictionary(Of String, String)) As HttpResponseMessage
        ' Reading the page first picks up the hidden fields it wrote, such as ASP.NET's view
        ' state, which the post must send back.
        Dim html As String = Fetch("admin", OperatingSystemID).Content.ReadAsStringAsync().Result
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(html, "<input [^>]*>")
            ' Disabled inputs are left out, as a browser leaves them out; a later input with the
            ' same name overwrites an earlier one.
            If Not input.Value.Contains("disabled=") Then form(Attribute(input.Value, "name")) = Attribute(input.Value, "value")
        Next
        ' A select is not an input, so the chosen host type is added by hand; with no option
        ' selected, the value is empty.
        form("HostTypes") = Regex.Match(html, "<option value=""(\d+)"" selected=""selected"">").Groups(1).Value
        ' ASP.NET reads __EVENTTARGET to learn which control raised the postback, here the save or
        ' cancel link button.
        form("__EVENTTARGET") = Target
        ' The changes go in last, so they override what the page showed.
        For Each change In Changes
            form(change.Key) = change.Value
        Next
        Return Fetch("admin", OperatingSystemID, form)
    End Function

    Private Shared Function Input(ByVal Html As String, ByVal Name As String) As String
        ' The name is escaped because names such as HeartbeatStartHour$DateEndPeriod contain $;
        ' with no match, the result is an empty string.
        Return Regex.Match(Html, "<input [^>]*name=""" & Regex.Escape(Name) & """[^>]*>").Value
    End Function

    Private Shared Function Field(ByVal Html As String, ByVal Name As String) As String
        Return Attribute(Input(Html, Name), "value")
    End Function

    Private Shared Function Attribute(ByVal Tag As String, ByVal Name As String) As String
        ' The leading space stops a name from matching the tail of a longer attribute name;
        ' entities such as &amp; are decoded, and a missing attribute gives an empty string.
        Return WebUtility.HtmlDecode(Regex.Match(Tag, " " & Name & "=""([^""]*)""").Groups(1).Value)
    End Function

End Class
