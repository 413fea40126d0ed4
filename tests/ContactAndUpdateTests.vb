Imports System.IO
Imports System.Text.RegularExpressions

' FormContacMe as a user fills it (the test config's pickup folder is the mail server), and the
' update download.
Public Class ContactAndUpdateTests
    ''' <summary>
    ''' The test configuration points mail delivery at this folder, so every mail the form sends
    ''' ends up as a file here instead of going out.
    ''' </summary>
    Private Const Pickup As String = "/tmp/ralteNo.Tests.mail"
    Private ReadOnly draft As String = Path.Combine(AppPath, "mail.temp")

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with an empty pickup folder
    ''' and no saved draft.
    ''' </summary>
    Public Sub New()
        If Directory.Exists(Pickup) Then Directory.Delete(Pickup, True)
        Directory.CreateDirectory(Pickup)
        File.Delete(draft)
    End Sub

    ' The mails in the pickup folder, as "to|subject|body", oldest first.
    Private Function Mails() As String()
        ' Ordering by last write time returns the mails in sending order, which the array
        ' comparisons in the tests depend on.
        Return Directory.GetFiles(Pickup).OrderBy(Function(f) File.GetLastWriteTimeUtc(f)).Select(Function(f)
            Dim raw As String = File.ReadAllText(f)
            ' Replacing CRLF plus space with a space first joins a folded Subject header back onto
            ' one line.
            Dim subject As String = Regex.Match(raw.Replace(vbCrLf & " ", " "), "^Subject: (.*)$", RegexOptions.Multiline).Groups(1).Value.Trim
            ' Mono writes a non-ASCII subject as quoted-printable encoded words.
            subject = Regex.Replace(subject, "=\?utf-8\?Q\?(.*?)\?=", New MatchEvaluator(Function(m) Text.Encoding.UTF8.GetString(Regex.Matches(m.Groups(1).Value.Replace("_", " "), "=([0-9A-F]{2})|(.)").Cast(Of Match).Select(Function(c) If(c.Groups(1).Success, Convert.ToByte(c.Groups(1).Value, 16), CByte(AscW(c.Value)))).ToArray)), RegexOptions.IgnoreCase)
            ' The body starts after the first blank line, so the offset adds 4 for the CRLF CRLF
            ' pair.
            Return Regex.Match(raw, "^To: (.*)$", RegexOptions.Multiline).Groups(1).Value.Trim & "|" & subject & "|" & raw.Substring(raw.IndexOf(vbCrLf & vbCrLf) + 4).Trim
        End Function).ToArray
    End Function

    ''' <summary>
    ''' The phone number is fixed, and the expected subjects in the tests show it appended straight
    ''' after the chosen subject.
    ''' </summary>
    Private Sub Send(ByVal form As FormContacMe, ByVal subject As String)
        form.ComboBoxSubject.Text = subject
        form.TextBoxPhone.Text = "600100200"
        form.TextBoxBody.Text = "hello"
        form.ButtonSent.PerformClick()
    End Sub

    <Fact>
    Public Sub SendsToSupportOrDeveloper()
        RunUi(Sub()
                  Using user As New User()
                      Dim form As FormContacMe = Forms.FormContacMe
                      form.Show()
                      Send(form, "软件使用")
                      ' A successful send clears the body, which is how the form shows that the
                      ' mail left.
                      Assert.Equal("", form.TextBoxBody.Text)
                      Send(form, "软件错误(BUG)")
                      Send(form, "申请注册码")
                      ' Three sends give four mails, because the third subject goes to both
                      ' support and the developer.
                      Assert.Equal({"support@mail.example|软件使用600100200|hello",
                                    "developer@mail.example|软件错误(BUG)600100200|hello",
                                    "support@mail.example|申请注册码600100200|hello",
                                    "developer@mail.example|申请注册码600100200|hello"}, Mails())
                      ' Only three success messages are expected for the four mails, one for each
                      ' click.
                      Assert.Equal(3, user.Texts.Where(Function(t) t = "成功发送邮件,非常感谢.").Count)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub FailedMailKeepsDraftForNextOpening()
        ' Without the pickup folder the send fails, and that failure path is what this test
        ' covers.
        Directory.Delete(Pickup)
        RunUi(Sub()
                  Using user As New User()
                      Forms.FormContacMe.Show()
                      Send(Forms.FormContacMe, "软件使用")
                      Assert.Contains("发送邮件出现故障,请稍后重试. 关闭窗口会自动保存草稿", user.Texts)
                      ' The failed send has already written the body to the draft file before the
                      ' window is closed.
                      Assert.Equal("hello", File.ReadAllText(draft))
                      Forms.FormContacMe.Close()
                      Forms.FormContacMe.Show()
                      ' The draft is loaded only after the user answers the prompt, so the test
                      ' polls for it instead of checking right away.
                      WaitFor(Function() Forms.FormContacMe.TextBoxBody.Text = "hello")
                      Assert.Contains("打开上次保存的草稿吗？", user.Texts)
                      ' With the folder back, the same click succeeds; the expected subject
                      ' carries no phone because this send does not go through Send.
                      Directory.CreateDirectory(Pickup)
                      Forms.FormContacMe.ButtonSent.PerformClick()
                      Assert.Equal({"support@mail.example|软件使用|hello"}, Mails())
                  End Using
              End Sub)
        ' The draft file is removed once a send succeeds.
        Assert.False(File.Exists(draft))
    End Sub

    <Fact>
    Public Sub DownFileSavesTheWholeFile()
        ' The 300000 bytes cycle through the values 0 to 250, so a dropped or shifted block of
        ' data would break the byte-by-byte comparison.
        Dim content As Byte() = Enumerable.Range(0, 300000).Select(Function(i) CByte(i Mod 251)).ToArray
        ' Random.Next excludes its upper bound, so the port falls between 20000 and 29999.
        Dim port As Integer = New Random().Next(20000, 30000)
        Using listener As New Net.HttpListener
            listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
            listener.Start()
            ' The server answers one request only and sets ContentLength64, which gives DownFile a
            ' total length to track progress against.
            Dim server As Task = Task.Run(Sub()
                                              Dim context As Net.HttpListenerContext = listener.GetContext()
                                              context.Response.ContentLength64 = content.Length
                                              context.Response.OutputStream.Write(content, 0, content.Length)
                                              context.Response.Close()
                                          End Sub)
            Dim target As String = Path.GetTempFileName
            RunUi(Sub()
                      Dim bar As New ProgressBar
                      Dim label As New Label
                      FormOrderPIC2013_Sync.DownFile("http://127.0.0.1:" & port & "/download/ralteNo.msi", target, bar, label)
                      Assert.False(bar.Visible)
                      ' When the download finishes, the progress bar is hidden and holds the full
                      ' byte count, 300000.
                      Assert.Equal(content.Length, bar.Value)
                  End Sub)
            ' Waiting on the server task means the response has been fully written before the file
            ' is compared.
            server.Wait()
            Assert.Equal(content, File.ReadAllBytes(target))
            File.Delete(target)
        End Using
    End Sub
End Class
