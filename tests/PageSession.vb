Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Xml.Linq
Imports Npgsql

''' <summary>
''' One browser session on the session that scripts/start.sh serves: signs in, opens the page and
''' posts its form back the way a browser would.
''' </summary>
Public Class PageSession
    ''' <summary>
    ''' Set PATIENTLIST_URL to test a site served elsewhere; otherwise the local address is used.
    ''' </summary>
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("PATIENTLIST_URL"), "http://127.0.0.1:8080")
    Public Const PagePath As String = "/PAssessment/PatientList.aspx"

    ''' <summary>
    ''' Its cookie container carries the session cookie from sign-in to later requests, and the
    ''' handler follows redirects, so each PageSession acts as one signed-in browser.
    ''' </summary>
    Private ReadOnly _client As HttpClient
    ''' <summary>
    ''' The last page received; FormFields, the grid readers and FieldValue parse this text, so they
    ''' reflect the latest Open or PostBack.
    ''' </summary>
    Public Html As String = ""
    Public LastResponse As HttpResponseMessage

    Public Sub New()
        _client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri(BaseUrl)}
    End Sub

    Public Shared Function SignedIn(ByVal hospital As String) As PageSession
        Dim session As New PageSession()
        session.Open("/Login.aspx?HoCode=" & hospital)
        Return session
    End Function

    Public Function Open(ByVal path As String) As String
        LastResponse = _client.GetAsync(path).Result
        Html = LastResponse.Content.ReadAsStringAsync().Result
        Return Html
    End Function

    ''' <summary>The form's fields as the browser would post them, with the page's script applied: Admitted checked.</summary>
    Public Function FormFields() As Dictionary(Of String, String)
        ' Admitted starts checked because the page ticks it by script, which the markup does not
        ' show. A radio in the same group that the markup marks checked overwrites it.
        Dim fields As New Dictionary(Of String, String) From {{"ptass", "radAdmitted"}}
        For Each tag As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim a = Attributes(tag.Value)
            If Not a.ContainsKey("name") Then Continue For
            Dim type As String = If(a.ContainsKey("type"), a("type"), "text")
            ' Unchecked boxes and radios are left out, as a browser leaves them out; a checked one
            ' without a value posts on.
            If (type = "checkbox" OrElse type = "radio") Then
                If a.ContainsKey("checked") Then fields(a("name")) = If(a.ContainsKey("value"), a("value"), "on")
            Else
                fields(a("name")) = If(a.ContainsKey("value"), a("value"), "")
            End If
        Next
        ' The option pattern needs selected="selected" written before value; with no such option,
        ' the list posts an empty string.
        For Each sel As Match In Regex.Matches(Html, "<select\b[^>]*name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim chosen As Match = Regex.Match(sel.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""")
            fields(sel.Groups(1).Value) = HttpUtility.HtmlDecode(If(chosen.Success, chosen.Groups(1).Value, ""))
        Next
        Return fields
    End Function

    ''' <summary>Posts the form back as a click on eventTarget; a value of Nothing leaves the field out (an unticked box).</summary>
    Public Function PostBack(ByVal eventTarget As String, Optional ByVal values As Dictionary(Of String, String) = Nothing, Optional ByVal eventArgument As String = "") As String
        Dim fields = FormFields()
        ' These two fields are what __doPostBack sets, so the server raises the event of the
        ' control named by eventTarget.
        fields("__EVENTTARGET") = eventTarget
        fields("__EVENTARGUMENT") = eventArgument
        If values IsNot Nothing Then
            For Each pair In values
                ' For example, {"chkPatientNo", Nothing} removes that box from the post, just as
                ' unticking it would.
                If pair.Value Is Nothing Then fields.Remove(pair.Key) Else fields(pair.Key) = pair.Value
            Next
        End If
        LastResponse = _client.PostAsync(PagePath, New FormUrlEncodedContent(fields)).Result
        Html = LastResponse.Content.ReadAsStringAsync().Result
        Return Html
    End Function

    Public Function Search(Optional ByVal values As Dictionary(Of String, String) = Nothing) As List(Of String)
        PostBack("btnPatientSearch", values)
        Return AssessmentNumbers()
    End Function

    ''' <summary>The assessment numbers in the grid, in order.</summary>
    Public Function AssessmentNumbers() As List(Of String)
        ' Takes the text after each tag naming lblAssessNo, so '>1A2BA00007<' gives 1A2BA00007;
        ' the order follows the markup, which is the grid's row order.
        Return Regex.Matches(Html, "lblAssessNo[^>]*>([^<]*)<").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    Public Function GridHeaders() As List(Of String)
        ' Only headers holding plain text match; decoding turns NS &amp; Bed into NS & Bed for
        ' comparison.
        Return Regex.Matches(Html, "<th[^>]*>([^<]*)</th>").Cast(Of Match)().Select(Function(m) HttpUtility.HtmlDecode(m.Groups(1).Value)).ToList()
    End Function

    Public Function FieldValue(ByVal id As String) As String
        Dim a = Attributes(Regex.Match(Html, "<input\b[^>]*id=""" & id & """[^>]*>").Value)
        Return If(a.ContainsKey("value"), a("value"), "")
    End Function

    Public Shared Function Attributes(ByVal tag As String) As Dictionary(Of String, String)
        ' Only double-quoted attributes are read, so a bare checked is missed unless written
        ' checked="checked"; a repeated attribute name makes ToDictionary throw.
        Return Regex.Matches(tag, "([\w-]+)=""([^""]*)""").Cast(Of Match)().ToDictionary(Function(m) m.Groups(1).Value, Function(m) HttpUtility.HtmlDecode(m.Groups(2).Value))
    End Function

    ''' <summary>Calls the page's LoadAjax web method as the page script does and returns its answer; a filter of Nothing is sent as null.</summary>
    Public Shared Function LoadAjax(ByVal type As String, ByVal filter As String) As String
        Using client As New HttpClient()
            ' Type 'Doctor' with filter 'ab' gives {"paramData":{"Type":"Doctor","sFilter":"ab"}};
            ' JavaScriptStringEncode escapes any quotes and backslashes in the filter.
            Dim body As String = "{""paramData"":{""Type"":""" & type & """,""sFilter"":" & If(filter Is Nothing, "null", """" & HttpUtility.JavaScriptStringEncode(filter) & """") & "}}"
            ' A fresh client carries no session cookie, so the web method is called without a
            ' sign-in.
            Dim answer As String = client.PostAsync(BaseUrl & PagePath & "/LoadAjax", New StringContent(body, Encoding.UTF8, "application/json")).Result.Content.ReadAsStringAsync().Result
            Return Regex.Unescape(Regex.Match(answer, "^\{""d"":""(.*)""\}$", RegexOptions.Singleline).Groups(1).Value)
        End Using
    End Function

    Public Shared Function Dates(ByVal daysAgo As Integer) As String
        Return Date.Today.AddDays(-daysAgo).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Shared ReadOnly RepositoryRoot As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
End Class

''' <summary>Rows that the tests write into the session's database; every code carries this run's tag.</summary>
Public Module Db
    Public ReadOnly Tag As String = Guid.NewGuid().ToString("N").Substring(0, 4).ToUpperInvariant()
    Private _counter As Integer

    Public Function NewCode(ByVal letter As String) As String
        ' Interlocked keeps codes unique across parallel tests: with tag 1A2B, the first call for
        ' H gives 1A2BH00001. Every letter shares one counter, so later codes sort after earlier
        ' ones up to five digits.
        Return Tag & letter & Threading.Interlocked.Increment(_counter).ToString("00000")
    End Function

    ''' <summary>
    ''' The connection string of the first add element under connectionStrings in src/web.config, so
    ''' the tests write into the database the page reads.
    ''' </summary>
    Private ReadOnly Connection As String = XDocument.Load(Path.Combine(PageSession.RepositoryRoot, "src", "web.config"))...<connectionStrings>.<add>.@connectionString

    Public Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        Using con As New NpgsqlConnection(Connection)
            con.Open()
            Using cmd As New NpgsqlCommand(sql, con)
                For i As Integer = 0 To values.Length - 1
                    ' Parameters are named p0, p1 and so on, as in DataAccess; a Nothing value is
                    ' sent as DBNull, so that column stays null.
                    cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A master row (code, description) in one of the look-up tables; returns its code.</summary>
    Public Function AddMaster(ByVal table As String, ByVal description As String) As String
        Dim code As String = NewCode("M")
        ' Values go in by column position: code, description, then 'INS' for insurancemaster or
        ' 100 for SURGERY, ANESTHESIA and INVESTIGATION, which have one more column.
        Exec("INSERT INTO " & table & " VALUES (@p0, @p1" & If(table = "insurancemaster", ", 'INS'", If(table = "SURGERY" OrElse table = "ANESTHESIA" OrElse table = "INVESTIGATION", ", 100", "")) & ")", code, description)
        Return code
    End Function

    ''' <summary>An in-patient under assessment; returns the assessment number.</summary>
    Public Function AddPatient(ByVal hospital As String, Optional ByVal name As String = "PATIENT", Optional ByVal ptNo As String = "0000000001",
                               Optional ByVal daysAgo As Integer = 5, Optional ByVal discharged As Boolean = False, Optional ByVal reason As String = "LI",
                               Optional ByVal salutation As String = Nothing, Optional ByVal nurseStation As String = Nothing, Optional ByVal doctor As String = Nothing,
                               Optional ByVal admissionReason As String = Nothing, Optional ByVal insurance As String = Nothing, Optional ByVal customer As String = Nothing,
                               Optional ByVal ipNo As String = Nothing) As String
        ' Passing ipNo lets several assessments share one admission; otherwise each gets a new
        ' one.
        ipNo = If(ipNo, NewCode("I"))
        Dim assessment As String = NewCode("A")
        ' A discharged patient gets today's discharge date and status D, otherwise both stay null.
        ' CObj types the If as Object, so Nothing becomes null rather than an empty Date.
        Exec("INSERT INTO IPADMISS (IP_NO, PT_NO, SA_CODE, PTC_PTNAME, IPD_DATE, IPD_DISCHARGEDATE, IPC_STATUS, NS_CODE, IPC_BEDNO, DO_CODE, RS_CODE, IN_CODE, CU_CODE, IPC_PAYMODE) " &
             "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, '12', @p8, @p9, @p10, @p11, 'CASH')",
             ipNo, ptNo, salutation, name, Date.Now.AddDays(-daysAgo), If(discharged, CObj(Date.Now), Nothing), If(discharged, "D", Nothing),
             nurseStation, doctor, admissionReason, insurance, customer)
        Exec("INSERT INTO PATIENTASSESSMENT VALUES (@p0, @p1, @p2, @p3, 1000, 5000, 2000, 500, 3000, 4)", assessment, ipNo, hospital, reason)
        Return assessment
    End Function
End Module
