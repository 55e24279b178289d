Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class pf_pfdeptwiseyearlypsireport_aspx
    Inherits Global.PF_PFDeptWisePsiReport

    '''<summary>
    '''hdnMode control.
    '''</summary>
    Protected WithEvents hdnMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''divLoadMessage control.
    '''</summary>
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''Span5 control.
    '''</summary>
    Protected WithEvents Span5 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''chkList control.
    '''</summary>
    Protected WithEvents chkList As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkGraph control.
    '''</summary>
    Protected WithEvents chkGraph As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''Span1 control.
    '''</summary>
    Protected WithEvents Span1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''ddlFormName control.
    '''</summary>
    Protected WithEvents ddlFormName As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Span2 control.
    '''</summary>
    Protected WithEvents Span2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''ddlGroup control.
    '''</summary>
    Protected WithEvents ddlGroup As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''hdnType control.
    '''</summary>
    Protected WithEvents hdnType As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnGroup control.
    '''</summary>
    Protected WithEvents hdnGroup As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnForm control.
    '''</summary>
    Protected WithEvents hdnForm As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''divViewVisitDates control.
    '''</summary>
    Protected WithEvents divViewVisitDates As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''btnClose control.
    '''</summary>
    Protected WithEvents btnClose As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Span8 control.
    '''</summary>
    Protected WithEvents Span8 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''btnLoadIngredients control.
    '''</summary>
    Protected WithEvents btnLoadIngredients As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''UpdatePanel1 control.
    '''</summary>
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/PF/PFDeptWiseYearlyPsiReport.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/PF/PFDeptWiseYearlyPsiReport.aspx"
            dependencies(1) = "~/PF/PFDeptWiseYearlyPsiReport.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlTitle() As HtmlTitle
        Dim title As New HtmlTitle()
        Dim parser As IParserAccessor = title
        parser.AddParsedSubObject(New LiteralControl("Department Wise PSI Report"))
        Return title
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlIconLink() As HtmlLink
        Dim link As New HtmlLink()
        CType(link, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
        link.Href = "../Img/favicon.ico"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlStyleLink() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPatientRecordLink() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRPatientRecord.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlJQueryUILink() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead() As HtmlHead
        Dim head As New HtmlHead("head")
        Dim title As HtmlTitle = __BuildControlTitle()
        Dim iconLink, styleLink, patientRecordLink, jqueryUILink As HtmlLink
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(title)
        iconLink = __BuildControlIconLink()
        parser.AddParsedSubObject(iconLink)
        styleLink = __BuildControlStyleLink()
        parser.AddParsedSubObject(styleLink)
        patientRecordLink = __BuildControlPatientRecordLink()
        parser.AddParsedSubObject(patientRecordLink)
        jqueryUILink = __BuildControlJQueryUILink()
        parser.AddParsedSubObject(jqueryUILink)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 7935, True))
        Return head
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnMode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        MyBase.hdnMode = hidden
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnMode"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim manager As New ScriptManager()
        MyBase.ScriptManager1 = manager
        manager.ID = "ScriptManager1"
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlLoadMessageTemplate(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim progress As New UpdateProgress()
        MyBase.divLoadMessage = progress
        progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlLoadMessageTemplate))
        progress.ID = "divLoadMessage"
        Return progress
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan5() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        MyBase.Span5 = span
        span.TemplateControl = Me
        span.ID = "Span5"
        CType(span, IAttributeAccessor).SetAttribute("class", "")
        CType(span, IAttributeAccessor).SetAttribute("style", "cursor: default; " & vbCrLf & "                                        padding-right: 25px")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("Year"))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkList() As CheckBox
        Dim check As New CheckBox()
        MyBase.chkList = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "chkList"
        CType(check, IAttributeAccessor).SetAttribute("style", "cursor: default; " & vbCrLf & "                                        border-radius: 20px; ")
        check.Text = "  List View"
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkGraph() As CheckBox
        Dim check As New CheckBox()
        MyBase.chkGraph = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "chkGraph"
        CType(check, IAttributeAccessor).SetAttribute("style", "cursor: default; " & vbCrLf & "                                        border-radius: 20px;")
        check.Text = "  Graphical View"
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan1() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        MyBase.Span1 = span
        span.TemplateControl = Me
        span.ID = "Span1"
        CType(span, IAttributeAccessor).SetAttribute("style", "cursor: default;")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Form"))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlFormName() As DropDownList
        Dim list As New DropDownList()
        MyBase.ddlFormName = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "ddlFormName"
        CType(list, IAttributeAccessor).SetAttribute("Style", "width: 100%")
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan2() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        MyBase.Span2 = span
        span.TemplateControl = Me
        span.ID = "Span2"
        CType(span, IAttributeAccessor).SetAttribute("style", "cursor: default;")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Group"))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlGroup() As DropDownList
        Dim list As New DropDownList()
        MyBase.ddlGroup = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "ddlGroup"
        CType(list, IAttributeAccessor).SetAttribute("Style", "width: 100%")
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnType() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        MyBase.hdnType = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnType"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnGroup() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        MyBase.hdnGroup = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnGroup"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnForm() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        MyBase.hdnForm = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnForm"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivViewVisitDates() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        MyBase.divViewVisitDates = div
        div.TemplateControl = Me
        div.ID = "divViewVisitDates"
        CType(div, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
        CType(div, IAttributeAccessor).SetAttribute("style", "overflow-y: scroll;" & vbCrLf & "                            width: 118px; margin-left: 135px; margin-top: -10px; height: 168px;")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClose() As Button
        Dim button As New Button()
        MyBase.btnClose = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnClose"
        button.AccessKey = "o"
        CType(button, IAttributeAccessor).SetAttribute("Style", "width: 100px; height:30px; top: 0px; left: 6px; float:right;")
        button.Text = "Close[Alt+O]"
        button.CssClass = "NewButton"
        button.UseSubmitBehavior = False
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan8() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        MyBase.Span8 = span
        span.TemplateControl = Me
        span.ID = "Span8"
        CType(span, IAttributeAccessor).SetAttribute("class", "UserName")
        CType(span, IAttributeAccessor).SetAttribute("style", "cursor: default; float:right;" & vbCrLf & "                                     ")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("PSI : Patient Satisfaction Index"))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnLoadIngredients() As Button
        Dim button As New Button()
        MyBase.btnLoadIngredients = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnLoadIngredients"
        button.CssClass = "NewButton"
        CType(button, IAttributeAccessor).SetAttribute("Style", "width: 100px;" & vbCrLf & "                            display: none;")
        button.Text = "Load"
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlUpdatePanelContent(ByVal __ctrl As Control)
        Dim yearSpan As HtmlGenericControl
        Dim formHidden As HtmlInputHidden
        Dim visitDatesDiv As HtmlGenericControl
        Dim closeButton As Button
        Dim legendSpan As HtmlGenericControl
        Dim loadButton As Button
        Dim listCheck, graphCheck As CheckBox
        Dim formSpan As HtmlGenericControl
        Dim formList As DropDownList
        Dim groupSpan As HtmlGenericControl
        Dim groupList As DropDownList
        Dim typeHidden, groupHidden As HtmlInputHidden
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7935, 457, True))
        yearSpan = __BuildControlSpan5()
        parser.AddParsedSubObject(yearSpan)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8392, 1129, True))
        listCheck = __BuildControlchkList()
        parser.AddParsedSubObject(listCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 14%;"">" & vbCrLf & "                                    "))
        graphCheck = __BuildControlchkGraph()
        parser.AddParsedSubObject(graphCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                 <td style=""width: 5%; text-align: center;"">" & vbCrLf & "                                   "))
        formSpan = __BuildControlSpan1()
        parser.AddParsedSubObject(formSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 15%; text-align: center;"">" & vbCrLf & "                                    "))
        formList = __BuildControlddlFormName()
        parser.AddParsedSubObject(formList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 3%; text-align: center;"">" & vbCrLf & "                                    <span class=""Spacer""></span>"))
        groupSpan = __BuildControlSpan2()
        parser.AddParsedSubObject(groupSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 20%; text-align: center;"">" & vbCrLf & "                                    "))
        groupList = __BuildControlddlGroup()
        parser.AddParsedSubObject(groupList)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9521, 349, True))
        typeHidden = __BuildControlhdnType()
        parser.AddParsedSubObject(typeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        groupHidden = __BuildControlhdnGroup()
        parser.AddParsedSubObject(groupHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                     "))
        formHidden = __BuildControlhdnForm()
        parser.AddParsedSubObject(formHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                        "))
        visitDatesDiv = __BuildControldivViewVisitDates()
        parser.AddParsedSubObject(visitDatesDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9870, 719, True))
        closeButton = __BuildControlbtnClose()
        parser.AddParsedSubObject(closeButton)
        parser.AddParsedSubObject(New LiteralControl("  "))
        legendSpan = __BuildControlSpan8()
        parser.AddParsedSubObject(legendSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            " & vbCrLf & "                        " & vbCrLf & "                        &nbsp;"))
        loadButton = __BuildControlbtnLoadIngredients()
        parser.AddParsedSubObject(loadButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim panel As New UpdatePanel()
        MyBase.UpdatePanel1 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlUpdatePanelContent))
        panel.ID = "UpdatePanel1"
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim form As New HtmlForm()
        MyBase.form1 = form
        form.ID = "form1"
        Dim modeHidden As HtmlInputHidden
        Dim manager As ScriptManager
        Dim progress As UpdateProgress
        Dim panel As UpdatePanel
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        modeHidden = __BuildControlhdnMode()
        parser.AddParsedSubObject(modeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        manager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(manager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""SummaryDiv"" class=""LGBorder LGShadow"" style=""width:100%;box-sizing:border-box; height:100%;padding:4PX;"">" & vbCrLf & "        "))
        progress = __BuildControldivLoadMessage()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10589, 489, True))
        panel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As pf_pfdeptwiseyearlypsireport_aspx)
        InitializeCulture()
        Dim head As HtmlHead
        Dim form As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = __BuildControlHead()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        form = __BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1708244373
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
