Imports System.Configuration
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql
Imports Xunit

''' <summary>
''' Uses the running site as a browser would: signs in through the stand-in, then posts the page's
''' form back with some fields changed. Fields and controls are named by the end of their names.
''' </summary>
Public Class PageClient
    Public Const PageUrl As String = "http://127.0.0.1:8080/Laundry/IssueAndReceipts.aspx"
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})
    Public Property Html As String

    Public Sub New(hoCode As String)
        Send("http://127.0.0.1:8080/Login.aspx?ReturnUrl=%2fLaundry%2fIssueAndReceipts.aspx", New Dictionary(Of String, String) From {{"HoCode", hoCode}})
    End Sub

    Private Sub Send(url As String, form As Dictionary(Of String, String))
        Dim response = _client.PostAsync(url, New FormUrlEncodedContent(form)).Result
        Html = response.Content.ReadAsStringAsync().Result
        Assert.True(response.IsSuccessStatusCode, Html)
    End Sub

    ''' <summary>Posts the form as a click on Target, with Fields given as name, value, name, value…</summary>
    Public Sub Post(target As String, ParamArray fields() As String)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim type As String = Attribute(input.Value, "type")
            If type <> "submit" AndAlso type <> "button" AndAlso type <> "radio" Then form(Attribute(input.Value, "name")) = Attribute(input.Value, "value")
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            form(FullName(fields(i))) = fields(i + 1)
        Next
        If Html.Contains("type=""submit"" name=""" & FullName(target) & """") Then
            form(FullName(target)) = target
        Else
            form("__EVENTTARGET") = FullName(target)
        End If
        Send(PageUrl, form)
    End Sub

    Private Function FullName(name As String) As String
        Return Regex.Match(Html, "name=""([^""]*\$" & name & ")""").Groups(1).Value
    End Function

    Private Shared Function Attribute(tag As String, name As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(tag, "\s" & name & "=""([^""]*)""").Groups(1).Value)
    End Function

    Public Function Value(name As String) As String
        Return Attribute(Regex.Match(Html, "<input name=""[^""]*\$" & name & """[^>]*>").Value, "value")
    End Function

    ''' <summary>Whether the page runs Script: it opens one of the page's script blocks.</summary>
    Public Function Runs(script As String) As Boolean
        Return Regex.IsMatch(Html, "<script type=""text/javascript"">//<!\[CDATA\[\s*" & Regex.Escape(script))
    End Function

    ''' <summary>The document numbers of the listed rows, in order.</summary>
    Public Function Rows() As String()
        Return Regex.Matches(Html, "EditIssueAndReciepts\('([^']*)'\)").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    ''' <summary>The badges' counts: Department, Nursing Station, Theatre, Other outlets, Total.</summary>
    Public Function Counts() As String
        Return String.Join(" ", Regex.Matches(Html, "class=""SummaryCount [^""]*"">\s*(\d+)").Cast(Of Match).Select(Function(m) m.Groups(1).Value))
    End Function

    Public Shared Sub Db(sql As String, ParamArray values() As Object)
        Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Laundry").ConnectionString)
            Using cmd As New NpgsqlCommand(sql, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A document dated DaysAgo before today, with one item line per issued quantity.</summary>
    Public Shared Sub AddDoc(docNo As String, type As String, name As String, daysAgo As Integer, ParamArray issued() As Integer)
        Db("INSERT INTO laundry_documents VALUES (@p0, @p1, @p2, 'I', 'Tester', @p3, now())", docNo, type, name, Today.AddDays(-daysAgo))
        For Each quantity As Integer In issued
            Db("INSERT INTO laundry_document_items VALUES (@p0, @p1, 0)", docNo, quantity)
        Next
    End Sub

    Public Shared Function Fmt(d As Date) As String
        Return d.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
