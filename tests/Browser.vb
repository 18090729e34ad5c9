Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome

' Debian's chromium, headless, driven by its chromedriver from /usr/bin: signs in through the stand-in and works in the frame's page
Public Class Browser
    Implements IDisposable
    Public ReadOnly Driver As ChromeDriver

    Public Sub New(ByVal query As String, Optional ByVal user As String = "U1")
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-background-networking", "--disable-component-update", "--disable-sync", "--no-first-run")
        Driver = New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin"), options)
        Driver.Manage().Timeouts().ImplicitWait = TimeSpan.FromSeconds(5)
        Driver.Navigate().GoToUrl(Address & PagePath & query)
        For Each field As String() In {({"HoCode", "H1"}), ({"UserCode", user}), ({"UserName", "Alice"}), ({"OutletCode", "O1"})}
            Driver.FindElement(By.Name(field(0))).SendKeys(field(1))
        Next
        Driver.FindElement(By.Id("btnSignIn")).Click()
        Driver.SwitchTo().Frame("PageFrame")
        Driver.FindElement(By.Id("rptBillSearch"))
    End Sub

    ' The BMC_SLNO of each bill listed, space separated
    Public Function Bills() As String
        Return String.Join(" ", Driver.FindElements(By.CssSelector("input[id*=hdfbmcslno]")).Select(Function(bill) bill.GetAttribute("value")))
    End Function

    ' Whether the condition comes true within ten seconds, while the page's scripts and postbacks run
    Public Function Until(ByVal condition As Func(Of Boolean)) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
        Do
            Try
                If condition() Then Return True
            Catch ex As StaleElementReferenceException
            End Try
            Threading.Thread.Sleep(100)
        Loop While DateTime.Now < deadline
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Driver.Quit()
    End Sub
End Class
