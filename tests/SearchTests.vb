Imports Xunit

''' <summary>
''' Tests the patient search page end to end: each test seeds rows through Db, posts form fields
''' through a PageSession and checks the assessment numbers or the warning that comes back.
''' </summary>
Public Class SearchTests

    ''' <summary>
    ''' Builds a form from alternating name and value arguments; an odd count throws on pairs(i +
    ''' 1), and a repeated name keeps its last value.
    ''' </summary>
    Private Shared Function Form(ParamArray pairs() As String) As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            values(pairs(i)) = pairs(i + 1)
        Next
        Return values
    End Function

    <Fact>
    Public Sub EachCriterionNarrowsTheList()
        ' A fresh hospital code keeps each test's patients apart from rows left by other runs.
        Dim hospital As String = Db.NewCode("H")
        Dim sal = {Db.NewCode("S"), Db.NewCode("S")}
        Db.Exec("INSERT INTO SALUTATION VALUES (@p0, 'Mr.'), (@p1, 'Ms.')", sal(0), sal(1))
        Dim reason = {Db.AddMaster("admnreason", "FEVER"), Db.AddMaster("admnreason", "FRACTURE")}
        Dim insurance = {Db.AddMaster("insurancemaster", "STAR HEALTH"), Db.AddMaster("insurancemaster", "CARE HEALTH")}
        Dim customer = {Db.AddMaster("customer", "ACME " & Db.Tag), Db.AddMaster("customer", "GLOBEX " & Db.Tag)}
        ' Judging by the expected results, the number is days since admission, True marks a
        ' discharged patient, and LI or SI marks a raised limit or a raised stay.
        Dim one As String = Db.AddPatient(hospital, "ALPHA ONE", "0000001001", 5, False, "LI", sal(0), admissionReason:=reason(0), insurance:=insurance(0), customer:=customer(0))
        Dim two As String = Db.AddPatient(hospital, "BETA TWO", "0000001002", 20, True, "SI", sal(1), admissionReason:=reason(1), insurance:=insurance(1), customer:=customer(1))
        ' Admitted 400 days ago, this patient falls outside every one-year default and is found
        ' only by explicit admission dates.
        Dim three As String = Db.AddPatient(hospital, "GAMMA THREE", "0000001003", 400, False, "SI")
        Dim ipOfFour As String = Db.NewCode("I")
        Dim four As String = Db.AddPatient(hospital, "DELTA FOUR", "0000001004", 3, False, "LI", ipNo:=ipOfFour)
        Dim session = PageSession.SignedIn(hospital)

        ' Each case holds a description, the posted fields and the expected assessment numbers in
        ' the order the page lists them.
        Dim cases As New List(Of Tuple(Of String, Dictionary(Of String, String), String()))
        ' An empty form returns patients who are not discharged and were admitted within the last
        ' year, so two and three are left out.
        cases.Add(Tuple.Create("admitted in the last year", Form(), {one, four}))
        cases.Add(Tuple.Create("discharged", Form("ptass", "radDischarge"), {two}))
        cases.Add(Tuple.Create("all", Form("ptass", "radAll"), {one, two, four}))
        cases.Add(Tuple.Create("no dates: the last year", Form("ptass", "radAll", "txtFrmAdmision", "", "txtToAdmision", ""), {one, two, four}))
        ' Admission 400 days ago lies between 500 and 300 days ago, so only three matches.
        cases.Add(Tuple.Create("admission dates", Form("txtFrmAdmision", PageSession.Dates(500), "txtToAdmision", PageSession.Dates(300)), {three}))
        ' The page pads "1002" with zeros to match the stored "0000001002".
        cases.Add(Tuple.Create("patient no, padded", Form("ptass", "radAll", "txtPtNo", "1002"), {two}))
        cases.Add(Tuple.Create("IP no", Form("txtIpNo", ipOfFour), {four}))
        cases.Add(Tuple.Create("assessment no, a part", Form("txtAssessmentNo", four.Substring(5).ToLower()), {four}))
        cases.Add(Tuple.Create("name, any case", Form("ptass", "radAll", "txtPatName", "eta tw"), {two}))
        cases.Add(Tuple.Create("limit increased", Form("ptass", "radAll", "chkLimitIncreased", "on"), {one, four}))
        cases.Add(Tuple.Create("stay increased", Form("ptass", "radAll", "chkStayIncreased", "on"), {two}))
        cases.Add(Tuple.Create("limit or stay increased", Form("ptass", "radAll", "chkLimitIncreased", "on", "chkStayIncreased", "on"), {one, two, four}))
        cases.Add(Tuple.Create("admission reason", Form("ptass", "radAll", "txtAdmissionReason", "FRACTURE", "hidAdmReason", reason(1)), {two}))
        cases.Add(Tuple.Create("salutation", Form("ptass", "radAll", "cmbSalutation", sal(0)), {one}))
        cases.Add(Tuple.Create("insurance", Form("ptass", "radAll", "txtInsurance", "CARE HEALTH", "hidInsurance", insurance(1)), {two}))
        cases.Add(Tuple.Create("customer, a part of the name", Form("ptass", "radAll", "txtCustomer", "acme " & Db.Tag.ToLower()), {one}))

        ' Reopening the page before each case stops fields posted by the previous case from
        ' carrying over.
        For Each c In cases
            session.Open(PageSession.PagePath)
            ' SequenceEqual also checks order, and the failure message shows the numbers the page
            ' actually listed.
            Assert.True(c.Item3.SequenceEqual(session.Search(c.Item2)), c.Item1 & ": " & String.Join(",", session.AssessmentNumbers()))
        Next
    End Sub

    <Theory>
    <InlineData("", "x", "Please check from date ")>
    <InlineData("x", "", "Please check to date ")>
    <InlineData("later", "earlier", "From Date should be less than To Date.")>
    <InlineData("earlier", "later", "No patient found in given criteria")>
    Public Sub SearchWarnings(ByVal fromDate As String, ByVal toDate As String, ByVal warning As String)
        ' A larger argument to Dates gives an earlier day, so "later" (2) after "earlier" (9)
        ' makes the range run backwards.
        Dim dates As New Dictionary(Of String, String) From {{"", ""}, {"x", PageSession.Dates(1)}, {"later", PageSession.Dates(2)}, {"earlier", PageSession.Dates(9)}}
        Dim session = PageSession.SignedIn(Db.NewCode("H"))

        session.Search(New Dictionary(Of String, String) From {{"txtFrmAdmision", dates(fromDate)}, {"txtToAdmision", dates(toDate)}})

        Assert.Contains("ShowError('Warning','" & warning, session.Html)
        Assert.Empty(session.AssessmentNumbers())
    End Sub

    <Fact>
    Public Sub ASearchThatFailsSaysSo()
        Dim signedIn = PageSession.SignedIn(Db.NewCode("H"))
        ' The new session carries only the signed-in page's markup, not its sign-in, so the posted
        ' search fails and the page must show an error.
        Dim expired As New PageSession() With {.Html = signedIn.Html}

        expired.Search()

        Assert.Contains("ShowError('Error','", expired.Html)
    End Sub

End Class
