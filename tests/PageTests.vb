Imports System.Text.RegularExpressions
Imports Xunit

Public Class PageTests

    <Fact>
    Public Sub OpeningThePageListsTheSalutationsAndTheDefaults()
        ' A salutation added just before opening must appear among the options.
        Dim salutation As String = Db.NewCode("S")
        Db.Exec("INSERT INTO SALUTATION VALUES (@p0, @p1)", salutation, "Dr" & salutation)
        Dim session = PageSession.SignedIn(Db.NewCode("H"))

        Assert.Contains("<option value=""" & salutation & """>Dr" & salutation & "</option>", session.Html)
        ' The default range runs from a year ago to today, with Admitted ticked by script and the
        ' close button shown.
        Assert.Equal(PageSession.Dates(0), session.FieldValue("txtToAdmision"))
        Assert.Equal(Date.Today.AddYears(-1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture), session.FieldValue("txtFrmAdmision"))
        Assert.Contains("$('#radAdmitted').prop('checked', true);", session.Html)
        Assert.Contains("id=""DivRightCloseButton""", session.Html)

        ' Opened with Page=1, the page leaves the close button out.
        session.Open(PageSession.PagePath & "?Page=1")
        Assert.DoesNotContain("id=""DivRightCloseButton""", session.Html)
    End Sub

    <Fact>
    Public Sub WithoutSigningInThePageSendsToTheSignInFormAndASearchShowsThatHospitalOnly()
        Dim hospital As String = Db.NewCode("H")
        Dim own As String = Db.AddPatient(hospital)
        ' A patient of another hospital is added to show that the search keeps to the signed-in
        ' one.
        Dim other As String = Db.AddPatient(Db.NewCode("H"))
        Dim session As New PageSession()

        session.Open(PageSession.PagePath)
        ' The client follows redirects, so the request's final address shows where the page sent
        ' the user who is not signed in.
        Assert.Contains("/Login.aspx?ReturnUrl=", session.LastResponse.RequestMessage.RequestUri.ToString())
        Assert.Contains("name=""HoCode""", session.Html)

        ' Signing in with a ReturnUrl lands back on the patient list.
        session.Open("/Login.aspx?HoCode=" & hospital & "&ReturnUrl=" & Uri.EscapeDataString(PageSession.PagePath))
        Assert.Contains("id=""txtPtNo""", session.Html)
        Assert.Equal({own}, session.Search())
        Assert.DoesNotContain(other, session.Html)
    End Sub

    <Fact>
    Public Sub PagingTakesItsRowsPerPageFromTheHeightField()
        Dim hospital As String = Db.NewCode("H")
        ' Codes rise in creation order and the grid sorts by assessment number, so this list is
        ' the expected grid order.
        Dim rows = Enumerable.Range(1, 11).Select(Function(i) Db.AddPatient(hospital)).ToList()
        Dim session = PageSession.SignedIn(hospital)

        ' hidHeight sets the rows per page: 11 rows at 4 a page make pages of 4, 4 and 3, so
        ' Page$3 holds rows 9 to 11.
        Assert.Equal(rows.Take(4), session.Search(New Dictionary(Of String, String) From {{"hidHeight", "4"}}))
        session.PostBack("grdPatientAssesment", eventArgument:="Page$3")
        Assert.Equal(rows.Skip(8), session.AssessmentNumbers())
    End Sub

    <Fact>
    Public Sub ClearResetsTheForm()
        Dim session = PageSession.SignedIn(Db.NewCode("H"))
        ' Sets text, hidden, radio and check box fields, so the clear has something to reset in
        ' each kind.
        session.Search(New Dictionary(Of String, String) From {
            {"txtPtNo", "123"}, {"txtPatName", "SOMEONE"}, {"txtFrmAdmision", PageSession.Dates(30)}, {"txtToAdmision", PageSession.Dates(3)},
            {"txtDoctor", "X"}, {"hidDoctor", "X"}, {"ptass", "radAll"}, {"chkLimitIncreased", "on"}})

        session.PostBack("btnClear")

        For Each field In {"txtPtNo", "txtPatName", "txtDoctor", "hidDoctor", "txtAssessmentNo"}
            Assert.Equal("", session.FieldValue(field))
        Next
        Assert.Equal(PageSession.Dates(0), session.FieldValue("txtToAdmision"))
        ' Clearing writes the Admitted radio as checked in the markup and leaves the limit box
        ' unticked.
        Assert.Matches("<input value=""radAdmitted""[^>]*checked", session.Html)
        Assert.DoesNotMatch("id=""chkLimitIncreased""[^>]*checked", session.Html)
    End Sub

    <Fact>
    Public Sub TheColumnChooserShowsAndHidesTheRightColumns()
        Dim hospital As String = Db.NewCode("H")
        Db.AddPatient(hospital)
        Dim session = PageSession.SignedIn(hospital)
        session.Search()
        Assert.Equal({"Sl#", "Assessment No", "Patient ID", "IP No", "Patient Name", "NS & Bed", "Admission Date", "Admited Doctor", "Current Stay", "Estimated Stay"}, session.GridHeaders())

        ' Nothing removes the ticked boxes from the post, unticking them; Insurance then appears
        ' before Estimated Stay.
        session.PostBack("btnOk", New Dictionary(Of String, String) From {{"chkPatientNo", Nothing}, {"chkPtName", Nothing}, {"chkInsurance", "on"}})

        Assert.Equal({"Sl#", "Assessment No", "IP No", "NS & Bed", "Admission Date", "Admited Doctor", "Current Stay", "Insurance", "Estimated Stay"}, session.GridHeaders())
    End Sub

    <Fact>
    Public Sub ExportAnswersAnExcelFileOfAllTheRows()
        Dim hospital As String = Db.NewCode("H")
        Dim rows = Enumerable.Range(1, 3).Select(Function(i) Db.AddPatient(hospital, name:="EXPORTED " & i)).ToList()
        Dim session = PageSession.SignedIn(hospital)
        ' Two rows a page shows only part of the result, so the export must still carry all three
        ' rows.
        session.Search(New Dictionary(Of String, String) From {{"hidHeight", "2"}})

        session.PostBack("btnExportExcel")

        Assert.Equal("application/vnd.ms-excel", session.LastResponse.Content.Headers.ContentType.MediaType)
        Assert.Equal("attachment", session.LastResponse.Content.Headers.ContentDisposition.DispositionType)
        Assert.Equal("AssesmentPatientSearchResult.xls", session.LastResponse.Content.Headers.ContentDisposition.FileName)
        Assert.Equal(rows, session.AssessmentNumbers())
        ' The answer is the file alone, with no page form around the grid.
        Assert.DoesNotContain("<form", session.Html)
    End Sub

End Class
