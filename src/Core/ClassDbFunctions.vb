Imports System.Configuration
Imports MySqlConnector

Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>
    ''' The database helper: runs queries on the MariaDB database of the "DBConnection" connection string in web.config.
    ''' </summary>
    Public Class ClassDbFunctions
        Public Function GetDataTable(ByVal sql As String) As DataTable
            Dim dt As New DataTable
            Using con As New MySqlConnection(ConfigurationManager.ConnectionStrings("DBConnection").ConnectionString)
                Using adapter As New MySqlDataAdapter(sql, con)
                    adapter.Fill(dt)
                End Using
            End Using
            Return dt
        End Function
    End Class
End Namespace
