Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI

''' <summary>The screen in headless Chromium (Debian's chromium and chromium-driver), used as a person uses it.</summary>
Public Class BrowserTests
    <Fact>
    Public Sub AReturnIsPickedTypedAndSavedOnTheScreenWithoutScriptErrors()
        ' One issue dated today with two lines. The amounts asserted below come from these lines.
        Dim pharmacy As New TestPharmacy()
        pharmacy.AddIssue("000101", Date.Today, ("I001", 20D, "N", 2D, "T5", 1D, 1D), ("I002", 30D, "P", 45D, "T12", 10D, 1D))
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        ' A new temporary profile keeps each run apart, and the background, update and sync
        ' switches stop the browser making traffic of its own.
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run", "--disable-background-networking",
                             "--disable-component-update", "--disable-sync", "--user-data-dir=" & IO.Directory.CreateTempSubdirectory().FullName)
        ' Browser log entries of every level are kept, so the last assertion can look for severe
        ' script errors.
        options.SetLoggingPreference(LogType.Browser, LogLevel.All)
        Using driver As New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
            Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(15))
            Dim find = Function(css As String) driver.FindElement(By.CssSelector(css))
            ' SignIn.ashx puts these codes into the session and then redirects to the page.
            driver.Navigate().GoToUrl(WebSession.BaseUrl & "/SignIn.ashx?UserCode=U1&HoCode=H1&PHCode=" & pharmacy.Code & "&ReturnUrl=" & WebSession.PagePath)

            find("#txtOutlet").SendKeys(pharmacy.Outlet)
            ' The outlet autocomplete answers asynchronously, so the test waits for a visible menu
            ' item before clicking it.
            wait.Until(Function(d) d.FindElements(By.CssSelector(".ui-menu-item")).Any(Function(e) e.Displayed))
            find(".ui-menu-item").Click()
            find("#btnIssueClose").Click()
            find("#btnIssue").Click()
            Assert.True(find("#DivDeptIssue").Displayed)
            Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), find("[id$=_footDate]").GetAttribute("value"))
            ' The number is typed without its leading zeros. The two lines that load below show
            ' that issue 000101 is still found.
            find("[id$=_footIssueNo]").SendKeys("101")
            find("[id$=_ImbtnFootAddRow]").Click()
            ' Adding the row is an async postback, so the test waits for the row's hidden issue
            ' number to appear.
            wait.Until(Function(d) d.FindElements(By.CssSelector("[id*=_HidIssueNo_]")).Count = 1)
            find("#btnOk").Click()
            wait.Until(Function(d) d.FindElements(By.CssSelector("[id*=_RpttxtQty_]")).Count = 2)
            Assert.False(find("#DivDeptIssue").Displayed)

            find("[id$=_RpttxtQty_0]").SendKeys("5")
            ' The value is read at once with no wait, so it must be worked out in the browser from
            ' the typed quantity.
            Assert.Equal("10.50", find("[id$=_txtValue_0]").GetAttribute("value"))
            ' The barcode and quantity boxes fill the matching existing line, index 1, instead of
            ' adding a row.
            find("#txtBarCode").SendKeys("8901000000028")
            find("#txtQty").SendKeys("15")
            find("#btnAccept").Click()
            Assert.Equal("15", find("[id$=_RpttxtQty_1]").GetAttribute("value"))
            ' 86.10 is the two line values together, so the second line comes to 86.10 − 10.50 =
            ' 75.60.
            Assert.Equal("86.10", find("#txtTotAmnt").GetAttribute("value"))

            find("#btSave").Click()
            wait.Until(Function(d) d.FindElement(By.Id("divMessage")).Text = "Data saved successfully")
            ' The saved masters of this pharmacy, for issues to the outlet, must add up to the
            ' total shown.
            Assert.Equal(86.1D, CDec(Scalar("SELECT sum(drn_amount) FROM deptretmast WHERE ou_code = @p0 AND imc_slno IN " &
                                             "(SELECT imc_slno FROM issuemast WHERE imc_oucode = @p1)", pharmacy.Code, pharmacy.Outlet)))
            ' Any severe console entry fails the test, except those about favicon.ico.
            Assert.Empty(driver.Manage().Logs.GetLog(LogType.Browser).Where(Function(entry) entry.Level = LogLevel.Severe AndAlso Not entry.Message.Contains("favicon.ico")))
        End Using
    End Sub
End Class
