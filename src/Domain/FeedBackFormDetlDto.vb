Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>A feedback form's detail line: the report page only creates one.</summary>
    Public Class FeedBackFormDetlDto
    End Class
End Namespace
