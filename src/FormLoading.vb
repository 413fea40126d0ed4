''' <summary>
''' A form that flushes pending window messages while loading.
''' </summary>
Public Class FormLoading
    Private Sub FormLoading_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Processes every message already queued, then returns.
        My.Application.DoEvents()
    End Sub
End Class
