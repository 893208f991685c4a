Imports Cylaza.Mediware.CAS.Domain
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.Mail
Imports System.Web.Services
Imports System.Collections.Generic
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO

''' <summary>
''' Search page for in-patient assessment records. It turns the form's filters into a SQL condition
''' fragment, binds the matching rows to grdPatientAssesment, and supports paging, an Excel download
''' and a column chooser. A shared page method returns HTML suggestion lists for the autocomplete
''' boxes.
''' </summary>
Public Class PAssessment_PatientList
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Page-level helper used by most handlers to register client scripts and write log entries. It
    ''' is recreated on every request, like the page itself.
    ''' </summary>
    Dim _genScript As New GenFunction

    ''' <summary>
    ''' Registers a script that writes sMessage into divMessage and shows it. An empty message
    ''' instead clears and hides the box. With bAutoHide the box fades out after a 6000 ms delay.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim script As String
        Dim _mFun As New GenFunction

        ' The session check runs before any script is built, so the message is only queued once
        ' the session has been checked.
        _mFun.CheckSession()

        If sMessage = "" Then
            script = "$('#divMessage').html('').hide();"
        Else
            ' sMessage goes as-is inside a single-quoted script literal and becomes HTML of the
            ' box. Callers therefore pass fixed text built from dates, such as the result-range
            ' notice in patientAssesmentSearch.
            script = "$('#divMessage').html('" + sMessage + "');$('#divMessage').show();"

            If bAutoHide Then
                script = script + "$('#divMessage').delay(6000).fadeOut('slow');"
            End If

        End If
        ' The key combines the current second and a random number. Two blocks registered in the
        ' same request then get different keys and both run, because RegisterClientScriptBlock
        ' keeps only the first block for a repeated type and key.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(500), script, True)
    End Sub

    ''' <summary>
    ''' Setup runs only on the first request: lookups, default dates and the initial panel layout.
    ''' Postbacks keep control values through view state and only re-run the date-picker
    ''' initialisers.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.Page.IsPostBack Then
            ' When the query string or form carries a Page value, the right-hand close button is
            ' hidden.
            If (IsNothing(Request("Page")) = False) Then
                DivRightCloseButton.Visible = False
            End If
            Dim _gfunction As New GenFunction
            Dim salutation As New SalutationBLL
            Dim _dt As New DataTable
            _gfunction.CheckSession()
            Dim defaultItem As WebControls.ListItem
            ' An empty item is inserted at index 0 after binding. The list then starts with no
            ' salutation, and patientAssesmentSearch skips the salutation filter while the value
            ' is empty.
            defaultItem = New ListItem("", "")
            _dt = salutation.RetrieveAsDt
            cmbSalutation.DataSource = _dt
            cmbSalutation.DataTextField = "SaAlias"
            cmbSalutation.DataValueField = "SaCode"
            cmbSalutation.DataBind()
            cmbSalutation.Items.Insert(0, defaultItem)

            ' Initial layout: Admitted is preselected, the search panel is shown, and the grid and
            ' the field chooser button stay hidden until a search returns rows.
            _genScript.RunScript(Me, "  $('#radAdmitted').prop('checked', true);", True)
            _genScript.RunScript(Me, "$('#imgViewSearch').hide();", True)
            _genScript.RunScript(Me, " $('#searchDiv').show(); $('#imgViewSearch').hide(); $('#divGridViews').hide();$('#btnDisplyFields').hide();", True)
            ' The default window is exactly one year back to today, written as dd/MM/yyyy with the
            ' invariant culture. patientAssesmentSearch parses the fields with that same pattern,
            ' so the defaults always parse.
            txtFrmAdmision.Value = Date.Now.AddYears(-1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            txtToAdmision.Value = Date.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            txtPtNo.Focus()

        End If
        ' This runs on postbacks too, so FrDate and ToDate are set up again after every server
        ' round trip.
        _genScript.RunScript(Me, "FrDate();ToDate();", False)
    End Sub

    ''' <summary>
    ''' Page method called from the client with a Type key and an sFilter key. Type picks one
    ''' lookup, and each row becomes a list item whose link calls a client Insert function with the
    ''' row's label, code and, for some types, an amount or type. No rows, or a Type that matches no
    ''' case, returns an empty string. Any exception, including a missing Type or sFilter key, is
    ''' logged and returns "0".
    ''' </summary>
    <WebMethod()> _
    Public Shared Function LoadAjax(ByVal paramData As Dictionary(Of String, String)) As String
        Dim passessmentbll As New PAssessmentBLL
        Dim investigationbll As New InvestigationBLL
        Dim insurancebll As New InsuranceBLL
        Dim nursestationbll As New NurseStationBLL
        Dim doctorbll As New DoctorBLL
        Dim _dtm As New DataTable
        Dim strHTML As New StringBuilder()
        strHTML.Append("")

        Dim response As String

        Try
            Select Case paramData.Item("Type")
                Case "Room"
                    ' Only the filter text is passed to the room lookup; the other two arguments
                    ' are empty strings.
                    _dtm = passessmentbll.GetRoomType(paramData.Item("sFilter"), "", "")

                    ' The list tags are written only when rows exist, so a lookup with no matches
                    ' returns an empty string rather than an empty list. The same pattern repeats
                    ' in every case below.
                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("<Ul>")
                    End If

                    For Each row As DataRow In _dtm.Rows
                        strHTML.AppendLine("<li><a href=""javascript:InsertRoomCategory('" & ScriptArgument(row("RCC_DESC")) & "','" & ScriptArgument(row("RC_CODE")) & "');"">" & HighlightFilter(row.Item("RCC_DESC").ToString, paramData.Item("sFilter")) & "</a></li>")
                    Next

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("</Ul>")
                    End If

                Case "AddReason"
                    _dtm = passessmentbll.GetAdmissionReason(paramData.Item("sFilter"), "")

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("<Ul>")
                    End If

                    For Each row As DataRow In _dtm.Rows
                        strHTML.AppendLine("<li><a href=""javascript:InsertAddReason('" & ScriptArgument(row("RSC_DESC")) & "','" & ScriptArgument(row("RS_CODE")) & "');"">" & HighlightFilter(row.Item("RSC_DESC").ToString, paramData.Item("sFilter")) & "</a></li>")
                    Next

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("</Ul>")
                    End If

                ' MedClaim and InsCompany use the same insurance lookup and the same NAME, CODE
                ' and TYPE columns. They differ only in the client function the link calls.
                Case "MedClaim"
                    _dtm = insurancebll.GetInsurance(paramData.Item("sFilter"))
                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("<Ul>")
                    End If

                    For Each row As DataRow In _dtm.Rows
                        strHTML.AppendLine("<li><a href=""javascript:InsertMedClaim('" & ScriptArgument(row("NAME")) & "','" & ScriptArgument(row("CODE")) & "','" & ScriptArgument(row("TYPE")) & "');"">" & HighlightFilter(row.Item("NAME").ToString, paramData.Item("sFilter")) & "</a></li>")
                    Next

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("</Ul>")
                    End If

                Case "Company"
                    _dtm = passessmentbll.GetCompanyName(paramData.Item("sFilter"))
                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("<Ul>")
                    End If

                    For Each row As DataRow In _dtm.Rows
                        strHTML.AppendLine("<li><a href=""javascript:InsertCompany('" & ScriptArgument(row("CUC_NAME")) & "','" & ScriptArgument(row("CU_CODE")) & "');"">" & HighlightFilter(row.Item("CUC_NAME").ToString, paramData.Item("sFilter")) & "</a></li>")
                    Next

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("</Ul>")
                    End If

                Case "InsCompany"
                    _dtm = insurancebll.GetInsurance(paramData.Item("sFilter"))
                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("<Ul>")
                    End If

                    For Each row As DataRow In _dtm.Rows
                        strHTML.AppendLine("<li><a href=""javascript:InsertInsCompany('" & ScriptArgument(row("NAME")) & "','" & ScriptArgument(row("CODE")) & "','" & ScriptArgument(row("TYPE")) & "');"">" & HighlightFilter(row.Item("NAME").ToString, paramData.Item("sFilter")) & "</a></li>")
                    Next

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("</Ul>")
                    End If

                Case "Surgery"
                    _dtm = passessmentbll.GetSurgery(paramData.Item("sFilter"), "")

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("<Ul>")
                    End If

                    For Each row As DataRow In _dtm.Rows
                        ' Surgery passes the AMT column as a third script argument, next to the
                        ' description and code.
                        strHTML.AppendLine("<li><a href=""javascript:InsertSurgery('" & ScriptArgument(row("SRC_DESC")) & "','" & ScriptArgument(row("SR_CODE")) & "','" & ScriptArgument(row("AMT")) & "');"">" & HighlightFilter(row.Item("SRC_DESC").ToString, paramData.Item("sFilter")) & "</a></li>")
                    Next

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("</Ul>")
                    End If

                Case "Anesthesia"
                    _dtm = passessmentbll.GetAnesthesiaType(paramData.Item("sFilter"), "", "", "")

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("<Ul>")
                    End If

                    For Each row As DataRow In _dtm.Rows
                        ' Anesthesia also passes AMT, while Investigation below passes its RATE
                        ' column in that position.
                        strHTML.AppendLine("<li><a href=""javascript:InsertAnesthesia('" & ScriptArgument(row("ANC_DESC")) & "','" & ScriptArgument(row("AN_CODE")) & "','" & ScriptArgument(row("AMT")) & "');"">" & HighlightFilter(row.Item("ANC_DESC").ToString, paramData.Item("sFilter")) & "</a></li>")
                    Next

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("</Ul>")
                    End If

                Case "Investigation"
                    _dtm = investigationbll.GetInvestigation(paramData.Item("sFilter"), "")

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("<Ul>")
                    End If

                    For Each row As DataRow In _dtm.Rows
                        strHTML.AppendLine("<li><a href=""javascript:InsertInvestigation('" & ScriptArgument(row("PDC_DESC")) & "','" & ScriptArgument(row("PD_CODE")) & "','" & ScriptArgument(row("RATE")) & "');"">" & HighlightFilter(row.Item("PDC_DESC").ToString, paramData.Item("sFilter")) & "</a></li>")
                    Next

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("</Ul>")
                    End If

                Case "NurseStation"
                    _dtm = nursestationbll.GetNurseStation(paramData.Item("sFilter"))

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("<Ul>")
                    End If

                    For Each row As DataRow In _dtm.Rows
                        strHTML.AppendLine("<li><a href=""javascript:InsertNurseStation('" & ScriptArgument(row("NSC_DESC")) & "','" & ScriptArgument(row("NS_CODE")) & "');"">" & HighlightFilter(row.Item("NSC_DESC").ToString, paramData.Item("sFilter")) & "</a></li>")
                    Next

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("</Ul>")
                    End If

                Case "Doctor"
                    _dtm = doctorbll.GetDoctor(paramData.Item("sFilter"))

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("<Ul>")
                    End If

                    For Each row As DataRow In _dtm.Rows
                        strHTML.AppendLine("<li><a href=""javascript:InsertDoctor('" & ScriptArgument(row("DOC_NAME")) & "','" & ScriptArgument(row("DO_CODE")) & "');"">" & HighlightFilter(row.Item("DOC_NAME").ToString, paramData.Item("sFilter")) & "</a></li>")
                    Next

                    If _dtm.Rows.Count > 0 Then
                        strHTML.AppendLine("</Ul>")
                    End If

            End Select

            response = strHTML.ToString

        Catch ex As Exception
            Dim _gf As New GenFunction
            _gf.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            ' The integer 0 is converted implicitly to the string "0", which the client receives
            ' in place of list HTML.
            response = 0

        End Try

        Return response
    End Function

    ''' <summary>
    ''' Makes a column value fit inside a single-quoted script literal that sits inside a
    ''' double-quoted href. Script escaping comes first, then % becomes %25 because the browser
    ''' percent-decodes a javascript: URL before running it, and HTML attribute encoding comes last
    ''' for the attribute. For example, "50%" is written as "50%25" and reaches the Insert function
    ''' as "50%". A DBNull value becomes an empty argument.
    ''' </summary>
    Private Shared Function ScriptArgument(ByVal value As Object) As String
        Return HttpUtility.HtmlAttributeEncode(HttpUtility.JavaScriptStringEncode(Convert.ToString(value)).Replace("%", "%25"))
    End Function

    ''' <summary>
    ''' Builds the visible label for a suggestion. Each case-insensitive occurrence of sFilter is
    ''' wrapped in a red span, and all text, inside and outside the spans, is HTML-encoded. The
    ''' filter is regex-escaped, so characters such as "(" or "." match literally.
    ''' </summary>
    Private Shared Function HighlightFilter(ByVal text As String, ByVal sFilter As String) As String
        Dim result As New StringBuilder()
        Dim lastIndex As Integer = 0
        ' For text "Apollo Hosp" and filter "ho", one match is found at index 7. The output is
        ' "Apollo ", then a span holding "Ho", then "sp". An empty filter matches zero-length at
        ' every position, and a Nothing filter makes Regex.Escape throw, which LoadAjax turns into
        ' "0".
        For Each m As Match In Regex.Matches(text, Regex.Escape(sFilter), RegexOptions.IgnoreCase)
            ' Matches come in ascending, non-overlapping order, so m.Index is never below
            ' lastIndex and the substring length is never negative.
            result.Append(HttpUtility.HtmlEncode(text.Substring(lastIndex, m.Index - lastIndex)))
            result.Append("<span style='color:red'>" + HttpUtility.HtmlEncode(m.Value) + "</span>")
            lastIndex = m.Index + m.Length
        Next
        ' Whatever follows the last match is appended here. With no matches this is the whole
        ' text, encoded.
        result.Append(HttpUtility.HtmlEncode(text.Substring(lastIndex)))
        Return result.ToString()
    End Function

    ''' <summary>
    ''' Rejects a search where only one of the two admission dates is filled, warning the user and
    ''' keeping the search panel open. When both dates are filled, or both are empty, the search
    ''' runs; an empty pair falls back to the one-year window inside patientAssesmentSearch.
    ''' </summary>
    Protected Sub btnPatientSearch_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPatientSearch.ServerClick
        If ((txtFrmAdmision.Value.Trim.Length = 0) And (txtToAdmision.Value.Trim.Length > 0)) Then
            _genScript.RunScript(Me, "ShowError('Warning','Please check from date ');", False)
            _genScript.RunScript(Me, " $('#searchDiv').show();  $('#imgViewSearch').hide(); $('#divGridViews').hide();$('#btnDisplyFields').hide();", True)
            txtFrmAdmision.Focus()
        ElseIf ((txtFrmAdmision.Value.Trim.Length > 0) And (txtToAdmision.Value.Trim.Length = 0)) Then
            _genScript.RunScript(Me, "ShowError('Warning','Please check to date ');", False)
            _genScript.RunScript(Me, " $('#searchDiv').show();  $('#imgViewSearch').hide(); $('#divGridViews').hide();$('#btnDisplyFields').hide();", True)
            txtToAdmision.Focus()
        Else
            Call patientAssesmentSearch()
        End If
    End Sub

    ''' <summary>
    ''' Left empty so grdPatientAssesment.RenderControl can render the grid outside the server form
    ''' during the Excel export. The base implementation throws an HttpException in that case.
    ''' </summary>
    Public Overrides Sub VerifyRenderingInServerForm(ByVal control As Control)
    End Sub

    ''' <summary>
    ''' Sends the full search result as an .xls attachment. Paging is turned off, the search is run
    ''' again to rebind every row, and the grid's rendered HTML is written as the response body.
    ''' </summary>
    Protected Sub btnExportExcel_ServerClick(sender As Object, e As EventArgs) Handles btnExportExcel.ServerClick

        Try

            Response.Clear()
            ' Buffering keeps the headers and grid HTML together until Flush, so Response.Clear
            ' above also drops any page output produced so far.
            Response.Buffer = True
            Response.AddHeader("content-disposition", "attachment;filename=AssesmentPatientSearchResult.xls")
            Response.Charset = ""
            Response.ContentType = "application/vnd.ms-excel"

            Dim sw As New StringWriter()
            Dim hw As New HtmlTextWriter(sw)
            ' Paging must be off before the rebind, or only the current page's rows would be
            ' rendered into the file.
            grdPatientAssesment.AllowPaging = False
            ' The grid holds no data across postbacks, so the search is run again to rebind it
            ' before rendering, using the current filter values.
            Call patientAssesmentSearch()
            grdPatientAssesment.RenderControl(hw)
            Response.Output.Write(sw.ToString())

            Response.Flush()
            ' Mono's Response.End does not always stop the page; nothing written after the grid is sent.
            Response.SuppressContent = True
            Response.[End]()


        Catch ex As Exception
            ' Response.End ends the request by raising ThreadAbortException, so that exception is
            ' the normal way out and is not logged. Other failures are logged, the headers set
            ' above are cleared, and an error is shown on the page.
            If Not TypeOf ex Is System.Threading.ThreadAbortException Then
                _genScript.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Request.RawUrl, ex, "", "")
                Response.ClearHeaders()
                _genScript.RunScript(Me, "ShowError('Error','Export failed, please try again.');", False)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The new page index must be set before the rebind, because the data source is not kept
    ''' between requests and the search is re-run for each page change.
    ''' </summary>
    Protected Sub grdPatientAssesment_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdPatientAssesment.PageIndexChanging

        grdPatientAssesment.PageIndex = e.NewPageIndex

        Call patientAssesmentSearch()

    End Sub

    ''' <summary>
    ''' Builds a condition string of " AND ..." clauses from the form, appends the hospital code
    ''' from the session, and passes it to GetInPatientListFrontDesk. Both dates are parsed first,
    ''' and _BolValid is true only if both parse as dd/MM/yyyy. The validity and ordering checks
    ''' come after the condition is built but before the query. Rows are bound to the grid, or the
    ''' search panel is restored with a warning.
    ''' </summary>
    Protected Sub patientAssesmentSearch()
        Dim _Bll As New InPatientBLL
        Dim _condition As String = ""
        Dim _DtIP As New DataTable
        Dim _Gfunction As New GenFunction
        Dim _BolValid As Boolean
        Dim _DtFrm As DateTime
        _BolValid = _Gfunction.ConvertToDate(txtFrmAdmision.Value, _DtFrm, "dd/MM/yyyy")
        Dim _DtTo As DateTime
        ' The And keeps the earlier result, so a failure on either date leaves _BolValid False.
        _BolValid = _Gfunction.ConvertToDate(txtToAdmision.Value, _DtTo, "dd/MM/yyyy") And _BolValid
        Dim _CurrentDate As Date = Date.Today
        ' This value carries the current time, but only its date part is used, through the
        ' dd/MM/yyyy formatting in the default window and the message.
        Dim _LastYearDate As Date = Date.Now.AddYears(-1)
        Try
            ' Select Any One radio Button From Admited--- Discharged ----All
            If radAll.Checked = True Then

            ElseIf radAdmitted.Checked = True Then
                ' A null status means the patient is still admitted, and a non-null status means
                ' discharged. The All option adds no status clause.
                _condition = _condition + " AND IPADMISS.IPC_STATUS is null    "
            ElseIf radDischarge.Checked = True Then
                _condition = _condition + " AND IPADMISS.IPC_STATUS is not null    "
            End If
            ' Patient Number Search Start Here
            If (txtPtNo.Value.Trim.Length > 0) Then
                Dim BPat As New PatientBLL
                ' The typed number is normalised by PatientNumberConvert and written back both to
                ' the server control and, through script, to the client textbox, so the user sees
                ' the value that was searched.
                txtPtNo.Value = BPat.PatientNumberConvert(txtPtNo.Value.Trim)
                _genScript.RunScript(Me, "$('#txtPtNo').val('" & HttpUtility.JavaScriptStringEncode(txtPtNo.Value) & "')", True)
                ' Single quotes are doubled for the SQL literal, so O'Neil is sent as 'O''Neil'.
                ' The name, customer and assessment-number filters instead remove quotes before
                ' building their LIKE patterns.
                _condition = _condition + " AND IPADMISS.PT_NO= '" & txtPtNo.Value.Trim.Replace("'", "''") & "' "
            End If
            ' Patient Number Search End Here

            ' Ip Number Search Start Here
            If (txtIpNo.Value.Trim.Length > 0) Then
                Dim BPat As New PatientBLL
                txtIpNo.Value = BPat.PatientNumberConvert(txtIpNo.Value.Trim)
                _genScript.RunScript(Me, "$('#txtIpNo').val('" & HttpUtility.JavaScriptStringEncode(txtIpNo.Value) & "')", True)
                _condition = _condition + " AND IPADMISS.IP_NO = '" & txtIpNo.Value.Trim.Replace("'", "''") & "'  "
            End If
            ' Ip Number Search  End Here

            ' Patient Name   Start Here
            If (txtPatName.Value.Trim.Length > 0) Then
                ' A contains-match on the uppercased name: "ram" becomes LIKE '%RAM%'.
                _condition = _condition + " AND IPADMISS.PTC_PTNAME LIKE '%" & txtPatName.Value.Trim.ToUpper.Replace("'", "") & "%'  "
            End If
            ' Patient Name   End Here

            If ((txtFrmAdmision.Value.Trim.Length > 0) And (txtToAdmision.Value.Trim.Length = 0)) Then
            End If

            If ((txtFrmAdmision.Value.Trim.Length > 0) And (txtToAdmision.Value.Trim.Length > 0)) Then
                ' Dates are re-emitted from the parsed values rather than the raw text. TRUNC
                ' drops the time of the admission timestamp, so admissions at any hour on the To
                ' date are included. If a date failed to parse, this clause is built but the
                ' validity check below exits before the query runs.
                _condition = _condition + " AND TRUNC(IPADMISS.IPD_DATE) BETWEEN TO_DATE ('" & _DtFrm.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',  'dd/MM/yyyy')  And TO_DATE ('" & _DtTo.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',  'dd/MM/yyyy')  "
            End If
            ' Nurse Station Start Here
            If (txtNStation.Value.Trim.Length > 0) Then
                ' The clause is gated on the visible text but filters on the hidden code, so the
                ' code set when a suggestion was picked is what is matched.
                _condition = _condition + " AND      NURSTATION.NS_CODE='" & hidNStation.Value.Trim.Replace("'", "''") & "'  "
            End If
            ' Nurse Station ---End Here

            'Salutation Start Here
            If (cmbSalutation.Value.Trim.Length > 0) Then
                _condition = _condition + " AND SALUTATION.SA_CODE = '" & cmbSalutation.Value.Trim.Replace("'", "''") & "'  "
            End If
            'Salutation End Here
            ' Admission Reason    Start Here
            If (txtAdmissionReason.Value.Trim.Length > 0) Then
                ' As with the nurse station, the admission reason filter uses the hidden code, not
                ' the typed text.
                _condition = _condition + " AND   admnreason.rs_code= '" & hidAdmReason.Value.Replace("'", "''") & "'  "
            End If
            ' Admission Reason End Here
            ' Doctor Search Start Here

            If (txtDoctor.Value.Trim.Length > 0) Then
                _condition = _condition + " AND   DOCTOR.DO_CODE = '" & hidDoctor.Value.Trim.Replace("'", "''") & "'  "
            End If
            ' Doctor Search End Here

            ' Reason For Assessment  Start Here
            ' Reason For Assessment  (LI) 
            ' Reason For Assessment  (SI) 
            If (chkLimitIncreased.Checked = True And chkStayIncreased.Checked = True) Then
                ' Both boxes ticked gives IN ('LI','SI'), one box gives an equality test on that
                ' code, and neither adds no reason filter.
                _condition = _condition + " AND PATIENTASSESSMENT.PAC_ASSREASONCODE IN ('LI','SI')  "
            Else

                If (chkLimitIncreased.Checked = True) Then
                    _condition = _condition + " AND PATIENTASSESSMENT.PAC_ASSREASONCODE = 'LI'    "
                End If
                If (chkStayIncreased.Checked = True) Then
                    _condition = _condition + " AND PATIENTASSESSMENT.PAC_ASSREASONCODE = 'SI'    "
                End If
                ' Reason For Assessment  End Here
            End If
            ' Insurance   -- MedClaim Start Here
            If (txtInsurance.Value.Trim.Length > 0) Then
                _condition = _condition + "AND insurancemaster.IN_CODE = '" & hidInsurance.Value.Replace("'", "''") & "'  "
            End If
            ' Insurance   -- MedClaim End Here
            ' In Customer Start Here
            If (txtCustomer.Value.Trim.Length > 0) Then
                _condition = _condition + " AND  customer.CUC_NAME  LIKE '%" + txtCustomer.Value.Trim.ToUpper.Replace("'", "") + "%'  "

            End If
            ' In Customer End Here
            ' End With AND
            _condition = _condition.Trim
            ' After trimming, a dangling " AND" (4 characters) or " OR" (3 characters) at the end
            ' of the condition is cut off.
            If (Strings.Right(_condition.ToUpper, 4) = " AND") Then
                _condition = _condition.Substring(0, _condition.Length - 4)
            ElseIf (Strings.Right(_condition.ToUpper, 3) = " OR") Then
                _condition = _condition.Substring(0, _condition.Length - 3)
            End If
            ' non selection from date and todate condition  Start Here
            If (txtFrmAdmision.Value.Trim.Length = 0 And txtToAdmision.Value.Trim.Length = 0) Then
                ' This window applies only when the user has emptied both date fields, since the
                ' page fills them in on first load and on Clear. It covers one year back to today.
                _condition = _condition + " AND TRUNC(IPADMISS.IPD_DATE) BETWEEN TO_DATE ('" & _LastYearDate.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',  'dd/MM/yyyy')  And TO_DATE ('" & _CurrentDate.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',  'dd/MM/yyyy')  "
                ' non selection from date and todate condition  End Here
            End If
            'Patient Assesment No Values Start Here
            If (txtAssessmentNo.Value.Trim.Length > 0) Then
                ' A contains-match on the uppercased assessment number, with quotes removed.
                _condition = _condition + " AND PATIENTASSESSMENT.PAC_ASSMENTNO LIKE'%" + txtAssessmentNo.Value.Trim.ToUpper.Replace("'", "") + "%' "
            End If
            'Patient Assesment No Values End Here
            If (Not _BolValid And txtFrmAdmision.Value.Trim.Length > 0 And txtToAdmision.Value.Trim.Length > 0) Then
                _genScript.RunScript(Me, "ShowError('Warning','Please check from date and to date');", False)
                _genScript.RunScript(Me, " $('#searchDiv').show();  $('#imgViewSearch').hide(); $('#divGridViews').hide();$('#btnDisplyFields').hide();", True)
                txtFrmAdmision.Focus()
                Exit Sub
            End If
            ' Unparsed or empty dates stay at DateTime.MinValue, so an empty pair compares equal
            ' and passes. A From date later than the To date stops the search.
            If _DtFrm.Date > _DtTo.Date Then
                _genScript.RunScript(Me, "ShowError('Warning','From Date should be less than To Date.');", False)
                _genScript.RunScript(Me, " $('#searchDiv').show();  $('#imgViewSearch').hide(); $('#divGridViews').hide();$('#btnDisplyFields').hide();", True)
                txtFrmAdmision.Focus()
                Exit Sub
            End If

            ' Every search is limited to the hospital code held in the session. If that session
            ' value is missing, ToString throws and the Catch block shows the search-failed
            ' message.
            _condition = _condition & " and PATIENTASSESSMENT.mh_code='" & Session("HoCode").ToString().Trim & "'"

            _DtIP = _Bll.GetInPatientListFrontDesk(_condition)

            ' With no rows the grid is emptied and the search panel reopened. Both branches show
            ' the same warning.
            If _DtIP.Rows.Count = 0 Then

                grdPatientAssesment.DataSource = Nothing
                grdPatientAssesment.DataBind()
                If (txtFrmAdmision.Value.Trim.Length = 0 And txtToAdmision.Value.Trim.Length = 0) Then

                    _Gfunction.RunScript(Me, "ShowError('Warning','No patient found in given criteria')", False)
                    txtPtNo.Focus()
                Else
                    _Gfunction.RunScript(Me, "ShowError('Warning','No patient found in given criteria')", False)
                    txtPtNo.Focus()
                End If

                _genScript.RunScript(Me, " $('#searchDiv').show(); $('#imgViewSearch').hide(); $('#divGridViews').hide();$('#btnDisplyFields').hide();", True)

            Else
                ' hidHeight is filled on the client. Val returns 0 for non-numeric text, so the
                ' grid's page size is replaced only by a number above 1, such as "25" giving 25
                ' rows per page.
                If (Val(hidHeight.Value) > 1) Then
                    grdPatientAssesment.PageSize = Val(hidHeight.Value)
                End If
                grdPatientAssesment.DataSource = _DtIP
                grdPatientAssesment.DataBind()
                ' After a successful search the results replace the search panel and the field
                ' chooser button becomes visible.
                _genScript.RunScript(Me, " $('#searchDiv').hide();$('#imgViewSearch').show();$('#divGridViews').show();$('#btnDisplyFields').show();", True)
                If (txtFrmAdmision.Value.Trim.Length = 0 And txtToAdmision.Value.Trim.Length = 0) Then
                    ' The range notice is shown only when the default one-year window was applied,
                    ' because no dates were entered.
                    ShowMessage("Result from " + _LastYearDate.ToString("dd-MM-yyyy") + " to " + _CurrentDate.ToString("dd-MM-yyyy") + "" + "", True)
                End If

            End If
        Catch ex As Exception
            ' On failure the table is disposed, the error logged, the grid emptied and the search
            ' panel shown again with a generic message.
            _DtIP.Dispose()
            _Gfunction.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Request.RawUrl, ex, "", "")
            grdPatientAssesment.DataSource = Nothing
            grdPatientAssesment.DataBind()
            _genScript.RunScript(Me, "ShowError('Error','Search failed, please try again.');", False)
            _genScript.RunScript(Me, " $('#searchDiv').show(); $('#imgViewSearch').hide(); $('#divGridViews').hide();$('#btnDisplyFields').hide();", True)
        End Try


    End Sub

    ''' <summary>
    ''' Restores the form to its first-load state. That means the one-year date window, Admitted
    ''' selected, no reason boxes and the blank salutation. Each hidden code is cleared together
    ''' with its visible text so that no code from an earlier pick is used in the next search.
    ''' </summary>
    Protected Sub btnClear_SeverClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.ServerClick
        txtFrmAdmision.Value = Date.Now.AddYears(-1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        txtToAdmision.Value = Date.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        txtAdmissionReason.Value = ""
        hidAdmReason.Value = ""
        txtCustomer.Value = ""
        hidCustomer.Value = ""
        txtDoctor.Value = ""
        hidDoctor.Value = ""
        txtInsurance.Value = ""
        hidInsurance.Value = ""
        txtIpNo.Value = ""
        txtNStation.Value = ""
        hidNStation.Value = ""
        txtPatName.Value = ""
        txtPtNo.Value = ""
        radAll.Checked = False
        radDischarge.Checked = False
        radAdmitted.Checked = True
        chkLimitIncreased.Checked = False
        chkStayIncreased.Checked = False
        cmbSalutation.SelectedIndex = 0
        ' The page's own RunScript is used here without the document-ready wrapper.
        RunScript(" $('#searchDiv').show();$('#imgViewSearch').hide();$('#divGridViews').hide();$('#btnDisplyFields').hide();", False)
        grdPatientAssesment.DataSource = Nothing
        grdPatientAssesment.DataBind()
        txtPtNo.Focus()
        txtAssessmentNo.Value = String.Empty
    End Sub

    ''' <summary>
    ''' Applies the column chooser: each checkbox sets the visibility of one grid column by fixed
    ''' index. The indices must follow the column order in the grid markup; column 1 is not changed
    ''' here. The search is then re-run so the grid is rebound with the new layout, and the dialog
    ''' overlay is hidden.
    ''' </summary>
    Protected Sub btnOk_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.ServerClick
        Dim GvPatientAssessment As GridView = grdPatientAssesment
        If (chkSlNo.Checked = True) Then
            GvPatientAssessment.Columns(0).Visible = True
        Else
            GvPatientAssessment.Columns(0).Visible = False
        End If
        If (chkPatientNo.Checked = True) Then
            GvPatientAssessment.Columns(2).Visible = True
        Else
            GvPatientAssessment.Columns(2).Visible = False
        End If
        If (chkIpNo.Checked = True) Then
            GvPatientAssessment.Columns(3).Visible = True
        Else
            GvPatientAssessment.Columns(3).Visible = False
        End If
        If (chkPtName.Checked = True) Then
            GvPatientAssessment.Columns(4).Visible = True
        Else
            GvPatientAssessment.Columns(4).Visible = False
        End If
        If (chkNsandBed.Checked = True) Then
            GvPatientAssessment.Columns(5).Visible = True
        Else
            GvPatientAssessment.Columns(5).Visible = False
        End If
        If (chkInsurance.Checked = True) Then
            GvPatientAssessment.Columns(9).Visible = True
        Else
            GvPatientAssessment.Columns(9).Visible = False
        End If
        If (chkAdmmisinDate.Checked = True) Then
            ' The index order differs from the checkbox order. Admission date is column 6, while
            ' insurance, set just above, is column 9.
            GvPatientAssessment.Columns(6).Visible = True
        Else
            GvPatientAssessment.Columns(6).Visible = False
        End If
        If (chkAdmisionDoctor.Checked = True) Then
            GvPatientAssessment.Columns(7).Visible = True
        Else
            GvPatientAssessment.Columns(7).Visible = False
        End If
        If (chkEstimatedStay.Checked = True) Then
            ' Estimated stay is the highest index used, at column 20, so the grid must have at
            ' least 21 columns or this line throws.
            GvPatientAssessment.Columns(20).Visible = True
        Else
            GvPatientAssessment.Columns(20).Visible = False
        End If
        If (chkCurrentStay.Checked = True) Then
            GvPatientAssessment.Columns(8).Visible = True
        Else
            GvPatientAssessment.Columns(8).Visible = False
        End If
        If (chkDischargeDate.Checked = True) Then
            GvPatientAssessment.Columns(10).Visible = True
        Else
            GvPatientAssessment.Columns(10).Visible = False
        End If
        If (chkBalenceLimitedAmt.Checked = True) Then
            GvPatientAssessment.Columns(11).Visible = True
        Else
            GvPatientAssessment.Columns(11).Visible = False
        End If
        If (chkNetAmt.Checked = True) Then
            GvPatientAssessment.Columns(12).Visible = True
        Else
            GvPatientAssessment.Columns(12).Visible = False
        End If
        If (chkPatientPay.Checked = True) Then
            GvPatientAssessment.Columns(13).Visible = True
        Else
            GvPatientAssessment.Columns(13).Visible = False
        End If
        If (chkAdvanceCollected.Checked = True) Then
            GvPatientAssessment.Columns(14).Visible = True
        Else
            GvPatientAssessment.Columns(14).Visible = False
        End If
        If (chkCreditAmount.Checked = True) Then
            GvPatientAssessment.Columns(15).Visible = True
        Else
            GvPatientAssessment.Columns(15).Visible = False
        End If
        If (chkCustomer.Checked = True) Then
            GvPatientAssessment.Columns(16).Visible = True
        Else
            GvPatientAssessment.Columns(16).Visible = False
        End If
        If (chkAdmnReason.Checked = True) Then
            GvPatientAssessment.Columns(17).Visible = True
        Else
            GvPatientAssessment.Columns(17).Visible = False
        End If
        If (chkDischargeStatus.Checked = True) Then
            GvPatientAssessment.Columns(18).Visible = True
        Else
            GvPatientAssessment.Columns(18).Visible = False
        End If
        If (chkPaymentMode.Checked = True) Then
            GvPatientAssessment.Columns(19).Visible = True
        Else
            GvPatientAssessment.Columns(19).Visible = False
        End If
        ' Only the local reference is cleared; the column settings stay on grdPatientAssesment
        ' itself.
        GvPatientAssessment = Nothing
        patientAssesmentSearch()
        _genScript.RunScript(Me, "$('#divdialogoverlay').css('display','none');", False)
    End Sub

    ''' <summary>
    ''' Registers a script block, optionally wrapped in a jQuery document-ready handler so it runs
    ''' after the page's elements exist. The key uses a timestamp plus a random number, so repeated
    ''' calls in one request are not dropped as duplicates.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

End Class
