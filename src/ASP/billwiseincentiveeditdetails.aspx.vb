Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Page class that builds the control tree of the bill-wise incentive edit page on top of its
''' code-behind class. Assignments such as Head1 = ctrl fill control fields declared in that base
''' class. Controls that live inside the repeater templates get no field and must be looked up per
''' item.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class doctorincentive_billwiseincentiveeditdetails_aspx
    Inherits Global.DoctorIncentive_BillwiseIncentiveEditDetails
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Set to True by the first constructor call once the string resource and dependency list are
    ''' stored. Every later constructor skips the loading block, because the field is Shared and
    ''' lives as long as the application domain.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds what ReadStringResource returned. FrameworkInitialize points each instance at it, and
    ''' every resource offset and length in this class indexes into it, from 0 up to 181386.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped list of the markup and code file paths. FrameworkInitialize hands it to
    ''' AddWrappedFileDependencies on every request.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Runs once for each request's page instance. It sets the page path, fills the two shared
    ''' fields only on first use, and sets the script timeout. FrameworkInitialize runs after this
    ''' on the same instance and reads both shared fields, so they are always filled by then.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        ' The same path is the first entry of the dependency list below, so keep the two in step
        ' if the page moves.
        Me.AppRelativeVirtualPath = "~/DoctorIncentive/BillwiseIncentiveEditDetails.aspx"
        ' The string resource and the dependency list are shared by every instance of this page in
        ' the application domain. They are loaded only on the first construction, and later
        ' requests reuse them.
        If Not __initialized Then
            ' Loads the block of page text once. The head's WriteUTF8ResourceString calls and
            ' every CreateResourceBasedLiteralControl call read slices of it by offset and length.
            __stringResource = Me.ReadStringResource()
            ' Both the markup file and its code file are listed, so a change to either one
            ' invalidates this compiled page.
            Dim dependencies(1) As String
            dependencies(0) = "~/DoctorIncentive/BillwiseIncentiveEditDetails.aspx"
            dependencies(1) = "~/DoctorIncentive/BillwiseIncentiveEditDetails.aspx.vb"
            ' The array is wrapped once here into the form AddWrappedFileDependencies expects,
            ' rather than on each request.
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            ' Set only after both shared fields are assigned, so a later constructor that skips
            ' the block finds them filled.
            __initialized = True
        End If
        ' ScriptTimeout is in seconds, so 30,000,000 s is about 347 days (30000000 / 86400 ≈
        ' 347.2). Requests from this page are in effect never cut off. The setting only takes
        ' effect when compilation debug is off, and it runs for every instance, not just the
        ' first.
        Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False turns off automatic wiring of Page_Load-style methods by name, so page event
    ''' handlers must be attached explicitly in the code-behind.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            ' This concerns only page-level events. The Click of btSave and CloseButton and the
            ' ServerClick of btnadvsav have no handlers attached anywhere in this tree either.
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Builds head child 0, the content-type meta tag. http-equiv goes through SetAttribute as a
    ''' raw attribute, while Content uses the typed property; both end up as attributes of the
    ''' rendered meta element.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlMeta
        Dim ctrl As HtmlMeta = New HtmlMeta()
        CType(ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
        ctrl.Content = "text/html; charset=utf-8"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds head child 1, the title, whose text comes from a single fixed literal. The text shown
    ''' in the browser tab is set here, not in any resource chunk, because __RenderHead1 writes this
    ''' child before the first chunk.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTitle
        Dim ctrl As HtmlTitle = New HtmlTitle()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Ellíder :: Billing - Easy Billing Hosptial Management System"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Head children 2 to 5 are four stylesheet links built the same way. Their hrefs start with
    ''' ../, so from the page's folder ~/DoctorIncentive/ they point one level up, for example to
    ''' ~/css. Moving the page to another folder depth changes where they resolve.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../css/EMRStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../css/EMRPatientRecord.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        ' Head child 4. Unlike children 0 to 3, it is not written in the first run of renders:
        ' __RenderHead1 writes the first resource chunk, offset 0 and length 349, before it.
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        ' Head child 5, written after the second chunk (349 to 721) and before the third chunk,
        ' which runs to 3883 and leads into the from-date value.
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../CSS/jquery-DT-pagination.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the head, stores it in the base class's Head1 field, and adds its six children in a
    ''' fixed sequence. __RenderHead1 reads that sequence by index, so the two methods must change
    ''' together.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        Dim ctrl As HtmlHead = New HtmlHead("head")
        Head1 = ctrl
        ctrl.ID = "Head1"
        Dim meta As HtmlMeta = __BuildControl__control2()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(meta)
        Dim title As HtmlTitle = __BuildControl__control3()
        parser.AddParsedSubObject(title)
        Dim link1 As HtmlLink = __BuildControl__control4()
        parser.AddParsedSubObject(link1)
        Dim link2 As HtmlLink = __BuildControl__control5()
        parser.AddParsedSubObject(link2)
        Dim link3 As HtmlLink = __BuildControl__control6()
        parser.AddParsedSubObject(link3)
        Dim link4 As HtmlLink = __BuildControl__control7()
        parser.AddParsedSubObject(link4)
        ' The head element's own tag still comes from HtmlHead. Only what goes between its tags is
        ' decided by __RenderHead1, which mixes children with resource text and live values.
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
        Return ctrl
    End Function

    ''' <summary>
    ''' The head's children are written by fixed index, in the order __BuildControlHead1 adds them:
    ''' 0 is the meta tag, 1 the title, 2 to 5 the four stylesheet links. Inserting or removing a
    ''' head child shifts every index. A control added to the head later lands at index 6 or above
    ''' and is never written, because this delegate replaces the head's own child rendering.
    ''' </summary>
    Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' The first four writes are the meta tag, the title and the first two stylesheet links.
        ' Their markup comes before anything the resource chunks add to the head.
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        parameterContainer.Controls(3).RenderControl(__w)
        ' The head is written as alternating resource chunks and live values. Each chunk is an
        ' offset and a byte length into the page's shared string resource, and each starts exactly
        ' where the one before it ended: 0+349=349, 349+372=721, 721+3162=3883, and so on up to
        ' 9665+165044=174709. If one length changes without shifting every later offset, the page
        ' writes the wrong bytes.
        Me.WriteUTF8ResourceString(__w, 0, 349, True)
        parameterContainer.Controls(4).RenderControl(__w)
        ' Second chunk: 349 bytes starting where the first ended, written between head children 4
        ' and 5.
        Me.WriteUTF8ResourceString(__w, 349, 372, True)
        parameterContainer.Controls(5).RenderControl(__w)
        ' Third chunk, from 721 to 3883. Its text must end inside an open script string, because
        ' the from-date written next is closed only by the "');" literal that follows it.
        Me.WriteUTF8ResourceString(__w, 721, 3162, True)
        ' This value is written inside a quoted script string, and the next write closes that
        ' string with "');". The fixed "dd/MM/yyyy" pattern with InvariantCulture keeps "/"
        ' literal; with a culture such as de-DE, the same pattern would turn "/" into ".". The
        ' from-date is ten days before the server's local clock, and the to-date on the next value
        ' is the server's today.
        __w.Write(DateTime.Now.AddDays(-10).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
        ' Closes the from-date string and opens a jQuery assignment to the element with id
        ' txttdate. If no element has that id, the call sets nothing and raises no error.
        __w.Write("');" & vbCrLf & "                    $('#txttdate').val('")
        ' The to-date uses the same fixed pattern. With the from-date ten days earlier, the
        ' default range covers eleven calendar days counted inclusively, for example from day 1
        ' through day 11 of a month.
        __w.Write(DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
        ' This chunk runs from 3883 for 317 bytes and ends at 4200, exactly where the text after
        ' the first HoCode value starts. No other write here closes the to-date string, so this
        ' chunk's text has to close it.
        Me.WriteUTF8ResourceString(__w, 3883, 317, True)
        ' Session("HoCode") is read and written again at each of the six places. If the session
        ' lacks the key, Write receives Nothing and emits nothing at that spot, so the surrounding
        ' script text gets an empty value.
        __w.Write(Session("HoCode"))
        ' Between the six HoCode writes, the chunk lengths 3304, 369, 1067, 322 and 403 carry the
        ' offset from 4200 to 9665. For example, 4200+3304=7504 and 7873+1067=8940.
        Me.WriteUTF8ResourceString(__w, 4200, 3304, True)
        __w.Write(Session("HoCode"))
        Me.WriteUTF8ResourceString(__w, 7504, 369, True)
        __w.Write(Session("HoCode"))
        Me.WriteUTF8ResourceString(__w, 7873, 1067, True)
        __w.Write(Session("HoCode"))
        Me.WriteUTF8ResourceString(__w, 8940, 322, True)
        __w.Write(Session("HoCode"))
        Me.WriteUTF8ResourceString(__w, 9262, 403, True)
        __w.Write(Session("HoCode"))
        ' The last head chunk is by far the largest at 165044 bytes. It ends at 174709, which is
        ' the first offset used in the body, by PatientDataDiv.
        Me.WriteUTF8ResourceString(__w, 9665, 165044, True)
    End Sub

    ''' <summary>
    ''' Builds the page's single ScriptManager and stores it in the base field. The UpdatePanel and
    ''' UpdateProgress rely on it for partial postbacks and their client script.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As ScriptManager = New ScriptManager()
        ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the progress template with fixed markup: a div of class divLoadStatus holding the
    ''' waiting text. It adds that literal to whatever container the UpdateProgress passes in each
    ''' time it instantiates the template.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: 4px"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    ''' <summary>
    ''' Builds the progress indicator. Its template markup is sent to the browser hidden and is
    ''' shown by its client script only when an asynchronous postback lasts longer than the default
    ''' DisplayAfter delay of 500 milliseconds.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlupdateProgress1() As UpdateProgress
        Dim ctrl As UpdateProgress = New UpdateProgress()
        updateProgress1 = ctrl
        ' The progress template is built from __BuildControl__control8 each time the
        ' UpdateProgress instantiates it.
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8))
        ctrl.ID = "updateProgress1"
        Return ctrl
    End Function

    ''' <summary>
    ''' hidSlno renders as an empty hidden input. Whatever script writes into it comes back as Value
    ''' on the next postback, so this field is a path from the browser to server code.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidSlno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidSlno = ctrl
        ' TemplateControl ties a control built inside the panel's template to this page, so any
        ' relative URL it resolves uses this page's folder.
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSlno"
        Return ctrl
    End Function

    ''' <summary>
    ''' Bill type field, built disabled. No validator control is attached to it in this tree, so the
    ''' Mandatory class is the only marker that it is required.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBillType() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtBillType = ctrl
        ctrl.TemplateControl = Me
        ctrl.Name = "txtBillType"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtBillType"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 120px; margin-right: 5%; margin-left: 1%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "todisable Mandatory")
        ' MaxLength is rendered as the maxlength attribute and limits only what can be typed in
        ' the browser.
        ctrl.MaxLength = 10
        ' The browser does not send a disabled input on submit. While disabled, this control's
        ' server-side Value comes from view state, not from what the page shows.
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' hidDecimal starts with no value here. Any value it later holds is set by code or script, and
    ''' it is posted with the form like the other hidden fields.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidDecimal() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidDecimal = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDecimal"
        Return ctrl
    End Function

    ''' <summary>
    ''' hidBillslno is another empty hidden input in the top bill section. Asynchronous postbacks
    ''' send the whole form, so its value goes back to the server on every postback, full or
    ''' partial.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidBillslno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidBillslno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBillslno"
        Return ctrl
    End Function

    ''' <summary>
    ''' lblBillMode renders as a label element holding the literal text OP. It is an
    ''' HtmlGenericControl, so setting InnerText or InnerHtml from code replaces that literal child.
    ''' The shown mode is therefore whatever code last assigned, or OP if nothing did.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblBillMode() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblBillMode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblBillMode"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 1%;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        OP"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Patient ID field. Like txtBillType it is disabled with a 10-character maxlength, so the
    ''' shown value comes from code, not from typing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPatientID() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtPatientID = ctrl
        ctrl.TemplateControl = Me
        ctrl.Name = "txtPatientID"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPatientID"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 120px; margin-right: 5%; margin-left: 1%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "todisable Mandatory")
        ctrl.MaxLength = 10
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' lblBillNo holds a literal of zero-padded digits wrapped in a newline and indentation. That
    ''' whitespace is part of the child literal and stays until InnerText or InnerHtml replaces it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblBillNo() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblBillNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblBillNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "HighlightValue")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 5%; text-align: left")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        000165" & vbCrLf & "                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' lblBillDate holds a fixed date string as its literal child until code assigns new inner
    ''' text. Nothing here formats it from a DateTime.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblBillDate() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblBillDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblBillDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "HValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        22/1/2015"))
        Return ctrl
    End Function

    ''' <summary>
    ''' txtSalutation, like the other four patient fields, gets no TemplateControl assignment. Its
    ''' ID and Name are the same string, and it is built disabled.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSalutation() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtSalutation = ctrl
        ctrl.Name = "txtSalutation"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtSalutation"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 20%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory todisable")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Patient name takes 70% of the cell it shares with the 20% salutation box. Only whitespace
    ''' separates the two, so they sit side by side in one cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPatientName() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtPatientName = ctrl
        ctrl.Name = "txtPatientName"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPatientName"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory todisable")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Patient type field, disabled, filling 80% of its own cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPatientType() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtPatientType = ctrl
        ctrl.Name = "txtPatientType"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPatientType"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "todisable Mandatory")
        ctrl.Disabled = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDoctor() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ' Unlike the other patient fields, txtDoctor is not disabled, so it is the only one of
        ' them the browser posts back as typed.
        txtDoctor = ctrl
        ctrl.Name = "txtDoctor"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDoctor"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory todisable")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCustomer() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtCustomer = ctrl
        ' Setting Name has no effect on an HtmlInputControl. The field posts under its UniqueID,
        ' which comes from the ID txtCustomer, not from "txtRemarks".
        ctrl.Name = "txtRemarks"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtCustomer"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 94%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' Disabled like the other patient fields, so the remarks text shown in the browser is not
        ' part of the posted form.
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the patient block. A resource chunk opens the table markup, and literals between the
    ''' five inputs supply the cells and rows. Each input's builder also fills its base-class field,
    ''' and the inputs must be added in this sequence for the cells to line up.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPatientDataDiv() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        PatientDataDiv = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "PatientDataDiv"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
        Dim parser As IParserAccessor = ctrl
        ' The body chunks carry on from the same running offset: 174709+320=175029, then 175684,
        ' 177893, 178179, 179662, 179967, 180271 and 180964, ending at 180964+422=181386. The
        ' chunks cover the resource with no gaps, so any change to one length moves every chunk
        ' that starts after it.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(174709, 320, True))
        Dim salutation As HtmlInputText = __BuildControltxtSalutation()
        parser.AddParsedSubObject(salutation)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim patientName As HtmlInputText = __BuildControltxtPatientName()
        parser.AddParsedSubObject(patientName)
        ' Closes the cell holding salutation and name and opens the Patient Type cell. The caption
        ' text for that cell lives in this literal, not in a resource chunk.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td style=""width: 7%"">Patient Type</td>" & vbCrLf & "                                <td style=""width: 20%"">" & vbCrLf & "                                    "))
        Dim patientType As HtmlInputText = __BuildControltxtPatientType()
        parser.AddParsedSubObject(patientType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <td style=""width: 5%"">Doctor</td>" & vbCrLf & "                                <td style=""width: 20%"">" & vbCrLf & "                                    "))
        Dim doctor As HtmlInputText = __BuildControltxtDoctor()
        parser.AddParsedSubObject(doctor)
        ' Closes the first row and opens a second one labelled Remarks. The input stored in
        ' txtCustomer is the one placed under that caption.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td>Remarks</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim customer As HtmlInputText = __BuildControltxtCustomer()
        parser.AddParsedSubObject(customer)
        ' Closes the table. The div's own end tag comes from the HtmlGenericControl when it
        ' renders.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td colspan=""4""></td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' First of nine amount labels. Each is a label element with the classes BBValue and lblAmount
    ''' whose only child is the literal 0.00 after a newline and indentation; replacing InnerText
    ''' also drops that whitespace.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblGross() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblGross = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblGross"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue lblAmount")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Discount total, built like lblGross. Because both carry the same class list, any style or
    ''' script that selects lblAmount treats them alike.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblDiscount() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblDiscount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblDiscount"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue lblAmount")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Net total label, starting at 0.00 until code or script changes it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblNet() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblNet = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblNet"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue lblAmount")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Tax label, in the same table row as gross, discount, net and cess, in that sequence.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblTax() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblTax = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblTax"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue lblAmount")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Cess label, the last one before the resource chunk at 179662 that is flagged as not ASCII
    ''' only.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblCess() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblCess = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblCess"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue lblAmount")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Non-insured amount label, the first in the group that follows the chunk at 179662.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblNonInsured() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblNonInsured = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblNonInsured"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue lblAmount")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Co-payment label, placed between the non-insured label and the one stored in lblDuduct.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblCoPayment() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblCoPayment = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblCoPayment"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue lblAmount")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    ''' <summary>
    ''' The field and ID keep the spelling lblDuduct, so code and script that look it up must use
    ''' exactly that ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblDuduct() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblDuduct = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblDuduct"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue lblAmount")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Patient-pay label. The hidden hidPtpay is placed directly after it in the same cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblPatientPay() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblPatientPay = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblPatientPay"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue lblAmount")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    ''' <summary>
    ''' A label's text is never posted with a form, so hidPtpay is the field through which a
    ''' patient-pay value set in the browser can reach the server on postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidPtpay() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidPtpay = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPtpay"
        Return ctrl
    End Function

    ''' <summary>
    ''' Credit amount label, paired in its cell with the hidden hdnbeforecr, the same
    ''' label-plus-hidden pattern used for patient pay.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblCreditAmount() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblCreditAmount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblCreditAmount"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue lblAmount")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnbeforecr() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnbeforecr = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnbeforecr"
        ' Starts empty on every fresh load; any value comes from script or from a postback.
        ctrl.Value = ""
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the Alias caption used in the header template. It lives only in the template, so it
    ''' gets no base field. ApplyStyleSheetSkin applies the page's style-sheet theme skin for Label,
    ''' if one exists, before Text is set. Its ID lblalias differs only in case from the lblAlias in
    ''' each item row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Label
        Dim ctrl As Label = New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblalias"
        ctrl.Text = "Alias"
        Return ctrl
    End Function

    ''' <summary>
    ''' Header template body: a 655-byte chunk from 175029, then the Alias caption, then 2209 bytes
    ''' from 175684. The second chunk ends at 177893, where BillingGridDiv's opening chunk begins.
    ''' The repeater calls this once per binding to create its header item.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(175029, 655, True))
        Dim aliasLabel As Label = __BuildControl__control11()
        parser.AddParsedSubObject(aliasLabel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(175684, 2209, True))
    End Sub

    ''' <summary>
    ''' Serial-number label for each row. It gets its text only when its DataBinding event fires, so
    ''' an item rebuilt on postback without rebinding shows the text restored from view state.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Label
        Dim ctrl As Label = New Label()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblslno"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control16
        Return ctrl
    End Function

    ''' <summary>
    ''' BindingContainer is the RepeaterItem that instantiated the template. The CType therefore
    ''' throws an InvalidCastException if this label is ever placed outside a repeater item.
    ''' </summary>
    Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Each row's values come from named columns of the bound item through late binding, so a
        ' misspelt or missing column fails only at run time, when the row binds. Convert.ToString
        ' turns Nothing and DBNull into an empty string, so an empty cell shows as blank rather
        ' than failing.
        target.Text = Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the centred serial-number cell. The literals around the label are only indentation.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim slnoLabel As Label = __BuildControl__control16()
        parser.AddParsedSubObject(slnoLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Alias label for each row, given its text from the Alias column when the row binds.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Label
        Dim ctrl As Label = New Label()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblAlias"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control18
        Return ctrl
    End Function

    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("Alias"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Alias cell, with the class fixedtable and an explicitly empty style attribute.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "fixedtable")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim aliasLabel As Label = __BuildControl__control18()
        parser.AddParsedSubObject(aliasLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Procedure label. Its cell also holds three hidden inputs bound from the same row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As Label
        Dim ctrl As Label = New Label()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblprocedure"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control20
        Return ctrl
    End Function

    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("Procedure"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden procedure code, one copy per item, each with the same ID. Code must look it up within
    ''' a single RepeaterItem, for example with that item's FindControl, not on the page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidProcdreCode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
        Return ctrl
    End Function

    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ProcedureCode"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden per-row value from column Bmc_Cnt, stored as a string. An empty or null cell renders
    ''' an empty value and posts back as one.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBmccnt"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
        Return ctrl
    End Function

    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Bmc_Cnt"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidNetamt"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control23
        ' Returned with its DataBinding handler already attached. Its value is set only when the
        ' repeater binds.
        Return ctrl
    End Function

    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' NetAmt is bound twice. The label only displays it, while this hidden copy is posted with
        ' the form, so the row's net amount reaches script and the server on save.
        target.Value = Convert.ToString(container.DataItem("NetAmt"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Procedure cell: the visible label, then the hidden code, Bmc_Cnt and net amount inputs, in
    ''' that sequence inside one cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "fixedtable")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim procedureLabel As Label = __BuildControl__control20()
        parser.AddParsedSubObject(procedureLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim procedureCode As HtmlInputHidden = __BuildControl__control21()
        parser.AddParsedSubObject(procedureCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim bmcCount As HtmlInputHidden = __BuildControl__control22()
        parser.AddParsedSubObject(bmcCount)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim netAmount As HtmlInputHidden = __BuildControl__control23()
        parser.AddParsedSubObject(netAmount)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Doctor label bound per row. It is separate from the page-level txtDoctor input in the
    ''' patient block.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As Label
        Dim ctrl As Label = New Label()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbldoctor"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control25
        Return ctrl
    End Function

    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("Doctor"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "fixedtable")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim doctorLabel As Label = __BuildControl__control25()
        parser.AddParsedSubObject(doctorLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Units label. Its cell is right-aligned, as are all numeric cells from units through share
    ''' amount.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As Label
        Dim ctrl As Label = New Label()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblunit"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control27
        Return ctrl
    End Function

    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("Units"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim unitLabel As Label = __BuildControl__control27()
        parser.AddParsedSubObject(unitLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Rate label. Its text comes straight from Convert.ToString, so no fixed number of decimals is
    ''' applied here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As Label
        Dim ctrl As Label = New Label()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblrate"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control29
        Return ctrl
    End Function

    Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' CurrentCulture decides the decimal separator: a Rate of 1234.5 shows as "1234.5" under
        ' en-US and as "1234,5" under de-DE.
        target.Text = Convert.ToString(container.DataItem("Rate"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim rateLabel As Label = __BuildControl__control29()
        parser.AddParsedSubObject(rateLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Discount percent label, filled from the Disc% column.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As Label
        Dim ctrl As Label = New Label()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbldicper"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control31
        Return ctrl
    End Function

    Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' The column names "Disc%" and "Share%" include the percent sign and must match the data
        ' source exactly.
        target.Text = Convert.ToString(container.DataItem("Disc%"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim discountPercentLabel As Label = __BuildControl__control31()
        parser.AddParsedSubObject(discountPercentLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Discount amount label, formatted by the current culture like the other numeric columns.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As Label
        Dim ctrl As Label = New Label()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbldisamt"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control33
        Return ctrl
    End Function

    Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("DiscAmt"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim discountAmountLabel As Label = __BuildControl__control33()
        parser.AddParsedSubObject(discountAmountLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Visible net amount. The hidden hidNetamt in the procedure cell holds the same column for
    ''' posting.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As Label
        Dim ctrl As Label = New Label()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblnetamt"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control35
        Return ctrl
    End Function

    Public Sub __DataBinding__control35(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("NetAmt"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim netAmountLabel As Label = __BuildControl__control35()
        parser.AddParsedSubObject(netAmountLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Share percent label, filled from the Share% column.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As Label
        Dim ctrl As Label = New Label()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblShareper"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control37
        Return ctrl
    End Function

    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("Share%"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim sharePercentLabel As Label = __BuildControl__control37()
        parser.AddParsedSubObject(sharePercentLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the share amount box, the only editable control in each row. It posts under its
    ''' item's unique path; for example, the first data row posts as RptProcedReq$ctl01$txtShareAmt,
    ''' because the header item takes ctl00.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' Selecting the text on focus lets a typed amount replace the shown one instead of being
        ' appended to it.
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
        ctrl.ID = "txtShareAmt"
        ' NumbersOnly must exist in the page script. It filters keystrokes only, so server code
        ' still has to parse whatever text the field holds.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;box-sizing:border-box; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "todisable txtAmount")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control39
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets the starting value from ShareAmt. On a postback without rebinding, Value comes from the
    ''' posted form instead, so edits survive. Calling DataBind again overwrites them with the
    ''' column value.
    ''' </summary>
    Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ShareAmt"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrgShareamt"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control40
        Return ctrl
    End Function

    Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Bound to the same ShareAmt column as txtShareAmt. The user cannot edit this hidden
        ' field, so it keeps the amount as loaded while txtShareAmt carries the edited value, and
        ' the two can be compared on save.
        target.Value = Convert.ToString(container.DataItem("ShareAmt"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Share amount cell: the editable box first, then the hidden original amount.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                             "))
        Dim shareAmount As HtmlInputText = __BuildControl__control39()
        parser.AddParsedSubObject(shareAmount)
        parser.AddParsedSubObject(New LiteralControl("                                                " & vbCrLf & "                                            "))
        Dim originalShareAmount As HtmlInputHidden = __BuildControl__control40()
        parser.AddParsedSubObject(originalShareAmount)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' The order here fixes the column order of every row: serial number, alias, procedure with its
    ''' hidden codes, doctor, units, rate, discount %, discount amount, net amount, share %, share
    ''' amount. The header template's columns must follow the same order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As HtmlTableCellCollection)
        Dim slnoCell As HtmlTableCell = __BuildControl__control15()
        __ctrl.Add(slnoCell)
        Dim aliasCell As HtmlTableCell = __BuildControl__control17()
        __ctrl.Add(aliasCell)
        Dim procedureCell As HtmlTableCell = __BuildControl__control19()
        __ctrl.Add(procedureCell)
        Dim doctorCell As HtmlTableCell = __BuildControl__control24()
        __ctrl.Add(doctorCell)
        Dim unitCell As HtmlTableCell = __BuildControl__control26()
        __ctrl.Add(unitCell)
        Dim rateCell As HtmlTableCell = __BuildControl__control28()
        __ctrl.Add(rateCell)
        Dim discountPercentCell As HtmlTableCell = __BuildControl__control30()
        __ctrl.Add(discountPercentCell)
        Dim discountAmountCell As HtmlTableCell = __BuildControl__control32()
        __ctrl.Add(discountAmountCell)
        Dim netAmountCell As HtmlTableCell = __BuildControl__control34()
        __ctrl.Add(netAmountCell)
        Dim sharePercentCell As HtmlTableCell = __BuildControl__control36()
        __ctrl.Add(sharePercentCell)
        Dim shareAmountCell As HtmlTableCell = __BuildControl__control38()
        __ctrl.Add(shareAmountCell)
    End Sub

    ''' <summary>
    ''' Builds the single table row that each repeater item renders.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        ctrl.TemplateControl = Me
        ' The same row ID repeats for each item. It stays unique because every RepeaterItem is its
        ' own naming container, so the rendered id differs per item.
        ctrl.ID = "rwSeleceted"
        ' Cells go through the row's Cells collection, which accepts only HtmlTableCell objects,
        ' rather than through AddParsedSubObject.
        __BuildControl__control14(ctrl.Cells)
        Return ctrl
    End Function

    ''' <summary>
    ''' Item template body: an indentation literal, the row, and another literal. It runs once for
    ''' each data item when the repeater binds, and once per saved item when the repeater rebuilds
    ''' itself from view state.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim row As HtmlTableRow = __BuildControl__control13()
        parser.AddParsedSubObject(row)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' No data source is set here. With no binding and no saved item count in view state, the
    ''' repeater renders nothing, not even its header. After a bind, a postback rebuilds the same
    ''' number of items from view state without firing the DataBinding handlers.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRptProcedReq() As Repeater
        Dim ctrl As Repeater = New Repeater()
        RptProcedReq = ctrl
        ' The header template is built once, and the item template runs once per bound row. Each
        ' run creates a fresh set of row controls with the same IDs.
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12))
        ctrl.ID = "RptProcedReq"
        ctrl.Visible = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Grid container: a 286-byte chunk from 177893 opens the table markup, then comes the
    ''' repeater, then a literal that closes an inner div. The chunk ends at 178179, where the
    ''' totals chunk begins.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBillingGridDiv() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        BillingGridDiv = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "BillingGridDiv"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(177893, 286, True))
        Dim procedureRepeater As Repeater = __BuildControlRptProcedReq()
        parser.AddParsedSubObject(procedureRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Save is a submit Button inside the panel's template, so a click posts back asynchronously.
    ''' No Click handler is attached to it in this tree.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtSave() As Button
        Dim ctrl As Button = New Button()
        btSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btSave"
        ctrl.CssClass = "NewButton"
        ' AccessKey "S" matches the "[Alt+S]" in the caption, so change both together.
        ctrl.Text = "Save [Alt+S]"
        ctrl.ToolTip = "Save"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px; height: 30px; font-weight: bold;")
        ctrl.AccessKey = "S"
        Return ctrl
    End Function

    ''' <summary>
    ''' btnadvsav is a plain button input whose caption is the literal text button, never seen
    ''' because the input is hidden. It is stored in the base field like the visible buttons.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnadvsav() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        btnadvsav = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "btnadvsav"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.Value = "button"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; height: 30px;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Close is a second submit Button in the panel, so it also posts back asynchronously. No Click
    ''' handler is attached to it in this tree.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCloseButton() As Button
        Dim ctrl As Button = New Button()
        CloseButton = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CloseButton"
        ctrl.CssClass = "NewButton"
        ctrl.Text = "Close [Alt+O]"
        ctrl.ToolTip = "Close"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px; height: 30px;")
        ' AccessKey "O" matches the "[Alt+O]" in the caption, so change both together.
        ctrl.AccessKey = "O"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the update panel's content: bill info, patient data, totals, grid and buttons, added
    ''' in reading sequence. The panel calls this when it instantiates its content template. Each
    ''' builder called here also sets a base-class field, so those fields point at controls inside
    ''' the panel.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""SummaryDiv"" class=""LGBorder"" style=""width: 100%; box-sizing: border-box; padding: 3px; overflow: auto; height: auto; margin-top: 35px;"">" & vbCrLf & "                    "))
        Dim slno As HtmlInputHidden = __BuildControlhidSlno()
        parser.AddParsedSubObject(slno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <!-- Billing Informations !--->" & vbCrLf & "                    <div id=""TopBillInfoDiv"" class=""LGBorder"" style="""">" & vbCrLf & "                        Bill Type                    " & vbCrLf & "                        "))
        Dim billType As HtmlInputText = __BuildControltxtBillType()
        parser.AddParsedSubObject(billType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim decimalPlaces As HtmlInputHidden = __BuildControlhidDecimal()
        parser.AddParsedSubObject(decimalPlaces)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim billSlno As HtmlInputHidden = __BuildControlhidBillslno()
        parser.AddParsedSubObject(billSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Patient ID" & vbCrLf & "                    "))
        Dim billMode As HtmlGenericControl = __BuildControllblBillMode()
        parser.AddParsedSubObject(billMode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim patientID As HtmlInputText = __BuildControltxtPatientID()
        parser.AddParsedSubObject(patientID)
        parser.AddParsedSubObject(New LiteralControl("                       " & vbCrLf & "                        Bill #" & vbCrLf & "                    "))
        Dim billNo As HtmlGenericControl = __BuildControllblBillNo()
        parser.AddParsedSubObject(billNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Date :" & vbCrLf & "                    "))
        Dim billDate As HtmlGenericControl = __BuildControllblBillDate()
        parser.AddParsedSubObject(billDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <!-- Patient Informations !--->" & vbCrLf & "                    "))
        Dim patientData As HtmlGenericControl = __BuildControlPatientDataDiv()
        parser.AddParsedSubObject(patientData)
        ' A 1483-byte chunk from 178179 holds the totals table opening before lblGross. It ends at
        ' 179662, the start of the chunk flagged False.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(178179, 1483, True))
        Dim gross As HtmlGenericControl = __BuildControllblGross()
        parser.AddParsedSubObject(gross)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim discount As HtmlGenericControl = __BuildControllblDiscount()
        parser.AddParsedSubObject(discount)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim net As HtmlGenericControl = __BuildControllblNet()
        parser.AddParsedSubObject(net)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim tax As HtmlGenericControl = __BuildControllblTax()
        parser.AddParsedSubObject(tax)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim cess As HtmlGenericControl = __BuildControllblCess()
        parser.AddParsedSubObject(cess)
        ' The last argument says whether the chunk is ASCII only. This chunk is flagged False,
        ' unlike the other resource chunks, so any markup change here must keep that flag in step
        ' with the text.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(179662, 305, False))
        Dim nonInsured As HtmlGenericControl = __BuildControllblNonInsured()
        parser.AddParsedSubObject(nonInsured)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim coPayment As HtmlGenericControl = __BuildControllblCoPayment()
        parser.AddParsedSubObject(coPayment)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim deduct As HtmlGenericControl = __BuildControllblDuduct()
        parser.AddParsedSubObject(deduct)
        ' 304 bytes from 179967, ending at 180271, where the chunk before the buttons starts.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(179967, 304, True))
        Dim patientPay As HtmlGenericControl = __BuildControllblPatientPay()
        parser.AddParsedSubObject(patientPay)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim patientPayHidden As HtmlInputHidden = __BuildControlhidPtpay()
        parser.AddParsedSubObject(patientPayHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim creditAmount As HtmlGenericControl = __BuildControllblCreditAmount()
        parser.AddParsedSubObject(creditAmount)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim beforeCredit As HtmlInputHidden = __BuildControlhdnbeforecr()
        parser.AddParsedSubObject(beforeCredit)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    </div>" & vbCrLf & "                    <!-- Billing Grid Information !--->" & vbCrLf & "                    "))
        Dim billingGrid As HtmlGenericControl = __BuildControlBillingGridDiv()
        parser.AddParsedSubObject(billingGrid)
        ' 693 bytes from 180271, ending at 180964, the offset of the chunk written between the
        ' head and the form.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(180271, 693, True))
        Dim saveButton As Button = __BuildControlbtSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim advanceSaveButton As HtmlInputButton = __BuildControlbtnadvsav()
        parser.AddParsedSubObject(advanceSaveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim closeBtn As Button = __BuildControlCloseButton()
        parser.AddParsedSubObject(closeBtn)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As AsyncPostBackTrigger
        Dim ctrl As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        ' The trigger finds the button by this ID at run time. Renaming btnadvsav without updating
        ' this string makes the panel throw when it resolves its triggers. The button is hidden
        ' with display: none, so it is only clicked from script, and each click posts back
        ' asynchronously and refreshes UpdatePanel1.
        ctrl.ControlID = "btnadvsav"
        ' "ServerClick" is the HtmlInputButton server event; a WebControls Button would need
        ' "Click" here.
        ctrl.EventName = "ServerClick"
        Return ctrl
    End Function

    ''' <summary>
    ''' Adds the panel's only explicit trigger. Any further trigger would go into the same
    ''' collection.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control41(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger As AsyncPostBackTrigger = __BuildControl__control42()
        __ctrl.Add(trigger)
    End Sub

    ''' <summary>
    ''' With UpdateMode left at its default of Always, the panel re-renders on every asynchronous
    ''' postback on the page, not only on those it triggers itself.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        UpdatePanel1 = ctrl
        ' Everything from the bill header to the Save and Close buttons lives in this template, so
        ' a partial postback re-renders all of it. btSave sits inside, so with ChildrenAsTriggers
        ' at its default of True it also posts back asynchronously.
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
        ctrl.ID = "UpdatePanel1"
        ' Triggers are attached after the ID is set. The panel resolves each trigger's ControlID
        ' later, not at this point.
        __BuildControl__control41(ctrl.Triggers)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the single server form, with indentation literals between the ScriptManager, the
    ''' progress control, the message div, the panel and the loading div.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim ctrl As HtmlForm = New HtmlForm()
        form1 = ctrl
        ctrl.ID = "form1"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        ' The ScriptManager must come before the UpdateProgress and the UpdatePanel in the form;
        ' controls that need it fail if it appears after them.
        Dim scriptManager As ScriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              "))
        ' With no AssociatedUpdatePanelID, the progress template shows for any asynchronous
        ' postback on the page.
        Dim progress As UpdateProgress = __BuildControlupdateProgress1()
        parser.AddParsedSubObject(progress)
        ' divMessage and divLoading are plain markup, not server controls, so server code has no
        ' field for them. They stay hidden by display: none unless script changes that.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "        </div>" & vbCrLf & "        "))
        Dim panel As UpdatePanel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <div id=""divLoading"" style=""width: 15%; height: 25%; z-index: 5000; top: 40%; left: 50%; background-image: url(../img/ILoad.GIF); background-repeat: no-repeat; float: center; position: absolute; display: none;"">" & vbCrLf & "        </div>" & vbCrLf & "    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the whole page: a literal with the doctype and opening html tag, then the head, a
    ''' resource chunk, the form, and a closing literal for body and html.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As doctorincentive_billwiseincentiveeditdetails_aspx)
        ' Culture is set before any control exists, so the CurrentCulture used by the repeater
        ' bindings below is already the page's culture.
        InitializeCulture()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        Dim head As HtmlHead = __BuildControlHead1()
        parser.AddParsedSubObject(head)
        ' The 422-byte chunk from 180964 is the last resource slice, ending at 181386.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(180964, 422, True))
        Dim form As HtmlForm = __BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' The page framework calls this before the page life cycle begins, after the constructor has
    ''' filled the shared fields.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' This must run before the tree is built, because every CreateResourceBasedLiteralControl
        ' call reads through this pointer.
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Adds the shared dependency list on every request, reusing the list built once in the
        ' constructor.
        AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation for the form, query string and cookies. A posted value that
        ' looks like markup, for example a share amount containing "<b", raises
        ' HttpRequestValidationException when that collection is read.
        Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns the same fixed constant on every call for this page type.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 596389342
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
