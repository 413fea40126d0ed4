''' <summary>
''' A contact form that sends the typed message through SentMail and picks the recipient from the
''' chosen subject. When sending fails, it saves the body as a draft file. Timer1 moves ProgressBar1
''' forward from the shared progressValue counter, and it stops itself once the send handler hides
''' the bar. Timer2 disables itself on its first tick and offers to load a saved draft into the body
''' box.
''' </summary>
Public Class FormContacMe
    Dim progressValue As Integer = 0

    Private Sub ButtonSent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSent.Click
        Timer1.Enabled = True
        progressValue = 0
        ProgressBar1.Visible = True
        ' The bar is shown and DoEvents runs before SentMail, which runs on the UI thread, so the
        ' bar is drawn before the send starts.
        Application.DoEvents()
        Dim toMailaddress As String = "support@mail.example"
        Dim body As String = TextBoxBody.Text
        If ComboBoxSubject.Text = "软件错误(BUG)" Then
            toMailaddress = "developer@mail.example"
        End If
        ' The subject is the combo text followed by the phone number. A successful send deletes
        ' the draft file, and a failed send overwrites it with the body.
        If SentMail(ComboBoxSubject.Text + TextBoxPhone.Text, TextBoxBody.Text, toMailaddress) Then
            ProgressBar1.Visible = False
            MsgBox("成功发送邮件,非常感谢.", vbInformation, "系统消息")
            TextBoxBody.Text = ""
            If My.Computer.FileSystem.FileExists(AppPath + "\mail.temp") Then
                My.Computer.FileSystem.DeleteFile(AppPath + "\mail.temp")
            End If
        Else
            MsgBox("发送邮件出现故障,请稍后重试. 关闭窗口会自动保存草稿", vbExclamation, "系统消息")
            My.Computer.FileSystem.WriteAllText(AppPath + "\mail.temp", TextBoxBody.Text, False)
        End If
        '--------发送邮件
        If ComboBoxSubject.Text = "申请注册码" Then
            toMailaddress = "developer@mail.example"
            ' This second send uses body, which was read before a successful send cleared the text
            ' box. Its result is ignored.
            SentMail(ComboBoxSubject.Text + TextBoxPhone.Text, body, toMailaddress)
        End If
        ProgressBar1.Visible = False
    End Sub

    Private Sub FormContacMe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Computer.Network.IsAvailable = False Then
            MsgBox("网络似乎不可用.")
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The bar is hidden after the send, so the next tick turns the timer off.
        If ProgressBar1.Visible = False Then
            Timer1.Enabled = False
        End If
        Me.ProgressBar1.Value = progressValue
        progressValue = progressValue + 1
        Application.DoEvents()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        Try
            If My.Computer.FileSystem.FileExists(AppPath + "\mail.temp") Then
                If MsgBox("打开上次保存的草稿吗？", vbYesNo + vbQuestion, "系统检测") = vbYes Then
                    TextBoxBody.Text = My.Computer.FileSystem.ReadAllText(AppPath + "\mail.temp")
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
