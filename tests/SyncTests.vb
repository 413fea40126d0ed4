' check_update, as ButtonSync runs it, on two fresh catalogs as local and remote database.
Public Class SyncTests
    ''' <summary>
    ''' xUnit builds a new class instance for each test, so each test gets its own empty pair of
    ''' catalogs and sees no rows from another test.
    ''' </summary>
    Private ReadOnly local As String = NewCatalog()
    Private ReadOnly remote As String = NewCatalog()

    ''' <summary>
    ''' Clicks the sync button, then pumps the UI thread until the status timer is off, which this
    ''' helper treats as the end of the run. The status label then holds the outcome text that the
    ''' tests check.
    ''' </summary>
    Private Function Sync(ByVal main As FormOrderPIC2013_Sync) As String
        main.ButtonSync.PerformClick()
        WaitFor(Function() Not main.TimerRefreshStatus.Enabled)
        Return main.LabelInfo.Text
    End Function

    <Fact>
    Public Sub SyncCopiesRemoteIntoLocal()
        Dim image As Byte() = {1, 2, 3, 4, 5}
        ' The assertion below looks the second category up by CategoryID 2, so the copied
        ' categories must keep their remote order and ids.
        Query(remote, "INSERT INTO Categories (CategoryName) VALUES (@p0)", "水果")
        Query(remote, "INSERT INTO Categories (CategoryName) VALUES (@p0)", "饮料")
        Query(remote, "INSERT INTO Customers (CompanyName, Phone, City, PriceType) VALUES (@p0, @p1, @p2, 2)", "Bar Pepe", "600100200", "Madrid")
        ' UpdateClient and UpdateEmployee are switched on below, so these Customers and Config
        ' rows are expected to arrive locally.
        Query(remote, "INSERT INTO Config (UserID, UserPW, OrderList) VALUES (@p0, @p1, 1)", "JEFE", "1")
        Query(remote, "INSERT INTO Config (UserID, UserPW, OrderList) VALUES (@p0, @p1, 1)", "Ana", "2")
        AddProduct(remote, "B1", "U1", "p1", "t1", 5, "新品", image)
        ' B2's new UserCode is still held locally by B4, which the remote no longer has.
        AddProduct(remote, "B2", "U4", "p2-new", "t2", 5, "改过")
        ' B3 differs only in stock, 7 remotely against 3 locally, and the remote 7 is expected to
        ' win.
        AddProduct(remote, "B3", "U3", "p3", "t3", 7)
        ' B5 keeps its Picture but has a new timestamp, and that is enough for the remote name to
        ' replace the local one.
        AddProduct(remote, "B5", "U5", "p5", "t5-new", 5, "资料改过")
        AddProduct(local, "B2", "U2", "p2-old", "t2", 5, "旧")
        AddProduct(local, "B3", "U3", "p3", "t3", 3)
        ' B4 exists only locally and must be gone after the sync, which also frees U4 for B2.
        AddProduct(local, "B4", "U4", "p4", "t4", 5)
        AddProduct(local, "B5", "U5", "p5", "t5", 5, "旧资料")
        RunUi(Sub()
                  ' The settings are reset before the first access to Forms.FormOrderPIC2013_Sync,
                  ' because that access creates the thread's default form, which reads them.
                  ResetSettings(local, remote)
                  Settings.UpdateClient = True
                  Settings.UpdateEmployee = True
                  Dim main As FormOrderPIC2013_Sync = Forms.FormOrderPIC2013_Sync
                  main.Show()
                  ' StartsWith is used because the label carries more text after the completion
                  ' prefix.
                  Assert.StartsWith("同步完成。", Sync(main))
                  Assert.Equal("饮料", Query(local, "SELECT CategoryName FROM Categories WHERE CategoryID = 2"))
                  Assert.Equal("600100200", Query(local, "SELECT Phone FROM Customers WHERE CompanyName = @p0", "Bar Pepe"))
                  Assert.True(Query(local, "SELECT OrderList FROM Config WHERE UserID = @p0", "Ana"))
                  Assert.Equal(image, CType(Query(local, "SELECT Image FROM Products WHERE BarCode = 'B1'"), Byte()))
                  Assert.Equal("改过", Query(local, "SELECT ProductName FROM Products WHERE BarCode = 'B2'"))
                  Assert.Equal(7.0, Query(local, "SELECT UnitsInStock FROM Products WHERE BarCode = 'B3'"))
                  Assert.Equal(0, CInt(Query(local, "SELECT count(*) FROM Products WHERE BarCode = 'B4'")))
                  Assert.Equal("资料改过", Query(local, "SELECT ProductName FROM Products WHERE BarCode = 'B5'"))
                  ' Exactly one log row, so the completion is logged once per run.
                  Assert.Equal(1, CInt(Query(local, "SELECT count(*) FROM Sys_log_All WHERE LogText = @p0", "同步完成")))
                  ' A second run with nothing changed must report that the data is already
                  ' current, so rows already in step are not counted as changes.
                  Assert.Equal("您的数据已经是最新！", Sync(main))
              End Sub)
    End Sub

    <Fact>
    Public Sub OfflineRemoteSendsWindowToTray()
        RunUi(Sub()
                  ' The remote points at a port where the test expects no server.
                  ' RemoteConnectTimeOut of 5 from ResetSettings bounds the wait.
                  ResetSettings(local, "Data Source=127.0.0.1,1;Initial Catalog=ds_shop;User ID=sa;Password=test")
                  Dim main As FormOrderPIC2013_Sync = Forms.FormOrderPIC2013_Sync
                  main.Show()
                  Assert.Equal("远程主机不在线", Sync(main))
                  ' An offline remote is expected to hide the window and show the tray icon
                  ' instead.
                  WaitFor(Function() main.NotifyIcon1.Visible)
                  Assert.False(main.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub RemoteAtVersion22IsUpgraded()
        ' Dropping timestamp and setting the TaxType 5 row to 21 give a remote below version 22.
        Query(remote, "ALTER TABLE Products DROP COLUMN timestamp")
        Query(remote, "UPDATE String SET LanguageName = '21' WHERE TaxType = 5")
        Query(remote, "INSERT INTO Products (BarCode, UserCode, ProductName, UnitPrice, QuantityPerUnit, QuantityPerUnit2nd) VALUES ('B1', 'U1', @p0, 1, 1, 1)", "商品")
        RunUi(Sub()
                  ResetSettings(local, remote)
                  Dim main As FormOrderPIC2013_Sync = Forms.FormOrderPIC2013_Sync
                  main.Show()
                  ' Below version 22 nothing adds the timestamp column: the product list can't be read, and the sync stops.
                  Assert.Equal("商品检查更新失败", Sync(main))
                  ' The button is back at its idle caption after the failed run, so a second sync
                  ' can start.
                  Assert.Equal("同步数据", main.ButtonSync.Text)
                  ' At 22 the upgrade runs, and the retried sync completes.
                  Query(remote, "UPDATE String SET LanguageName = '22' WHERE TaxType = 5")
                  Assert.StartsWith("同步完成。", Sync(main))
              End Sub)
        Assert.Equal("24", Query(remote, "SELECT LanguageName FROM String WHERE TaxType = 5"))
        ' Existing rows get "old" in the added column, and that value reaches the local copy too.
        Assert.Equal("old", Query(remote, "SELECT timestamp FROM Products WHERE BarCode = 'B1'"))
        Assert.Equal("old", Query(local, "SELECT timestamp FROM Products WHERE BarCode = 'B1'"))
    End Sub

    <Fact>
    Public Sub StopDuringSyncInterruptsIt()
        ' Fifty products give the sync enough work that the stop click lands while it is still
        ' running.
        For i As Integer = 1 To 50
            AddProduct(remote, "B" & i, "U" & i, "p", "t", 5)
        Next
        RunUi(Sub()
                  ResetSettings(local, remote)
                  Dim main As FormOrderPIC2013_Sync = Forms.FormOrderPIC2013_Sync
                  main.Show()
                  Using user As New User()
                      user.OnTick = Sub()
                                        ' The button shows the stop caption only while a sync
                                        ' runs, so clicking it on a tick interrupts the run.
                                        If main.ButtonSync.Text = "停止" Then main.ButtonSync.PerformClick()
                                    End Sub
                      Sync(main)
                      Assert.Equal({"同步被中断"}, user.Texts.ToArray)
                  End Using
                  Assert.Equal("同步数据", main.ButtonSync.Text)
              End Sub)
        ' Fewer than 50 local products proves the copy was cut short.
        Assert.InRange(CInt(Query(local, "SELECT count(*) FROM Products")), 0, 49)
        Assert.Equal(1, CInt(Query(local, "SELECT count(*) FROM Sys_log_All WHERE LogText = @p0", "同步被中断")))
    End Sub
End Class
