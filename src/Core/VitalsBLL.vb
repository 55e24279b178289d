Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>Patient vitals: the report page only creates one.</summary>
    Public Class VitalsBLL
    End Class
End Namespace
