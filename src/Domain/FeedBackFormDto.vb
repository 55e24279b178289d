Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>A feedback form: the report page only creates one.</summary>
    Public Class FeedBackFormDto
    End Class
End Namespace
