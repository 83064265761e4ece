Option Strict On
Option Explicit On


Partial Public Class Laundry_IssueAndReceipts

    '''<summary>
    '''btnCounterChange control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnCounterChange As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtFRMdate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtFRMdate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidFrmDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidFrmDate As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtTOdate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtTOdate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidToDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidToDate As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btnSearchDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnSearchDate As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''DivResultEntry control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DivResultEntry As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''txtDateSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtDateSearch As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''TXTdateEntrySearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TXTdateEntrySearch As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''cmbOutlet control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbOutlet As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''hdnOutlet control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnOutlet As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtDNSSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtDNSSearch As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtDNSActiveListSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtDNSActiveListSearch As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtDNSHideListSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtDNSHideListSearch As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btnSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnSearch As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnClear control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnClear As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''TxtInit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TxtInit As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''rptIssueList control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rptIssueList As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''divRpt control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divRpt As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''infodiv control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents infodiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''SearchROW control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SearchROW As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''divDeptSub control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divDeptSub As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''rdbDept control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rdbDept As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''divNs control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divNs As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''rdbNS control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rdbNS As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''divTT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divTT As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''rdbTheatre control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rdbTheatre As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''divOT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divOT As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''rdbOther control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rdbOther As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''divtotReq control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divtotReq As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''rdbTotal control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rdbTotal As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''hdnTotTxt control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnTotTxt As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''UpdatePanel2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UpdatePanel2 As Global.System.Web.UI.UpdatePanel
End Class
