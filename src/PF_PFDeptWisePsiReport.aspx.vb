' Code-behind for a report filter page. On the first request it fills the group and form-name
' drop-downs from PatientFeedBackBLL and writes a newest-first list of years as HTML into a div.
' Later, choosing a group copies its code into a hidden field and calls a client function.
' Failures are logged, and the drop-down loaders also show an error through RunScript, which
' registers client script with ScriptManager. The shared _dt field holds only the most recent
' loader's query result.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain

Partial Class PF_PFDeptWisePsiReport
    Inherits System.Web.UI.Page

#Region " Class Level "
    Dim _fbFormBLL As New PatientFeedBackBLL
    Dim _fbFormDto As New FeedBackFormDto
    Dim _pfFormDetDto As New FeedBackFormDetlDto
    Private _dt As New DataTable

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Filling only on the first request keeps the "..All.." entry from being inserted again on
        ' every postback.
        If IsPostBack = False Then
            loadGroups()
            loadFormName()
            LoadYears()
        End If
        Dim objGen As New GenFunction
    End Sub

#End Region

#Region "Functions"
    Private Function loadFormName() As Boolean
        Try
            ''LOAD FORM NAMES
            Dim filter As String = "A.FBC_STATUS='Y'"
            _dt = _fbFormBLL.GetFBFormNames(filter)
            If _dt.Rows.Count > 0 Then
                ddlFormName.DataSource = _dt
                ddlFormName.DataTextField = "FBC_FORMNAME"
                ddlFormName.DataValueField = "FB_SLNO"
                ddlFormName.DataBind()
            End If
            ' The catch-all entry goes in at index 0 even when no rows came back, so the list
            ' always has at least one item.
            ddlFormName.Items.Insert(0, "..All..")
            Return True
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill Form Name.');")
            Return False
        End Try
    End Function
    Private Sub LoadYears()
        Dim objOPCBLL As New OpConsultBLL
        Dim objClsDB As New ClassDbFunctions
        Dim objCVitBLL As New VitalsBLL
        Dim dt As New DataTable
        Dim str As String = ""
        Try
            dt.Columns.Add("ent_date")
            ' One row per year from 1990 through the current year inclusive, so a current year of
            ' N gives N − 1989 rows.
            For i As Integer = 1990 To Date.Now.Year
                dt.Rows.Add(i)
            Next
            If dt.Rows.Count = 0 Then
                RunScript(" $('#topbar').hide(); ", True)
                Exit Sub
            End If
            str = "<table style='width:100%; border:none;' cellpadding='5'>"
            ' Rows are read from the end (index Count − i − 1), so i = 0 reads the current year
            ' and 1990 comes last.
            For i As Integer = 0 To dt.Rows.Count - 1
                str += "<tr>"
                str = str + "<td style='text-align:center'>" & dt.Rows.Item(dt.Rows.Count - i - 1).Item("ent_date") & "<input type='hidden' id='hdnEntryDate' value='" & dt.Rows.Item(dt.Rows.Count - i - 1).Item("ent_date") & "'/> </td>"
                str += "</tr>"
            Next
            str += "</table>"
            divViewVisitDates.InnerHtml = str
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    Private Function loadGroups() As Boolean
        Try
            _dt = _fbFormBLL.GetGroup("")
            ' The group's code (GR_CODE) becomes the item value and its description (GRC_DESC) the
            ' shown text.
            If _dt.Rows.Count > 0 And Not IsNothing(_dt) Then
                ddlGroup.DataSource = _dt
                ddlGroup.DataTextField = "GRC_DESC"
                ddlGroup.DataValueField = "GR_CODE"
                ddlGroup.DataBind()
            End If
            ddlGroup.Items.Insert(0, "..All..")
            Return True
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill Groups.');")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' When addScriptTag is set, the script is wrapped in a jQuery ready handler so it runs after
    ''' the page loads. The key joins a timestamp with Rnd so blocks registered in the same request
    ''' get distinct keys.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    Protected Sub ddlGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlGroup.SelectedIndexChanged
        ' Index 0 is the "..All.." entry, so it clears hdnType; any other choice stores that
        ' group's GR_CODE.
        If ddlGroup.SelectedIndex > 0 Then
            hdnType.Value = ddlGroup.SelectedItem.Value
        Else
            hdnType.Value = ""
        End If
        RunScript("showCurrentDate();")
    End Sub
#End Region

End Class
