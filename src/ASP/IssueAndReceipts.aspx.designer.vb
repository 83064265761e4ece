Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class laundry_issueandreceipts_aspx
        Inherits Global.Laundry_IssueAndReceipts
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Laundry/IssueAndReceipts.aspx"
            If Not initialized Then
                Dim dependencies(7) As String
                dependencies(0) = "~/Laundry/IssueAndReceipts.aspx"
                dependencies(1) = "~/Laundry/LaundyHome.master"
                dependencies(2) = "~/Laundry/LaundyHome.master.vb"
                dependencies(3) = "~/UIComponents/Alerts.ascx"
                dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
                dependencies(5) = "~/UIComponents/ToolBar.ascx"
                dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
                dependencies(7) = "~/Laundry/IssueAndReceipts.aspx.vb"
                fileDependencies = GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub BuildHeadContent(ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                Space(4) & "<link href=""../css/DataGrid.css"" rel=""stylesheet"" type=""text/css"" />" & vbCrLf &
                Space(4) & "<link href=""Css/Laundry.css"" rel=""stylesheet"" type=""text/css"" />" & vbCrLf &
                Space(4) & "<link href=""css/DetailsNew.css?v9.0"" rel=""stylesheet"" type=""text/css"" />" & vbCrLf &
                Space(4) & "<script language=""javascript"" type=""text/javascript"" src=""../Scripts/jquery-1.6.4.min.js""></script>" & vbCrLf &
                Space(4) & "<script language=""javascript"" type=""text/javascript"" src=""../Scripts/jsDate.js""></script>" & vbCrLf &
                Space(4) & "<script language=""javascript"" type=""text/javascript"" src=""../Scripts/jquery-1.6.4.js?v7.0""></script>" & vbCrLf &
                Space(4) & "<script language=""javascript"" type=""text/javascript"" src=""Scripts/Floatinghead.js""></script>" & vbCrLf &
                Space(4) & "<script language=""javascript"" type=""text/javascript"" src=""Scripts/jquery.tablePagination.js?v6.0""></script>" & vbCrLf &
                Space(4) & "<script language=""javascript"" type=""text/javascript"" src=""Scripts/moment.js""></script>" & vbCrLf &
                Space(4) & "<script language=""javascript"" type=""text/javascript"" src=""../Scripts/ConfirmYesorNomodal.js?v1.0""></script>" & vbCrLf &
                Space(4) & "<script language=""javascript"" type=""text/javascript"" src=""../Pharmacy/Scripts/Alerts.js?1.6""></script>" & vbCrLf &
                Space(4) & "<script language=""javascript"" type=""text/javascript"" src=""Scripts/IssueReceipts.js?v7.0""></script>" & vbCrLf &
                Space(4) & "<script language=""javascript"" type=""text/javascript"" src=""../Scripts/jquery.filtertable.js""></script>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildBtnCounterChange() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            btnCounterChange = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnCounterChange"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTxtFRMdate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtFRMdate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtFRMdate"
            ctrl.Name = "txtFRMdate"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%;" & vbCrLf & Space(20) & "margin-left: 5px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('ContentPlaceHolder1_txtFRMdate','ddmmyyyy')")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "1")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHidFrmDate() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidFrmDate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFrmDate"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTxtTOdate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtTOdate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtTOdate"
            ctrl.Name = "txtTOdate"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%;" & vbCrLf & Space(20) & "margin-left: 5px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('ContentPlaceHolder1_txtTOdate','ddmmyyyy')")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHidToDate() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidToDate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidToDate"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBtnSearchDate() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnSearchDate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnSearchDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:70px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Show"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDivResultEntry() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            DivResultEntry = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivResultEntry"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: -36px;position:absolute;  margin-left: 21%;" & vbCrLf & Space(16) & "width: 45%;")
            Dim fromDate As HtmlInputText
            Dim fromHidden As HtmlInputHidden
            Dim toDate As HtmlInputText
            Dim toHidden As HtmlInputHidden
            Dim searchButton As HtmlInputButton
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16) & "<span id="""" class=""UserName"" style=""cursor: default; margin-left: 10px; font-size: 12px;" & vbCrLf & Space(20) & "padding-right: 5px; font-weight: bold;  "">From</span>" & vbCrLf & Space(16)))
            fromDate = BuildTxtFRMdate()
            parser.AddParsedSubObject(fromDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16)))
            fromHidden = BuildHidFrmDate()
            parser.AddParsedSubObject(fromHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16) & "<span id="""" class=""UserName"" style=""cursor: default; margin-left: 10px; font-size: 12px;" & vbCrLf & Space(20) & "padding-right:5px; font-weight: bold;  "">To</span>" & vbCrLf & Space(16)))
            toDate = BuildTxtTOdate()
            parser.AddParsedSubObject(toDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16)))
            toHidden = BuildHidToDate()
            parser.AddParsedSubObject(toHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16)))
            searchButton = BuildBtnSearchDate()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(12)))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTxtDateSearch() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtDateSearch = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 5px;")
            ctrl.MaxLength = 30
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "17")
            ctrl.ID = "txtDateSearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('txtDateSearch', 'ddmmyyyy')")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Date of Transaction")
            ctrl.Visible = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTXTdateEntrySearch() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            TXTdateEntrySearch = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 5px;")
            ctrl.MaxLength = 30
            ctrl.ID = "TXTdateEntrySearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "18")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('TXTdateEntrySearch', 'ddmmyyyy')")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Date of Entry")
            ctrl.Visible = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildOutletItemAll() As ListItem
            Dim item As New ListItem()
            item.Value = "A"
            item.Text = "All"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildOutletItemDepartment() As ListItem
            Dim item As New ListItem()
            item.Value = "D"
            item.Text = "Department"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildOutletItemNursingStation() As ListItem
            Dim item As New ListItem()
            item.Value = "N"
            item.Text = "Nursing Station"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildOutletItemTheatre() As ListItem
            Dim item As New ListItem()
            item.Value = "T"
            item.Text = "Theatre"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildOutletItemOther() As ListItem
            Dim item As New ListItem()
            item.Value = "O"
            item.Text = "Other outlets"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildOutletItems(items As ListItemCollection)
            Dim allItem As ListItem = BuildOutletItemAll()
            items.Add(allItem)
            Dim departmentItem As ListItem = BuildOutletItemDepartment()
            items.Add(departmentItem)
            Dim nursingItem As ListItem = BuildOutletItemNursingStation()
            items.Add(nursingItem)
            Dim theatreItem As ListItem = BuildOutletItemTheatre()
            items.Add(theatreItem)
            Dim otherItem As ListItem = BuildOutletItemOther()
            items.Add(otherItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildCmbOutlet() As DropDownList
            Dim ctrl As New DropDownList()
            cmbOutlet = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cmbOutlet"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "YesNo")
            ctrl.AutoPostBack = False
            BuildOutletItems(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHdnOutlet() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnOutlet = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnOutlet"
            CType(ctrl, IAttributeAccessor).SetAttribute("default", "A")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTxtDNSSearch() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtDNSSearch = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 5px;")
            ctrl.MaxLength = 30
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDNSSearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "19")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("spellcheck", "false")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("autofocus", "autofocus")
            ctrl.Value = ""
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Dept/N.S name")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTxtDNSActiveListSearch() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            txtDNSActiveListSearch = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "txtDNSActiveListSearch"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTxtDNSHideListSearch() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            txtDNSHideListSearch = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "txtDNSHideListSearch"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBtnSearch() As Button
            Dim ctrl As New Button()
            btnSearch = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "cursor: pointer")
            ctrl.ID = "btnSearch"
            ctrl.AccessKey = "R"
            ctrl.CssClass = "NewButton"
            ctrl.TabIndex = 21S
            ctrl.Text = "Search[Alt+R]"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBtnClear() As Button
            Dim ctrl As New Button()
            btnClear = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "cursor: pointer; ")
            ctrl.ID = "btnClear"
            ctrl.AccessKey = "C"
            ctrl.CssClass = "NewButton"
            ctrl.TabIndex = 6S
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.Text = "Clear[Alt+C]"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTxtInit() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            TxtInit = ctrl
            ctrl.ID = "TxtInit"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "size: 10; width: 36px;")
            ctrl.Name = "TxtInit"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildIssueListHeader(ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                Space(52) & "<table cellpadding=""0"" id='tbl1' style=""border: .5px solid #ddd;"" width=""100%"">" & vbCrLf &
                Space(56) & "<tr id=""RsltTblHedrRow"" class=""TableHead"">" & vbCrLf &
                Space(60) & "<td width=""20"">" & vbCrLf &
                Space(64) & "S.No" & vbCrLf &
                Space(60) & "</td>" & vbCrLf &
                Space(60) & "<td style=""text-align: left;"">" & vbCrLf &
                Space(64) & "Type Code" & vbCrLf &
                Space(60) & "</td>" & vbCrLf &
                Space(60) & "<td style=""text-align: left;"">" & vbCrLf &
                Space(64) & "Type Desc" & vbCrLf &
                Space(60) & "</td>" & vbCrLf &
                Space(60) & "<td style=""text-align: left;"">" & vbCrLf &
                Space(64) & "Transaction type" & vbCrLf &
                Space(60) & "</td>" & vbCrLf &
                Space(60) & "<td style=""text-align: left;"">" & vbCrLf &
                Space(64) & "Requesting Dept" & vbCrLf &
                Space(60) & "</td>" & vbCrLf &
                Space(60) & "<td style=""text-align: left;"">" & vbCrLf &
                Space(64) & "Items Issued/Returned" & vbCrLf &
                Space(60) & "</td>" & vbCrLf &
                Space(60) & "<td style=""text-align: left;"">" & vbCrLf &
                Space(64) & "Date of Transaction" & vbCrLf &
                Space(60) & "</td>" & vbCrLf &
                Space(60) & "<td style=""text-align: left;"">" & vbCrLf &
                Space(64) & "Date of Entry" & vbCrLf &
                Space(60) & "</td>" & vbCrLf &
                Space(60) & "<td style=""text-align: left;"">" & vbCrLf &
                Space(64) & "Type No" & vbCrLf &
                Space(60) & "</td>" & vbCrLf &
                Space(56) & "</tr>" & vbCrLf &
                Space(52)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildIssueListItemLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(11, 10)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & Space(56) & "<tr class=""TableData"">" & vbCrLf & Space(60) & "<td style=""text-align: left;"">" & vbCrLf & Space(64))
            literal.SetStaticString(1, vbCrLf & Space(60) & "</td>" & vbCrLf & Space(60) & vbCrLf & Space(60) & "<td style=""text-align: left;"">" & vbCrLf & Space(64))
            literal.SetStaticString(2, vbCrLf & Space(60) & "</td>" & vbCrLf & Space(60) & "<td title=""")
            literal.SetStaticString(3, """ style=""text-align: left; max-width: 12%;" & vbCrLf & Space(64) & "overflow: hidden; text-overflow: ellipsis;"">" & vbCrLf & Space(64))
            literal.SetStaticString(4, vbCrLf & Space(60) & "</td>" & vbCrLf & Space(60) & "<td style=""text-align: left;"">" & vbCrLf & Space(64))
            literal.SetStaticString(5, vbCrLf & Space(60) & "</td>" & vbCrLf & Space(62) & "<td style=""text-align: left;"">" & vbCrLf & Space(64))
            literal.SetStaticString(6, vbCrLf & Space(60) & "</td>" & vbCrLf & Space(60) & "<td style=""text-align: left;"">" & vbCrLf & Space(64))
            literal.SetStaticString(7, vbCrLf & Space(64) & vbCrLf & Space(60) & "</td>" & vbCrLf & Space(60) & "<td style=""text-align: left;"">" & vbCrLf & Space(64))
            literal.SetStaticString(8, vbCrLf & Space(60) & "</td>" & vbCrLf & Space(60) & "<td style=""text-align: left;"">" & vbCrLf & Space(64))
            literal.SetStaticString(9, vbCrLf & Space(60) & "</td>" & vbCrLf & Space(60) & "<td>" & vbCrLf & Space(64) & "<img src=""../img/Edit.png"" class=""NewButton"" style=""margin-top: 1px; height: 14px;" & vbCrLf & Space(68) & "margin-right: 6px;"" onclick=""EditIssueAndReciepts('")
            literal.SetStaticString(10, "');"" />" & vbCrLf & Space(60) & "</td>" & vbCrLf & Space(56) & "</tr>" & vbCrLf & Space(52))
            AddHandler literal.DataBinding, AddressOf IssueListItemDataBinding
            Return literal
        End Function

        Public Sub IssueListItemDataBinding(sender As Object, e As EventArgs)
            Dim item As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            item = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("IRCtype"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("IRCtypeName"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("IRCtypeName"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(4, Convert.ToString(IIf(item.DataItem("TRANSTYPE") = "I", "ISSUE", "RETURN"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(5, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("EMC_NAME"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(6, Convert.ToString(IIf(item.DataItem("TRANSTYPE") = "I", item.DataItem("TotalIssuedItems"), item.DataItem("TotalReceivedItems")), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(7, Convert.ToString(New GenFunction().GetDateString(CDate(item.DataItem("ReferenceDate")), "dd/MM/yyyy"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(8, Convert.ToString(New GenFunction().GetDateString(CDate(item.DataItem("EntryDate")), "dd/MM/yyyy"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(9, HttpUtility.HtmlEncode(HttpUtility.JavaScriptStringEncode(Convert.ToString(item.DataItem("DocNo"), CultureInfo.CurrentCulture))))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildIssueListItem(ctrl As Control)
            Dim literal As DataBoundLiteralControl = BuildIssueListItemLiteral()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildIssueListFooter(ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(54) & "</table>" & vbCrLf & Space(52)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildRptIssueList() As Repeater
            Dim ctrl As New Repeater()
            rptIssueList = ctrl
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildIssueListHeader))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildIssueListItem))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildIssueListFooter))
            ctrl.ID = "rptIssueList"
            ctrl.Visible = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDivRpt() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divRpt = ctrl
            ctrl.ID = "divRpt"
            Dim repeater As Repeater
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(48)))
            repeater = BuildRptIssueList()
            parser.AddParsedSubObject(repeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(44)))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildInfodiv() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            infodiv = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "cssNoContent")
            ctrl.ID = "infodiv"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 59px; display: block")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(48) & "No Data Found !"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildSearchCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim dateSearch As HtmlInputText
            Dim init As HtmlInputHidden
            Dim rptDiv, infoDivision As HtmlGenericControl
            Dim dateEntrySearch As HtmlInputText
            Dim outlet As DropDownList
            Dim outletHidden As HtmlInputHidden
            Dim dnsSearch As HtmlInputText
            Dim dnsActiveList, dnsHideList As HtmlInputHidden
            Dim searchButton, clearButton As Button
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                Space(28) & "<table class=""SearchTable"" id=""tblsearch"" style=""margin-left: 0px;"" width=""100%"">" & vbCrLf &
                Space(32) & "<tr>" & vbCrLf &
                Space(36) & "<td style=""width: 5%;"">" & vbCrLf &
                Space(40) & "<label id=""Label2"" style=""margin-left: 10px;"">" & vbCrLf &
                Space(44) & "Date</label>" & vbCrLf &
                Space(36) & "</td>" & vbCrLf &
                Space(36) & "<td>" & vbCrLf &
                Space(40)))
            dateSearch = BuildTxtDateSearch()
            parser.AddParsedSubObject(dateSearch)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40)))
            dateEntrySearch = BuildTXTdateEntrySearch()
            parser.AddParsedSubObject(dateEntrySearch)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40) & "<label id=""Label7"">" & vbCrLf & Space(44) & "Outlet</label>" & vbCrLf & Space(40)))
            outlet = BuildCmbOutlet()
            parser.AddParsedSubObject(outlet)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40)))
            outletHidden = BuildHdnOutlet()
            parser.AddParsedSubObject(outletHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40)))
            dnsSearch = BuildTxtDNSSearch()
            parser.AddParsedSubObject(dnsSearch)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40)))
            dnsActiveList = BuildTxtDNSActiveListSearch()
            parser.AddParsedSubObject(dnsActiveList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40)))
            dnsHideList = BuildTxtDNSHideListSearch()
            parser.AddParsedSubObject(dnsHideList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40) & vbCrLf & Space(40)))
            searchButton = BuildBtnSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40)))
            clearButton = BuildBtnClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40)))
            init = BuildTxtInit()
            parser.AddParsedSubObject(init)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                Space(36) & "</td>" & vbCrLf &
                Space(32) & "</tr>" & vbCrLf &
                Space(32) & "<tr>" & vbCrLf &
                Space(36) & "<td>" & vbCrLf &
                Space(40) & "<div style=""margin-top: -2px;"">" & vbCrLf &
                Space(44)))
            rptDiv = BuildDivRpt()
            parser.AddParsedSubObject(rptDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(44)))
            infoDivision = BuildInfodiv()
            parser.AddParsedSubObject(infoDivision)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40) & "</div>" & vbCrLf & Space(36) & "</td>" & vbCrLf & Space(32) & "</tr>" & vbCrLf & Space(28) & "</table>" & vbCrLf & Space(28) & vbCrLf & Space(24)))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSearchRowCells(cells As HtmlTableCellCollection)
            Dim cell As HtmlTableCell = BuildSearchCell()
            cells.Add(cell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildSearchROW() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            SearchROW = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "SearchROW"
            BuildSearchRowCells(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDivDeptSub() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divDeptSub = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount deptSub")
            ctrl.ID = "divDeptSub"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(24) & "0"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRdbDept() As RadioButton
            Dim ctrl As New RadioButton()
            rdbDept = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "rdbDept"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDivNs() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divNs = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount nsSub")
            ctrl.ID = "divNs"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(24) & "0"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRdbNS() As RadioButton
            Dim ctrl As New RadioButton()
            rdbNS = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "rdbNS"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDivTT() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divTT = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount ttSub")
            ctrl.ID = "divTT"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(24) & "0"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRdbTheatre() As RadioButton
            Dim ctrl As New RadioButton()
            rdbTheatre = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "rdbTheatre"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDivOT() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divOT = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount otSub")
            ctrl.ID = "divOT"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(24) & "0"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRdbOther() As RadioButton
            Dim ctrl As New RadioButton()
            rdbOther = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "rdbOther"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDivtotReq() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divtotReq = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount tot")
            ctrl.ID = "divtotReq"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(24) & "0"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRdbTotal() As RadioButton
            Dim ctrl As New RadioButton()
            rdbTotal = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "rdbTotal"
            ctrl.Checked = True
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHdnTotTxt() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnTotTxt = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnTotTxt"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildUpdatePanelContent(ctrl As Control)
            Dim counterChange As HtmlInputText
            Dim otherCount As HtmlGenericControl
            Dim otherRadio As RadioButton
            Dim totalCount As HtmlGenericControl
            Dim totalRadio As RadioButton
            Dim totalHidden As HtmlInputHidden
            Dim resultEntry As HtmlGenericControl
            Dim searchRow As HtmlTableRow
            Dim deptCount As HtmlGenericControl
            Dim deptRadio As RadioButton
            Dim nsCount As HtmlGenericControl
            Dim nsRadio As RadioButton
            Dim theatreCount As HtmlGenericControl
            Dim theatreRadio As RadioButton
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & Space(12)))
            counterChange = BuildBtnCounterChange()
            parser.AddParsedSubObject(counterChange)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(12)))
            resultEntry = BuildDivResultEntry()
            parser.AddParsedSubObject(resultEntry)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(12) & "<table width=""100%"">" & vbCrLf & Space(16)))
            searchRow = BuildSearchROW()
            parser.AddParsedSubObject(searchRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(12) & "</table>" & vbCrLf & Space(12) & "<div>" & vbCrLf & Space(16) & "<div>" & vbCrLf & Space(20)))
            deptCount = BuildDivDeptSub()
            parser.AddParsedSubObject(deptCount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20) & "<div class='SummaryNote deptSub'>" & vbCrLf & Space(24) & "From Department</div>" & vbCrLf & Space(20)))
            deptRadio = BuildRdbDept()
            parser.AddParsedSubObject(deptRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16) & "</div>" & vbCrLf & Space(16) & "<div class='SummaryMain NSSM Type'>" & vbCrLf & Space(20)))
            nsCount = BuildDivNs()
            parser.AddParsedSubObject(nsCount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20) & "<div class='SummaryNote nsSub Type'>" & vbCrLf & Space(24) & "From Nursing Station</div>" & vbCrLf & Space(20)))
            nsRadio = BuildRdbNS()
            parser.AddParsedSubObject(nsRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16) & "</div>" & vbCrLf & Space(16) & "<div class='SummaryMain TTSM Type'>" & vbCrLf & Space(20)))
            theatreCount = BuildDivTT()
            parser.AddParsedSubObject(theatreCount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20) & "<div class='SummaryNote ttSub Type'>" & vbCrLf & Space(24) & "Theatre</div>" & vbCrLf & Space(20)))
            theatreRadio = BuildRdbTheatre()
            parser.AddParsedSubObject(theatreRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16) & "</div>" & vbCrLf & Space(16) & "<div class='SummaryMain OTSM Type'>" & vbCrLf & Space(20)))
            otherCount = BuildDivOT()
            parser.AddParsedSubObject(otherCount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20) & "<div class='SummaryNote otSub Type'>" & vbCrLf & Space(24) & "Other Outlets</div>" & vbCrLf & Space(20)))
            otherRadio = BuildRdbOther()
            parser.AddParsedSubObject(otherRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16) & "</div>" & vbCrLf & Space(16) & "<div onclick=""tellClickedDivTot();"" id=""DivTot"" class='SummaryMain'>" & vbCrLf & Space(20)))
            totalCount = BuildDivtotReq()
            parser.AddParsedSubObject(totalCount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20) & "<div class='SummaryNote tot'>" & vbCrLf & Space(24) & "<b class='DocName'>Total</b></div>" & vbCrLf & Space(20)))
            totalRadio = BuildRdbTotal()
            parser.AddParsedSubObject(totalRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20)))
            totalHidden = BuildHdnTotTxt()
            parser.AddParsedSubObject(totalHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16) & "</div>" & vbCrLf & Space(12) & "</div>" & vbCrLf & vbCrLf & vbCrLf & Space(8)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildUpdatePanel2() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel2 = panel
            panel.TemplateControl = Me
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildUpdatePanelContent))
            panel.ID = "UpdatePanel2"
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildMainContent(ctrl As Control)
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   " & vbCrLf & "    <div id=""divLoadStatus"" class=""divLoadStatus"" style=""display: none;"">" & vbCrLf & "        Refreshing....</div>" & vbCrLf & "    "))
            panel = BuildUpdatePanel2()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(page As laundry_issueandreceipts_aspx)
            page.Title = ""
            page.MasterPageFile = "~/Laundry/LaundyHome.master"
            page.EnableEventValidation = False
            InitializeCulture()
            AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeadContent)))
            AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            AddWrappedFileDependencies(fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 983445049
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
