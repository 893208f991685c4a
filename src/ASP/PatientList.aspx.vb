Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Text
Imports System.Data.SqlClient

Namespace ASP
Partial Public Class passessment_patientlist_aspx
    Inherits Global.PAssessment_PatientList
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared across every instance of the page class in the application domain. Each request gets
    ''' a new page object, so this flag, not instance state, is what lets the constructor skip
    ''' reading the resource and building the dependency list after the first page has been built.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds whatever ReadStringResource returned. FrameworkInitialize passes it to
    ''' SetStringResourcePointer with offset 0 on every request. Each
    ''' CreateResourceBasedLiteralControl call in the tree then reads its own block from it by
    ''' offset and length, so all the large static markup blocks share this one object.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped form of the two-path list built in the constructor. It is passed unchanged
    ''' to AddWrappedFileDependencies in FrameworkInitialize on each request, so the list is
    ''' prepared once and reused by every later instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger treat the member as non-user code, so stepping passes
    ''' over it by default. The same attribute marks the builder methods below. The DataBinding
    ''' handlers carry no attribute, so a debugger can still step into the per-row binding code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The base page constructor runs first. Anything PAssessment_PatientList sets up in its
        ' own constructor or field initializers is therefore already in place when the path below
        ' is assigned.
        MyBase.New()
        ' This is set on every instance, outside the once-only block, because it is per-object
        ' state. It matches the first of the two dependency paths registered below, and relative
        ' paths resolved through this page start from its folder.
        Me.AppRelativeVirtualPath = "~/PAssessment/PatientList.aspx"
        ' The resource and the file dependencies are read once, on the first page built in the
        ' application domain. Later instances reuse the shared fields.
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' A VB array declared with upper bound 1 has two slots, indexes 0 and 1, which is
            ' exactly the two paths filled in next. Adding a third dependency means raising the
            ' bound to 2 as well, or the third assignment throws IndexOutOfRangeException.
            Dim dependencies(1) As String
            dependencies(0) = "~/PAssessment/PatientList.aspx"
            dependencies(1) = "~/PAssessment/PatientList.aspx.vb"
            ' The markup file and its code file are the dependencies. A change to either one makes
            ' the page stale for the runtime, so it is rebuilt on the next request.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' The flag is raised only after both shared fields hold their values, so an instance
            ' that sees True finds the resource and the dependency list already assigned.
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Returning False stops methods named like Page_Load from being bound to page events by name.
    ''' Handlers in the base class only run if they are wired with Handles on the WithEvents fields
    ''' or added explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlMeta
        ' HtmlMeta is created without Name, Content or HttpEquiv. The only attribute it carries is
        ' the charset set next through the raw attribute accessor, so it renders as a bare charset
        ' meta.
        Dim __ctrl As New HtmlMeta()
        ' The charset meta is the first child of the head, so browsers meet the encoding before
        ' any other head content.
        CType(__ctrl, IAttributeAccessor).SetAttribute("charset", "utf-8")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTitle
        Dim __ctrl As New HtmlTitle()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The title text is a child literal of the title control. The browser tab therefore shows
        ' "Patient Assessment", while the heading span built further down shows "Patient List";
        ' the two captions are set in different places and change independently.
        __parser.AddParsedSubObject(New LiteralControl("Patient Assessment"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim __ctrl As New HtmlLink()
        ' The href is a plain relative path with no "~/" prefix, so the browser resolves it
        ' against the page's own address, one folder up from PAssessment. Moving the page to
        ' another folder depth would break every "../" link in the head.
        __ctrl.Href = "../css/EMRStyle.css"
        ' rel and type go through IAttributeAccessor, so they render exactly as given. The same
        ' pattern repeats in each stylesheet link below, except the jQuery UI sheet, which sets
        ' rel only.
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim __ctrl As New HtmlLink()
        __ctrl.Href = "../css/EMRPatientRecord.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim __ctrl As New HtmlLink()
        ' This path has no "../", so it resolves under the page's own folder, PAssessment/css. The
        ' other stylesheets resolve from the folder above.
        __ctrl.Href = "css/style.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim __ctrl As New HtmlLink()
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
        ' The icon link sets only rel and href. Unlike the stylesheet links, it has no type
        ' attribute.
        __ctrl.Href = "../Img/favicon.ico"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlLink
        Dim __ctrl As New HtmlLink()
        __ctrl.Href = "../CSS/jquery.datetimepicker.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlLink
        Dim __ctrl As New HtmlLink()
        __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        ' With rel "stylesheet" and no type attribute, the browser still treats the linked file as
        ' CSS, so this link behaves like the others that set type explicitly.
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        ' Head1 is a server-side head, so Page.Header is available to code that adds styles or
        ' links at run time.
        Dim __ctrl As New HtmlHead("head")
        ' Head1 is a field inherited from the base page class. Assigning it here, before any
        ' children are added, gives the code behind a direct handle on the head control by that
        ' name.
        Me.Head1 = __ctrl
        __ctrl.ID = "Head1"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Children render in the order they are added. For the stylesheets this is the CSS cascade
        ' order: when two rules have equal specificity, one in the jQuery UI sheet, added last,
        ' wins over one in EMRStyle.css, added first. Reordering these calls can change how the
        ' page looks without any CSS being edited.
        __parser.AddParsedSubObject(Me.__BuildControl__control2())
        __parser.AddParsedSubObject(Me.__BuildControl__control3())
        __parser.AddParsedSubObject(Me.__BuildControl__control4())
        __parser.AddParsedSubObject(Me.__BuildControl__control5())
        __parser.AddParsedSubObject(Me.__BuildControl__control6())
        __parser.AddParsedSubObject(Me.__BuildControl__control7())
        __parser.AddParsedSubObject(Me.__BuildControl__control8())
        __parser.AddParsedSubObject(Me.__BuildControl__control9())
        ' The head closes with the first 21064 characters of the shared string resource read in
        ' the constructor. Each CreateResourceBasedLiteralControl call takes an offset and a
        ' length into that one resource, so the text it writes is fixed when the page is built,
        ' not when it runs.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 21064, True))
        ' The True argument in the resource call above marks the block as ASCII-only text. The
        ' head returned here is added to the page before the body literal, so its children appear
        ' inside the document's head element.
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManger1() As ScriptManager
        ' A page can hold only one ScriptManager; a second one throws InvalidOperationException
        ' when the page initializes. The ScriptManger1 field gives code behind a handle for
        ' registering scripts or postback triggers.
        Dim __ctrl As New ScriptManager()
        Me.ScriptManger1 = __ctrl
        __ctrl.ID = "ScriptManger1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlspTitle() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("span")
        Me.spTitle = __ctrl
        ' With the spTitle field, code behind can replace the span's InnerText or InnerHtml at run
        ' time, which replaces the "Patient List" literal added below. Without such a change, the
        ' span keeps the text built here.
        __ctrl.ID = "spTitle"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("Patient List"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDivRightCloseButton() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.DivRightCloseButton = __ctrl
        __ctrl.ID = "DivRightCloseButton"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "closeMain")
        ' The style value contains a line break and indentation. CSS treats them as whitespace, so
        ' the declarations apply the same as if they were written on one line.
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: -2.5%;" & vbCrLf & "                width: 20px; float: right; height: 21px; margin-right: 1%;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' btnDialogClose is plain markup inside the server-side div. Only client script can act on
        ' it.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <img src=""../Img/whiteclose.png"" id=""btnDialogClose"" style=""margin-top: -2%; width: auto;" & vbCrLf & "                    float: right;"" title=""Close"">" & vbCrLf & "            "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        ' The UpdateProgress calls this method each time it instantiates its progress template,
        ' passing the container to fill. The method adds only one static literal, so there are no
        ' server controls inside the progress display.
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The progress message is fixed text shown while the partial update is in progress.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdateProgess1() As UpdateProgress
        Dim __ctrl As New UpdateProgress()
        ' The field lets code behind reach the progress control, for example to change
        ' DisplayAfter or visibility. Nothing else is set on it, so DisplayAfter keeps its default
        ' delay before the template appears.
        Me.UpdateProgess1 = __ctrl
        ' The progress template has no AssociatedUpdatePanelID. It therefore shows during any
        ' asynchronous postback on the page, not just ones from UpdatePanel1.
        __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
        __ctrl.ID = "UpdateProgess1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidHeight() As HtmlInputHidden
        ' HtmlInputHidden renders an input of type hidden. Its Value is refreshed from the posted
        ' form on each postback, so a value written by client script reaches the server through
        ' this control.
        Dim __ctrl As New HtmlInputHidden()
        Me.hidHeight = __ctrl
        ' TemplateControl ties the control to this page. Data-binding expressions and relative URL
        ' resolution look up through it. The same assignment recurs in almost every field builder
        ' below.
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hidHeight"
        __ctrl.Name = "hidNStation"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPtNo() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtPtNo = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        ' The tabindex values 1 to 19 follow the order in which the fields are added in
        ' __BuildControl__control11, so Tab order and document order agree. Inserting a field
        ' between two of them means raising every later number to keep that order.
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "1")
        ' For HtmlInputControl the rendered name attribute is taken from the control's UniqueID.
        ' Posted values are therefore read through the control's Value, not by the Name set here.
        __ctrl.Name = "txtPtNo"
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
        ' MaxLength is enforced by the browser only. The server still receives whatever length is
        ' posted.
        __ctrl.MaxLength = 10
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        __ctrl.ID = "txtPtNo"
        ' numOnly only filters key presses in the browser. Pasted text, or a request made without
        ' the page, can still post non-digit characters, so server code reading txtPtNo.Value
        ' cannot assume digits.
        CType(__ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtIpNo() As HtmlInputText
        ' Unlike txtPtNo, this box has no onkeypress filter. Letters and symbols can be typed into
        ' it, and only the ten-character browser limit set below applies.
        Dim __ctrl As New HtmlInputText()
        Me.txtIpNo = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtIpNo"
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "IP Number")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
        __ctrl.Name = "txtIpNo"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        __ctrl.MaxLength = 10
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAssessmentNo() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtAssessmentNo = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txtAssessmentNo"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Assessment No")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        __ctrl.Name = "txtAssessNo"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPatName() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtPatName = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Name Of Patient")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "4")
        __ctrl.Name = "txtPatName"
        __ctrl.ID = "txtPatName"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        ' The name box allows up to 100 characters, the widest of the search text boxes. The limit
        ' is checked only as the user types in the browser.
        __ctrl.MaxLength = 100
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlradAdmitted() As HtmlInputRadioButton
        Dim __ctrl As New HtmlInputRadioButton()
        Me.radAdmitted = __ctrl
        __ctrl.TemplateControl = Me
        ' None of radAdmitted, radDischarge or radAll sets Checked, so the group first renders
        ' with no option selected. Until one is chosen the form posts nothing for the group, and
        ' on such a postback all three report Checked as False.
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "radio")
        __ctrl.ID = "radAdmitted"
        ' For HtmlInputRadioButton, Name sets the radio group. radAdmitted, radDischarge and
        ' radAll all use "ptass", so the browser lets only one of the three be checked at a time.
        __ctrl.Name = "ptass"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "5")
        ' With Value left empty, HtmlInputRadioButton falls back to its UniqueID as the value it
        ' renders and compares. Each of the three radios in the group therefore still posts a
        ' distinct value, and on postback Checked turns True only on the one the user picked.
        __ctrl.Value = ""
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkLimitIncreased() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkLimitIncreased = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "6")
        __ctrl.Name = "chkLimitIncreased"
        __ctrl.ID = "chkLimitIncreased"
        ' A checkbox posts a value only while ticked. On postback an unticked box therefore leaves
        ' Checked False. This one is built without Checked, so it starts unticked.
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFrmAdmision() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtFrmAdmision = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        ' The click runs FrDate() in the browser and never reaches the server. Typing directly
        ' into the box is still possible, so its text need not have come from a picker and may be
        ' in any shape.
        CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "FrDate();")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "7")
        __ctrl.Name = "txtFrmAdmision"
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "From Admission Date")
        ' A date written as two digits, a separator, two digits, a separator and four digits takes
        ' 2 + 1 + 2 + 1 + 4 = 10 characters, exactly this limit. A longer format would be cut off
        ' as it is typed, though script that sets the value is not limited by it.
        __ctrl.MaxLength = 10
        __ctrl.ID = "txtFrmAdmision"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtToAdmision() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtToAdmision = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "ToDate();")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "8")
        __ctrl.Name = "txtToAdmision"
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "To Admission Date")
        ' Both ends of the admission range share the same ten-character limit and the same box
        ' styling, so whatever date format fits one fits the other.
        __ctrl.MaxLength = 10
        __ctrl.ID = "txtToAdmision"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlradDischarge() As HtmlInputRadioButton
        Dim __ctrl As New HtmlInputRadioButton()
        Me.radDischarge = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "radio")
        __ctrl.ID = "radDischarge"
        ' Putting radDischarge in the same "ptass" group means selecting it clears radAdmitted and
        ' radAll in the browser. Server code reading the choice has to test each radio's Checked
        ' in turn, since the group has no single value property.
        __ctrl.Name = "ptass"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "9")
        __ctrl.Value = ""
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkStayIncreased() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkStayIncreased = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "10")
        __ctrl.ID = "chkStayIncreased"
        ' chkStayIncreased, like chkLimitIncreased, starts unticked and reports Checked False on
        ' any postback where it was not ticked.
        __ctrl.Name = "chkStayIncreased"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNStation() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        ' Each lookup text box here, for nursing station, admission reason, doctor, insurance and
        ' customer, is followed directly by a hidden input. The code only places each pair side by
        ' side; it gives no starting value to either part.
        Me.txtNStation = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txtNStation"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "11")
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Nursing Station")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        __ctrl.Name = "txtNStation"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' The nursing station box allows up to 30 characters. This limit only stops typing in the
        ' browser; it does not trim values set by script.
        __ctrl.MaxLength = 30
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidNStation() As HtmlInputHidden
        Dim __ctrl As New HtmlInputHidden()
        Me.hidNStation = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hidNStation"
        __ctrl.Name = "hidNStation"
        ' The hidden partner of txtNStation renders with no value. Whatever it holds on postback
        ' is only what the browser filled in before the form was sent.
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAdmissionReason() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtAdmissionReason = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txtAdmissionReason"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "12")
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Reason For Admission")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        __ctrl.Name = "txtAdmissionReason"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' The admission reason and doctor boxes both allow 40 characters; the insurance box allows
        ' 50 and the customer box 70. Each limit applies only while typing in the browser.
        __ctrl.MaxLength = 40
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidAdmReason() As HtmlInputHidden
        Dim __ctrl As New HtmlInputHidden()
        Me.hidAdmReason = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hidAdmReason"
        __ctrl.Name = "hidAdmReason"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlradAll() As HtmlInputRadioButton
        Dim __ctrl As New HtmlInputRadioButton()
        Me.radAll = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "radio")
        __ctrl.ID = "radAll"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "13")
        __ctrl.Name = "ptass"
        __ctrl.Value = ""
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcmbSalutation() As HtmlSelect
        Dim __ctrl As New HtmlSelect()
        Me.cmbSalutation = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "cmbSalutation"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "14")
        ' HtmlSelect is built with no options, so it renders as an empty drop-down until code adds
        ' Items or binds a data source to it. Its fixed 84% width keeps it narrower than its table
        ' cell.
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%;")
        __ctrl.Name = "cmbSalutation"
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Salutation")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDoctor() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtDoctor = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txtDoctor"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "15")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Doctor Name")
        __ctrl.Name = "txtDoctor"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' The doctor text box is followed in the template by hidDoctor. The two are added next to
        ' each other so that script can treat them as a pair.
        __ctrl.MaxLength = 40
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidDoctor() As HtmlInputHidden
        Dim __ctrl As New HtmlInputHidden()
        Me.hidDoctor = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hidDoctor"
        __ctrl.Name = "hidDoctor"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtInsurance() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtInsurance = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txtInsurance"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "16")
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Insurance Name")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        __ctrl.Name = "txtInsurance"
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' The insurance box allows up to 50 characters in the browser. It is paired with
        ' hidInsurance, added right after it in the template.
        __ctrl.MaxLength = 50
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidInsurance() As HtmlInputHidden
        Dim __ctrl As New HtmlInputHidden()
        Me.hidInsurance = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hidInsurance"
        __ctrl.Name = "hidInsurance"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCustomer() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtCustomer = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txtCustomer"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "17")
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Customer Name")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_type_tble7")
        __ctrl.Name = "txtCustomer"
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' The customer box allows up to 70 characters, the widest of the lookup boxes. That limit
        ' is applied in the browser only.
        __ctrl.MaxLength = 70
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidCustomer() As HtmlInputHidden
        Dim __ctrl As New HtmlInputHidden()
        Me.hidCustomer = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hidCustomer"
        __ctrl.Name = "hidCustomer"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnPatientSearch() As HtmlButton
        Dim __ctrl As New HtmlButton()
        Me.btnPatientSearch = __ctrl
        __ctrl.TemplateControl = Me
        ' Tabindex 18 places the search button after the last search field, txtCustomer at 17, and
        ' before btnClear at 19, so Tab reaches it once the filters have been filled in.
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "18")
        __ctrl.ID = "btnPatientSearch"
        ' type="button" keeps a click from submitting the form through the browser itself. Any
        ' postback from this button has to come from script.
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ' The accesskey values R and C match the "[Alt+R]" and "[ALT+C]" hints in the button
        ' captions. Change both together.
        CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "R")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Search Contacts")
        ' The style value begins with spaces and contains a line break. CSS ignores that
        ' whitespace, so the button ends up 30 pixels high and 100 pixels wide.
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "    height: 30px;" & vbCrLf & "    width: 100px;   ")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The caption starts with a line break and indentation. HTML collapses that whitespace
        ' inside the button, so the visible label is "Search [Alt+R]".
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Search [Alt+R]"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnClear() As HtmlButton
        Dim __ctrl As New HtmlButton()
        ' btnClear carries no title attribute, unlike the search button, so hovering over it shows
        ' no tooltip. Its size and class match the search button's.
        Me.btnClear = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "19")
        __ctrl.ID = "btnClear"
        CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "C")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "    height: 30px;" & vbCrLf & "    width: 100px;   ")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Clear [ALT+C]"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As TableItemStyle)
        ' RowStyle, AlternatingRowStyle and HeaderStyle each get the same 30 pixels through their
        ' own helper method. A height change has to be made in all three helpers to keep the rows
        ' matching.
        __ctrl.Height = New Unit(30.0, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(30.0, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(30.0, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As PagerSettings)
        ' NumericFirstLast shows page numbers plus First and Last links. The captions come from
        ' FirstPageText and LastPageText.
        __ctrl.Mode = PagerButtons.NumericFirstLast
        ' PageButtonCount keeps its default of 10. With PageSize 10, the First and Last links only
        ' appear once there are more than ten pages. For example, 101 rows make 11 pages and bring
        ' them in, while 95 rows make 10 pages and show plain page numbers. With one page or fewer
        ' the pager row is not shown.
        __ctrl.FirstPageText = "First"
        __ctrl.NextPageText = "Next"
        __ctrl.PreviousPageText = "Prev."
        __ctrl.LastPageText = "Last"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
        ' The "pgr" class goes only on the pager row, so pager styling can be changed in CSS
        ' without touching the data rows.
        __ctrl.CssClass = "pgr"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As DataBoundLiteralControl
        ' The literal has two static parts and one bound slot between them. The bound slot, index
        ' 0, receives the row's serial number.
        Dim __ctrl As New DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        ' Both static strings are only line breaks and indentation. The rendered cell therefore
        ' holds nothing but whitespace around the serial number, and HTML collapses that
        ' whitespace.
        __ctrl.SetStaticString(0, vbCrLf & "                                    ")
        __ctrl.SetStaticString(1, vbCrLf & "                                ")
        ' The number is written only by the DataBinding handler, which runs when the row is
        ' data-bound. A row that is never bound shows just the static whitespace.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control20
        Return __ctrl
    End Function

    Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        ' The binding container is the grid row, which implements IDataItemContainer. Its
        ' DataItemIndex is what the next line turns into the serial number.
        Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        ' DataItemIndex counts rows from the start of the bound data, not from the start of the
        ' page. With PageSize 10, the first row on page 3 has DataItemIndex 20 and shows "21", so
        ' serial numbers continue across pages.
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The Sl# item template holds just this one literal and no Label, so the serial number
        ' cannot be found in a row by control ID the way the other columns' values can.
        __parser.AddParsedSubObject(Me.__BuildControl__control20())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As TemplateField
        Dim __ctrl As New TemplateField()
        ' The template is built with no value extraction, so binding is one-way. Values shown in
        ' these labels are never read back into the data source.
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control19), Nothing)
        ' No style helper runs for Sl#, so both its header and its item cells keep "GridColStyle".
        ' Every later column overwrites the item class with its own helper.
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Sl#"
        ' Columns that never set Visible start shown. These are Sl#, Assessment No, Patient ID, IP
        ' No, Patient Name, NS & Bed, Admission Date, Admited Doctor, Current Stay and Estimated
        ' Stay.
        __ctrl.Visible = True
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin applies the page theme's stylesheet skin to the label. It is called
        ' here, before any properties are set in this method.
        __ctrl.ApplyStyleSheetSkin(Me)
        ' The same ID "lblAssessNo" is used in every row. The grid row is a naming container, so
        ' each copy gets a distinct UniqueID, and code finds the label in a given row with that
        ' row's FindControl.
        __ctrl.ID = "lblAssessNo"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control23
        Return __ctrl
    End Function

    ''' <summary>
    ''' Runs once for each row as the row is data-bound. Each time, it sets the label's text from
    ''' the current row's PAC_ASSMENTNO value, converted with the request culture.
    ''' </summary>
    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' Me.Eval reads from the data item currently being bound, so it only works during a
        ' data-binding pass. Outside one it throws InvalidOperationException. A field name missing
        ' from the bound data, such as a renamed PAC_ASSMENTNO, throws HttpException when the row
        ' binds.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("PAC_ASSMENTNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control23())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        ' A CSS class list is split on whitespace, so the trailing space in "PInfoTd " adds no
        ' extra class. The cell gets just "PInfoTd".
        __ctrl.CssClass = "PInfoTd "
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control22), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        ' Assessment No has no Visible setting, so it is always rendered. No chooser checkbox is
        ' built for this column.
        __ctrl.HeaderText = "Assessment No"
        Me.__BuildControl__control24(__ctrl.HeaderStyle)
        ' This helper runs after the ItemStyle CssClass was set to "GridColStyle" and replaces it.
        ' Item cells in this column therefore carry "PInfoTd " instead, while header cells keep
        ' "GridColStyle" because the header helper only sets alignment. The same replacement
        ' happens in every column from Assessment No to Estimated Stay.
        Me.__BuildControl__control25(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblPtNo"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control28
        Return __ctrl
    End Function

    Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' DataBinder looks property names up ignoring case, so "pt_no" would also match a column
        ' named "PT_NO" in the bound rows. A name that matches nothing throws when the row binds.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("pt_no"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control28())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control27), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Patient ID"
        Me.__BuildControl__control29(__ctrl.HeaderStyle)
        Me.__BuildControl__control30(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblIpNo"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control33
        Return __ctrl
    End Function

    Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' The IP number is shown as text converted with the request culture. A DBNull value
        ' converts to an empty string, so the cell is blank for a patient without one.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("IP_NO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control33())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control32), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "IP No"
        Me.__BuildControl__control34(__ctrl.HeaderStyle)
        Me.__BuildControl__control35(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblPtName"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control38
        Return __ctrl
    End Function

    Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' The patient name is set as the label's Text exactly as it comes from the data item. No
        ' trimming or casing is applied here.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("PatientName"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control38())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        ' "PatData_align" is added only to the name, NS & Bed, doctor and admission reason cells.
        ' The other cells use just "PInfoTd".
        __ctrl.CssClass = "PInfoTd PatData_align"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control37), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Patient Name"
        Me.__BuildControl__control39(__ctrl.HeaderStyle)
        Me.__BuildControl__control40(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblNS"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control43
        Return __ctrl
    End Function

    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' Convert.ToString turns DBNull into an empty string. A missing ns value therefore gives
        ' an empty label, and with BedNo "12" the cell reads "- 12".
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("ns"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        ' Label1 has no DataBinding handler. It is the only label in the grid whose text never
        ' comes from the row.
        __ctrl.ID = "Label1"
        ' The separator text is set at build time, not during binding, so rebinding the row leaves
        ' it unchanged.
        __ctrl.Text = "-"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblBedno"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control45
        Return __ctrl
    End Function

    Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' BedNo is bound separately from ns, so either part can be empty on its own while the
        ' separator label between them stays.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("BedNo"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control43())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ' Label1's "-" is fixed text, not bound. It shows even when both ns and BedNo are empty.
        ' With ns "A" and BedNo "12" the cell reads "A - 12", because the line breaks and spaces
        ' between the labels collapse to single spaces in HTML.
        __parser.AddParsedSubObject(Me.__BuildControl__control44())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control45())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control46(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control47(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd PatData_align"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control42), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "NS & Bed"
        Me.__BuildControl__control46(__ctrl.HeaderStyle)
        Me.__BuildControl__control47(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblIpDate"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control50
        Return __ctrl
    End Function

    ''' <summary>
    ''' If IPD_DATE arrives as a DateTime, Convert.ToString with a culture uses the general format,
    ''' which includes the time. A midnight value then shows "12:00:00 AM" after the date under
    ''' en-US and "00:00:00" under en-GB.
    ''' </summary>
    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' The admission date is turned into text with the request culture. The same date can
        ' appear in a different order or with different separators under another culture.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("IPD_DATE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control49(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control50())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control51(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control52(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control49), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Admission Date"
        Me.__BuildControl__control51(__ctrl.HeaderStyle)
        Me.__BuildControl__control52(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblDocName"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control55
        Return __ctrl
    End Function

    Public Sub __DataBinding__control55(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' The "Dr. " prefix is added before formatting, so a row whose DoctorName is an empty
        ' string still shows "Dr. " on its own.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString("Dr. " & Me.Eval("DoctorName"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control54(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control55())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control56(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control57(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd PatData_align"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control54), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Admited Doctor"
        Me.__BuildControl__control56(__ctrl.HeaderStyle)
        Me.__BuildControl__control57(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblCurrentStay"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control60
        Return __ctrl
    End Function

    Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' The current stay is shown exactly as difdays comes from the data item, with no rounding.
        ' Only the Estimated Stay column converts its value to a whole number.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("difdays"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control59(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control60())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control61(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control62(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control59), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Current Stay"
        Me.__BuildControl__control61(__ctrl.HeaderStyle)
        Me.__BuildControl__control62(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblInsurance"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control65
        Return __ctrl
    End Function

    Public Sub __DataBinding__control65(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' Insurance is the first column built hidden. Its label is still data-bound, but the
        ' column renders only once code sets the field's Visible to True and the grid is drawn
        ' again.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("insurance"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control64(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control65())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control66(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control67(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control64), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        ' The header text "Insurance" differs from the chooser caption "Insurance Company".
        ' Headers and chooser captions are set separately, so text search for one will not find
        ' the other. The same goes for "Net Amount" versus "Net Amt" and "Admited Doctor" versus
        ' "Admn. Doctor".
        __ctrl.HeaderText = "Insurance"
        ' A field with Visible set to False is not rendered to the browser at all. Client script
        ' cannot unhide it; it only appears after a postback that sets Visible back to True.
        __ctrl.Visible = False
        Me.__BuildControl__control66(__ctrl.HeaderStyle)
        Me.__BuildControl__control67(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblDiscDate"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control70
        Return __ctrl
    End Function

    Public Sub __DataBinding__control70(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' DischargeDate goes through the same culture-based conversion as the admission date. A
        ' DBNull value, such as a patient with no discharge yet, shows as an empty cell.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("DischargeDate"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control69(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control70())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control71(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control72(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control69), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Discharge Date"
        __ctrl.Visible = False
        Me.__BuildControl__control71(__ctrl.HeaderStyle)
        Me.__BuildControl__control72(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        ' The ID is kept as it stands; code that finds this label in a row has to use
        ' "lblBalenceLimitdAmt" exactly, because FindControl compares IDs character for character.
        __ctrl.ID = "lblBalenceLimitdAmt"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control75
        Return __ctrl
    End Function

    Public Sub __DataBinding__control75(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' Amounts are formatted with the request culture. For example, 1234.5 shows as "1234.5"
        ' under a culture that uses a decimal point and as "1234,5" under one that uses a comma.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("balencelimitedamt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control74(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control75())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control76(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control77(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control74), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Balance Limited Amount"
        __ctrl.Visible = False
        Me.__BuildControl__control76(__ctrl.HeaderStyle)
        Me.__BuildControl__control77(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblNetAmt"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control80
        Return __ctrl
    End Function

    Public Sub __DataBinding__control80(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' If netamount arrives as a Decimal, its stored scale survives the conversion. A value of
        ' 100.50 with scale 2 shows as "100.50", while 100.5 with scale 1 shows as "100.5". No
        ' fixed number of decimals is imposed here.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("netamount"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control79(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control80())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control81(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control82(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control79), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Net Amount"
        __ctrl.Visible = False
        Me.__BuildControl__control81(__ctrl.HeaderStyle)
        Me.__BuildControl__control82(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblPatPay"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control85
        Return __ctrl
    End Function

    Public Sub __DataBinding__control85(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("patientpayable"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control84(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control85())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control86(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control87(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control84), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Patient Pay Amount"
        __ctrl.Visible = False
        Me.__BuildControl__control86(__ctrl.HeaderStyle)
        Me.__BuildControl__control87(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control90() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblAdvAmt"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control90
        Return __ctrl
    End Function

    Public Sub __DataBinding__control90(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' Like the other amount columns, the advance is shown with whatever digits the data
        ' carries, using the request culture's decimal separator.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("advanceamount"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control89(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control90())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control91(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control92(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control88() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control89), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Advance Collected"
        __ctrl.Visible = False
        Me.__BuildControl__control91(__ctrl.HeaderStyle)
        Me.__BuildControl__control92(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control95() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblCreditAmt"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control95
        Return __ctrl
    End Function

    Public Sub __DataBinding__control95(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' The credit limit label follows the same pattern: the column is built hidden, the text is
        ' the raw value converted with the request culture, and DBNull shows as an empty cell.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("creditlimit"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control94(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control95())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control96(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control97(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control93() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control94), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Credit Amount"
        __ctrl.Visible = False
        Me.__BuildControl__control96(__ctrl.HeaderStyle)
        Me.__BuildControl__control97(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control100() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblCustName"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control100
        Return __ctrl
    End Function

    Public Sub __DataBinding__control100(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' The customer name field is read as "CUSTOMERNAME". Name matching ignores case, so the
        ' upper-case spelling here still finds a column with a different casing.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("CUSTOMERNAME"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control99(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control100())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control101(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control102(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control98() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control99), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Customer"
        __ctrl.Visible = False
        Me.__BuildControl__control101(__ctrl.HeaderStyle)
        Me.__BuildControl__control102(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control105() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblAdmnReason"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control105
        Return __ctrl
    End Function

    Public Sub __DataBinding__control105(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' The admission reason cell shares "PatData_align" with the name, NS & Bed and doctor
        ' cells, set by its item style helper below.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("Reason"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control104(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control105())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control106(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control107(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd PatData_align"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control103() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control104), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Admission Reason"
        __ctrl.Visible = False
        Me.__BuildControl__control106(__ctrl.HeaderStyle)
        Me.__BuildControl__control107(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control110() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblDisStatus"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control110
        Return __ctrl
    End Function

    Public Sub __DataBinding__control110(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' The discharge status is shown exactly as stored, with no mapping to display text in this
        ' handler.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("disstatus"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control109(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control110())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control111(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control112(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control108() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control109), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Discharge Status"
        ' Discharge Status starts hidden like the other columns from Insurance to Payment Mode.
        ' Its chooser checkbox starts unchecked to match.
        __ctrl.Visible = False
        Me.__BuildControl__control111(__ctrl.HeaderStyle)
        Me.__BuildControl__control112(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control115() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblPaymentMode"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control115
        Return __ctrl
    End Function

    Public Sub __DataBinding__control115(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' Payment mode is shown as stored. Like the other hidden columns, it is still bound on
        ' every row even while the column is not rendered.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("paymode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control114(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control115())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control116(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control117(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control113() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control114), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        __ctrl.HeaderText = "Payment Mode"
        __ctrl.Visible = False
        Me.__BuildControl__control116(__ctrl.HeaderStyle)
        Me.__BuildControl__control117(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control120() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblEstimatedStay"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control120
        Return __ctrl
    End Function

    Public Sub __DataBinding__control120(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
        ' This handler evaluates the field twice, once for the DBNull test and once for the
        ' conversion. Both calls read the same row, so they see the same value.
        Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        ' Convert.ToInt32 rounds half to even, not toward zero or away from it. A numeric 2.5
        ' shows as 2 and 3.5 shows as 4. DBNull shows as an empty cell. A value outside the Int32
        ' range throws OverflowException during binding, and a non-numeric string throws
        ' FormatException.
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(If(IsDBNull(Me.Eval("estimateddays")), "", CObj(System.Convert.ToInt32(Me.Eval("estimateddays")))), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control119(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control120())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control121(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control122(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control118() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control119), Nothing)
        __ctrl.HeaderStyle.CssClass = "GridColStyle"
        __ctrl.ItemStyle.CssClass = "GridColStyle"
        ' Estimated Stay starts visible, matching chkEstimatedStay, which starts checked.
        __ctrl.HeaderText = "Estimated Stay"
        Me.__BuildControl__control121(__ctrl.HeaderStyle)
        Me.__BuildControl__control122(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As DataControlFieldCollection)
        ' A column's position in grdPatientAssesment.Columns follows the order of these Add calls.
        ' The indexes run: 0 Sl#, 1 Assessment No, 2 Patient ID, 3 IP No, 4 Patient Name, 5 NS &
        ' Bed, 6 Admission Date, 7 Admited Doctor, 8 Current Stay, 9 Insurance, 10 Discharge Date,
        ' 11 Balance Limited Amount, 12 Net Amount, 13 Patient Pay Amount, 14 Advance Collected,
        ' 15 Credit Amount, 16 Customer, 17 Admission Reason, 18 Discharge Status, 19 Payment
        ' Mode, 20 Estimated Stay. Any code that reaches a column by index depends on this order.
        ' Adding a column anywhere but the end shifts every index after it.
        __ctrl.Add(Me.__BuildControl__control18())
        __ctrl.Add(Me.__BuildControl__control21())
        __ctrl.Add(Me.__BuildControl__control26())
        __ctrl.Add(Me.__BuildControl__control31())
        __ctrl.Add(Me.__BuildControl__control36())
        __ctrl.Add(Me.__BuildControl__control41())
        __ctrl.Add(Me.__BuildControl__control48())
        __ctrl.Add(Me.__BuildControl__control53())
        __ctrl.Add(Me.__BuildControl__control58())
        __ctrl.Add(Me.__BuildControl__control63())
        __ctrl.Add(Me.__BuildControl__control68())
        __ctrl.Add(Me.__BuildControl__control73())
        __ctrl.Add(Me.__BuildControl__control78())
        __ctrl.Add(Me.__BuildControl__control83())
        __ctrl.Add(Me.__BuildControl__control88())
        __ctrl.Add(Me.__BuildControl__control93())
        __ctrl.Add(Me.__BuildControl__control98())
        __ctrl.Add(Me.__BuildControl__control103())
        __ctrl.Add(Me.__BuildControl__control108())
        __ctrl.Add(Me.__BuildControl__control113())
        ' Estimated Stay is added last, at index 20, even though its checkbox in the column
        ' chooser sits next to Admn. Doctor. Chooser order and column index are not the same.
        __ctrl.Add(Me.__BuildControl__control118())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgrdPatientAssesment() As GridView
        ' The grid is the one data display on the page. It sits inside UpdatePanel1, so paging and
        ' rebinding after a postback refresh only the panel.
        Dim __ctrl As New GridView()
        Me.grdPatientAssesment = __ctrl
        __ctrl.TemplateControl = Me
        ' A stylesheet skin acts as a set of defaults. Applying it before the properties below
        ' means any value set here overrides what the theme's skin gives for the same property.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "grdPatientAssesment"
        ' The grid renders with both "CommonTable" and "dataTable" as classes, so styles or
        ' scripts keyed to either class reach this table.
        __ctrl.CssClass = "CommonTable dataTable"
        __ctrl.BorderStyle = BorderStyle.None
        __ctrl.CellPadding = 4
        ' With AllowPaging and PageSize 10, the grid shows at most ten rows per page.
        __ctrl.AllowPaging = True
        ' With AutoGenerateColumns False, only the 21 fields added in __BuildControl__control17
        ' appear. Extra columns in the bound data are ignored, and a field named in a binding
        ' handler but missing from the data throws.
        __ctrl.AutoGenerateColumns = False
        ' PageSize also fixes the serial offset used in the Sl# cell: page n starts at (n - 1) ×
        ' 10 + 1.
        __ctrl.PageSize = 10
        ' With GridLines None and BorderStyle None, the control draws no cell lines or border
        ' itself. Any lines the table shows come from its CSS classes.
        __ctrl.GridLines = GridLines.None
        __ctrl.Width = New Unit(100.0, UnitType.Percentage)
        ' The grid starts visible, but with no DataSource bound and no EmptyDataTemplate or
        ' EmptyDataText set, it renders nothing until code binds rows to it.
        __ctrl.Visible = True
        ' Rows, alternating rows and the header all get the same 30px height, so the rows keep an
        ' even height whatever data they hold.
        Me.__BuildControl__control12(__ctrl.RowStyle)
        Me.__BuildControl__control13(__ctrl.AlternatingRowStyle)
        Me.__BuildControl__control14(__ctrl.HeaderStyle)
        ' Pager settings and pager style are applied before the columns are added. Each helper
        ' touches a different part of the grid, so their order among themselves does not change
        ' the result.
        Me.__BuildControl__control15(__ctrl.PagerSettings)
        Me.__BuildControl__control16(__ctrl.PagerStyle)
        Me.__BuildControl__control17(__ctrl.Columns)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnClose() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.btnClose = __ctrl
        __ctrl.TemplateControl = Me
        ' HtmlGenericControl has no server click event. Clicking this close box can only be
        ' handled by client script, even though the div is a server control.
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "dsplay_btn_close")
        __ctrl.ID = "btnClose"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The close image inside btnClose is plain markup. The div is the server control that code
        ' can reach.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <img src=""../Img/boxclose.png"">"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkSlNo() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        ' Each chooser checkbox is a server control with its own field, so on the OK postback code
        ' behind can read every Checked value and show or hide the matching grid column.
        Me.chkSlNo = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ' The chooser checkboxes that start checked are exactly those whose columns start visible.
        ' The unchecked ones match the columns built with Visible False. Keep the two in step when
        ' a column's starting visibility changes.
        __ctrl.Checked = True
        __ctrl.Name = "chkSlNo"
        __ctrl.ID = "chkSlNo"
        ' Every chooser checkbox shares tabindex 20. Browsers order equal tabindex values by their
        ' place in the document, so Tab walks the chooser top to bottom after the fields numbered
        ' 1 to 19.
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkPatientNo() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkPatientNo = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        ' Checked True only sets the starting state. On a postback the posted form decides it: an
        ' unticked box posts nothing, so Checked becomes False even though it was built as True.
        __ctrl.Checked = True
        __ctrl.ID = "chkPatientNo"
        __ctrl.Name = "chkPatientNo"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkIpNo() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkIpNo = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.Checked = True
        __ctrl.ID = "chkIpNo"
        __ctrl.Name = "chkIpNo"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkPtName() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkPtName = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.Checked = True
        __ctrl.ID = "chkPtName"
        __ctrl.Name = "chkPtName"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkNsandBed() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkNsandBed = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkNsandBed"
        __ctrl.Checked = True
        __ctrl.Name = "chkNsandBed"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkAdmmisinDate() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkAdmmisinDate = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkAdmmisinDate"
        __ctrl.Checked = True
        __ctrl.Name = "chkAdmmisinDate"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkAdmisionDoctor() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkAdmisionDoctor = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.Checked = True
        __ctrl.ID = "chkAdmisionDoctor"
        __ctrl.Name = "chkAdmisionDoctor"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkEstimatedStay() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkEstimatedStay = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkEstimatedStay"
        __ctrl.Checked = True
        __ctrl.Name = "chkEstimatedStay"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkCurrentStay() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkCurrentStay = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.Checked = True
        __ctrl.ID = "chkCurrentStay"
        __ctrl.Name = "chkCurrentStay"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkInsurance() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkInsurance = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ' From chkInsurance on, the chooser boxes are built without Checked, so they start
        ' unticked, in step with the hidden columns from Insurance to Payment Mode.
        __ctrl.ID = "chkInsurance"
        __ctrl.Name = "chkInsurance"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkDischargeDate() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkDischargeDate = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkDischargeDate"
        __ctrl.Name = "chkDischargeDate"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkBalenceLimitedAmt() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkBalenceLimitedAmt = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.ID = "chkBalenceLimitedAmt"
        __ctrl.Name = "chkBalenceLimitedAmt"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkNetAmt() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkNetAmt = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.ID = "chkNetAmt"
        __ctrl.Name = "chkNetAmt"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkPatientPay() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkPatientPay = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.ID = "chkPatientPay"
        __ctrl.Name = "chkPatientPay"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkAdvanceCollected() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkAdvanceCollected = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.ID = "chkAdvanceCollected"
        __ctrl.Name = "chkAdvanceCollected"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkCreditAmount() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkCreditAmount = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.ID = "chkCreditAmount"
        __ctrl.Name = "chkCreditAmount"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkCustomer() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkCustomer = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.ID = "chkCustomer"
        __ctrl.Name = "chkCustomer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkAdmnReason() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkAdmnReason = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.ID = "chkAdmnReason"
        __ctrl.Name = "chkAdmnReason"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkDischargeStatus() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkDischargeStatus = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.ID = "chkDischargeStatus"
        __ctrl.Name = "chkDischargeStatus"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkPaymentMode() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkPaymentMode = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        __ctrl.ID = "chkPaymentMode"
        __ctrl.Name = "chkPaymentMode"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As HtmlButton
        Dim __ctrl As New HtmlButton()
        Me.btnOk = __ctrl
        ' btnOk is assigned to its field but, unlike the other form controls, has no
        ' TemplateControl set here.
        __ctrl.ID = "btnOk"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ' btnOk is a submit button inside UpdatePanel1. Its submit is therefore caught and sent as
        ' a partial postback, which refreshes the grid without reloading the page.
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "submit")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", " " & vbCrLf & "                                                width: 50px;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The caption is wrapped in line breaks and indentation that HTML collapses, so the button
        ' shows just "OK" in its 50-pixel width.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                OK" & vbCrLf & "                                            "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtndivok() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("ul")
        Me.btndivok = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "btndivok"
        ' btndivok uses the same "ftr_btn" class as btnDiv, so the OK row and the footer button
        ' row share their list styling.
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "ftr_btn")
        ' btndivok starts visible. Setting Visible False on the server removes the OK button from
        ' the output altogether.
        __ctrl.Visible = True
        ' The OK button is wrapped in a list item inside btndivok, so hiding btndivok also hides
        ' the button.
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <li>" & vbCrLf & "                                            "))
        __parser.AddParsedSubObject(Me.__BuildControlbtnOk())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </li>" & vbCrLf & "                                    "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ' The hidden hidHeight input comes first in the panel, ahead of every search field, and
        ' takes no tab stop.
        __parser.AddParsedSubObject(Me.__BuildControlhidHeight())
        ' The resource blocks in this template sit end to end. Each offset is the previous offset
        ' plus the previous length: the head block ends at 0 + 21064 = 21064, this block ends at
        ' 21064 + 485 = 21549, and the next one starts there. A change to one block's length moves
        ' every later offset, through the last block, which ends at 30138 + 314 = 30452.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21064, 485, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtPtNo())
        ' Some captions, such as the IP No cell, are written as inline literals rather than
        ' resource blocks. Both kinds render the same way, but only the resource blocks depend on
        ' offsets into the shared string.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>   <span class="""">IP No</span></td>" & vbCrLf & "                            <td>   "))
        __parser.AddParsedSubObject(Me.__BuildControltxtIpNo())
        ' 21549 + 714 = 22263, which is where the block after txtAssessmentNo starts. Every
        ' resource call in this method follows the same chain.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21549, 714, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtAssessmentNo())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22263, 334, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtPatName())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22597, 310, True))
        __parser.AddParsedSubObject(Me.__BuildControlradAdmitted())
        ' 22907 + 408 = 23315, the start of the block after chkLimitIncreased. The radio and
        ' checkbox are separated only by static markup from the resource.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22907, 408, True))
        __parser.AddParsedSubObject(Me.__BuildControlchkLimitIncreased())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23315, 511, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtFrmAdmision())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                 <span class="""" > Admission To</span>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                 "))
        __parser.AddParsedSubObject(Me.__BuildControltxtToAdmision())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23826, 346, True))
        __parser.AddParsedSubObject(Me.__BuildControlradDischarge())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24172, 411, True))
        __parser.AddParsedSubObject(Me.__BuildControlchkStayIncreased())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24583, 465, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtNStation())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlhidNStation())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                <span class="""">Admission Reason</span>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControltxtAdmissionReason())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlhidAdmReason())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25048, 294, True))
        __parser.AddParsedSubObject(Me.__BuildControlradAll())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25342, 416, True))
        __parser.AddParsedSubObject(Me.__BuildControlcmbSalutation())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                <span class="""">Doctor</span>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControltxtDoctor())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlhidDoctor())
        ' 25758 + 332 = 26090, the start of the block that follows the customer fields and leads
        ' to the search button.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25758, 332, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtInsurance())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlhidInsurance())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                <span class="""">Customer</span>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControltxtCustomer())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlhidCustomer())
        ' At 835 characters, the block from 26090 to 26925 is the longest one inside the panel. It
        ' separates the customer fields from the search button.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26090, 835, True))
        __parser.AddParsedSubObject(Me.__BuildControlbtnPatientSearch())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                       <td style=""text-align:right;"">" & vbCrLf & "                                            "))
        __parser.AddParsedSubObject(Me.__BuildControlbtnClear())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26925, 464, True))
        ' The grid sits between the block ending at 26925 + 464 = 27389 and the 426-character
        ' block that starts there, so the markup around the grid comes from the resource.
        __parser.AddParsedSubObject(Me.__BuildControlgrdPatientAssesment())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27389, 426, True))
        __parser.AddParsedSubObject(Me.__BuildControlbtnClose())
        ' The column chooser checkboxes are laid out in a fixed table, each followed by its
        ' caption cell. Keep checkbox and caption together when reordering.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  " & vbCrLf & "                    <table width=""95%"" cellpadding=""2"" cellspacing=""0"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkSlNo())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Sl No." & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkPatientNo())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Patient ID" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkIpNo())
        ' 27815 + 273 = 28088. The chooser blocks from here on are each between 273 and 283
        ' characters, one for each row change in the chooser table.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27815, 273, True))
        __parser.AddParsedSubObject(Me.__BuildControlchkPtName())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Patient Name" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkNsandBed())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                NS &amp; Bed" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkAdmmisinDate())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28088, 277, True))
        __parser.AddParsedSubObject(Me.__BuildControlchkAdmisionDoctor())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Admn. Doctor" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkEstimatedStay())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Estimated Stay" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkCurrentStay())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28365, 279, True))
        __parser.AddParsedSubObject(Me.__BuildControlchkInsurance())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Insurance Company" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkDischargeDate())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Discharge Date" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkBalenceLimitedAmt())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28644, 283, True))
        __parser.AddParsedSubObject(Me.__BuildControlchkNetAmt())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Net Amt" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkPatientPay())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Patient Pay" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkAdvanceCollected())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28927, 281, True))
        __parser.AddParsedSubObject(Me.__BuildControlchkCreditAmount())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Credit Amount" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkCustomer())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Customer" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkAdmnReason())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29208, 279, True))
        __parser.AddParsedSubObject(Me.__BuildControlchkDischargeStatus())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Discharge Status" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlchkPaymentMode())
        ' 29487 + 651 = 30138, the offset used by the form's first resource block. The panel's
        ' blocks together span 30138 − 21064 = 9074 characters.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29487, 651, True))
        ' btndivok follows the last chooser block, so the OK button renders below all the column
        ' checkboxes.
        __parser.AddParsedSubObject(Me.__BuildControlbtndivok())
        ' This literal closes the chooser's containers and the surrounding layout divs opened in
        ' the static blocks above, so the template's markup stays balanced only if both are edited
        ' together.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </div>" & vbCrLf & "                           " & vbCrLf & "                               </div>" & vbCrLf & "                </div>" & vbCrLf & "           " & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        ' UpdateMode and ChildrenAsTriggers keep their defaults, Always and True. The panel
        ' therefore refreshes on any asynchronous postback on the page, including ones raised
        ' outside it.
        Dim __ctrl As New UpdatePanel()
        Me.UpdatePanel1 = __ctrl
        ' Everything built by __BuildControl__control11 lives inside this panel: the search
        ' fields, the grid and the column chooser. A postback from any of them runs as a partial
        ' update of this region.
        __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
        __ctrl.ID = "UpdatePanel1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnExportExcel() As HtmlButton
        Dim __ctrl As New HtmlButton()
        Me.btnExportExcel = __ctrl
        ' No type attribute is set, so in the browser this button acts as a submit button and a
        ' click posts the whole form.
        __ctrl.ID = "btnExportExcel"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Export to Excel" & vbCrLf & "                    "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlimgViewSearch() As HtmlButton
        Dim __ctrl As New HtmlButton()
        Me.imgViewSearch = __ctrl
        ' Like btnExportExcel, this "Back" button has no type attribute, so a click submits the
        ' form as a full postback.
        __ctrl.ID = "imgViewSearch"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   Back" & vbCrLf & "                    "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDiv() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("ul")
        Me.btnDiv = __ctrl
        ' btnDiv holds three list items: the plain column-visibility button, the export button and
        ' the Back button, in that order.
        __ctrl.ID = "btnDiv"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "ftr_btn")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' btnVisisbilityChange is plain markup, not a server control. It has no server-side field
        ' or events, and only client script can react to it.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <li>" & vbCrLf & "                    <button id=""btnVisisbilityChange"" class=""NewButton"">" & vbCrLf & "                        Change Column Visibility</button></li>" & vbCrLf & "                <li>" & vbCrLf & "                    "))
        ' btnExportExcel sits in btnDisplyFields, outside UpdatePanel1. A postback from it is a
        ' full page request, which a file download response needs. Moving it into the panel would
        ' turn its postback into a partial update.
        __parser.AddParsedSubObject(Me.__BuildControlbtnExportExcel())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "                  <li>" & vbCrLf & "                    "))
        __parser.AddParsedSubObject(Me.__BuildControlimgViewSearch())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "              " & vbCrLf & "                " & vbCrLf & "               " & vbCrLf & "            "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDisplyFields() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        ' The footer block is a server control, so code behind can change its style or visibility
        ' when it needs to.
        Me.btnDisplyFields = __ctrl
        __ctrl.ID = "btnDisplyFields"
        ' display:none only hides the block in the browser. It is still rendered, so client script
        ' can show it. Setting Visible False instead would leave nothing for script to reveal.
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: -2px; height: 20px; display: none;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        __parser.AddParsedSubObject(Me.__BuildControlbtnDiv())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              " & vbCrLf & "          " & vbCrLf & vbCrLf & "        "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        ' All input controls on the page sit inside this one server form, which is what lets their
        ' values post back and load into the controls.
        Dim __ctrl As New HtmlForm()
        Me.form1 = __ctrl
        __ctrl.ID = "form1"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' The ScriptManager is added to the form before UpdateProgess1 and UpdatePanel1. Both of
        ' those need a ScriptManager that comes before them in the page.
        __parser.AddParsedSubObject(Me.__BuildControlScriptManger1())
        ' This block lies at the end of the resource, after all the panel's blocks, yet it renders
        ' before them. Offset order does not have to match render order.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30138, 314, True))
        ' The heading span comes after the form's first static block and before the close-button
        ' div, so both sit in markup laid out by that block.
        __parser.AddParsedSubObject(Me.__BuildControlspTitle())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        __parser.AddParsedSubObject(Me.__BuildControlDivRightCloseButton())
        ' divMessage is plain markup hidden with display:none. It has no server field, so only
        ' client script can fill or show it.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div id=""divMessage"" class=""divLoadStatus"" style=""display: none; top: 30px;"">" & vbCrLf & "        </div>" & vbCrLf & "        <!--mdl_rigt_hading-->" & vbCrLf & "        "))
        ' The progress display is added before the panel, so its "Processing.." message renders
        ' above the search area.
        __parser.AddParsedSubObject(Me.__BuildControlUpdateProgess1())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        __parser.AddParsedSubObject(Me.__BuildControlUpdatePanel1())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        ' btnDisplyFields is added after the panel and outside it, so a partial update of
        ' UpdatePanel1 leaves these footer buttons untouched.
        __parser.AddParsedSubObject(Me.__BuildControlbtnDisplyFields())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <!--mdl_rigt_cntnt_div-->" & vbCrLf & "    "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' The page itself is passed as the root, so top-level literals, the head and the form are
    ''' added straight to the page's control collection.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As passessment_patientlist_aspx)
        ' InitializeCulture runs before any control is created. Every CurrentCulture conversion in
        ' the bindings below then formats with the culture chosen for this request.
        Me.InitializeCulture()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The doctype and html start are written as literal text before Head1. The head and the
        ' form are the only server controls at the top level.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!doctype html>" & vbCrLf & "<html>" & vbCrLf))
        ' The head is added between the opening html literal and the body literal, so it renders
        ' inside html and before body.
        __parser.AddParsedSubObject(Me.__BuildControlHead1())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        ' The form is the only server control inside the body. Everything interactive on the page
        ' hangs beneath it.
        __parser.AddParsedSubObject(Me.__BuildControlform1())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base FrameworkInitialize runs first, before the string resource pointer is set and
        ' the tree is built.
        MyBase.FrameworkInitialize()
        ' This must run before __BuildControlTree. Every resource-based literal in the tree reads
        ' its text through this pointer, so building the tree first would leave those blocks with
        ' nothing to read.
        Me.SetStringResourcePointer(__stringResource, 0)
        ' Building the tree here gives the page its full control hierarchy before the Init stage,
        ' so control events and view state loading later in the life cycle find every control.
        Me.__BuildControlTree(Me)
        ' This registers the markup and code files read in the constructor, so that a change to
        ' either one marks this page as stale.
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' This turns on request validation for the page. Reading Form, QueryString or Cookies
        ' values that look like markup, such as "<b>", then throws HttpRequestValidationException
        ' instead of returning the text. Any search box that posts such text fails when its value
        ' is read.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' The page runtime uses this value to tie posted view state to this page's control tree.
        ' It has to change whenever the tree changes.
        Return 532183815
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' This adds nothing to the base ProcessRequest. The request runs through the normal page
        ' life cycle.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
