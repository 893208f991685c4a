Imports System.IO
Imports System.Text.RegularExpressions
Imports Xunit

Public Class LookupTests

    ''' <summary>
    ''' Each row names the look-up type the web method takes, the master table it reads and the
    ''' script function its links call.
    ''' </summary>
    <Theory>
    <InlineData("Room", "ROOMCATEGORY", "InsertRoomCategory")>
    <InlineData("AddReason", "admnreason", "InsertAddReason")>
    <InlineData("MedClaim", "insurancemaster", "InsertMedClaim")>
    <InlineData("InsCompany", "insurancemaster", "InsertInsCompany")>
    <InlineData("Company", "customer", "InsertCompany")>
    <InlineData("Surgery", "SURGERY", "InsertSurgery")>
    <InlineData("Anesthesia", "ANESTHESIA", "InsertAnesthesia")>
    <InlineData("Investigation", "INVESTIGATION", "InsertInvestigation")>
    <InlineData("NurseStation", "NURSTATION", "InsertNurseStation")>
    <InlineData("Doctor", "DOCTOR", "InsertDoctor")>
    Public Sub EachTypeAnswersTheMatchingItemsWithTheFilterMarked(ByVal type As String, ByVal table As String, ByVal insert As String)
        Dim word As String = Db.NewCode("W")
        Dim code As String = Db.AddMaster(table, "ITEM " & word & " O'NEIL")
        Db.AddMaster(table, "OTHER " & Db.NewCode("W"))

        ' The filter goes in lower case, while the highlight shows the stored upper-case word.
        Dim answer As String = PageSession.LoadAjax(type, word.ToLower())

        Assert.Single(Regex.Matches(answer, "<li>"))
        Assert.Contains("href=""javascript:" & insert & "('ITEM " & word & " O\u0027NEIL','" & code & "'", answer)
        Assert.Contains("ITEM <span style='color:red'>" & word & "</span> O&#39;NEIL</a>", answer)
    End Sub

    <Fact>
    Public Sub AnErrorAnswersZeroAndIsLogged()
        Dim log As String = Path.Combine(PageSession.RepositoryRoot, "src", "App_Data", "ErrorLog.txt")
        ' Counts earlier matching entries too, since the log file is appended across runs; a
        ' missing file counts as none.
        Dim logged = Function() If(File.Exists(log), Regex.Matches(File.ReadAllText(log), "Method : LoadAjax , Exception: ").Count, 0)
        Dim before As Integer = logged()

        ' A null filter makes the web method fail; it then answers 0 and writes exactly one more
        ' log entry.
        Assert.Equal("0", PageSession.LoadAjax("AddReason", Nothing))
        Assert.Equal(before + 1, logged())
    End Sub

    <Fact>
    Public Sub SearchByTheNursingStationAndTheDoctorThatTheLookupsGive()
        Dim hospital As String = Db.NewCode("H")
        Dim word As String = Db.NewCode("W")
        Dim stations = {Db.AddMaster("NURSTATION", "WARD " & word), Db.AddMaster("NURSTATION", "ICU")}
        Dim doctors = {Db.AddMaster("DOCTOR", "DR " & word), Db.AddMaster("DOCTOR", "DR OTHER")}
        ' Each patient matches only one of the two picked values, the ward or the doctor, so each
        ' search must return just that patient.
        Dim inWard As String = Db.AddPatient(hospital, nurseStation:=stations(0), doctor:=doctors(1))
        Dim withDoctor As String = Db.AddPatient(hospital, nurseStation:=stations(1), doctor:=doctors(0))
        Dim session = PageSession.SignedIn(hospital)

        For Each pick In {Tuple.Create("NurseStation", "txtNStation", "hidNStation", inWard), Tuple.Create("Doctor", "txtDoctor", "hidDoctor", withDoctor)}
            ' The first Insert call in the answer gives the shown text and the code, which are
            ' posted in the text box and its hidden field.
            Dim chosen As Match = Regex.Match(PageSession.LoadAjax(pick.Item1, word), "Insert\w+\('(.*?)','(.*?)'\)")
            session.Open(PageSession.PagePath)
            Assert.Equal({pick.Item4}, session.Search(New Dictionary(Of String, String) From {{pick.Item2, chosen.Groups(1).Value}, {pick.Item3, chosen.Groups(2).Value}}))
        Next
    End Sub

End Class
