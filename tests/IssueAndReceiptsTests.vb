Imports System.Globalization
Imports System.Net
Imports System.Net.Http
Imports System.Threading
Imports Cylaza.Mediware.CAS.Domain
Imports Xunit
Imports PageClient

''' <summary>
''' The page's jobs through HTTP against the running site (./run.sh test), on documents that each
''' test puts into the database itself after emptying it.
''' </summary>
Public Class IssueAndReceiptsTests
    ''' <summary>
    ''' Every test signs in with this hospital code, and its look-back is set to 7 days before each
    ''' test.
    ''' </summary>
    Private Const HoCode As String = "TST"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. The upsert also
    ''' works when the settings row already exists.
    ''' </summary>
    Public Sub New()
        Db("DELETE FROM laundry_documents")
        Db("INSERT INTO laundry_settings VALUES (@p0, 7) ON CONFLICT (hocode) DO UPDATE SET query_backdays = 7", HoCode)
    End Sub

    <Fact>
    Public Sub SignInGateSendsToTheStandInThenOpensThePage()
        ' Redirects are not followed here, so the 302 from CheckSession shows up with its
        ' Login.aspx location.
        Dim response = New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False}).GetAsync(PageUrl).Result
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.StartsWith("/Login.aspx?ReturnUrl=", response.Headers.Location.OriginalString)
        Assert.Contains("Search[Alt+R]", New PageClient(HoCode).Html)
    End Sub

    <Fact>
    Public Sub OpenListsTheDefaultRangeWithCountsOrNoData()
        ' Checked before any document is added, so this first call sees the empty list.
        Assert.Contains("No Data Found !", New PageClient(HoCode).Html)
        AddDoc("D1", "DEPARTMENT", "Radiology", 0)
        ' Documents 0 and 7 days old fall inside the default range of today−7 to today, both days
        ' included, while T1 at 8 days falls outside. That leaves counts of 1 department, 1
        ' nursing station and a total of 2, with D1 listed first because it is newer.
        AddDoc("N1", "NURSING STATION", "Ward 3", 7)
        AddDoc("T1", "THEATRE", "Main", 8)
        Dim page As New PageClient(HoCode)
        Assert.Equal(Fmt(Today.AddDays(-7)), page.Value("txtFRMdate"))
        Assert.Equal(Fmt(Today), page.Value("txtTOdate"))
        Assert.Equal({"D1", "N1"}, page.Rows())
        Assert.Equal("1 1 0 0 2", page.Counts())
        Assert.DoesNotContain("No Data Found !", page.Html)
    End Sub

    <Fact>
    Public Sub ShowListsTheTypedRangeAndRejectsABadDate()
        ' TO and FROM sit exactly on the ends of the range posted later (10 and 20 days back),
        ' while AFTER (9) and BEFORE (21) sit just outside it, so both range ends are tested.
        AddDoc("TO", "DEPARTMENT", "Radiology", 10)
        AddDoc("FROM", "DEPARTMENT", "Radiology", 20)
        AddDoc("AFTER", "DEPARTMENT", "Radiology", 9)
        AddDoc("BEFORE", "DEPARTMENT", "Radiology", 21)
        Dim page As New PageClient(HoCode)
        ' 31 February fails the exact date parse. The list is empty either way, because every
        ' document is older than the default 7 days.
        page.Post("btnSearchDate", "hidFrmDate", "31/02/2026")
        Assert.True(page.Runs("ShowError('Error','Invalid transaction date');"))
        Assert.Empty(page.Rows())
        page.Post("btnSearchDate", "hidFrmDate", Fmt(Today.AddDays(-20)), "hidToDate", Fmt(Today.AddDays(-10)))
        Assert.Equal({"TO", "FROM"}, page.Rows())
    End Sub

    <Fact>
    Public Sub SearchKeepsDepartmentsOrNursingStationsByName()
        AddDoc("D-RAD", "DEPARTMENT", "Radiology", 1)
        AddDoc("N-RAD", "NURSING STATION", "Radiology Ward", 1)
        AddDoc("D-PHA", "DEPARTMENT", "Pharmacy", 1)
        Dim page As New PageClient(HoCode)
        ' Filters by outlet type and by a lowercase part of the name: "D" keeps only the
        ' department, and "T" keeps only the nursing station.
        page.Post("btnSearch", "cmbOutlet", "D", "txtDNSSearch", "radio")
        Assert.Equal({"D-RAD"}, page.Rows())
        page.Post("btnSearch", "cmbOutlet", "T", "txtDNSSearch", "radio")
        Assert.Equal({"N-RAD"}, page.Rows())
    End Sub

    <Fact>
    Public Sub TypeFilterListsOneTypeHighlightsItsBadgeAndKeepsAllCounts()
        AddDoc("D", "DEPARTMENT", "Radiology", 1)
        AddDoc("N", "NURSING STATION", "Ward 3", 1)
        AddDoc("T", "THEATRE", "Main", 1)
        AddDoc("O", "OTHER OUTLETS", "Canteen", 1)
        Dim page As New PageClient(HoCode)
        ' Each pair is a type code and its badge class. After each filter only that type is
        ' listed, yet the counts stay at 1 1 1 1 4.
        For Each badge As String() In {({"D", ".deptSub"}), ({"N", ".nsSub"}), ({"T", ".ttSub"}), ({"O", ".otSub"})}
            page.Post("btnSearch", "hdnOutlet", badge(0))
            Assert.Equal({badge(0)}, page.Rows())
            Assert.True(page.Runs("$('" & badge(1) & "').addClass('SummaryActive');"), badge(1))
            Assert.Equal("1 1 1 1 4", page.Counts())
        Next
        page.Post("btnSearch", "hdnOutlet", "A")
        Assert.Equal(4, page.Rows().Length)
        Assert.True(page.Runs("$('.tot').addClass('SummaryActive');"))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheNameResetsTheDatesAndEmptiesTheList()
        AddDoc("D-RAD", "DEPARTMENT", "Radiology", 20)
        Dim page As New PageClient(HoCode)
        ' The from date is moved back 30 days, so the 20-day-old document is found. After Clear
        ' the range returns to 7 days, which leaves it out.
        page.Post("btnSearch", "hidFrmDate", Fmt(Today.AddDays(-30)), "cmbOutlet", "D", "txtDNSSearch", "Radio")
        Assert.Equal({"D-RAD"}, page.Rows())
        page.Post("btnClear")
        Assert.Equal("", page.Value("txtDNSSearch"))
        Assert.Equal(Fmt(Today.AddDays(-7)), page.Value("txtFRMdate"))
        Assert.Equal(Fmt(Today), page.Value("txtTOdate"))
        Assert.Empty(page.Rows())
        Assert.Contains("No Data Found !", page.Html)
    End Sub

    <Fact>
    Public Sub GetSearchGridSumsItemsFiltersByOutletNameAndListsNewestFirst()
        ' OLD gets item lines of 2 and 3, so it has 5 issued and 0 received. NEW has no items and
        ' sums to 0. Ordering by age (1, 3 and 5 days) gives NEW, THE, OLD. THE drops out of both
        ' filtered calls because only departments or nursing stations are kept.
        AddDoc("OLD", "DEPARTMENT", "Radiology", 5, 2, 3)
        AddDoc("NEW", "NURSING STATION", "Radiology Ward", 1)
        AddDoc("THE", "THEATRE", "Radiology Theatre", 3)
        Dim bll As New LaundryBLL
        Dim all As DataTable = bll.GetSearchGrid(Today.AddDays(-5), Today, "", "", 0)
        Assert.Equal({"NEW", "THE", "OLD"}, all.Rows.Cast(Of DataRow).Select(Function(r) r("DocNo").ToString()))
        Assert.Equal(5D, all.Rows(2)("TotalIssuedItems"))
        Assert.Equal(0D, all.Rows(2)("TotalReceivedItems"))
        Assert.Equal(0D, all.Rows(0)("TotalIssuedItems"))
        Assert.Equal("OLD", bll.GetSearchGrid(Today.AddDays(-5), Today, "D", "RADIO", 0).Rows.Cast(Of DataRow).Single()("DocNo"))
        Assert.Equal("NEW", bll.GetSearchGrid(Today.AddDays(-5), Today, "N", "ward", 0).Rows.Cast(Of DataRow).Single()("DocNo"))
    End Sub

    <Fact>
    Public Sub ConvertToDateTakesOnlyTheExactPatternInAnyCulture()
        ' A culture other than the invariant one shows that parsing and formatting do not follow
        ' the thread's culture. The bad inputs are an impossible day, another pattern and text
        ' that is not a date.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim gen As New GenFunction
        Dim parsed As Date
        Assert.True(gen.ConvertToDate("15/03/2026", parsed, "dd/MM/yyyy"))
        Assert.Equal(New Date(2026, 3, 15), parsed)
        Assert.Equal("15/03/2026", gen.GetDateString(parsed, "dd/MM/yyyy"))
        For Each bad As String In {"31/02/2026", "2026-03-15", "abc"}
            Assert.False(gen.ConvertToDate(bad, parsed, "dd/MM/yyyy"), bad)
        Next
    End Sub
End Class
