Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>
    ''' Reads the patient feedback forms and groups. Each filter is an SQL condition that the caller gives, "" for none.
    ''' </summary>
    Public Class PatientFeedBackBLL
        Private _db As New ClassDbFunctions

        ''' <summary>FB_SLNO and FBC_FORMNAME of the feedback forms; the form table is aliased A.</summary>
        Public Function GetFBFormNames(ByVal filter As String) As DataTable
            Return _db.GetDataTable("SELECT A.FB_SLNO, A.FBC_FORMNAME FROM PF_FEEDBACKFORM A" & Where(filter))
        End Function

        ''' <summary>GR_CODE and GRC_DESC of the groups.</summary>
        Public Function GetGroup(ByVal filter As String) As DataTable
            Return _db.GetDataTable("SELECT GR_CODE, GRC_DESC FROM PF_GROUP" & Where(filter))
        End Function

        Private Shared Function Where(ByVal filter As String) As String
            Return If(filter = "", "", " WHERE " & filter)
        End Function
    End Class
End Namespace
