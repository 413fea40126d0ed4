Imports System.IO

' The main window as a user starts and drives it.
Public Class MainWindowTests
    <Fact>
    Public Sub StartShowsBuildDateAndCountdown()
        RunUi(Sub()
                  ResetSettings(NewCatalog(), NewCatalog())
                  Dim main As FormOrderPIC2013_Sync = Forms.FormOrderPIC2013_Sync
                  main.Show()
                  Dim exe As String = GetType(FormOrderPIC2013_Sync).Assembly.Location
                  ' The label shows the executable's last write time as month and day, so a build
                  ' on 7 March gives "0307".
                  Assert.Equal(File.GetLastWriteTime(exe).ToString("MMdd"), main.LinkLabel2.Text)
                  Assert.StartsWith("下次执行：", main.Text)
                  ' The countdown ticks once a second and updates the window title each time.
                  Assert.True(main.TimerRepeat.Enabled)
                  Assert.Equal(1000, main.TimerRepeat.Interval)
              End Sub)
    End Sub

    <Fact>
    Public Sub StartWithoutRemoteAsksForIt()
        RunUi(Sub()
                  ' An empty remote connection string stops the form from starting: it shows
                  ' exactly one error message and leaves the timer off.
                  ResetSettings(NewCatalog(), "")
                  Using user As New User()
                      Forms.FormOrderPIC2013_Sync.Show()
                      Assert.Equal({"Server configuracion error.远程主机未设置"}, user.Texts.ToArray)
                  End Using
                  Assert.False(Forms.FormOrderPIC2013_Sync.TimerRepeat.Enabled)
              End Sub)
    End Sub

    <Fact>
    Public Sub StartUpgradesLocalDatabaseWithoutVersionRow()
        RunUi(Sub()
                  Dim local As String = NewCatalog()
                  ResetSettings(local, NewCatalog())
                  ' Deleting every String row removes the version row, so opening the form has to
                  ' insert it again.
                  Query(local, "DELETE FROM String")
                  Forms.FormOrderPIC2013_Sync.Show()
                  ' After the upgrade, the row with TaxType 5 holds "19".
                  Assert.Equal("19", Query(local, "SELECT LanguageName FROM String WHERE TaxType = 5"))
              End Sub)
    End Sub

    <Fact>
    Public Sub ClosingGoesToTrayAndClickBringsBack()
        RunUi(Sub()
                  ResetSettings(NewCatalog(), NewCatalog())
                  Dim main As FormOrderPIC2013_Sync = Forms.FormOrderPIC2013_Sync
                  main.Show()
                  ' Close does not close the window: it hides the form and puts the tray icon in
                  ' its place.
                  main.Close()
                  Assert.False(main.Visible)
                  Assert.True(main.NotifyIcon1.Visible)
                  ' OnMouseClick is protected, so the test calls it through Raise to simulate a
                  ' left click on the tray icon.
                  Raise(main.NotifyIcon1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                  Assert.True(main.Visible)
                  Assert.False(main.NotifyIcon1.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub ClearButtonEmptiesLocalProducts()
        RunUi(Sub()
                  Dim local As String = NewCatalog()
                  ResetSettings(local, NewCatalog())
                  AddProduct(local, "B1", "U1", "p", "t", 1)
                  Using user As New User()
                      Forms.FormOrderPIC2013_Sync.Show()
                      ' Button1 deletes all local products and reports one message; the count
                      ' query below confirms the table is empty.
                      Forms.FormOrderPIC2013_Sync.Button1.PerformClick()
                      Assert.Equal({"清空数据完成"}, user.Texts.ToArray)
                  End Using
                  Assert.Equal(0, CInt(Query(local, "SELECT count(*) FROM Products")))
              End Sub)
    End Sub

    ' With Debug the countdown presses ButtonSync by itself; this remote has no products.
    <Fact>
    Public Sub ScheduledSyncRunsByItself()
        RunUi(Sub()
                  Dim local As String = NewCatalog()
                  ResetSettings(local, NewCatalog())
                  ' With Debug on, the countdown presses ButtonSync itself, so the test only waits
                  ' for the result.
                  Settings.Debug = True
                  Dim main As FormOrderPIC2013_Sync = Forms.FormOrderPIC2013_Sync
                  main.Show()
                  WaitFor(Function() main.LabelInfo.Text = "源数据为空")
                  ' The sync writes exactly one "开始更新" log row, even though it stops early because
                  ' the source is empty.
                  Assert.Equal(1, CInt(Query(local, "SELECT count(*) FROM Sys_log_All WHERE LogText = @p0", "开始更新")))
                  ' When the sync ends, the button gets its original caption back.
                  Assert.Equal("同步数据", main.ButtonSync.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub SettingsDialogSavesRemoteAndRestartsCountdown()
        RunUi(Sub()
                  ResetSettings(NewCatalog(), "")
                  Dim remote As String = NewCatalog()
                  Using user As New User()
                      Dim main As FormOrderPIC2013_Sync = Forms.FormOrderPIC2013_Sync
                      main.Show()
                      Dim contactShown As Boolean = False
                      ' The dialog is driven from User's tick, because ClickLink does not return
                      ' until the dialog is done.
                      user.OnTick = Sub()
                                        Dim dialog As FormConfig = Application.OpenForms.OfType(Of FormConfig).FirstOrDefault
                                        If dialog Is Nothing OrElse Not dialog.Visible Then Exit Sub
                                        ' Clearing OnTick first makes these steps run only once,
                                        ' on the first tick that finds the dialog visible.
                                        user.OnTick = Nothing
                                        dialog.ButtonContact.PerformClick()
                                        contactShown = Forms.FormContacMe.Visible
                                        Forms.FormContacMe.Close()
                                        dialog.TextBoxCusConnectionString.Text = remote
                                        ' Saving stores the remote connection string and restarts
                                        ' the countdown that the missing remote had stopped at
                                        ' startup.
                                        dialog.ButtonSave.PerformClick()
                                    End Sub
                      ClickLink(main.LinkLabel1)
                      Assert.True(contactShown)
                      Assert.Equal(remote, Settings.CusConnectionString)
                      Assert.StartsWith("下次执行：", main.Text)
                      Assert.True(main.TimerRepeat.Enabled)
                      Assert.Equal(1000, main.TimerRepeat.Interval)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub LogViewerListsTheSyncLog()
        RunUi(Sub()
                  Dim local As String = NewCatalog()
                  ResetSettings(local, NewCatalog())
                  Dim main As FormOrderPIC2013_Sync = Forms.FormOrderPIC2013_Sync
                  main.Show()
                  ' Syncing first makes sure the log table has rows for the viewer to show.
                  main.ButtonSync.PerformClick()
                  ClickLink(main.LinkLabel2)
                  Dim grid As DataGridView = Forms.FormSysLog_Viewer.DataGridView1
                  ' The grid shows every row of Sys_log_All, and the first row is the product
                  ' update check.
                  Assert.Equal(CInt(Query(local, "SELECT count(*) FROM Sys_log_All")), grid.Rows.Count)
                  Assert.Equal("商品检查更新", grid.Rows(0).Cells("LogText").Value)
              End Sub)
    End Sub

    <Fact>
    Public Sub CombosFillFromLocalDatabase()
        RunUi(Sub()
                  Dim local As String = NewCatalog()
                  ResetSettings(local, NewCatalog())
                  ' Each table gets a single row, so each combo has exactly one item to show once
                  ' it is filled.
                  Query(local, "INSERT INTO Categories (CategoryName) VALUES (@p0)", "水果")
                  Query(local, "INSERT INTO Customers (CompanyName) VALUES (@p0)", "Bar Pepe")
                  Query(local, "INSERT INTO Config (UserID) VALUES (@p0)", "Ana")
                  Dim main As FormOrderPIC2013_Sync = Forms.FormOrderPIC2013_Sync
                  main.Show()
                  ' The combos fill from the local database when they are clicked, so each one is
                  ' opened before its text is checked.
                  ClickCombo(main.CategoryIDComboBox)
                  ClickCombo(main.ComboBox1)
                  ClickCombo(main.ComboBox2)
                  Assert.Equal("水果", main.CategoryIDComboBox.Text)
                  Assert.Equal("Bar Pepe", main.ComboBox1.Text)
                  Assert.Equal("Ana", main.ComboBox2.Text)
              End Sub)
    End Sub
End Class
