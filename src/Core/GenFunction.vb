Imports System.IO
Imports System.Web.Hosting

Namespace Cylaza.Sysatro.CAS.Core
    Public Class GenFunction
        ''' <summary>
        ''' Appends the time, the message and the exception to the site's error log, App_Data/ErrorLog.txt.
        ''' The page's callers leave userId and details empty.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userId As String, ByVal details As String)
            Dim path As String = HostingEnvironment.MapPath("~/App_Data/ErrorLog.txt")
            File.AppendAllText(path, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & " " & userId & " " & details & vbLf & ex.ToString() & vbLf)
        End Sub
    End Class
End Namespace
