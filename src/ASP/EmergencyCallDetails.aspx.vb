' Builds the emergency call details page's control tree: a head with title and stylesheets, and a
' form holding the script manager, a progress indicator, date and department inputs, two update
' panels, and two repeaters listing doctors and their calls. FrameworkInitialize points the page
' at a shared string resource that the constructor reads once, then calls __BuildControlTree,
' which descends through the __BuildControl builders and stores named controls in fields inherited
' from NS_EmergencyCallDetails. Long literal stretches are consecutive offset and length slices of
' that resource, so builder order and offsets must stay in step. Repeater rows are filled later by
' DataBinding handlers that read columns from each RepeaterItem's DataItem.
#Region "Imports"
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

#End Region

Namespace ASP
''' <summary>
''' Page class that extends NS_EmergencyCallDetails with the control tree built here;
''' IRequiresSessionState makes session state available during the request, which head rendering
''' needs when it writes Session("HoCode").
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class ns_emergencycalldetails_aspx
    Inherits NS_EmergencyCallDetails
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Set by the first constructor call and shared by every instance, so the string resource and
    ''' dependency list are read only once per application domain rather than per request.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the page's literal text; every WriteUTF8ResourceString and
    ''' CreateResourceBasedLiteralControl offset below indexes into it once FrameworkInitialize has
    ''' set the resource pointer.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the two dependency paths, attached to each new instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' The virtual path is fixed before anything else runs; the same path is the first of the
        ' two dependencies recorded below.
        Me.AppRelativeVirtualPath = "~/NS/EmergencyCallDetails.aspx"
        ' Guards the one-time setup, so later instances skip straight to the script timeout
        ' assignment.
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' In VB, Dim x(1) declares an upper bound of 1, which gives two slots: one for the
            ' markup file and one for its code file.
            Dim dependencies(1) As String
            dependencies(0) = "~/NS/EmergencyCallDetails.aspx"
            dependencies(1) = "~/NS/EmergencyCallDetails.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' This runs on every construction, outside the one-time block, so each page instance sets
        ' the server's script timeout again.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False means lifecycle methods are not hooked up by name, so a handler such as
    ''' Page_Load only runs if something in the class hierarchy wires it explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As HtmlTitle
        ' The title's only child is a literal, so the title text, including its trailing spaces,
        ' is rendered exactly as written.
        Dim result As HtmlTitle
        Dim ctl As New HtmlTitle()
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl("NS-Emergency Call Details  "))
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As HtmlLink
        ' HtmlLink exposes only Href as a property, so rel is set as a raw attribute through
        ' IAttributeAccessor. Unlike the other three links, this one gets no type attribute.
        Dim result As HtmlLink
        Dim ctl As New HtmlLink()
        ctl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(ctl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As HtmlLink
        Dim result As HtmlLink
        Dim ctl As New HtmlLink()
        ctl.Href = "../css/EMRStyle.css"
        CType(ctl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctl, IAttributeAccessor).SetAttribute("type", "text/css")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As HtmlLink
        Dim result As HtmlLink
        Dim ctl As New HtmlLink()
        ctl.Href = "../css/EMRPatientRecord.css"
        CType(ctl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctl, IAttributeAccessor).SetAttribute("type", "text/css")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As HtmlLink
        Dim result As HtmlLink
        Dim ctl As New HtmlLink()
        ctl.Href = "../CSS/jquery.datetimepicker.css"
        CType(ctl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctl, IAttributeAccessor).SetAttribute("type", "text/css")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlHead1() As HtmlHead
        Dim result As HtmlHead
        Dim ctl As New HtmlHead("head")
        ' Stored in the inherited Head1 field before any children are added, so base class code
        ' can reach the head.
        Me.Head1 = ctl
        ctl.ID = "Head1"
        Dim title As HtmlTitle = Me.__BuildControl__control2()
        Dim link1, link2, link3, link4 As HtmlLink
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(title)
        link1 = Me.__BuildControl__control3()
        parser.AddParsedSubObject(link1)
        link2 = Me.__BuildControl__control4()
        parser.AddParsedSubObject(link2)
        link3 = Me.__BuildControl__control5()
        parser.AddParsedSubObject(link3)
        link4 = Me.__BuildControl__control6()
        parser.AddParsedSubObject(link4)
        ' Replaces the default child rendering with __RenderHead1, which interleaves the children
        ' with resource text and runtime values; without this delegate those scripts and values
        ' would never be written.
        ctl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderHead1))
        result = ctl
        Return result
    End Function

    ''' <summary>
    ''' Writes the head contents in document order, with each WriteUTF8ResourceString taking an
    ''' offset and a length into the string resource. The slices are contiguous: 0+614 gives 614,
    ''' 614+5137 gives 5751, 5751+6318 gives 12069, 12069+3094 gives 15163, 15163+1121 gives 16284,
    ''' and 16284+11154 ends at 27438, where the doctor header literal starts. Changing any one
    ''' length shifts every later offset.
    ''' </summary>
    Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Indexes 0 to 3 are the title and the first three stylesheet links, in the order
        ' __BuildControlHead1 added them.
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        parameterContainer.Controls(3).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 0, 614, True)
        ' The date-time picker stylesheet is written after the first resource slice rather than
        ' together with the other links.
        parameterContainer.Controls(4).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 614, 5137, True)
        ' Quoting the slashes makes them literal, so the culture's date separator is ignored. Day
        ' 5 of month 3 renders as 05/03/ followed by the four-digit year, taken from the server
        ' clock.
        __w.Write(DateTime.Now.ToString("dd'/'MM'/'yyyy"))
        Me.WriteUTF8ResourceString(__w, 5751, 6318, True)
        ' Writes the session's HoCode value directly into the output at this point in the resource
        ' text.
        __w.Write(Me.Session("HoCode"))
        Me.WriteUTF8ResourceString(__w, 12069, 3094, True)
        ' hh is the 12-hour clock and tt is the culture's designator, so 14:05 server time becomes
        ' 02:05 PM under an English culture.
        __w.Write(DateTime.Now.ToString("hh:mm tt"))
        Me.WriteUTF8ResourceString(__w, 15163, 1121, True)
        ' Request(...) searches the query string, form, cookies and server variables in turn.
        ' JavaScriptStringEncode escapes quotes, backslashes and control characters so the value
        ' can sit inside the single-quoted script literal that the next Write closes with a quote
        ' and semicolon.
        __w.Write(HttpUtility.JavaScriptStringEncode(Me.Request("IpNo")))
        ' Closes the previous string literal and opens var PTNumber. The same close-and-open step
        ' follows for Visit, and the VisitNo value is followed directly by the final resource
        ' slice.
        __w.Write("';" & vbCrLf & "                var PTNumber = '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Me.Request("Pt_No")))
        __w.Write("';" & vbCrLf & "                var Visit = '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Me.Request("VisitNo")))
        Me.WriteUTF8ResourceString(__w, 16284, 11154, True)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim result As ScriptManager
        Dim ctl As New ScriptManager()
        Me.ScriptManager1 = ctl
        ctl.ID = "ScriptManager1"
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control7(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlupdateProgress1() As UpdateProgress
        Dim result As UpdateProgress
        Dim ctl As New UpdateProgress()
        Me.updateProgress1 = ctl
        ctl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control7))
        ctl.ID = "updateProgress1"
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtDate() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctl As New HtmlInputText()
        Me.txtDate = ctl
        ctl.ID = "txtDate"
        CType(ctl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlbtnDoctor() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim ctl As New HtmlInputButton()
        Me.btnDoctor = ctl
        ctl.ID = "btnDoctor"
        CType(ctl, IAttributeAccessor).SetAttribute("type", "button")
        CType(ctl, IAttributeAccessor).SetAttribute("style", "display: none")
        CType(ctl, IAttributeAccessor).SetAttribute("class", "NewButton")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtDepartment() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctl As New HtmlInputText()
        Me.txtDepartment = ctl
        ctl.ID = "txtDepartment"
        CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidDepartment() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctl As New HtmlInputHidden()
        Me.hidDepartment = ctl
        ctl.ID = "hidDepartment"
        CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27438, 1247, True))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As DataBoundLiteralControl
        Dim result As DataBoundLiteralControl
        Dim ctl As New DataBoundLiteralControl(2, 1)
        ctl.TemplateControl = Me
        ctl.SetStaticString(0, vbCrLf & vbCrLf & "                                                <tr class=""trCallDetails"" id=""CallDetails"">" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        ctl.SetStaticString(1, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        AddHandler ctl.DataBinding, AddressOf Me.__DataBind__control11
        result = ctl
        Return result
    End Function

    ''' <summary>
    ''' Sets the bound slot to a 1-based row number: ItemIndex is 0 for the first data item, so it
    ''' shows 1, and the third item shows 3. The number follows data order, not any column value.
    ''' </summary>
    Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As Label
        Dim result As Label
        Dim ctl As New Label()
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.CssClass = "Doctor"
        ctl.ID = "lblDOCNAME"
        AddHandler ctl.DataBinding, AddressOf Me.__DataBinding__control12
        result = ctl
        Return result
    End Function

    ''' <summary>
    ''' DataItem is late-bound: the column is looked up by name through the item's default indexer,
    ''' so every bound row must expose DOC_NAME. Convert.ToString turns DBNull into an empty string,
    ''' which leaves the label blank.
    ''' </summary>
    Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("DOC_NAME"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctl As New HtmlInputHidden()
        ctl.TemplateControl = Me
        ctl.ID = "rptDoctorCode"
        CType(ctl, IAttributeAccessor).SetAttribute("class", "DoctorCode")
        CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctl.DataBinding, AddressOf Me.__DataBinding__control13
        result = ctl
        Return result
    End Function

    ''' <summary>
    ''' Reads the same DO_CODE column as the view button's CommandArgument, so after binding a row's
    ''' hidden value and its command argument always match.
    ''' </summary>
    Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("DO_CODE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As Label
        Dim result As Label
        Dim ctl As New Label()
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "lblContact"
        AddHandler ctl.DataBinding, AddressOf Me.__DataBinding__control14
        result = ctl
        Return result
    End Function

    Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("Contact"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As Label
        Dim result As Label
        Dim ctl As New Label()
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ' Priority is shown exactly as stored in the PRIORITY column, with no mapping to display
        ' text.
        ctl.ID = "lblPriority"
        AddHandler ctl.DataBinding, AddressOf Me.__DataBinding__control15
        result = ctl
        Return result
    End Function

    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("PRIORITY"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As ImageButton
        Dim result As ImageButton
        Dim ctl As New ImageButton()
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "imgView"
        CType(ctl, IAttributeAccessor).SetAttribute("Style", "padding: 0px")
        ctl.CssClass = "NewButton"
        ctl.ImageUrl = "../img/ViewIcon.png"
        ctl.ToolTip = "View"
        ctl.CommandName = "ViewCalls"
        AddHandler ctl.DataBinding, AddressOf Me.__DataBinding__control16
        result = ctl
        Return result
    End Function

    ''' <summary>
    ''' Runs once per row during DataBind; if DO_CODE is DBNull, the command argument becomes an
    ''' empty string.
    ''' </summary>
    Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As ImageButton = CType(sender, ImageButton)
        container = CType(target.BindingContainer, RepeaterItem)
        target.CommandArgument = Convert.ToString(container.DataItem("DO_CODE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctl As New HtmlInputText()
        CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctl, IAttributeAccessor).SetAttribute("class", "Mandatory Timedata")
        ctl.ID = "txtTime"
        CType(ctl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctl, IAttributeAccessor).SetAttribute("style", "width:90%;")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctl As New HtmlInputHidden()
        CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctl, IAttributeAccessor).SetAttribute("class", "classhidoctor")
        ctl.ID = "hidDoctor"
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As Label
        Dim result As Label
        Dim ctl As New Label()
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "Label1"
        CType(ctl, IAttributeAccessor).SetAttribute("Style", "text-align: center;")
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl("Purpose"))
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctl As New HtmlTextArea()
        ctl.Rows = 2
        ctl.Cols = 50
        CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
        ctl.ID = "txtPurpose"
        CType(ctl, IAttributeAccessor).SetAttribute("class", "classpurpose")
        CType(ctl, IAttributeAccessor).SetAttribute("maxlength", "200")
        CType(ctl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctl As New HtmlInputCheckBox()
        CType(ctl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(ctl, IAttributeAccessor).SetAttribute("class", "classCallAttended")
        ctl.ID = "chkCallAttended"
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctl As New HtmlInputText()
        CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctl, IAttributeAccessor).SetAttribute("style", "text-transform: uppercase;width:90%;")
        ctl.MaxLength = 30
        CType(ctl, IAttributeAccessor).SetAttribute("class", "ClassSelect Mandatory")
        ctl.ID = "selResponse"
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctl As New HtmlGenericControl("div")
        ctl.TemplateControl = Me
        ctl.ID = "divDetails"
        CType(ctl, IAttributeAccessor).SetAttribute("class", "ClassDivDetails")
        CType(ctl, IAttributeAccessor).SetAttribute("style", "width:100%;box-sizing:border-box;")
        Dim timeText As HtmlInputText
        Dim doctorHidden As HtmlInputHidden
        Dim purposeLabel As Label
        Dim purposeText As HtmlTextArea
        Dim attendedCheck As HtmlInputCheckBox
        Dim responseText As HtmlInputText
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28685, 671, True))
        timeText = Me.__BuildControl__control18()
        parser.AddParsedSubObject(timeText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        "))
        doctorHidden = Me.__BuildControl__control19()
        parser.AddParsedSubObject(doctorHidden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29356, 277, True))
        purposeLabel = Me.__BuildControl__control20()
        parser.AddParsedSubObject(purposeLabel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29633, 279, True))
        purposeText = Me.__BuildControl__control21()
        parser.AddParsedSubObject(purposeText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29912, 279, True))
        attendedCheck = Me.__BuildControl__control22()
        parser.AddParsedSubObject(attendedCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30191, 605, True))
        responseText = Me.__BuildControl__control23()
        parser.AddParsedSubObject(responseText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30796, 757, True))
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim rowNumber As DataBoundLiteralControl = Me.__BuildControl__control11()
        Dim doctorLabel As Label
        Dim doctorCode As HtmlInputHidden
        Dim contactLabel, priorityLabel As Label
        Dim viewButton As ImageButton
        Dim details As HtmlGenericControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(rowNumber)
        doctorLabel = Me.__BuildControl__control12()
        parser.AddParsedSubObject(doctorLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        doctorCode = Me.__BuildControl__control13()
        parser.AddParsedSubObject(doctorCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        "))
        contactLabel = Me.__BuildControl__control14()
        parser.AddParsedSubObject(contactLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        "))
        priorityLabel = Me.__BuildControl__control15()
        parser.AddParsedSubObject(priorityLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        "))
        viewButton = Me.__BuildControl__control16()
        parser.AddParsedSubObject(viewButton)
        ' Slice 31553+361 ends at 31914, where the call repeater header's resource slice begins.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31553, 361, True))
        details = Me.__BuildControl__control17()
        parser.AddParsedSubObject(details)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            "))
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control24(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </tbody>" & vbCrLf & "                                        </table>" & vbCrLf & "                                            "))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlrptDoctor() As Repeater
        Dim result As Repeater
        Dim ctl As New Repeater()
        Me.rptDoctor = ctl
        ctl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
        ctl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
        ctl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24))
        ctl.ID = "rptDoctor"
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControldivRptrDoctor() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctl As New HtmlGenericControl("div")
        Me.divRptrDoctor = ctl
        ctl.ID = "divRptrDoctor"
        CType(ctl, IAttributeAccessor).SetAttribute("style", "width:100%;box-sizing:border-box;height:100%;padding:0px;margin-top:2px;")
        Dim doctorRepeater As Repeater
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        doctorRepeater = Me.__BuildControlrptDoctor()
        parser.AddParsedSubObject(doctorRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                 "))
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControltab1() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctl As New HtmlGenericControl("div")
        Me.tab1 = ctl
        ctl.TemplateControl = Me
        ctl.ID = "tab1"
        CType(ctl, IAttributeAccessor).SetAttribute("style", "padding: 0px; width: 100%;height:100%; display: block;")
        Dim doctorDiv As HtmlGenericControl
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <table class=""tblGeneral"" style=""width: 100%"" >" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        doctorDiv = Me.__BuildControldivRptrDoctor()
        parser.AddParsedSubObject(doctorDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    "))
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctl As New HtmlGenericControl("div")
        ctl.TemplateControl = Me
        ctl.ID = "divCallDet"
        CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 100%; height: 30px; margin-left: -1px; border-bottom-color: white; border-bottom-width: 1px; background-color: rgb(211, 71, 27);")
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <img src=""../Img/whiteclose.png"" id=""btnCallDetailsClose"" style=""margin-left: 96%; cursor: pointer;"" title=""Close"">" & vbCrLf & "                                "))
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control25(ByVal __ctrl As Control)
        Dim headerDiv As HtmlGenericControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                "))
        headerDiv = Me.__BuildControl__control26()
        parser.AddParsedSubObject(headerDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31914, 768, True))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control28() As DataBoundLiteralControl
        Dim result As DataBoundLiteralControl
        Dim ctl As New DataBoundLiteralControl(2, 1)
        ctl.TemplateControl = Me
        ctl.SetStaticString(0, vbCrLf & "                                <tr class="""" id=""CallDetails"">" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
        ctl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
        AddHandler ctl.DataBinding, AddressOf Me.__DataBind__control28
        result = ctl
        Return result
    End Function

    Public Sub __DataBind__control28(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As Label
        Dim result As Label
        Dim ctl As New Label()
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.CssClass = "Doctor"
        ctl.ID = "lblCallTime"
        AddHandler ctl.DataBinding, AddressOf Me.__DataBinding__control29
        result = ctl
        Return result
    End Function

    ''' <summary>
    ''' Format with hh:mm tt turns a stored time such as 14:05 into 02:05 PM, and Convert.ToString
    ''' just passes that string through. Only the time is shown, so calls on different days at the
    ''' same hour look identical.
    ''' </summary>
    Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(Format(container.DataItem("DSD_CALLTIME"), "hh:mm tt"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As Label
        Dim result As Label
        Dim ctl As New Label()
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "lblCallPurpose"
        AddHandler ctl.DataBinding, AddressOf Me.__DataBinding__control30
        result = ctl
        Return result
    End Function

    Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("DSC_PURPOSE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As Label
        Dim result As Label
        Dim ctl As New Label()
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "lblCallAttendDetail"
        AddHandler ctl.DataBinding, AddressOf Me.__DataBinding__control31
        result = ctl
        Return result
    End Function

    ''' <summary>
    ''' Unlike the other handlers, this one reads through Me.Eval, which uses the item currently
    ''' being bound rather than container.DataItem. Only an exact Y yields Yes; any other value,
    ''' including lowercase y, an empty string or DBNull, yields No. IIf evaluates both branches,
    ''' which is harmless here because both are constants.
    ''' </summary>
    Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(IIf(Convert.ToString(Me.Eval("DSC_CALLATTENDED")) = "Y", "Yes", "No"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control32() As Label
        Dim result As Label
        Dim ctl As New Label()
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "lblCallSatus"
        AddHandler ctl.DataBinding, AddressOf Me.__DataBinding__control32
        result = ctl
        Return result
    End Function

    ''' <summary>
    ''' The call status is shown as stored in DSC_CALLSTATUS; the label ID is used as written.
    ''' </summary>
    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(container.DataItem("DSC_CALLSTATUS"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control27(ByVal __ctrl As Control)
        Dim rowNumber As DataBoundLiteralControl = Me.__BuildControl__control28()
        Dim timeLabel, purposeLabel, attendedLabel, statusLabel As Label
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(rowNumber)
        timeLabel = Me.__BuildControl__control29()
        parser.AddParsedSubObject(timeLabel)
        ' max-width with word-wrap and white-space normal lets long purpose text wrap within 120
        ' pixels instead of widening the table.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td style=""max-width: 120px; overflow-y: auto; word-wrap: break-word; white-space: normal;"">" & vbCrLf & "                                        "))
        purposeLabel = Me.__BuildControl__control30()
        parser.AddParsedSubObject(purposeLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        attendedLabel = Me.__BuildControl__control31()
        parser.AddParsedSubObject(attendedLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        statusLabel = Me.__BuildControl__control32()
        parser.AddParsedSubObject(statusLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control33(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlrptCallDetails() As Repeater
        Dim result As Repeater
        Dim ctl As New Repeater()
        Me.rptCallDetails = ctl
        ctl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control25))
        ctl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control27))
        ctl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control33))
        ctl.ID = "rptCallDetails"
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControldivCallDetails() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctl As New HtmlGenericControl("div")
        Me.divCallDetails = ctl
        ctl.TemplateControl = Me
        ctl.ID = "divCallDetails"
        CType(ctl, IAttributeAccessor).SetAttribute("style", "overflow-y: auto;height: 20%; margin-top: 8%; width:70%;margin-left:15%;z-index:1000; position: fixed;")
        Dim callRepeater As Repeater
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        callRepeater = Me.__BuildControlrptCallDetails()
        parser.AddParsedSubObject(callRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim tabDiv, callDiv As HtmlGenericControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                 <div id=""divContent"" style=""margin-left: 0%; float: left; width: 100%;height:90%;"">" & vbCrLf & "                    "))
        tabDiv = Me.__BuildControltab1()
        parser.AddParsedSubObject(tabDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     </div>" & vbCrLf & vbCrLf & "               "))
        callDiv = Me.__BuildControldivCallDetails()
        parser.AddParsedSubObject(callDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                 "))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
        Dim result As UpdatePanel
        Dim ctl As New UpdatePanel()
        Me.UpdatePanel2 = ctl
        ctl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
        ctl.ID = "UpdatePanel2"
        ' Mono's UpdatePanel is no IAttributeAccessor: the page text's #UpdatePanel2 rule gives it height:90%.
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlbtSave() As Button
        Dim result As Button
        Dim ctl As New Button()
        Me.btSave = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "btSave"
        ctl.CssClass = "NewButton"
        ctl.Text = "Save [Alt+S]"
        CType(ctl, IAttributeAccessor).SetAttribute("Style", "display: none")
        ctl.UseSubmitBehavior = False
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlbtnCancel() As Button
        Dim result As Button
        Dim ctl As New Button()
        Me.btnCancel = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "btnCancel"
        ctl.CssClass = "NewButton"
        ctl.Text = "Cancel [Alt+C]"
        ctl.Width = New Unit(100.0R, UnitType.Pixel)
        ctl.Height = New Unit(30.0R, UnitType.Pixel)
        ctl.UseSubmitBehavior = False
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlbtShow() As Button
        Dim result As Button
        Dim ctl As New Button()
        Me.btShow = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "btShow"
        ctl.CssClass = "NewButton"
        ctl.Text = "Show"
        CType(ctl, IAttributeAccessor).SetAttribute("Style", " display: none")
        ctl.UseSubmitBehavior = False
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlspMessage() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctl As New HtmlGenericControl("span")
        Me.spMessage = ctl
        ctl.TemplateControl = Me
        ctl.ID = "spMessage"
        CType(ctl, IAttributeAccessor).SetAttribute("style", "margin-left: 16px; color: Red;")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlspMessageSave() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctl As New HtmlGenericControl("span")
        Me.spMessageSave = ctl
        ctl.TemplateControl = Me
        ctl.ID = "spMessageSave"
        CType(ctl, IAttributeAccessor).SetAttribute("style", "margin-left: 34%; color: rgb(6, 54, 82)")
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control34(ByVal __ctrl As Control)
        Dim saveButton, cancelButton, showButton As Button
        Dim messageSpan, saveMessageSpan As HtmlGenericControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32682, 331, True))
        saveButton = Me.__BuildControlbtSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                      "))
        cancelButton = Me.__BuildControlbtnCancel()
        parser.AddParsedSubObject(cancelButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                        "))
        showButton = Me.__BuildControlbtShow()
        parser.AddParsedSubObject(showButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                   " & vbCrLf & "              " & vbCrLf & "                    " & vbCrLf & "                  " & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                "))
        messageSpan = Me.__BuildControlspMessage()
        parser.AddParsedSubObject(messageSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <b>"))
        saveMessageSpan = Me.__BuildControlspMessageSave()
        parser.AddParsedSubObject(saveMessageSpan)
        parser.AddParsedSubObject(New LiteralControl("</b>" & vbCrLf & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As AsyncPostBackTrigger
        Dim result As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btSave"
        trigger.EventName = "Click"
        result = trigger
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control37() As AsyncPostBackTrigger
        Dim result As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btShow"
        trigger.EventName = "Click"
        result = trigger
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control35(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim saveTrigger As AsyncPostBackTrigger = Me.__BuildControl__control36()
        __ctrl.Add(saveTrigger)
        Dim showTrigger As AsyncPostBackTrigger = Me.__BuildControl__control37()
        __ctrl.Add(showTrigger)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim result As UpdatePanel
        Dim ctl As New UpdatePanel()
        Me.UpdatePanel1 = ctl
        ctl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control34))
        ctl.ID = "UpdatePanel1"
        Me.__BuildControl__control35(ctl.Triggers)
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlform1() As HtmlForm
        Dim result As HtmlForm
        Dim ctl As New HtmlForm()
        Me.form1 = ctl
        ctl.ID = "form1"
        Dim scriptManagerControl As ScriptManager
        Dim progress As UpdateProgress
        Dim dateText As HtmlInputText
        Dim doctorButton As HtmlInputButton
        Dim departmentText As HtmlInputText
        Dim departmentHidden As HtmlInputHidden
        Dim panel2, panel1 As UpdatePanel
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        scriptManagerControl = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManagerControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        progress = Me.__BuildControlupdateProgress1()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33013, 948, True))
        dateText = Me.__BuildControltxtDate()
        parser.AddParsedSubObject(dateText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        doctorButton = Me.__BuildControlbtnDoctor()
        parser.AddParsedSubObject(doctorButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    Department" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        departmentText = Me.__BuildControltxtDepartment()
        parser.AddParsedSubObject(departmentText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        departmentHidden = Me.__BuildControlhidDepartment()
        parser.AddParsedSubObject(departmentHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             </table>" & vbCrLf & "            </div>" & vbCrLf & vbCrLf & "                  "))
        panel2 = Me.__BuildControlUpdatePanel2()
        parser.AddParsedSubObject(panel2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                     </div>" & vbCrLf & "          "))
        panel1 = Me.__BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "    "))
        result = ctl
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As ns_emergencycalldetails_aspx)
        Me.InitializeCulture()
        Dim head As HtmlHead
        Dim pageForm As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        ' The doctype and html opening are plain literals; only the head and the form are server
        ' controls at this level.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = Me.__BuildControlHead1()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        pageForm = Me.__BuildControlform1()
        parser.AddParsedSubObject(pageForm)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1102452571
    End Function

    <DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
