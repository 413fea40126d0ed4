''' <summary>
''' On load, fills the grid once with every Sys_log_All row, highest ID first; the adapter opens and
''' closes its connection itself.
''' </summary>
Public Class FormSysLog_Viewer
    Private Sub FormSysLog_Viewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim table As New DataTable
        Using adapter As New SqlClient.SqlDataAdapter("SELECT ID, LogTime, LogText, StepNo FROM Sys_log_All ORDER BY ID DESC", My.Settings.ConnectionString)
            adapter.Fill(table)
        End Using
        DataGridView1.DataSource = table
    End Sub
End Class
