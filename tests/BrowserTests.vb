Imports System.Globalization
Imports OpenQA.Selenium
Imports Xunit

' The page's client scripts in a real browser, inside the stand-in's frame
Public Class BrowserTests

    <Fact>
    Public Sub ViewBillOpensTheListedBillInTheCallingFrame()
        NewDatabase()
        AddBill("B7", "O1", "000007", 0, "I", "P000000001")
        AddRight("ALLOW_BILL_REPRODUCE", "CA", "U1")
        Using browser As New Browser("?module=CA")
            browser.Driver.FindElement(By.CssSelector("td.btnClass")).Click()
            ' CallingPageDiv is in the outer sign-in page, so the driver leaves PageFrame first.
            browser.Driver.SwitchTo().DefaultContent()
            ' StartsWith is used because more query follows the bill's serial.
            Assert.StartsWith("../Billing/Billing.aspx?module=CA&Prod=R&bmcslno=B7&", browser.Driver.FindElement(By.Id("CallingPageDiv")).GetDomAttribute("src"))
        End Using
        ' Moving every right to LR shows that the right is looked up in the query's module, and
        ' that this module is passed on to the billing page.
        Execute("update MENUMAST set CMENU_MODULE = 'LR'")
        Using browser As New Browser("?module=LR")
            browser.Driver.FindElement(By.CssSelector("td.btnClass")).Click()
            browser.Driver.SwitchTo().DefaultContent()
            Assert.StartsWith("../Billing/Billing.aspx?module=LR&Prod=R&bmcslno=B7&", browser.Driver.FindElement(By.Id("CallingPageDiv")).GetDomAttribute("src"))
        End Using
    End Sub

    <Fact>
    Public Sub ViewBillColumnShowsOnlyForTheReproduceRight()
        NewDatabase()
        AddBill("TODAY", "O1", "000001", 0, "C", "P000000001")
        ' Only U2 holds the reproduce right.
        AddRight("ALLOW_BILL_REPRODUCE", "BL", "U2")
        Using browser As New Browser("", "U1")
            ' The page's scripts hide the column after load, so this waits. The Browser
            ' constructor only waits for the grid to exist.
            Assert.True(browser.Until(Function() Not browser.Driver.FindElement(By.CssSelector("th.ClsReproduceHead")).Displayed))
            Assert.False(browser.Driver.FindElement(By.CssSelector("td.btnClass")).Displayed)
            browser.Driver.FindElement(By.Id("BtnShow")).Click()
            ' The list redrawn after a search postback must hide the cell again.
            Assert.True(browser.Until(Function() Not browser.Driver.FindElement(By.CssSelector("td.btnClass")).Displayed))
        End Using
        Using browser As New Browser("", "U2")
            Assert.True(browser.Driver.FindElement(By.CssSelector("td.btnClass")).Displayed)
        End Using
    End Sub

    <Fact>
    Public Sub DatePickerAmountBoxAndWarningsWorkOnThePage()
        NewDatabase()
        ' Gives the first day of last month: step back (day − 1) days, then one month. For
        ' example, on the 15th, stepping 14 days back gives the 1st, then the previous month's
        ' 1st.
        Dim first As DateTime = DateTime.Today.AddDays(1 - DateTime.Today.Day).AddMonths(-1)
        AddBill("FIRST", "O1", "000001", (DateTime.Today - first).Days, "C", "P000000001")
        ' BEFORE is one day earlier, so a from-date on the first of last month keeps only FIRST.
        AddBill("BEFORE", "O1", "000002", (DateTime.Today - first).Days + 1, "C", "P000000001")
        Using browser As New Browser("")
            Dim page As IWebDriver = browser.Driver
            page.FindElement(By.Id("txtFrom")).Click()
            ' The picker opens on the current month, so it steps back one month before choosing
            ' day 1.
            page.FindElement(By.CssSelector(".datepick-popup .datepick-cmd-prev")).Click()
            page.FindElement(By.XPath("//div[contains(@class, 'datepick-popup')]//a[text() = '1']")).Click()
            Assert.Equal(first.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), page.FindElement(By.Id("txtFrom")).GetAttribute("value"))
            page.FindElement(By.Id("BtnShow")).Click()
            Assert.True(browser.Until(Function() browser.Bills() = "FIRST"))
            page.FindElement(By.Id("txtAmount")).SendKeys("1a2.5.3")
            ' Letters and a second point are dropped as typed, so "1a2.5.3" becomes 12.53.
            Assert.Equal("12.53", page.FindElement(By.Id("txtAmount")).GetAttribute("value"))
            page.FindElement(By.Id("txtFrom")).Clear()
            page.FindElement(By.Id("BtnShow")).Click()
            ' The blank-date warning must show in the browser's divMessage.
            Assert.True(browser.Until(Function() page.FindElement(By.Id("divMessage")).Text.Contains("Please select from date")))
        End Using
    End Sub
End Class
