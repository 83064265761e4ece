' Lists laundry issue and receipt records for a date range, optionally narrowed by a department or
' nursing station name, and counts the rows for each outlet type. The first load and the clear
' button both set the range to run from today back a configured number of days. The first load and
' both search buttons call fillGrid, which fetches the rows, filters them by the outlet held in a
' hidden field, binds the repeater and fills the per-type counters. The hidden date fields carry
' the range across postbacks and are copied into the visible boxes on every load, before any
' button handler runs.
Imports System.Data
Imports System.Reflection
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web

Partial Class Laundry_IssueAndReceipts
    Inherits System.Web.UI.Page
    Private _LaundryBLL As New LaundryBLL
    Private _dt As New DataTable
    Private _genFun As New GenFunction
    Private RefProcessdate As Date
    Private EntryProcessdate As Date
    ''' <summary>
    ''' Stay empty unless name search text is given, so GetSearchGrid then receives two empty
    ''' strings.
    ''' </summary>
    Dim deptns As String = ""
    Dim NAMEdeptns As String = ""

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _genFun.CheckSession()
        ' Runs on every request, so the search handlers read the range kept in the hidden fields
        ' rather than the posted box values.
        txtFRMdate.Value = hidFrmDate.Value
        txtTOdate.Value = hidToDate.Value
        If Not Page.IsPostBack Then
            Try
                txtDateSearch.Value = ""
                TXTdateEntrySearch.Value = ""
                txtDNSSearch.Value = ""
                txtTOdate.Value = _genFun.GetDateString(Now.Date, "dd/MM/yyyy")
                Dim _Bakdays As Integer = _LaundryBLL.GetLaundryQueryBackdays(Trim(Session("HoCode")))
                ' Negated so AddDays moves backwards; a setting of 7 gives a from date one week
                ' before today.
                _Bakdays = -1 * _Bakdays
                txtFRMdate.Value = _genFun.GetDateString(Now.Date.AddDays(_Bakdays), "dd/MM/yyyy")
                hidFrmDate.Value = txtFRMdate.Value
                hidToDate.Value = txtTOdate.Value
                fillGrid()
                txtDateSearch.Focus()
                _genFun.RunScript(Me, "resizeDiv();", True)
            Catch ex As Exception
                ' Errors on first load are only logged, leaving the page with whatever values were
                ' already set.
                _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            End Try
        End If

    End Sub
    Protected Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        fillGrid()
    End Sub

    Private Sub fillGrid()
        Dim frmdate, todate As Date
        Try
            ' An empty box leaves the date at the Date default of 1 January 0001, and that value
            ' is passed to GetSearchGrid.
            If txtFRMdate.Value <> "" Then
                If Not _genFun.ConvertToDate(txtFRMdate.Value, frmdate, "dd/MM/yyyy") Then
                    Throw New Exception("Invalid transaction date")
                End If
            End If
            If txtTOdate.Value <> "" Then
                If Not _genFun.ConvertToDate(txtTOdate.Value, todate, "dd/MM/yyyy") Then
                    Throw New Exception("Invalid transaction date")
                End If
            End If
            If txtDNSSearch.Value <> "" Then
                ' The outlet combo is read only when a name is typed, and any value other than "D"
                ' is treated as a nursing station.
                If cmbOutlet.SelectedValue = "D" Then
                    deptns = "D"
                    NAMEdeptns = txtDNSSearch.Value
                Else
                    deptns = "N"
                    NAMEdeptns = txtDNSSearch.Value
                End If
            End If

            _dt = _LaundryBLL.GetSearchGrid(frmdate, todate, deptns, NAMEdeptns, 0)
            Dim rowcriteria As New System.Text.StringBuilder
            ' The hidden outlet filter applies only when no name is searched; "A" or a name search
            ' lists every row and highlights the total badge. For example, "N" with no name gives
            ' the criteria " IRCTYPE='NURSING STATION'". An unlisted value leaves the criteria
            ' empty and highlights nothing.
            If hdnOutlet.Value <> "A" And txtDNSSearch.Value = "" Then
                If (hdnOutlet.Value = "D") Then
                    If (rowcriteria.Length > 0) Then
                        rowcriteria.Append(" and IRCTYPE='DEPARTMENT'")
                    Else
                        rowcriteria.Append(" IRCTYPE='DEPARTMENT'")
                    End If
                    _genFun.RunScript(Me, "$('.deptSub').addClass('SummaryActive');", True)
                ElseIf (hdnOutlet.Value = "N") Then
                    If (rowcriteria.Length > 0) Then
                        rowcriteria.Append(" and IRCTYPE='NURSING STATION'")
                    Else
                        rowcriteria.Append(" IRCTYPE='NURSING STATION'")
                    End If
                    _genFun.RunScript(Me, "$('.nsSub').addClass('SummaryActive');", True)
                ElseIf (hdnOutlet.Value = "T") Then
                    If (rowcriteria.Length > 0) Then
                        rowcriteria.Append(" and IRCTYPE='THEATRE'")
                    Else
                        rowcriteria.Append(" IRCTYPE='THEATRE'")
                    End If
                    _genFun.RunScript(Me, "$('.ttSub').addClass('SummaryActive');", True)
                ElseIf (hdnOutlet.Value = "O") Then
                    If (rowcriteria.Length > 0) Then
                        rowcriteria.Append(" and IRCTYPE='OTHER OUTLETS'")
                    Else
                        rowcriteria.Append(" IRCTYPE='OTHER OUTLETS'")
                    End If
                    _genFun.RunScript(Me, "$('.otSub').addClass('SummaryActive');", True)
                End If
            Else
                _genFun.RunScript(Me, "$('.tot').addClass('SummaryActive');", True)
            End If

            ' A Nothing result binds an empty repeater, shows the info panel and returns before
            ' the counters are touched.
            If IsNothing(_dt) Then
                rptIssueList.DataSource = _dt
                rptIssueList.DataBind()
                divRpt.Visible = True
                infodiv.Visible = True
                Exit Sub
            End If


            If _dt.Rows.Count > 0 Then
                ' An empty criteria string makes Select return every row. The counters below
                ' always count the whole table, so with "D" chosen the list shows only department
                ' rows while every badge still shows its full count.
                rptIssueList.DataSource = _dt.Select(rowcriteria.ToString)
                rptIssueList.DataBind()
                divRpt.Visible = True
                infodiv.Visible = False
                divDeptSub.InnerText = _dt.Select("IRCTYPE='DEPARTMENT'").Count
                divNs.InnerText = _dt.Select("IRCTYPE='NURSING STATION'").Count
                divTT.InnerText = _dt.Select("IRCTYPE='THEATRE'").Count
                divOT.InnerText = _dt.Select("IRCTYPE='OTHER OUTLETS'").Count
                divtotReq.InnerText = _dt.Rows.Count
            Else
                rptIssueList.DataSource = _dt
                rptIssueList.DataBind()
                divRpt.Visible = True
                infodiv.Visible = True
            End If
        Catch ex As Exception
            ' The message is escaped so that quotes in it cannot break the single-quoted script
            ' argument.
            _genFun.RunScript(Me, "ShowError('Error','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');", False)
            _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' DBNull gives "". When the trimmed text is longer than 16 characters, the first 16 characters
    ''' of the untrimmed text are returned, so leading spaces count toward the 16. A 20-character
    ''' value yields its first 16 characters, and anything shorter is returned unchanged.
    ''' </summary>
    Protected Function TrimString(ByVal Val As Object) As String
        If IsDBNull(Val) Then
            Return ""
        Else
            If Val.ToString.Trim.Length > 16 Then
                Return Val.ToString.Substring(0, 16)
            Else
                Return Val
            End If
        End If
    End Function
    ''' <summary>
    ''' Registers three client scripts that empty, focus and then click the name search box, in that
    ''' order.
    ''' </summary>
    Public Sub inittxtDNSsearch()
        Try
            _genFun.RunScript(Me, "$(ContentPlaceHolder1_txtDNSSearch).val('');", False)
            _genFun.RunScript(Me, "$(ContentPlaceHolder1_txtDNSSearch).focus();", False)
            _genFun.RunScript(Me, "$(ContentPlaceHolder1_txtDNSSearch).click();", False)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Protected Sub btnSearchDate_ServerClick(sender As Object, e As EventArgs) Handles btnSearchDate.ServerClick
        fillGrid()
    End Sub

    ''' <summary>
    ''' Resets the name and the date range the same way the first load does, but binds nothing
    ''' instead of searching and shows the info panel; the hidden outlet value is kept.
    ''' </summary>
    Protected Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtDNSSearch.Value = ""
        txtTOdate.Value = _genFun.GetDateString(Now.Date, "dd/MM/yyyy")
        Dim _Bakdays As Integer = _LaundryBLL.GetLaundryQueryBackdays(Trim(Session("HoCode")))
        _Bakdays = -1 * _Bakdays
        txtFRMdate.Value = _genFun.GetDateString(Now.Date.AddDays(_Bakdays), "dd/MM/yyyy")
        hidFrmDate.Value = txtFRMdate.Value
        hidToDate.Value = txtTOdate.Value
        rptIssueList.DataSource = Nothing
        rptIssueList.DataBind()
        infodiv.Visible = True
    End Sub
End Class
