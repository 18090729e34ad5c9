Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

''' <summary>
''' Lists bills in a paged grid, filtered by date range, bill number, patient, bill type and total
''' amount. Page_Load checks the session and reads the hospital's decimal setting. From the module
''' query value it works out the outlet code and any patient or bill-type filters it locks, then
''' searches on first load. The Show button, the Clear button and grid paging all call GetData.
''' GetData joins the filled-in filters into one condition string for BL_DashBoard and binds the
''' rows it returns. OuCode is a plain field rebuilt by each Page_Load, so GetData relies on
''' Page_Load having run earlier in the same request.
''' </summary>
Public Class Billing_PatientNoBillSearch
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress
    Protected WithEvents hidOpnKey As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidModule As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidDecimal As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidHeight As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidAmount As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtFrom As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtTo As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Span3 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtBillno As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents Span4 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtPatientNo As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents Span5 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtPatientName As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents Span6 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ddlBill As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents Span1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ddlCriteria As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents txtAmount As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hdgrowscount As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents BtnShow As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnClear As Global.System.Web.UI.WebControls.Button
    Protected WithEvents rptBillSearch As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Private _billing As New Cylaza.Mediware.CAS.Domain.BillingBLL
    Dim _dt As New DataTable
    Private _genFun As New GenFunction
    ''' <summary>
    ''' Outlet code that scopes every search; Page_Load fills it on each request from the session,
    ''' the query string or OU_LABCODE, depending on the module.
    ''' </summary>
    Dim OuCode As String = ""
    Dim decimalCount As Integer

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            Call _genFun.CheckSession()

            _genFun.RunScript(Me, "dateload();", False)

            OuCode = Session("OutletCode")

            Dim _hoBll As New HospitalBLL
            Dim _hoCri As New Cylaza.Mediware.CAS.Core.Criteria
            ' Only the first hospital row is used; an empty result throws into the Catch, which
            ' skips the rest of the load, including the first search.
            Dim HoDetails As Cylaza.Mediware.CAS.Core.HospitalDto = _hoBll.Retrieve(_hoCri)(0)
            Me.decimalCount = Convert.ToInt32(HoDetails.HospitalDecimal)
            ' Zero decimals falls back to 2 for the client, so a HospitalDecimal of 3 gives 3 but
            ' 0 gives 2.
            hidDecimal.Value = IIf(Me.decimalCount = 0, 2, Me.decimalCount)

            ' NS and RD callers may pass the module as either Cmodule or module, so both
            ' parameters are checked.
            If Request("Cmodule") = "NS" Or Request("module") = "NS" Or Request("Cmodule") = "RD" Or Request("module") = "RD" Then

                ' The parameter table is used here only to swap OuCode for OU_LABCODE; GetData
                ' later overwrites _dt with the search results.
                _dt = _billing.GetNursparamDetails(OuCode)
                If Request("module") <> "RD" Then
                    ddlBill.SelectedValue = "I"
                    ddlBill.Enabled = False

                End If

                If _dt.Rows.Count > 0 Then
                    ' A DBNull lab code leaves OuCode empty, and that empty code goes into the
                    ' outlet condition of every search.
                    OuCode = IIf(IsDBNull(_dt.Rows(0)("OU_LABCODE")) = True, "", _dt.Rows(0)("OU_LABCODE"))

                End If

                If Request("Cmodule") = "NS" Or Request("module") = "NS" Or Request("Cmodule") = "RD" Or Request("module") = "RD" Then
                    txtPatientNo.Value = Request("Pt_No")
                    txtPatientNo.Disabled = True
                End If
            ElseIf Request("module") = "op" Then
                OuCode = Request("OutletCode")
                txtPatientNo.Value = Request("ptno")
                txtPatientNo.Disabled = True
                txtPatientName.Disabled = True
                txtPatientName.Value = Request("ptname")
                ddlBill.SelectedValue = Request("billtype")
                ddlBill.Enabled = False

            ElseIf Request("module") = "CA" Then
                OuCode = Session("BlOuCode")
                ' The patient number is prefilled only on first load, so a number the user types
                ' later survives postbacks.
                If Not IsPostBack Then txtPatientNo.Value = Request("pt_no")
            End If



            If Not IsPostBack Then


                txtFrom.Text = DateTime.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                txtTo.Text = DateTime.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)

                GetData()

            End If

            Dim _MenuBLL As New Cylaza.Mediware.CAS.Domain.MenuBLL

            ' If the user's menu rights for this module include ALLOW_BILL_REPRODUCE, the Sub
            ' exits on the first match and the reproduce control stays visible; otherwise
            ' HideReproduce runs.
            Dim dsmenu As DataTable = _MenuBLL.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), Request("module"), "S", "")
            If (dsmenu.Rows.Count > 0) Then
                For Each rowapprove As DataRow In dsmenu.Select("CMENU_UNIQUEID='ALLOW_BILL_REPRODUCE'")
                    If (IIf(IsDBNull(rowapprove("CMENU_UNIQUEID")) = True, "", rowapprove("CMENU_UNIQUEID")) = "ALLOW_BILL_REPRODUCE") Then
                        Exit Sub
                    End If
                Next
            End If
            RunScript("HideReproduce();")

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub
    ''' <summary>
    ''' The key joins the current second with a Rnd value, so several scripts registered in one
    ''' request get different keys rather than being skipped as duplicates.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String)
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub
    Protected Sub BtnShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnShow.Click
        Try
            GetData()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the dates, builds a condition string of ' and ...' clauses from the filters, fetches
    ''' the rows through BL_DashBoard and binds them. On a non-empty result it then applies the
    ''' amount-column right.
    ''' </summary>
    Public Sub GetData()
        Try

            Dim _search As String = ""
            Dim FromDate As DateTime
            ' The from date must parse as dd/MM/yyyy; otherwise a warning is shown and the Sub
            ' exits before the grid is touched, so old results stay on screen.
            If txtFrom.Text = "" OrElse Not _genFun.ConvertToDate(txtFrom.Text, FromDate, "dd/MM/yyyy") Then
                _genFun.RunScript(Me, "ShowError('Warning','Please select from date');", False)
                txtFrom.Focus()
                Exit Sub
            End If
            If txtTo.Text = "" Then
                _genFun.RunScript(Me, "ShowError('Warning','Please select to date');", False)
                txtTo.Focus()
                Exit Sub
            End If
            Dim ToDate As DateTime
            ' An unparseable to date falls back to the from date, which gives a one-day range.
            If Not _genFun.ConvertToDate(txtTo.Text, ToDate, "dd/MM/yyyy") Then

                ToDate = FromDate
            End If
            If txtPatientNo.Value.Trim().Length > 0 Then
                Dim _patient As New PatientBLL
                ' The converted number is written back to the box and is the value used in the
                ' PT_NO condition below.
                txtPatientNo.Value = _patient.PatientNumberConvert(txtPatientNo.Value.Trim())
            End If
            _search = _search & " and  BILLMAST.MH_CODE ='" & Session("HoCode") & "' and BILLMAST.ou_code = '" & Replace(OuCode, "'", "''") & "' "


            If txtTo.Text = "" Then
                _search = _search + " and BILLMAST.BMD_DATE between TO_DATE ('" + FromDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) + " 00:00:00',  'dd/MM/yyyy hh24:mi:ss')  And TO_DATE ('" + FromDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) + " 23:59:59',  'dd/MM/yyyy hh24:mi:ss')  "
            Else
                ' The range runs from 00:00:00 on the from date to 23:59:59 on the to date, so
                ' equal dates cover that whole day.
                _search = _search & "and BILLMAST.BMD_DATE between TO_DATE ('" + FromDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) + " 00:00:00',  'dd/MM/yyyy hh24:mi:ss')  And TO_DATE ('" + ToDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) + " 23:59:59',  'dd/MM/yyyy hh24:mi:ss')  "
            End If

            If txtBillno.Value.Trim.Length > 0 And txtBillno.Value <> "0" Then

                ' The bill number is left-padded to six digits (42 becomes 000042) and shown
                ' padded; longer input is kept as typed, and 0 means no bill-number filter.
                Dim _bmnum As String = txtBillno.Value.Trim.PadLeft(6, "0")
                txtBillno.Value = _bmnum
                _search = _search & " and BILLMAST.BM_NO ='" & _bmnum.Replace("'", "''") & "'  "
            End If

            If txtPatientNo.Value.Trim.Length > 0 And txtPatientNo.Value <> "" Then

                _search = _search & " and BILLMAST.PT_NO ='" & txtPatientNo.Value.Replace("'", "''") & "'  "
            End If

            If txtPatientName.Value.Trim.Length > 0 And txtPatientName.Value <> "" Then

                ' The name matches as an upper-cased substring of either PTC_PTNAME or the bill's
                ' PTC_NAME.
                _search = _search + " and (upper(PTC_PTNAME) LIKE '%" + txtPatientName.Value.Trim.ToUpper.Replace("'", "''") + "%' or upper(BILLMAST.PTC_NAME) LIKE '%" + txtPatientName.Value.Trim.ToUpper.Replace("'", "''") + "%' )"
            End If

            If ((ddlBill.SelectedValue.Trim = Nothing) = False) Then
                ' A means all bill types, so no BMC_CACR condition is added for it.
                If (ddlBill.SelectedValue.Trim.Length > 0 And ddlBill.SelectedValue.Trim <> "") And ddlBill.SelectedValue <> "A" Then

                    _search = _search & " and BILLMAST.BMC_CACR ='" & ddlBill.SelectedValue & "'  "
                End If
            End If
            ' Compares tax plus cess plus net amount, each null counted as 0, using the operator
            ' chosen in ddlCriteria. Val reads the leading number, so "150.5abc" gives 150.5,
            ' while blank or non-numeric text gives 0 and adds no amount filter.
            If Val(txtAmount.Value.Trim) > 0 Then
                _search = _search & " and (Nvl(BMN_TOTTAX,0) + Nvl(BMN_TOTCESS,0) + NVL(BILLMAST.BMN_NETAMT,0)) " & ddlCriteria.SelectedValue & " " & Val(txtAmount.Value) & "  "
            End If

            _dt = _billing.BL_DashBoard(_search)

            If _dt.Rows.Count > 0 Then

                ' A client-supplied height above 1 sets rows per page, so a value of 12 shows 12
                ' rows per page.
                If Val(hidHeight.Value) > 1 Then
                    rptBillSearch.PageSize = Val(hidHeight.Value)
                End If
                rptBillSearch.DataSource = Nothing
                rptBillSearch.DataBind()
                rptBillSearch.DataSource = _dt
                rptBillSearch.DataBind()
                txtBillno.Focus()

            Else
                ' An empty table is still bound so earlier results vanish; the early exit skips
                ' LoadRights and the column-7 rule.
                rptBillSearch.DataSource = _dt
                rptBillSearch.DataBind()
                txtBillno.Focus()
                RunScript("dateload();")
                Exit Sub

            End If
            ' LoadRights must run before the check below, which hides grid column 7 when the user
            ' lacks the amount right.
            Call LoadRights()
            If hidAmount.Value = "Y" Then
                rptBillSearch.Columns(7).Visible = False
            End If

        Catch ex As Exception
            ' On any failure the grid is cleared and a generic error is shown as well as logged.
            rptBillSearch.DataSource = Nothing
            rptBillSearch.DataBind()
            _genFun.RunScript(Me, "ShowError('Error','Bills could not be loaded');", False)
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub
    Protected Sub rptBillSearch_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles rptBillSearch.PageIndexChanging
        ' The new page index is set before the query reruns, so the rebinding shows the requested
        ' page.
        rptBillSearch.PageIndex = e.NewPageIndex
        Call GetData()
    End Sub
    ''' <summary>
    ''' hidAmount starts as N, meaning amounts are shown. It becomes Y only when the
    ''' SHOW_AMOUNT_BILLSEARCH menu exists and the user's BL menu rows are non-empty but lack it. A
    ''' missing menu or an empty rights table leaves amounts visible.
    ''' </summary>
    Private Sub LoadRights()
        hidAmount.Value = "N"
        Dim _amount As DataTable = (New MenuBLL).GetMenuFromUniqId("SHOW_AMOUNT_BILLSEARCH", "")
        If _amount.Rows.Count > 0 Then
            Dim ds As DataTable = (New MenuBLL).GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "BL", "S", "")
            If Not IsNothing(ds) AndAlso ds.Rows.Count > 0 Then
                Dim rightsCount As Integer = ds.Select("[CMENU_UNIQUEID]='SHOW_AMOUNT_BILLSEARCH'").Count
                If rightsCount > 0 Then
                    hidAmount.Value = "N"
                Else
                    hidAmount.Value = "Y"
                End If
            End If

        End If


    End Sub



    ''' <summary>
    ''' Resets the dates to today and clears only the filters that are not locked, so a patient or
    ''' bill type fixed by the module stays applied to the fresh search.
    ''' </summary>
    Protected Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        Try
            txtFrom.Text = DateTime.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtTo.Text = DateTime.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtBillno.Value = ""
            If Not txtPatientNo.Disabled Then txtPatientNo.Value = ""
            If Not txtPatientName.Disabled Then txtPatientName.Value = ""
            If ddlBill.Enabled Then ddlBill.SelectedValue = "A"
            GetData()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Protected Sub rptBillSearch_RowCreated(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles rptBillSearch.RowCreated

    End Sub


End Class
