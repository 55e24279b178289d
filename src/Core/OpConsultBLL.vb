Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>Outpatient consultations: the report page only creates one.</summary>
    Public Class OpConsultBLL
    End Class
End Namespace
