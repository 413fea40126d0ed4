''' <summary>
''' Keeps a local product database in step with a remote SQL Server database on a timer or on
''' demand, and hides in the tray instead of closing. When the countdown ends, TimerRepeat clicks
''' ButtonSync, which calls check_update. check_update copies categories, customers and staff, then
''' compares products by barcode and inserts, updates or deletes local rows. Progress goes through
''' the shared UpdateProductVal, UpdateProductMax and UpdateProductInfo values, which
''' TimerRefreshStatus shows on screen; -10 means the run has ended. The button's own text serves as
''' the "running" flag that the tick, exit and click handlers check, and StopProcess asks the loops
''' to stop at their next check.
''' </summary>
Public Class FormOrderPIC2013_Sync
    ''' <summary>
    ''' Seconds left until the next automatic run. TimerRepeat_Tick counts it down while no sync is
    ''' running and resets it to totalTime2 when it reaches zero.
    ''' </summary>
    Dim totalTime As Long
    ''' <summary>
    ''' Full countdown length in seconds: 15 in debug mode, otherwise SyncTimes minutes times 60, so
    ''' a SyncTimes of 5 gives 300.
    ''' </summary>
    Dim totalTime2 As Long
    ''' <summary>
    ''' Number of products the comparison pass marks for update. After the write pass it is replaced
    ''' by the number of updates that succeeded, Update_Recores.
    ''' </summary>
    Dim Update_RecoresTotal As Integer = 0
    ''' <summary>
    ''' Number of remote products with no matching local barcode, which are counted during
    ''' comparison as rows to insert.
    ''' </summary>
    Dim Add_RecoresTotal As Integer = 0
    ''' <summary>
    ''' Number of products whose data was unchanged but whose local stock was rewritten to the
    ''' remote value during comparison.
    ''' </summary>
    Dim UpdateStock_Recores As Integer = 0
    ''' <summary>
    ''' Number of local products deleted because no remote product claimed them.
    ''' </summary>
    Dim delProductVal As Integer = 0
    Dim Update_Recores As Integer = 0
    Dim Add_Recores As Integer = 0
    ''' <summary>
    ''' Zeroed at the start of each product sync.
    ''' </summary>
    Dim intCounter As Integer = 0
    ''' <summary>
    ''' Zeroed at the start of each product sync.
    ''' </summary>
    Dim DownLoadSucessPicCount As Integer = 0
    ''' <summary>
    ''' Count of products queued for insert or update, taken just before the write pass.
    ''' </summary>
    Dim ProwCount As Integer = 0
    ''' <summary>
    ''' Escaped UserCode of the last product read from the remote database during the write pass.
    ''' </summary>
    Dim UserCodeText As String = ""
    Dim StockText As String = ""
    ''' <summary>
    ''' Read once when the form is created, so a later settings change does not alter this field.
    ''' When true, unchanged products get a stock-only update and are skipped in the write pass.
    ''' </summary>
    Dim SwitchFillbyStock As Boolean = My.Settings.SwitchFillbyStock
    Private Sub FormOrderPIC2013_Sync_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close keeps the process and its timers alive, so closing the window only
        ' sends it to the tray. TimerClose's Me.Close also ends up here.
        e.Cancel = True
        Me.Visible = False
        NotifyIcon1.Visible = True
        NotifyIcon1.BalloonTipText = "最小化"
    End Sub
    Private Sub FormOrderPIC2013_Sync_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The culture is fixed to zh-CN before anything else runs, so the time strings shown in
        ' the title use that culture's format.
        My.Application.ChangeCulture("zh-CN")
        ' The local schema version is kept as text in the String row with TaxType 5.
        ' updatedatabase runs until that text no longer sorts below "19". The comparison is of
        ' strings, character by character, so "18" loops once more.
        While SQL_quiry1("SELECT   LanguageName  FROM  String  WHERE   (TaxType = 5)", True) < "19"
            updatedatabase()
        End While

        ' Shows the month and day of the executable's last write time, each padded to two digits,
        ' giving a four-digit label.
        LinkLabel2.Text = My.Computer.FileSystem.GetFileInfo(AppPath & "\" & AppName).LastWriteTime.Month.ToString.PadLeft(2, "0") + My.Computer.FileSystem.GetFileInfo(AppPath & "\" & AppName).LastWriteTime.Day.ToString.PadLeft(2, "0")

        If My.Settings.Debug Then
            ' Debug mode shortens both the tick and the countdown so a sync starts about 15 ticks
            ' after load.
            TimerRepeat.Interval = 500
            totalTime2 = 15
        Else
            totalTime2 = Convert.ToInt64(My.Settings.SyncTimes) * 60
        End If
        ' Without a remote connection string the countdown is never started, so no automatic sync
        ' can run. A manual click can still call check_update.
        If My.Settings.CusConnectionString.Length = 0 Then
            MsgBox("Server configuracion error.远程主机未设置")
            TimerRepeat.Enabled = False
            Exit Sub
        End If
        ' The countdown starts full, and the title shows the clock time at which the first run is
        ' due.
        totalTime = totalTime2
        Dim sumTime As String = (Now.AddSeconds(totalTime)).ToLongTimeString
        Me.Text = "下次执行：" & sumTime
        TimerRepeat.Enabled = True
        NotifyIcon1.Text = "RennonoSync 中讯数据同步中心 " & Me.Text
    End Sub

    ''' <summary>
    ''' Runs one complete sync pass on the UI thread, in this order: trim the log, check the remote
    ''' connection, then categories, customers, staff, product comparison, product writes and
    ''' deletion of orphaned local products. Application.DoEvents calls throughout let the status
    ''' timer and the stop button work during the run. Most steps catch their own errors and log
    ''' them with Set_log_sale, so a failed category or customer step does not stop the product
    ''' step. A failure while reading products ends the run with UpdateProductVal = -10.
    ''' </summary>
    Sub check_update()
        Try
            Dim logNum As Integer = SQL_quiry1("select count(ID) as ctotal from Sys_log_All", True)
            System.Diagnostics.Debug.Print("咯格行数:" & logNum)
            ' The log table is emptied completely once it passes 5000 rows. Any error here is
            ' ignored so that logging trouble never blocks a sync.
            If logNum > 5000 Then
                SQL_quiry1("delete Sys_log_All", False)
            End If
        Catch ex As Exception

        End Try
        Set_log_sale("0", "开始更新", 1)
        Try
            UpdateProductVal = 0
            If My.Settings.Language = "es-ES" Then
                UpdateProductInfo = "Buscar actualizaciones"
            Else
                UpdateProductInfo = "检查更新"
            End If
            Application.DoEvents()
            ' The button's text works as the running flag. If it already shows the stop label this
            ' call only sets StopProcess; otherwise it resets the flag before the label is
            ' switched below.
            If My.Settings.Language = "es-ES" Then
                If ButtonSync.Text = "STOP" Then
                    StopProcess = True
                Else
                    StopProcess = False
                    ButtonSync.Text = "Actualizar"
                End If
            Else
                If ButtonSync.Text = "停止" Then
                    StopProcess = True
                Else
                    StopProcess = False
                    ButtonSync.Text = "同步数据"
                End If
            End If
            If My.Settings.Language = "es-ES" Then
                ButtonSync.Text = "STOP"
            Else
                ButtonSync.Text = "停止"
            End If
            '=============== 检查远端连接
            Dim con1 As String
            ' exp_sql_ConnectionString returns the connection string used for every remote query
            ' below. A result of "F" is treated as an unreachable host.
            con1 = exp_sql_ConnectionString(My.Settings.CusConnectionString, "")
            If con1 = "F" Then
                If My.Settings.Language = "es-ES" Then
                    UpdateProductInfo = "host remoto no esta en linea"
                Else
                    UpdateProductInfo = "远程主机不在线"
                End If
                ' -10 tells TimerRefreshStatus_Tick the run has ended. TimerClose then calls
                ' Me.Close, which FormClosing turns into hiding the window.
                UpdateProductVal = -10
                TimerClose.Enabled = True
                Set_log_sale("0", "远程主机不在线", 1.5)
                Exit Sub
            End If
            ' Builds "in stock/total" product counts, such as "120/300", for the remote and local
            ' databases. They are logged at the end for comparison.
            Dim countPC As String = SQL_quiry(con1, "SELECT count(*) FROM Products where UnitsInStock>0", True) & "/" & SQL_quiry(con1, "SELECT count(*) FROM Products", True)
            Dim countPCLocal As String = SQL_quiry1("SELECT count(*) FROM Products where UnitsInStock>0", True) & "/" & SQL_quiry1("SELECT count(*) FROM Products", True)
            '=============== 同步 类别
            Try
                UpdateProductVal = 0
                UpdateProductInfo = "同步类别"
                Debug.Print("同步类别 " & Now.ToString)
                Set_log_sale("0", "同步类别", 2)
                ' The highest remote CategoryID decides how many local placeholder rows are
                ' created, so that local IDs line up with remote IDs.
                Dim maxCategoryID As Integer = SQL_quiry(con1, "select max(CategoryID) From Categories", True)
                UpdateProductMax = maxCategoryID
                Dim sqlstring_Categories As String = "SELECT   CategoryName, CategoryID  FROM  Categories Order by CategoryID"
                Dim sqlconnection_Categories As New System.Data.SqlClient.SqlConnection(con1)
                sqlconnection_Categories.Open()
                Dim sqlcommand_Categories As New System.Data.SqlClient.SqlCommand(sqlstring_Categories, sqlconnection_Categories)
                Dim sqlreader_Categories As System.Data.SqlClient.SqlDataReader
                ' The remote reader is opened before the local table is cleared. Its rows are only
                ' used to build UPDATE statements after the placeholders exist.
                sqlreader_Categories = sqlcommand_Categories.ExecuteReader
                SQL_quiry1("DELETE FROM Categories", False)
                ' Reseeding to 0 after the delete makes the placeholder inserts receive identities
                ' from 1 upward. For example, a remote maximum of 5 yields local IDs 1 to 5, each
                ' named DELETE0 to DELETE4.
                SQL_quiry1("DBCC   CHECKIDENT   (Categories,   RESEED,   0)", False)
                Dim sqlstring_Categories_Batch As String = ""
                ' All placeholder inserts are joined into one batch and sent in a single call
                ' instead of one round trip per row.
                For i As Integer = 0 To maxCategoryID - 1
                    sqlstring_Categories_Batch = sqlstring_Categories_Batch & "INSERT INTO [Categories] (CategoryName)  values ('" + "DELETE" + i.ToString + "');" + vbNewLine
                Next
                SQL_quiry1(sqlstring_Categories_Batch, True)
                UpdateProductMax = maxCategoryID
                UpdateProductVal = 0
                sqlstring_Categories_Batch = ""
                ' Each remote category renames the placeholder with the same ID. IDs absent on the
                ' remote side keep their placeholder name, so the numbering stays continuous.
                While sqlreader_Categories.Read()
                    If Not sqlreader_Categories.IsDBNull(1) Then

                        UpdateProductVal = UpdateProductVal + 1

                        ' Single quotes in names are doubled because the value is placed inside an
                        ' N'...' literal.
                        sqlstring_Categories_Batch = sqlstring_Categories_Batch + "UPDATE  Categories  SET CategoryName = N'" + sqlreader_Categories.GetString(0).Replace("'", "''") + "' WHERE  (CategoryID = '" + sqlreader_Categories.GetInt32(1).ToString + "');" + vbNewLine
                        ' Progress is set to the category ID itself, which cannot exceed
                        ' UpdateProductMax, the remote maximum ID.
                        UpdateProductVal = sqlreader_Categories.GetInt32(1)
                    End If
                End While
                sqlconnection_Categories.Close()
                SQL_quiry1(sqlstring_Categories_Batch, True)
            Catch ex As Exception
                If My.Settings.Language = "es-ES" Then
                    UpdateProductInfo = "sync catalogo error"
                Else
                    UpdateProductInfo = "同步类别 error"
                End If
                Set_log_sale("0", "同步类别ERR: " & ex.Message, 2.5)
            End Try

            Application.DoEvents()
            '=============== 同步客户
            Try
                If My.Settings.UpdateClient Then
                    UpdateProductVal = 0
                    UpdateProductInfo = "同步客户"
                    Debug.Print("同步客户 " & Now.ToString)
                    Set_log_sale("0", "同步客户", 3)
                    Dim reader_Customer As SqlClient.SqlDataReader
                    Dim sqlstring_Customer As String
                    Dim sqlconnection_Customer As New System.Data.SqlClient.SqlConnection(con1)
                    sqlstring_Customer = "SELECT CompanyName,Phone,ContactName,Address,AddressNumber,City,Region,PostalCode,PriceType ,Discount,EmployeeID,CustomerID FROM Customers"
                    sqlconnection_Customer.Open()
                    Dim sqlcommand_Customer As New System.Data.SqlClient.SqlCommand(sqlstring_Customer, sqlconnection_Customer)
                    reader_Customer = sqlcommand_Customer.ExecuteReader

                    UpdateProductMax = SQL_quiry(con1, "select count(*) From Customers", True)
                    UpdateProductVal = 0
                    ' Order links to customers are cleared first, so no order still refers to a
                    ' customer row that is about to be deleted.
                    SQL_quiry1("UPDATE  Orders  SET   CustomerID = null", False)
                    Try
                        ' Customer 1 is always kept as a default. If it is missing, the table is
                        ' emptied, reseeded and given one new row, which then takes ID 1.
                        If SQL_quiry1("SELECT CustomerID FROM Customers WHERE  (CustomerID = 1)", True) = "" Then
                            SQL_quiry1("DELETE FROM Customers", False)
                            SQL_quiry1("DBCC   CHECKIDENT   (Customers,   RESEED,   0)", False)
                            SQL_quiry1("INSERT INTO [Customers] (CompanyName,ContactName)     VALUES('Cliente1','Cliente1')", False)
                        End If
                    Catch ex As Exception
                    End Try
                    ' Every other local customer is removed and the identity is reseeded to 1, so
                    ' the copied remote customers are numbered from 2 upward.
                    SQL_quiry1("DELETE FROM Customers   WHERE  (CustomerID <> 1)", False)
                    SQL_quiry1("DBCC   CHECKIDENT   (Customers,   RESEED,   1)", False)
                    Dim sqlstring_Customer_Update As String = ""
                    While reader_Customer.Read()
                        UpdateProductVal = UpdateProductVal + 1
                        ' Only rows with both a company name and a CustomerID are copied. Each
                        ' optional field below has its own Try, so one bad column falls back to
                        ' its default without losing the row.
                        If Not reader_Customer.IsDBNull(0) And Not reader_Customer.IsDBNull(11) Then
                            '防止ID=0的情况，否则用户无法创建
                            Dim EndSplit As String = vbTab
                            Dim EndSplit2 As String = vbNewLine
                            Dim CompanyName As String = ""
                            Dim Phone As String = ""
                            Dim ContactName As String = ""
                            Dim Address As String = ""
                            Dim AddressNumber As String = ""
                            Dim City As String = ""
                            Dim Region As String = ""
                            Dim PriceType As Integer = 1
                            Dim Discount As Integer = 0
                            Dim Apostrophes As String = """"
                            Dim CustomerID As Integer = 0
                            Dim EmployeeID As Integer = 0
                            ' Double quotes are removed, then CR, LF and tab characters are
                            ' trimmed from both ends of the company name.
                            CompanyName = reader_Customer.GetString(0).Replace(Apostrophes, "")
                            CompanyName = CompanyName.Trim(EndSplit2.ToCharArray)
                            CompanyName = CompanyName.Trim(EndSplit.ToCharArray)
                            Try
                                If Not reader_Customer.IsDBNull(1) Then Phone = reader_Customer.GetString(1).Replace(Apostrophes, "")
                                Phone = Phone.Trim(EndSplit2.ToCharArray)
                                Phone = Phone.Trim(EndSplit.ToCharArray)
                                If Phone Is Nothing Then
                                    Phone = " "
                                End If
                            Catch ex As Exception
                                Phone = " "
                            End Try
                            Try
                                If Not reader_Customer.IsDBNull(2) Then ContactName = reader_Customer.GetString(2).Replace(Apostrophes, "")
                                ContactName = ContactName.Trim(EndSplit2.ToCharArray)
                                ContactName = ContactName.Trim(EndSplit.ToCharArray)
                            Catch ex As Exception
                            End Try
                            Try
                                If Not reader_Customer.IsDBNull(3) Then Address = reader_Customer.GetString(3)
                                If Not reader_Customer.IsDBNull(4) Then Address = Address & " " & reader_Customer.GetString(4)
                                ' Address is built from the address and address-number columns
                                ' joined by a space, then cut to 255 characters.
                                If Address.Length > 255 Then Address = Address.Substring(0, 255)
                                If Address Is Nothing Then
                                    Address = " "
                                End If
                            Catch ex As Exception
                                Address = " "
                            End Try
                            Try
                                If Not reader_Customer.IsDBNull(5) Then AddressNumber = reader_Customer.GetString(5)
                                ' Cut to 50 characters before use.
                                If AddressNumber.Length > 50 Then AddressNumber = AddressNumber.Substring(0, 50)
                                If AddressNumber Is Nothing Then
                                    AddressNumber = " "
                                End If
                            Catch ex As Exception
                                AddressNumber = " "
                            End Try
                            Try
                                If Not reader_Customer.IsDBNull(6) Then City = reader_Customer.GetString(6)
                                ' Cut to 50 characters before use.
                                If City.Length > 50 Then City = City.Substring(0, 50)
                                If City Is Nothing Then
                                    City = " "
                                End If
                            Catch ex As Exception
                                City = " "
                            End Try
                            Try
                                If Not reader_Customer.IsDBNull(7) Then Region = reader_Customer.GetString(7)
                                If Region Is Nothing Then
                                    Region = " "
                                End If
                            Catch ex As Exception
                                Region = " "
                            End Try
                            Try
                                If Not reader_Customer.IsDBNull(8) Then PriceType = (reader_Customer.GetInt32(8))
                            Catch ex As Exception
                            End Try
                            Try
                                If Not reader_Customer.IsDBNull(9) Then Discount = (reader_Customer.GetInt32(9))
                            Catch ex As Exception
                                Discount = 0
                            End Try
                            Try
                                If Not reader_Customer.IsDBNull(10) Then EmployeeID = reader_Customer.GetInt32(10)
                            Catch ex As Exception
                            End Try
                            Try
                                If Not reader_Customer.IsDBNull(11) Then CustomerID = (reader_Customer.GetInt32(11))
                            Catch ex As Exception
                            End Try
                            Try
                                ' A CustomerID of 0 means column 11 could not be read, and such
                                ' rows are not inserted.
                                If CustomerID = 0 Then
                                    Exit Try
                                End If
                                ' The remote CustomerID is stored in VIPID while the local row
                                ' receives a new identity. Text values are escaped by doubling
                                ' single quotes, and numeric values are quoted as strings.
                                sqlstring_Customer_Update = " INSERT INTO [Customers] ([CompanyName] ,[ContactName],[Address] ,[City] ,[Region]  ,[PostalCode]  ,[Phone]  ,[EmployeeID] ,[Discount],[PriceType],[VIPID])     VALUES( N'" & _
                                 CompanyName.Replace("'", "''") & "',N'" & ContactName.Replace("'", "''") & "',N'" & Address.Replace("'", "''") & "',N'" & AddressNumber.Replace("'", "''") & "',N'" & City.Replace("'", "''") & "',N'" & Region.Replace("'", "''") & "',N'" & Phone.Replace("'", "''") & "','" & EmployeeID & "','" & Discount & "','" & PriceType & "','" & CustomerID & "');" & vbNewLine
                                SQL_quiry1(sqlstring_Customer_Update, True)
                                Application.DoEvents()
                            Catch ex As Exception
                            End Try
                        End If
                    End While
                    sqlconnection_Customer.Close()
                End If
            Catch ex As Exception
                If My.Settings.Language = "es-ES" Then
                    UpdateProductInfo = "sync clientes error"
                Else
                    UpdateProductInfo = "同步客户失败"
                End If
                Set_log_sale("0", "同步客户失败ERR: " & ex.Message, 3.5)
            End Try
            Try
                Debug.Print("同步店员 " & Now.ToString)
                If My.Settings.UpdateEmployee Then
                    UpdateProductVal = 0
                    UpdateProductInfo = "同步销售员"
                    Set_log_sale("0", "同步销售员", 3)

                    ' The remote Config row count becomes the progress maximum for the staff step.
                    UpdateProductMax = SQL_quiry(con1, "select count(*) From Config", True)

                    Dim sqlconnection_Config As New System.Data.SqlClient.SqlConnection(con1)
                    Dim reader_Config As SqlClient.SqlDataReader
                    Dim sqlstring_Config As String = "SELECT   EmployeeID, UserID, UserPW, Language, OrderList, Config, ReportDay, ReportMonth, ReportHide, DelDB, EditProduct, EditCustomer, CustomerPay  FROM Config"
                    sqlconnection_Config.Open()
                    Dim sqlcommand_Config As New System.Data.SqlClient.SqlCommand(sqlstring_Config, sqlconnection_Config)
                    reader_Config = sqlcommand_Config.ExecuteReader

                    UpdateProductVal = 0
                    ' Employee links on orders are cleared before staff rows are deleted, matching
                    ' the customer step.
                    SQL_quiry1("UPDATE  Orders  SET  EmployeeID = null", False)
                    Try
                        ' Config row 1 is always kept. If it is missing, the table is reset and a
                        ' single default user is created as ID 1.
                        If SQL_quiry1("SELECT EmployeeID FROM Config WHERE  (EmployeeID = 1)", True) = "" Then
                            SQL_quiry1("DELETE FROM Config", False)
                            SQL_quiry1("DBCC   CHECKIDENT   (Config,   RESEED,   0)", False)
                            SQL_quiry1("INSERT INTO [Config] (UserID)     VALUES('JEFE1')", False)
                        End If
                    Catch ex As Exception
                    End Try
                    ' All other local staff rows are removed, and the reseed makes new rows
                    ' continue after ID 1.
                    SQL_quiry1("DELETE FROM Config WHERE  (EmployeeID <> 1)", False)
                    SQL_quiry1("DBCC   CHECKIDENT   (Config,   RESEED,   1)", False)
                    While reader_Config.Read()
                        UpdateProductVal = UpdateProductVal + 1
                        ' Only rows with both an EmployeeID and a UserID are copied. Permission
                        ' flags default to False when missing or unreadable.
                        If Not reader_Config.IsDBNull(0) And Not reader_Config.IsDBNull(1) Then
                            '防止ID=1的情况，否则用户无法创建
                            Dim EndSplit As String = vbTab
                            Dim EndSplit2 As String = vbNewLine
                            Dim EmployeeID As Integer = 0
                            Dim UserID As String = ""
                            Dim UserPW As String = ""
                            Dim Language As String = ""
                            Dim OrderList As Boolean = False
                            Dim Config As Boolean = False
                            Dim ReportDay As Boolean = False
                            Dim ReportMonth As Boolean = False
                            Dim DelDB As Boolean = False
                            Try
                                If Not reader_Config.IsDBNull(0) Then
                                    EmployeeID = reader_Config.GetInt32(0)
                                End If
                            Catch ex As Exception
                                EmployeeID = CInt("")
                            End Try
                            Try
                                If Not reader_Config.IsDBNull(1) Then UserID = reader_Config.GetString(1)
                            Catch ex As Exception
                                UserID = " "
                            End Try
                            Try
                                If Not reader_Config.IsDBNull(2) Then UserPW = reader_Config.GetString(2)
                            Catch ex As Exception
                                UserPW = " "
                            End Try
                            Try
                                If Not reader_Config.IsDBNull(3) Then
                                    Language = reader_Config.GetString(3)
                                End If
                            Catch ex As Exception
                                Language = " "
                            End Try
                            Try
                                If Not reader_Config.IsDBNull(4) Then
                                    OrderList = reader_Config.GetBoolean(4)
                                End If
                            Catch ex As Exception
                            End Try
                            Try
                                If Not reader_Config.IsDBNull(5) Then
                                    Config = reader_Config.GetBoolean(5)
                                End If
                            Catch ex As Exception
                            End Try
                            Try
                                If Not reader_Config.IsDBNull(6) Then
                                    ReportDay = reader_Config.GetBoolean(6)
                                End If
                            Catch ex As Exception
                            End Try
                            Try
                                If Not reader_Config.IsDBNull(7) Then
                                    ReportMonth = reader_Config.GetBoolean(7)
                                End If
                            Catch ex As Exception
                            End Try
                            Try
                                If Not reader_Config.IsDBNull(9) Then
                                    DelDB = reader_Config.GetBoolean(9)
                                End If
                            Catch ex As Exception
                            End Try
                            Try
                                ' The remote row with EmployeeID 1 is skipped because the local
                                ' row 1 kept above stands in its place.
                                If EmployeeID = 1 Then
                                    Exit Try
                                End If
                                ' Boolean flags are written as their string form inside quotes.
                                ' Only UserID, UserPW and Language are escaped, because only they
                                ' hold free text.
                                Dim sqlstring_Config_Update As String = " INSERT INTO [Config] (UserID, UserPW, Language,OrderList,Config,ReportDay,ReportMonth,DelDB)     VALUES(N'" & _
                                 UserID.Replace("'", "''") & "',N'" & UserPW.Replace("'", "''") & "',N'" & Language.Replace("'", "''") & "','" & OrderList & "','" & Config & "','" & ReportDay & "','" & ReportMonth & "','" & DelDB & "')"
                                SQL_quiry1(sqlstring_Config_Update, False)
                            Catch ex As Exception
                            End Try
                            Application.DoEvents()
                        End If
                    End While
                    sqlconnection_Config.Close()
                End If
            Catch ex As Exception
                If My.Settings.Language = "es-ES" Then
                    UpdateProductInfo = "sync clientes error"
                Else
                    UpdateProductInfo = "同步销售员失败"
                End If
                Set_log_sale("0", "同步销售员失败ERR: " & ex.Message, 3.5)
            End Try
            Application.DoEvents()
            If My.Settings.Language = "es-ES" Then
                UpdateProductInfo = "Buscar actualizaciones"
            Else
                UpdateProductInfo = "检查更新"
            End If
            Dim arrbarCode() As String = Nothing
            Dim arrImage() As String = Nothing
            Dim arrTimeStamp() As String = Nothing
            Dim arrStock() As String = Nothing
            Dim arrRemoteTimeStamp() As String = Nothing
            Dim arrbarCode_SQL() As String = Nothing
            Dim arrImaget_SQL() As String = Nothing
            Dim arrLocalTimeStamp() As String = Nothing
            Dim arrstock_SQL() As Integer = Nothing
            Dim countAll As Integer = 0
            Dim countAll_SQL As Integer = 0
            Update_RecoresTotal = 0
            Add_RecoresTotal = 0
            intCounter = 0
            DownLoadSucessPicCount = 0
            Update_Recores = 0
            Add_Recores = 0
            UpdateStock_Recores = 0
            delProductVal = 0
            Debug.Print("同步商品 " & Now.ToString)
            Try
                Set_log_sale("0", "商品检查更新", 4)
                countAll = SQL_quiry(con1, "select count(*) From Products", True)
                ' The remote schema version is read from the String row with TaxType 5, and the
                ' remote schema is upgraded before products are read.
                Dim LanguageName As String = SQL_quiry(con1, "SELECT   LanguageName  FROM  String  WHERE   (TaxType = 5)", True)

                ' For version 22, NULL pictures become 'old', a timestamp column is added and
                ' filled from Picture, and the version is set to 24. Version 23 does the same
                ' without the NULL fill, version 24 needs nothing, and any other version only
                ' fills NULL pictures.
                If LanguageName = "22" Then
                    '远端升级
                    SQL_quiry(con1, "update[Products] set Picture='old' where Picture is NULL", False)
                    SQL_quiry(con1, "alter table [Products] add timestamp [nvarchar](128) NULL", False)
                    SQL_quiry(con1, "update[Products] set timestamp=Picture", False)
                    SQL_quiry(con1, "Update String  set  LanguageName='24' WHERE   (TaxType = 5)", False)
                    Set_log_sale("0", "远端数据库升级", 4)

                ElseIf LanguageName = "23" Then
                    '远端升级
                    SQL_quiry(con1, "alter table [Products] add timestamp [nvarchar](128) NULL", False)
                    SQL_quiry(con1, "update[Products] set timestamp=Picture", False)
                    SQL_quiry(con1, "Update String  set  LanguageName='24' WHERE   (TaxType = 5)", False)
                    Set_log_sale("0", "远端数据库升级", 4)

                ElseIf LanguageName = "24" Then

                Else

                    If CInt(SQL_quiry(con1, "select count(*) from Products  where Picture is NULL", True)) > 0 Then
                        Set_log_sale("0", "远端数据库升级", 4)
                        SQL_quiry(con1, "update[Products] set Picture='old' where Picture is NULL", False)
                    End If

                End If

                ' ReDim takes an upper bound, so each array holds countAll + 1 slots, indexed 0 to
                ' countAll.
                ReDim arrbarCode(countAll)
                ReDim arrTimeStamp(countAll)
                ReDim arrStock(countAll)
                ReDim arrImage(countAll)
                ReDim arrRemoteTimeStamp(countAll)
                Dim conn1 As New System.Data.SqlClient.SqlConnection(con1)
                conn1.Open()
                ' Column 1 (Picture) goes into both arrTimeStamp and arrImage, and column 3
                ' (timestamp) goes into arrRemoteTimeStamp. arrTimeStamp is later overwritten with
                ' each product's sync marker.
                Dim cmd As New SqlClient.SqlCommand("select BarCode,Picture,UnitsInStock,timestamp From Products", conn1)
                Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                Dim rc As Integer = 0
                While rdr.Read()
                    If Not rdr.IsDBNull(0) Then
                        arrbarCode(rc) = rdr.GetString(0)
                    End If
                    If Not rdr.IsDBNull(1) Then
                        arrTimeStamp(rc) = rdr.GetString(1)
                    End If
                    If Not rdr.IsDBNull(2) Then
                        arrStock(rc) = rdr.GetDouble(2).ToString
                    End If
                    If Not rdr.IsDBNull(1) Then arrImage(rc) = rdr.GetString(1)
                    If Not rdr.IsDBNull(3) Then arrRemoteTimeStamp(rc) = rdr.GetString(3)
                    rc = rc + 1
                End While
                rdr.Close()
                conn1.Close()
                ' An empty remote product list ends the run here, before the comparison and the
                ' delete pass, so local products are not wiped.
                If rc = 0 Then
                    If My.Settings.Language = "es-ES" Then
                        UpdateProductInfo = "Datos remote es espacio"
                    Else
                        UpdateProductInfo = "源数据为空"
                    End If
                    UpdateProductVal = -10
                    Exit Sub
                End If
                UpdateProductInfo = "时间戳数据下载完毕"
                ' The local count is taken through My.Settings.ConnectionString directly. It sizes
                ' the local arrays the same way as the remote ones.
                countAll_SQL = SQL_quiry(My.Settings.ConnectionString, "select count(*) From Products", True)
                ReDim arrbarCode_SQL(countAll_SQL)
                ReDim arrImaget_SQL(countAll_SQL)
                ReDim arrLocalTimeStamp(countAll_SQL)
                ReDim arrstock_SQL(countAll_SQL)
                Dim conn2 As New System.Data.SqlClient.SqlConnection(My.Settings.ConnectionString)
                conn2.Open()
                Dim cmd2 As New SqlClient.SqlCommand("select BarCode,Picture,UnitsInStock,timestamp From Products", conn2)
                Dim rdr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()
                Dim rc2 As Integer = 0
                While rdr2.Read()
                    ' Local NULLs are stored as "xxx", the same value the remote side is
                    ' normalised to during comparison.
                    If Not rdr2.IsDBNull(0) Then
                        arrbarCode_SQL(rc2) = rdr2.GetString(0)
                    Else
                        arrbarCode_SQL(rc2) = "xxx"
                    End If
                    If Not rdr2.IsDBNull(1) Then
                        arrImaget_SQL(rc2) = rdr2.GetString(1)
                    Else
                        arrImaget_SQL(rc2) = "xxx"
                    End If
                    If Not rdr2.IsDBNull(3) Then
                        arrLocalTimeStamp(rc2) = rdr2.GetString(3)
                    Else
                        arrLocalTimeStamp(rc2) = "xxx"
                    End If
                    If Not rdr2.IsDBNull(2) Then
                        arrstock_SQL(rc2) = CInt(rdr2.GetDouble(2))
                    Else
                        arrstock_SQL(rc2) = 0
                    End If
                    rc2 = rc2 + 1
                End While
                rdr2.Close()
                conn2.Close()
            Catch ex As Exception
                If My.Settings.Language = "es-ES" Then
                    UpdateProductInfo = "Conexión al host remoto error"
                Else
                    UpdateProductInfo = "商品检查更新失败"
                End If

                Set_log_sale("0", "商品检查更新ERR: " & ex.Message, 4.5)
                UpdateProductVal = -10
                Exit Sub
            End Try
            Application.DoEvents()
            UpdateProductInfo = "数组生成完毕,对比"
            UpdateProductVal = 0
            ' The bar maximum is one more than the remote count, so the per-product increments
            ' never go past it.
            UpdateProductMax = countAll + 1
            ' For each remote product, the first unclaimed local row with the same barcode is
            ' searched for, which makes the pass O(remote × local). A match claims the local row
            ' by setting its picture slot to "有", so duplicate barcodes pair with different local
            ' rows.
            For n As Integer = 0 To countAll - 1
                If StopProcess Then
                    UpdateProductVal = -10
                    StopProcess = False
                    If My.Settings.Language = "es-ES" Then
                        ButtonSync.Text = "Actualizar"
                        MsgBox("Break!")
                    Else
                        ButtonSync.Text = "同步数据"
                        MsgBox("同步被中断")
                    End If
                    Set_log_sale("0", "同步被中断", 9999)
                    Exit Sub
                End If
                UpdateProductVal = UpdateProductVal + 1
                Dim foundLocal As Boolean = False
                ' Without local rows every remote product stays unmatched and is marked for
                ' insertion.
                If countAll_SQL > 0 Then
                    For i As Integer = 0 To countAll_SQL - 1
                        If arrImaget_SQL(i) <> "有" Then
                            If arrbarCode_SQL(i) = arrbarCode(n) Then
                                Dim remotePicture = IIf(arrTimeStamp(n) Is DBNull.Value, "xxx", arrTimeStamp(n))
                                Dim remoteTimeStamp = IIf(arrRemoteTimeStamp(n) Is DBNull.Value, "xxx", arrRemoteTimeStamp(n))
                                Dim localPicture = IIf(arrImaget_SQL(i) Is DBNull.Value, "xxx", arrImaget_SQL(i))
                                Dim localTimeStamp = IIf(arrLocalTimeStamp(i) Is DBNull.Value, "xxx", arrLocalTimeStamp(i))
                                Try
                                    ' Nothing, the text "null" and empty strings all become "xxx"
                                    ' on both sides, so a missing value on one side equals a
                                    ' missing value on the other.
                                    If remotePicture Is Nothing Then
                                        remotePicture = "xxx"
                                    End If
                                    If remotePicture = "null" Then
                                        remotePicture = "xxx"
                                    End If
                                    If remotePicture.ToString.Length = 0 Then
                                        remotePicture = "xxx"
                                    End If

                                    If remoteTimeStamp Is Nothing Then
                                        remoteTimeStamp = "xxx"
                                    End If
                                    If remoteTimeStamp = "null" Then
                                        remoteTimeStamp = "xxx"
                                    End If
                                    If remoteTimeStamp.ToString.Length = 0 Then
                                        remoteTimeStamp = "xxx"
                                    End If

                                    If localPicture Is Nothing Then
                                        localPicture = "xxx"
                                    End If
                                    If localPicture = "null" Then
                                        localPicture = "xxx"
                                    End If
                                    If localPicture.ToString.Length = 0 Then
                                        localPicture = "xxx"
                                    End If

                                    If localTimeStamp Is Nothing Then
                                        localTimeStamp = "xxx"
                                    End If
                                    If localTimeStamp = "null" Then
                                        localTimeStamp = "xxx"
                                    End If
                                    If localTimeStamp.ToString.Length = 0 Then
                                        localTimeStamp = "xxx"
                                    End If

                                    arrImaget_SQL(i) = "有"
                                    ' Matching pictures with different timestamps give "仅更新资料"
                                    ' (data only, no image). Matching pictures and timestamps give
                                    ' "非" (unchanged). Different pictures give "更新" (data and
                                    ' image). For example, remote "a"/"t2" against local "a"/"t1"
                                    ' is a data-only update.
                                    If remotePicture = localPicture _
                                    Then
                                        'picture相等
                                        If localTimeStamp <> remoteTimeStamp Then
                                            arrTimeStamp(n) = "仅更新资料"
                                            Update_RecoresTotal = Update_RecoresTotal + 1
                                        Else
                                            arrTimeStamp(n) = "非"
                                            ' When stock filling is on, an unchanged product still
                                            ' gets its stock rewritten if it differs. Local 3
                                            ' against remote "3.5" gives 3 <> 3.5, so one UPDATE
                                            ' is issued.
                                            If SwitchFillbyStock And IsNumeric(arrStock(n)) Then
                                                Try
                                                    If arrstock_SQL(i) <> CDbl(arrStock(n)) Then
                                                        Dim sqlstring_Stock As String
                                                        sqlstring_Stock = "UPDATE   Products  SET UnitsInStock ='" + arrStock(n) + "' Where BarCode=N'" + arrbarCode(n).Replace("'", "''") + "'"
                                                        SQL_quiry1(sqlstring_Stock, False)
                                                        UpdateStock_Recores = UpdateStock_Recores + 1
                                                    End If
                                                Catch ex As Exception
                                                End Try
                                            End If

                                        End If
                                    Else
                                        arrTimeStamp(n) = "更新"
                                        Update_RecoresTotal = Update_RecoresTotal + 1

                                    End If
                                    foundLocal = True
                                Catch ex As Exception
                                    System.Diagnostics.Debug.Print("比较出错" & n & "  " & i)
                                End Try
                                Exit For
                            End If
                        End If
                    Next
                End If
                ' A remote product with no unclaimed local match is marked "新添" and counted as an
                ' insert.
                If Not foundLocal Then
                    Add_RecoresTotal = Add_RecoresTotal + 1
                    arrTimeStamp(n) = "新添"
                End If
                Application.DoEvents()
            Next
            ' When nothing needs inserting, updating or restocking, the result is logged with both
            ' counts and the status reads as up to date. The write and delete passes below still
            ' run.
            If Update_RecoresTotal = 0 And Add_RecoresTotal = 0 And UpdateStock_Recores = 0 Then
                Set_log_sale("0", UpdateProductInfo, 6)
                Set_log_sale("0", "本地数据 " & countPCLocal, 8)
                Set_log_sale("0", "远程数据 " & countPC, 8)
                Set_log_sale("0", "------", 0)
                If My.Settings.Language = "es-ES" Then
                    UpdateProductInfo = "Tu datos esta último! L:" & countPCLocal & " R:" & countPC
                Else
                    UpdateProductInfo = "您的数据已经是最新！L:" & countPCLocal & " R:" & countPC
                End If
            Else
                If My.Settings.Language = "es-ES" Then
                    UpdateProductInfo = IIf(Add_RecoresTotal = 0, "", "N[" & Add_RecoresTotal & "]") & _
                                                IIf(Update_RecoresTotal = 0, "", "M[" & Update_RecoresTotal & "]")
                Else
                    UpdateProductInfo = IIf(Add_RecoresTotal = 0, "", "新[" & Add_RecoresTotal & "]") & _
                                                IIf(Update_RecoresTotal = 0, "", "改[" & Update_RecoresTotal & "]")
                End If
            End If
            Set_log_sale("0", UpdateProductInfo, 4.6)

            '========================开始更新
            Debug.Print("更新商品 " & Now.ToString)
            ProwCount = Add_RecoresTotal + Update_RecoresTotal

            ' Turning the refresh timer on here makes the per-product DoEvents calls below run the
            ' progress display.
            Me.ShowInTaskbar = True
            TimerRefreshStatus.Enabled = True
            UpdateProductVal = 0
            UpdateProductMax = Add_RecoresTotal + Update_RecoresTotal
            Dim imageOK As Boolean = False
            ' One remote connection reads product details and one local connection writes images
            ' and conflict deletes. Both stay open for the whole loop and are closed on stop or
            ' when it ends.
            Dim sqlconn As SqlClient.SqlConnection = New System.Data.SqlClient.SqlConnection(con1)
            sqlconn.Open()
            Dim sqlconn2 As SqlClient.SqlConnection = New System.Data.SqlClient.SqlConnection(My.Settings.ConnectionString)
            sqlconn2.Open()

            For i As Integer = 0 To countAll - 1
                If StopProcess Then
                    UpdateProductVal = -10
                    StopProcess = False
                    If My.Settings.Language = "es-ES" Then
                        ButtonSync.Text = "Actualizar"
                        MsgBox("Break!")
                    Else
                        ButtonSync.Text = "同步数据"
                        MsgBox("同步被中断")
                    End If
                    Set_log_sale("0", "同步被中断", 5.1)
                    sqlconn2.Close()
                    sqlconn.Close()
                    Exit Sub
                End If

                ' Unchanged products are skipped straight to the next iteration when stock filling
                ' is on. Otherwise the marker test below leaves them out anyway.
                If SwitchFillbyStock And arrTimeStamp(i) = "非" Then
                    GoTo NextProduct
                End If

                ' Only products marked for update, insert or data-only update are written, and
                ' each one advances the progress bar.
                If arrTimeStamp(i) = "更新" Or arrTimeStamp(i) = "新添" Or arrTimeStamp(i) = "仅更新资料" Then
                    imageOK = False
                    UpdateProductVal = UpdateProductVal + 1
                    If My.Settings.Language = "es-ES" Then
                        UpdateProductInfo = IIf(Add_RecoresTotal = 0, "", "N[" & Add_Recores & "/" & Add_RecoresTotal & "]") & _
                                                IIf(Update_RecoresTotal = 0, "", "M[" & Update_Recores & "/" & Update_RecoresTotal & "]")
                    Else
                        UpdateProductInfo = IIf(Add_RecoresTotal = 0, "", "新[" & Add_Recores & "/" & Add_RecoresTotal & "]") & _
                                                IIf(Update_RecoresTotal = 0, "", "改[" & Update_Recores & "/" & Update_RecoresTotal & "]")
                    End If
                    Try
                        ' With StockNectivoNoSync on, a full update whose remote stock is 0 or
                        ' less writes only stock and picture locally. imageOK then skips the
                        ' detail fetch and the image copy. A remote stock of "-2" takes this path.
                        If My.Settings.StockNectivoNoSync And IsNumeric(arrStock(i)) And countAll_SQL > 0 Then
                            If CDbl(arrStock(i)) <= 0 Then
                                If arrTimeStamp(i) = "更新" Then
                                    Dim sqlstring_PicFile As String
                                    sqlstring_PicFile = "UPDATE   Products  SET UnitsInStock ='" + arrStock(i) + "',Picture='" + Replace(arrImage(i), "'", "''") + "' Where BarCode=N'" + arrbarCode(i).Replace("'", "''") + "'"
                                    SQL_quiry1(sqlstring_PicFile, False)
                                    imageOK = True
                                    Update_Recores = Update_Recores + 1
                                End If
                            End If
                        End If

                        If imageOK = False Then
                            ' The full remote record is fetched by barcode. TOP 1 means at most
                            ' one iteration of the read loop below.
                            Dim sqlstring_PicGet As String = "SELECT Top 1   UserCode, BarCode, ProductName, ProductName2,PricePurchase,UnitPrice,UnitPrice2, ProductName3, MarketingNO,Tax,QuantityPerUnit,QuantityPerUnit2nd,UnitsInStock,Picture,CategoryID, Image,timestamp,UnitPrice3,UnitPrice4 FROM   Products Where BarCode=N'" + Replace(arrbarCode(i), "'", "''") + "'"
                            Dim sqlcommandA As New System.Data.SqlClient.SqlCommand(sqlstring_PicGet, sqlconn)
                            Using reader As System.Data.SqlClient.SqlDataReader = sqlcommandA.ExecuteReader()
                            While (reader.Read())
                                Dim UserCode As String = ""
                                Dim BarCode As String = ""
                                Dim ProductName As String = ""
                                Dim ProductName2 As String = ""
                                Dim PricePurchase As Decimal = Nothing
                                Dim UnitPrice As Decimal = Nothing
                                Dim UnitPrice2 As Decimal = Nothing
                                Dim UnitPrice3 As Decimal = Nothing
                                Dim UnitPrice4 As Decimal = Nothing
                                Dim ProductName3 As String = ""
                                Dim MarketingNO As Integer = Nothing
                                Dim Tax As Single = 0.21
                                Dim QuantityPerUnit As Integer = 1
                                Dim QuantityPerUnit2nd As Integer = 1
                                Dim UnitsInStock As Double = Nothing
                                Dim Picture As String = ""
                                Dim CategoryID As Integer = Nothing
                                Dim timestamp As String = ""
                                ' UserCode, BarCode and ProductName are escaped as they are read,
                                ' so they are concatenated unchanged below. The other text fields
                                ' are escaped at the point of concatenation.
                                If Not reader.IsDBNull(0) Then UserCode = reader.GetString(0).Replace("'", "''")
                                If Not reader.IsDBNull(1) Then BarCode = reader.GetString(1).Replace("'", "''")
                                If Not reader.IsDBNull(2) Then ProductName = reader.GetString(2).Replace("'", "''")
                                If Not reader.IsDBNull(3) Then ProductName2 = reader.GetString(3)
                                If Not reader.IsDBNull(4) Then PricePurchase = reader.GetDecimal(4)
                                If Not reader.IsDBNull(5) Then UnitPrice = reader.GetDecimal(5)
                                If Not reader.IsDBNull(6) Then UnitPrice2 = reader.GetDecimal(6)
                                If Not reader.IsDBNull(7) Then ProductName3 = reader.GetString(7)
                                If Not reader.IsDBNull(8) Then MarketingNO = reader.GetInt32(8)
                                If Not reader.IsDBNull(9) Then Tax = reader.GetSqlSingle(9)
                                If Not reader.IsDBNull(10) Then QuantityPerUnit = (reader.GetInt32(10))
                                If Not reader.IsDBNull(11) Then QuantityPerUnit2nd = (reader.GetInt32(11))
                                If Not reader.IsDBNull(12) Then UnitsInStock = (reader.GetDouble(12))
                                If Not reader.IsDBNull(13) Then Picture = reader.GetString(13)
                                If Not reader.IsDBNull(14) Then CategoryID = reader.GetInt32(14)
                                If Not reader.IsDBNull(16) Then timestamp = reader.GetString(16)
                                If Not reader.IsDBNull(17) Then UnitPrice3 = reader.GetDecimal(17)
                                If Not reader.IsDBNull(18) Then UnitPrice4 = reader.GetDecimal(18)
                                UserCodeText = UserCode
                                StockText = UnitsInStock

                                If arrTimeStamp(i) = "新添" Then
                                    If My.Settings.Language = "es-ES" Then
                                        UpdateProductInfo = IIf(Add_RecoresTotal = 0, "", "N[" & Add_Recores & "/" & Add_RecoresTotal & "]") & _
                                                                IIf(Update_RecoresTotal = 0, "", "M[" & Update_Recores & "/" & Update_RecoresTotal & "]")
                                    Else
                                        UpdateProductInfo = IIf(Add_RecoresTotal = 0, "", "新[" & Add_Recores & "/" & Add_RecoresTotal & "]") & _
                                                                IIf(Update_RecoresTotal = 0, "", "改[" & Update_Recores & "/" & Update_RecoresTotal & "]")
                                    End If
                                    Dim sqlstring_Update As String = "INSERT INTO Products ([UserCode], [BarCode], [ProductName],[ProductName2], [PricePurchase], [UnitPrice],[UnitPrice2], [ProductName3]," + _
                                        "[MarketingNO],Tax,QuantityPerUnit,QuantityPerUnit2nd,Picture,UnitsInStock,CategoryID,timestamp,UnitPrice3,UnitPrice4) VALUES (" + _
                                           " N'" + UserCode + "',N'" + BarCode + "',N'" + ProductName + "',N'" + ProductName2.Replace("'", "''") + "'," + PricePurchase.ToString + "," + UnitPrice.ToString + "," + UnitPrice2.ToString + ",'" + ProductName3.Replace("'", "''") + "'," + _
                                           MarketingNO.ToString + "," + Tax.ToString + "," + QuantityPerUnit.ToString + "," + QuantityPerUnit2nd.ToString + ",N'" + Picture.Replace("'", "''") + "'," + UnitsInStock.ToString + "," + CategoryID.ToString + ",N'" + timestamp.Replace("'", "''") + "'," + UnitPrice3.ToString + "," + UnitPrice4.ToString + ")"
                                    ' SQL_quiry1 returns "F" on failure. A failed insert is taken
                                    ' as a duplicate: the local barcode row is deleted and the
                                    ' insert tried once more, and only a success counts.
                                    If SQL_quiry1(sqlstring_Update, True) = "F" Then
                                        Set_log_sale("0", "添加出错，可能为商品重复 UserCode = " & UserCode & ",BarCode = " & BarCode, 5.1)
                                        SQL_quiry1("delete from Products Where BarCode=N'" + Replace(arrbarCode(i), "'", "''") + "'", True)
                                        If SQL_quiry1(sqlstring_Update, True) = "F" Then
                                            Set_log_sale("0", "添加出错，确认商品重复 UserCode = " & UserCode & ",BarCode = " & BarCode, 5.1)
                                        Else
                                            Set_log_sale("0", "添加成功 UserCode = " & UserCode & ",BarCode = " & BarCode, 5.1)
                                            Add_Recores = Add_Recores + 1
                                        End If
                                    Else
                                        Add_Recores = Add_Recores + 1
                                    End If
                                    Application.DoEvents()
                                    ' The image is copied as a binary parameter to the local row
                                    ' with the same UserCode. An empty array ends this record
                                    ' through Continue While.
                                    If reader("Image") IsNot Nothing Then
                                        Try

                                            If reader("Image") IsNot DBNull.Value Then
                                                Dim b As Byte() = DirectCast(reader("Image"), Byte())
                                                If b.Length = 0 Then Continue While
                                                Dim cmdImage As New System.Data.SqlClient.SqlCommand()
                                                cmdImage.Connection = sqlconn2
                                                ' The timeout is in seconds, which leaves large
                                                ' image writes practically unlimited.
                                                cmdImage.CommandTimeout = 600000
                                                cmdImage.CommandText = "UPDATE   Products  SET Image =  @bytes  WHERE UserCode = N'" + UserCode + "' "
                                                cmdImage.Parameters.Add("@bytes", SqlDbType.Binary).Value = b
                                                cmdImage.ExecuteScalar()
                                            End If
                                        Catch ex As Exception
                                        End Try
                                    End If
                                ElseIf arrTimeStamp(i) = "更新" Or arrTimeStamp(i) = "仅更新资料" Then
                                    ' The update is keyed on BarCode. When it fails, other local
                                    ' rows with the same UserCode but another barcode are deleted
                                    ' and the update tried once more.
                                    Dim sqlstring_Update As String = "UPDATE   Products  SET UserCode = N'" + UserCode + "',BarCode = N'" + BarCode + "',ProductName = N'" + ProductName + "',ProductName2 = N'" + ProductName2.Replace("'", "''") + "',Tax=" + Tax.ToString + _
                                       ",QuantityPerUnit = " + QuantityPerUnit.ToString + ",QuantityPerUnit2nd = " + QuantityPerUnit2nd.ToString + ", PricePurchase = " + PricePurchase.ToString + ",UnitPrice = " + UnitPrice.ToString + ",UnitPrice2 = " + UnitPrice2.ToString + ",UnitPrice3 = " + UnitPrice3.ToString + ",UnitPrice4 = " + UnitPrice4.ToString + ",ProductName3 = '" + ProductName3.Replace("'", "''") + "',[MarketingNO]=" + MarketingNO.ToString + ",Picture=N'" + Picture.Replace("'", "''") + "',timestamp=N'" + timestamp.Replace("'", "''") + "',UnitsInStock=" + UnitsInStock.ToString + ",CategoryID=" + CategoryID.ToString + _
                                       "  WHERE  BarCode=N'" + BarCode + "'"
                                    If SQL_quiry1(sqlstring_Update, True) = "F" Then
                                        Set_log_sale("0", "更新出错，可能为商品重复 UserCode = " & UserCode & ",BarCode = " & BarCode, 5.1)
                                        Dim cmdDelete As New System.Data.SqlClient.SqlCommand("delete from Products Where UserCode=@UserCode AND BarCode<>@BarCode", sqlconn2)
                                        cmdDelete.Parameters.AddWithValue("@UserCode", reader("UserCode"))
                                        cmdDelete.Parameters.AddWithValue("@BarCode", reader("BarCode"))
                                        cmdDelete.ExecuteNonQuery()
                                        If SQL_quiry1(sqlstring_Update, True) = "F" Then
                                            Set_log_sale("0", "更新出错，确认商品重复 UserCode = " & UserCode & ",BarCode = " & BarCode, 5.1)
                                        Else
                                            Set_log_sale("0", "更新成功 UserCode = " & UserCode & ",BarCode = " & BarCode, 5.1)
                                            Update_Recores = Update_Recores + 1
                                        End If
                                    Else
                                        Update_Recores = Update_Recores + 1
                                    End If
                                    Application.DoEvents()
                                    ' Data-only updates leave the local image untouched. Only full
                                    ' updates copy it again.
                                    If arrTimeStamp(i) <> "仅更新资料" Then
                                        If reader("Image") IsNot Nothing Then
                                            Try
                                                If reader("Image") IsNot DBNull.Value Then
                                                    Dim b As Byte() = DirectCast(reader("Image"), Byte())
                                                    If b.Length = 0 Then Continue While
                                                    Dim cmdImage As New System.Data.SqlClient.SqlCommand()
                                                    cmdImage.Connection = sqlconn2
                                                    cmdImage.CommandTimeout = 600000
                                                    cmdImage.CommandText = "UPDATE   Products  SET Image =  @bytes  WHERE UserCode = N'" + UserCode + "' "
                                                    cmdImage.Parameters.Add("@bytes", SqlDbType.Binary).Value = b
                                                    cmdImage.ExecuteScalar()
                                                End If
                                            Catch ex As Exception
                                            End Try
                                        End If
                                    End If

                                End If
                            End While
                            End Using
                        End If
                    Catch ex As Exception
                        If My.Settings.Language = "es-ES" Then
                            UpdateProductInfo = "Conexión al host remoto no esta en linea"
                        Else
                            UpdateProductInfo = "商品更新失败"
                        End If
                        Set_log_sale("0", "商品更新ERR: " & ex.Message, 5.5)
                    End Try
                End If
NextProduct:
                ' DoEvents runs only while the status timer is on. It keeps the window responsive
                ' and lets a stop click reach StopProcess.
                If TimerRefreshStatus.Enabled Then Application.DoEvents()
            Next
            sqlconn2.Close()
            sqlconn.Close()
            UpdateProductVal = 0
            UpdateProductMax = countAll_SQL
            If My.Settings.Language = "es-ES" Then
                UpdateProductInfo = "Eliminar"
            Else
                UpdateProductInfo = "删除"
            End If
            Try
                ' Every local row never claimed during comparison has no remote counterpart and is
                ' deleted. A local barcode "B" missing remotely is removed here.
                For i As Integer = 0 To countAll_SQL - 1
                    If arrImaget_SQL(i) <> "有" Then
                        SQL_quiry1("delete from Products Where BarCode=N'" + arrbarCode_SQL(i).Replace("'", "''") + "'", True)
                        delProductVal = delProductVal + 1
                    End If
                Next
            Catch ex As Exception
                Set_log_sale("0", "商品删除ERR: " & ex.Message, 6.5)
            End Try
            ' The final summary reports the updates that succeeded, not the number planned.
            Update_RecoresTotal = Update_Recores
            If My.Settings.Language = "es-ES" Then
                UpdateProductInfo = "Fin de Sync," & IIf(Add_RecoresTotal > 0, "N[" & Add_RecoresTotal & "]", "") & _
                                                IIf(Update_RecoresTotal > 0, "M[" & Update_RecoresTotal & "]", "") & _
                                                IIf(UpdateStock_Recores > 0, "STOCK[" & UpdateStock_Recores & "]", "") & _
                                                IIf(UpdateProductVal > 0, "E[" & UpdateProductVal & "]]", "") & _
                                                IIf(delProductVal > 0, "E[" & delProductVal & "]", "")
                ButtonSync.Text = "Actualizar"
            Else
                UpdateProductInfo = "同步完成。" & IIf(Add_RecoresTotal > 0, "新[" & Add_RecoresTotal & "]", "") & _
                                                IIf(Update_RecoresTotal > 0, "改[" & Update_RecoresTotal & "]", "") & _
                                                IIf(UpdateStock_Recores > 0, "更新库存[" & UpdateStock_Recores & "]", "") & _
                                                IIf(UpdateProductVal > 0, "删[" & UpdateProductVal & "]]", "") & _
                                                IIf(delProductVal > 0, "删[" & delProductVal & "]", "")
                ButtonSync.Text = "同步数据"
            End If

            ' -10 tells the status timer to show the final message and stop refreshing.
            UpdateProductVal = -10
            '================= 本地及远程数据库来统计产品库存
            Debug.Print("同步完成 " & Now.ToString)
            ' The local counts are taken again after the changes, while the remote counts from the
            ' start are logged unchanged.
            countPCLocal = SQL_quiry1("SELECT count(*) FROM Products where UnitsInStock>0", True) & "/" & SQL_quiry1("SELECT count(*) FROM Products", True)
            Set_log_sale("0", "同步完成", 7)
            Set_log_sale("0", UpdateProductInfo, 8)
            Set_log_sale("0", "本地数据" & countPCLocal, 8)
            Set_log_sale("0", "远程数据" & countPC, 8)
            Set_log_sale("0", "------", 0)
            Set_log_sale("0", "------", 0)
            ' The up-to-date message is shown only when no stock, update, insert or delete took
            ' effect.
            If UpdateStock_Recores = 0 And Update_Recores = 0 And Add_Recores = 0 And delProductVal = 0 Then
                If My.Settings.Language = "es-ES" Then
                    UpdateProductInfo = "Tu datos esta último! "
                Else
                    UpdateProductInfo = "您的数据已经是最新！"
                End If
            End If
        Catch ex As Exception
            UpdateProductVal = -10
            If My.Settings.Language = "es-ES" Then
                UpdateProductInfo = "Error"
            Else
                UpdateProductInfo = "错误"
            End If
            Set_log_sale("0", "同步错误 " & ex.Message, 9999)
        End Try
        ' The title shows the next due time, based on the seconds still left on the countdown.
        Dim sumTime As String = (Now.AddSeconds(totalTime)).ToLongTimeString
        Me.Text = "下次执行：" & sumTime
    End Sub

    Private Sub ButtonSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSync.Click
        ' While a sync is running the same button only requests a stop. The running check_update
        ' sees StopProcess at its next loop check.
        If ButtonSync.Text = "停止" Or ButtonSync.Text = "STOP" Then
            StopProcess = True
            Exit Sub
        End If
        ' The status timer is started before the long synchronous call. The DoEvents calls inside
        ' check_update let it tick.
        TimerRefreshStatus.Enabled = True
        check_update()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Turns status refresh off and starts a sync through the button, so the usual stop and
        ' running checks apply.
        TimerRefreshStatus.Enabled = False
        ButtonSync.PerformClick()
    End Sub

    Private Sub TimerClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerClose.Tick
        ' Disabled first so it fires once. The close is then turned into a hide by FormClosing.
        TimerClose.Enabled = False
        Me.Close()
    End Sub

    Private Sub ButtonSync2010_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TimerRefreshStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefreshStatus.Tick
        Try
            ' At -10 the final message is shown, the bar is filled, the button label is reset and
            ' refreshing stops.
            If UpdateProductVal = -10 Then
                ProgressBar1.Value = 0
                LabelInfo.Text = UpdateProductInfo
                StopProcess = False
                ButtonSync.Text = "同步数据"
                ProgressBar1.Value = ProgressBar1.Maximum
                TimerRefreshStatus.Enabled = False
            Else
                Me.LabelInfo.Text = UpdateProductInfo
                ' The value is assigned only when it is within the maximum. Any exception still
                ' shows the current message and ends refreshing.
                ProgressBar1.Maximum = UpdateProductMax
                If UpdateProductVal <= UpdateProductMax Then ProgressBar1.Value = UpdateProductVal
            End If
            Application.DoEvents()
        Catch ex As Exception
            Me.LabelInfo.Text = UpdateProductInfo
            StopProcess = False
            ButtonSync.Text = "同步数据"
            TimerRefreshStatus.Enabled = False
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The countdown is paused while the settings dialog is open. Afterwards debug mode,
        ' interval and cycle length are read again and the countdown restarts full.
        TimerRepeat.Enabled = False
        FormConfig.ShowDialog()
        If My.Settings.Debug Then
            TimerRepeat.Interval = 500
            totalTime2 = 15
        Else
            TimerRepeat.Interval = 1000
            totalTime2 = Convert.ToInt64(My.Settings.SyncTimes) * 60
        End If
        TimerRepeat.Enabled = True
        ' An empty remote connection string leaves the countdown stopped after the dialog closes.
        If My.Settings.CusConnectionString.Length = 0 Then
            MsgBox("Server configuracion error.远程主机未设置")
            TimerRepeat.Enabled = False
            Exit Sub
        End If
        totalTime = totalTime2
        Dim sumTime As String = (Now.AddSeconds(totalTime)).ToLongTimeString
        Me.Text = "下次执行：" & sumTime
        TimerRepeat.Enabled = True
        NotifyIcon1.Text = "RennonoSync 中讯数据同步中心 " & Me.Text
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        Me.Visible = True
        NotifyIcon1.Visible = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Visible = True
        NotifyIcon1.Visible = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
    End Sub

    Private Sub FormOrderPIC2013_Sync_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Minimising hides the window and shows the tray icon, the same state FormClosing
        ' produces.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Me.Visible = False
            NotifyIcon1.Visible = True
        End If
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        ' If a sync is running, the user may ask it to stop. Either way the application then ends.
        If My.Settings.Language = "es-ES" Then
            If ButtonSync.Text = "STOP" Then
                If MsgBox(" STOP?", vbYesNo, "Preguntar") = vbYes Then
                    StopProcess = True
                End If
            End If
        Else
            If ButtonSync.Text = "停止" Then
                If MsgBox("同步还在进行中，中断同步吗? STOP?", vbYesNo, "询问") = vbYes Then
                    StopProcess = True
                End If
            End If
        End If

        ' The tray icon is disposed first so it is removed before End ends the process.
        NotifyIcon1.Dispose()
        End
    End Sub

    Private Sub TimerRepeat_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRepeat.Tick
        ' The countdown pauses while the button shows the stop label, so a run is never started on
        ' top of one in progress.
        If ButtonSync.Text <> "停止" And ButtonSync.Text <> "STOP" Then
            totalTime = totalTime - 1
            Dim sumTime As String = (Now.AddSeconds(totalTime)).ToLongTimeString
            Me.Text = "下次执行：" & sumTime & "     -" & totalTime & "s"
            ' At zero the countdown is reset to the full cycle and the button is clicked. Its
            ' click handler then calls check_update.
            If totalTime = 0 Then
                totalTime = totalTime2
                Me.Text = "下次执行：" & Now.AddMinutes(My.Settings.SyncTimes)
                If ButtonSync.Text <> "停止" And ButtonSync.Text <> "STOP" Then
                    ButtonSync.PerformClick()
                End If
            End If
        End If
    End Sub

    Private Sub CategoryIDComboBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CategoryIDComboBox.MouseDown
        ' The dropdown's table is reloaded each time it is opened, so it shows the categories
        ' written by the last sync.
        Me.CategoriesTableAdapter.Fill(Me.Ds_shopDataSet.Categories)
    End Sub

    Private Sub ComboBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox1.MouseDown
        ' Reloads customers on each open to reflect the last sync.
        Me.CustomersTableAdapter.Fill(Me.Ds_shopDataSet.Customers)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        FormSysLog_Viewer.Show()
    End Sub

    Private Sub ComboBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox2.MouseDown
        ' Reloads staff rows on each open to reflect the last sync.
        Me.ConfigTableAdapter.Fill(Me.Ds_shopDataSet.Config)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Downloads the installer into the application folder and starts it. The running
        ' executable is then killed by image name so the installer can replace it.
        DownFile("https://updates.example/download/ralteNo.msi", AppPath & "\ralteNo.msi", ProgressBar1, Label11)
        System.Diagnostics.Process.Start(AppPath & "\ralteNo.msi")
        CMD_line("Taskkill /f /im ralteNo.exe")
    End Sub
    ''' <summary>
    ''' Streams an HTTP response to a file in blocks, showing progress on the given bar and label.
    ''' It needs the response to report a ContentLength, because that sets the bar's maximum.
    ''' </summary>
    Public Shared Sub DownFile(ByVal URL As String, ByVal Filename As String, ByVal Prog As ProgressBar, ByVal Txt As Label)
        Txt.Visible = True
        Prog.Visible = True
        Dim Response As System.Net.HttpWebResponse
        Dim Request As System.Net.HttpWebRequest = System.Net.WebRequest.Create(URL)
        Dim fs As System.IO.Stream
        Dim newFile As System.IO.Stream
        Response = CType(Request.GetResponse(), Net.HttpWebResponse)
        Dim FileSize As Long = Response.ContentLength
        Prog.Maximum = FileSize
        fs = Response.GetResponseStream()
        newFile = New IO.FileStream(Filename, IO.FileMode.Create)
        Dim ByteSize As Long
        ByteSize = 0
        ' Array bounds in VB are inclusive, so this buffer holds 1025 bytes. Each read may return
        ' fewer bytes, and only ReadByte bytes are written.
        Dim buffer(1024) As Byte
        Dim ReadByte As Integer
        ReadByte = fs.Read(buffer, 0, buffer.Length)
        While ReadByte > 0
            ByteSize += ReadByte
            Application.DoEvents()
            newFile.Write(buffer, 0, ReadByte)
            Prog.Value = ByteSize
            ReadByte = fs.Read(buffer, 0, buffer.Length)
            Application.DoEvents()
            ' Sizes are shown in megabytes with one decimal: bytes / 1024 / 102.4 gives tenths of
            ' a megabyte, CInt rounds them and / 10 restores the decimal. 5,242,880 bytes gives 50
            ' tenths, shown as "  5".
            Txt.Text = "下载更新 " & CStr(CInt(ByteSize / 1024 / 102.4) / 10).PadLeft(3) & "/" & CStr(CInt(FileSize / 1024 / 102.4) / 10).PadLeft(3) & "MB"
        End While
        Prog.Visible = False
        newFile.Close()
        fs.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Deletes every local product and reseeds the identity at 1. The next sync then
            ' inserts all remote products again.
            SQL_quiry1("DELETE FROM Products", False)
            SQL_quiry1("DBCC   CHECKIDENT   (Products,   RESEED,1) ", False)
            MsgBox("清空数据完成")
        Catch ex As Exception

        End Try

    End Sub
End Class
