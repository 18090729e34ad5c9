Imports System.IO
Imports Cylaza.Mediware.CAS.Domain
Imports Xunit

Public Class BillSearchTests
    ''' <summary>
    ''' The Search button's pair. Post leaves out submit inputs, so each search must name the
    ''' button, as a browser sends only the clicked one.
    ''' </summary>
    Private Const Search As String = "BtnShow=Search [Alt+R]"

    <Fact>
    Public Sub SignedInUserSeesTodaysBillsOfTheSessionsHospitalAndOutletWithItsDecimals()
        NewDatabase(decimals:=3)
        ' Only TODAY fits every default: hospital H1, the session's outlet O1 and today. Each of
        ' the other three misses exactly one of these.
        AddBill("TODAY", "O1", "000001", 0, "C", "P000000001", total:=12.5D)
        AddBill("OUTLET", "O2", "000002", 0, "C", "P000000001")
        AddBill("HOSPITAL", "O1", "000003", 0, "C", "P000000001", hospital:="H2")
        AddBill("YESTERDAY", "O1", "000004", 1, "C", "P000000001")
        Dim page As Visit = New Visit().Open(PagePath)
        Assert.Equal({"TODAY"}, page.Bills())
        Assert.Contains("12.500", page.Html)
    End Sub

    <Fact>
    Public Sub VisitorWhoIsNotSignedInIsSentToTheSignInPage()
        NewDatabase()
        AddBill("TODAY", "O1", "000001", 0, "C", "P000000001")
        ' Without sign-in the answer is a redirect. Location is compared case-insensitively
        ' because UrlEncode writes lowercase hex such as %2f.
        Dim page As Visit = New Visit(user:=Nothing).Open(PagePath)
        Assert.Equal("/Login.aspx?ReturnUrl=%2fBilling%2fPatientNoBillSearch.aspx", page.Location, ignoreCase:=True)
        Assert.Empty(page.Bills())
    End Sub

    <Fact>
    Public Sub SearchWithEveryCriterionFindsOnlyTheBillThatFits()
        NewDatabase()
        ' 'smi' can reach FIT only through this patient row, since the bill's own name is Johnny.
        ' OTHER's patient has no row at all.
        Execute("insert into PATIENTMAST values ('P000000123', 'John Smith')")
        ' Every bill except FIT misses one criterion: hospital, outlet, a date 3 days back against
        ' a range of 2 days back to today, type R, or amount 149.99 against >= 150. OTHER misses
        ' on bill number, patient and name.
        AddBill("FIT", "O1", "000012", 1, "C", "P000000123", "Johnny", 150)
        AddBill("HOSPITAL", "O1", "000012", 1, "C", "P000000123", "Johnny", 150, "H2")
        AddBill("OUTLET", "O2", "000012", 1, "C", "P000000123", "Johnny", 150)
        AddBill("DATE", "O1", "000012", 3, "C", "P000000123", "Johnny", 150)
        AddBill("TYPE", "O1", "000012", 1, "R", "P000000123", "Johnny", 150)
        AddBill("AMOUNT", "O1", "000012", 1, "C", "P000000123", "Johnny", 149.99D)
        AddBill("OTHER", "O1", "000077", 1, "C", "P000000999", "Mary Jones", 150)
        Dim page As Visit = New Visit().Open(PagePath)
        ' The bill number and patient are typed short (12, lowercase p123). The page shows the
        ' bill number back padded to 000012.
        page.Post("txtFrom=" & Day(2), "txtTo=" & Day(0), "txtBillno=12", "txtPatientNo=p123", "txtPatientName=smi", "ddlBill=C", "ddlCriteria=>=", "txtAmount=150", Search)
        Assert.Equal({"FIT"}, page.Bills())
        Assert.Equal("000012", page.Field("txtBillno"))
        ' Fields left unnamed keep what the page rendered, so the dates and >= stay. With every
        ' type, no amount and name johnny, DATE, OUTLET, HOSPITAL and OTHER still fall out.
        page.Post("txtBillno=", "txtPatientNo=", "txtPatientName=johnny", "ddlBill=A", "txtAmount=", Search)
        ' Sorted here because the page orders by date then bill number, and these three bills
        ' share both.
        Assert.Equal({"AMOUNT", "FIT", "TYPE"}, page.Bills().OrderBy(Function(bill) bill))
    End Sub

    <Fact>
    Public Sub SearchWithoutFromOrToDateWarnsAndListsNothing()
        NewDatabase()
        AddBill("YESTERDAY", "O1", "000001", 1, "C", "P000000001")
        Dim page As Visit = New Visit().Open(PagePath)
        ' A blank date must stop the search before any list appears. The warning is a ShowError
        ' call written into the page.
        page.Post("txtFrom=", "txtTo=" & Day(0), Search)
        Assert.Empty(page.Bills())
        Assert.Contains("ShowError('Warning','Please select from date');", page.Html)
        page.Post("txtFrom=" & Day(1), "txtTo=", Search)
        Assert.Empty(page.Bills())
        Assert.Contains("ShowError('Warning','Please select to date');", page.Html)
    End Sub

    <Fact>
    Public Sub SecondPageListsTheBillsPastTheSeventeenth()
        NewDatabase()
        ' Twenty bills of today, with serials SL01 to SL20 in bill-number order.
        For number As Integer = 1 To 20
            AddBill("SL" & number.ToString("00"), "O1", number.ToString("000000"), 0, "C", "P000000001")
        Next
        Dim page As Visit = New Visit().Open(PagePath)
        Assert.Equal(17, page.Bills().Count)
        ' Posts the grid's paging event as a browser would. Page 2 holds the 3 bills after the
        ' first 17.
        page.Post("__EVENTTARGET=rptBillSearch", "__EVENTARGUMENT=Page$2")
        Assert.Equal({"SL18", "SL19", "SL20"}, page.Bills())
    End Sub

    <Fact>
    Public Sub ClearBringsBackTodayAndEveryTypeAndSearchesAgain()
        NewDatabase()
        AddBill("TODAY", "O1", "000001", 0, "R", "P000000001")
        Dim page As Visit = New Visit().Open(PagePath)
        ' Every criterion is set to miss the only bill, which is of type R.
        page.Post("txtFrom=" & Day(3), "txtTo=" & Day(2), "txtBillno=5", "txtPatientNo=P9", "txtPatientName=zz", "ddlBill=C", Search)
        Assert.Empty(page.Bills())
        page.Post("btnClear=Clear [Alt+C]")
        Assert.Equal({"TODAY"}, page.Bills())
        ' After Clear, both dates are today, the text fields are empty and the type is A. The type
        ' R bill being listed shows that A covers every type.
        Assert.Equal({Day(0), Day(0), "", "", "", "A"}, {"txtFrom", "txtTo", "txtBillno", "txtPatientNo", "txtPatientName", "ddlBill"}.Select(AddressOf page.Field))
    End Sub

    <Fact>
    Public Sub OtherModulesFixTheOutletPatientAndType()
        NewDatabase()
        ' Links outlet WARD to OU_LABCODE LAB, so module NS under a WARD session lists LAB's
        ' bills.
        Execute("insert into NURSPARAM values ('WARD', 'LAB')")
        AddBill("LAB-IP", "LAB", "000001", 0, "I", "P000000001")
        AddBill("LAB-CASH", "LAB", "000002", 0, "C", "P000000001")
        AddBill("LAB-OTHER", "LAB", "000003", 0, "I", "P000000002")
        AddBill("WARD-IP", "WARD", "000004", 0, "I", "P000000001")
        AddBill("OP", "OPD", "000005", 0, "R", "P000000001", "Ann Lee")
        AddBill("OP-CASH", "OPD", "000006", 0, "C", "P000000001", "Ann Lee")
        Dim page As New Visit(outlet:="WARD")
        page.Open(PagePath & "?module=NS&Pt_No=P000000001")
        ' LAB-CASH falls out by type, LAB-OTHER by patient and WARD-IP by outlet.
        Assert.Equal({"LAB-IP"}, page.Bills())
        page.Post("ddlBill=A", Search)
        ' Asking for every type still lists only LAB-IP, so module NS keeps its fixed type.
        Assert.Equal({"LAB-IP"}, page.Bills())
        ' The outlet, patient, name and type come from the query string. QueryString keys ignore
        ' case, so ptno, Pt_No and pt_no all read the same way.
        page.Open(PagePath & "?module=op&OutletCode=OPD&ptno=P000000001&ptname=ann&billtype=R")
        Assert.Equal({"OP"}, page.Bills())
        page.Open(PagePath & "?module=CA&pt_no=P000000001")
        ' Module CA lists the session outlet's bill of this patient.
        Assert.Equal({"WARD-IP"}, page.Bills())
    End Sub

    <Fact>
    Public Sub AmountAndReproduceFollowTheUsersRights()
        NewDatabase()
        AddBill("TODAY", "O1", "000001", 0, "C", "P000000001")
        AddRight("SHOW_AMOUNT_BILLSEARCH", "BL", "U1")
        AddRight("ALLOW_BILL_REPRODUCE", "BL", "U1")
        ' U2 also holds a right, so its rights are not empty and the difference rests on the two
        ' named rights.
        AddRight("BILL_DISCOUNT", "BL", "U1", "U2")
        Dim holder As String = New Visit("U1").Open(PagePath).Html
        Dim other As String = New Visit("U2").Open(PagePath).Html
        Assert.Contains(">Amount</th>", holder)
        Assert.DoesNotContain("HideReproduce();", holder)
        Assert.DoesNotContain(">Amount</th>", other)
        Assert.Contains("HideReproduce();", other)
        ' Once the right no longer exists in MENUMAST, U2 sees the amount column too.
        Execute("delete from MENUMAST where CMENU_UNIQUEID = 'SHOW_AMOUNT_BILLSEARCH'")
        Assert.Contains(">Amount</th>", New Visit("U2").Open(PagePath).Html)
    End Sub

    <Fact>
    Public Sub FailureIsLoggedAndThePageStillAnswers()
        NewDatabase()
        ' With no hospital row the page must log an ArgumentOutOfRangeException and still render
        ' its title.
        Execute("truncate HOSPITALMAST")
        ' Deleting the log first means only this request's entry counts.
        File.Delete(LogFile)
        Assert.Contains("Patient wise bill search", New Visit().Open(PagePath).Html)
        Assert.Contains("ArgumentOutOfRangeException", File.ReadAllText(LogFile))
    End Sub

    <Fact>
    Public Sub PatientNumberConvertPadsTheDigitsToTenCharacters()
        Dim patients As New PatientBLL
        ' "P123": the letters before the first digit stay and "123" is padded to 9, giving
        ' P000000123. " 45 " is trimmed and padded to 10. A value of 10 or more characters returns
        ' unchanged.
        Assert.Equal("P000000123", patients.PatientNumberConvert("P123"))
        Assert.Equal("0000000045", patients.PatientNumberConvert(" 45 "))
        Assert.Equal("P000000123", patients.PatientNumberConvert("p123"))
        Assert.Equal("AB12345678", patients.PatientNumberConvert("AB12345678"))
    End Sub
End Class
