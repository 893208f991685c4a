Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Imports Xunit

''' <summary>The page in headless Chromium, driven through Debian's chromedriver.</summary>
Public Class BrowserTests

    <Fact>
    Public Sub LookupSearchColumnChooserBackAndMessagesWorkInTheBrowser()
        ' Only the first patient carries the new admission reason, so a search filtered on that
        ' reason has the second patient to leave out.
        Dim hospital As String = Db.NewCode("H")
        Dim word As String = Db.NewCode("W")
        Dim reason As String = Db.AddMaster("admnreason", "REASON " & word)
        Dim found As String = Db.AddPatient(hospital, admissionReason:=reason)
        Db.AddPatient(hospital)
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run", "--disable-background-networking",
                             "--disable-component-update", "--disable-sync", "--window-size=1300,900")
        ' Console entries are kept at every level so the last assertion can look for Severe ones.
        options.SetLoggingPreference(LogType.Browser, LogLevel.All)

        Using driver As New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
            Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(15))
            ' Waits retry instead of failing when a postback replaces an element the condition was
            ' reading.
            wait.IgnoreExceptionTypes(GetType(StaleElementReferenceException))
            Dim shown = Function(id As String) driver.FindElement(By.Id(id)).Displayed
            ' Signing in with no ReturnUrl redirects to the patient list, so the browser ends on
            ' the page under test.
            driver.Navigate().GoToUrl(PageSession.BaseUrl & "/Login.aspx?HoCode=" & hospital)
            Assert.True(driver.FindElement(By.Id("radAdmitted")).Selected)

            ' Typing the word in lower case checks that the lookup matches regardless of case.
            driver.FindElement(By.Id("txtAdmissionReason")).SendKeys(word.ToLower())
            wait.Until(Function(d) shown("divLookup"))
            driver.FindElement(By.CssSelector("#divLookup a")).Click()
            ' Picking the entry fills both the hidden code and the visible text, and closes the
            ' list.
            Assert.Equal(reason, driver.FindElement(By.Id("hidAdmReason")).GetAttribute("value"))
            Assert.Equal("REASON " & word, driver.FindElement(By.Id("txtAdmissionReason")).GetAttribute("value"))
            Assert.False(shown("divLookup"))

            driver.FindElement(By.Id("txtFrmAdmision")).Click()
            wait.Until(Function(d) d.FindElements(By.CssSelector(".xdsoft_datetimepicker")).Any(Function(p) p.Displayed))

            driver.FindElement(By.Id("btnPatientSearch")).Click()
            ' A search swaps the search panel for the grid, whose first row must be the patient
            ' with that reason.
            wait.Until(Function(d) shown("divGridViews"))
            Assert.Equal(found, driver.FindElement(By.Id("grdPatientAssesment")).FindElement(By.CssSelector("span[id$='lblAssessNo_0']")).Text)
            Assert.False(shown("searchDiv"))

            ' Close hides the chooser without changes; reopened, Patient No is unticked and OK
            ' applies it, and the wait lasts until the grid redraws without that header.
            driver.FindElement(By.Id("btnVisisbilityChange")).Click()
            Assert.True(shown("divdialogoverlay"))
            driver.FindElement(By.Id("btnClose")).Click()
            Assert.False(shown("divdialogoverlay"))
            driver.FindElement(By.Id("btnVisisbilityChange")).Click()
            driver.FindElement(By.Id("chkPatientNo")).Click()
            driver.FindElement(By.Id("btnOk")).Click()
            wait.Until(Function(d) Not shown("divdialogoverlay") AndAlso Not d.FindElement(By.Id("grdPatientAssesment")).Text.Contains("Patient ID"))
            Assert.Contains("Assessment No", driver.FindElement(By.Id("grdPatientAssesment")).Text)

            driver.FindElement(By.Id("imgViewSearch")).Click()
            Assert.True(shown("searchDiv"))
            Assert.False(shown("divGridViews"))

            ' With the from date empty, a search shows a jQuery UI dialog asking to check that
            ' date.
            driver.FindElement(By.Id("txtFrmAdmision")).Clear()
            driver.FindElement(By.Id("btnPatientSearch")).Click()
            wait.Until(Function(d) d.FindElements(By.CssSelector(".ui-dialog")).Any(Function(m) m.Displayed AndAlso m.Text.Contains("Please check from date")))

            ' No step may have left a Severe error in the browser console.
            Assert.Empty(driver.Manage().Logs.GetLog(LogType.Browser).Where(Function(entry) entry.Level = LogLevel.Severe))
        End Using
    End Sub

End Class
