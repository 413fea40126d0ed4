Imports ralteNo.ds_shopDataSetTableAdapters

' The typed dataset's adapters' public calls, on a fresh local catalog.
Public Class TableAdapterTests
    ''' <summary>
    ''' A fresh catalog for each test instance, so the delete-all and count checks see only this
    ''' test's rows.
    ''' </summary>
    Private ReadOnly local As String = NewCatalog()

    Public Sub New()
        ' The remote is empty because these adapters only touch the local catalog set in Settings.
        ResetSettings(local, "")
    End Sub

    ''' <summary>
    ''' The second argument group holds the original values that the row must still have; Picture
    ''' and Image are not among them. A row is updated only if the stored values match, so
    ''' originalName decides whether the update hits.
    ''' </summary>
    Private Function Update(ByVal adapter As ProductsTableAdapter, ByVal id As Integer, ByVal name As String, ByVal originalName As String) As Integer
        Return adapter.Update("B1", "U1", name, Nothing, Nothing, Nothing, Nothing, Nothing, 0.21F, Nothing, 1, 2.5D, 3, Nothing, Nothing, False, Nothing, "p", Nothing, Nothing, Nothing, 1.2D, Nothing, Nothing, Nothing, New Byte() {7}, 1, 6, Nothing, Nothing, Nothing, #1/2/2026#,
                              id, "B1", "U1", originalName, Nothing, Nothing, Nothing, Nothing, Nothing, 0.21F, Nothing, 1, 2.5D, 3, Nothing, Nothing, False, Nothing, Nothing, Nothing, Nothing, 1.2D, Nothing, Nothing, 1, 6, Nothing, Nothing, Nothing, #1/2/2026#)
    End Function

    <Fact>
    Public Sub ProductsInsertUpdateWithOriginalsAndDeleteAll()
        Dim adapter As New ProductsTableAdapter
        ' Insert returns the number of affected rows.
        Assert.Equal(1, adapter.Insert("B1", "U1", "苹果", Nothing, Nothing, Nothing, Nothing, Nothing, 0.21F, Nothing, 1, 2.5D, 3, Nothing, Nothing, False, Nothing, "p", Nothing, Nothing, Nothing, 1.2D, Nothing, Nothing, Nothing, New Byte() {7}, 1, 6, Nothing, Nothing, Nothing, #1/2/2026#))
        Dim id As Integer = Query(local, "SELECT ProductID FROM Products WHERE BarCode = 'B1'")
        Assert.Equal(1, Update(adapter, id, "青苹果", "苹果"))
        ' After the first update the stored name no longer equals the stale original, so no row
        ' matches, 0 is returned and the name stays.
        Assert.Equal(0, Update(adapter, id, "红苹果", "苹果"))
        Assert.Equal("青苹果", Query(local, "SELECT ProductName FROM Products WHERE ProductID = @p0", id))
        adapter.DeleteAllQuery()
        Assert.Equal(0, CInt(Query(local, "SELECT count(*) FROM Products")))
    End Sub

    <Fact>
    Public Sub CustomerOrdersOfPayStatusQueries()
        Query(local, "INSERT INTO Customers (CompanyName, Phone) VALUES (@p0, @p1)", "Bar Pepe", "600100200")
        ' @p6 fills both Receivd and Cash.
        Dim orders As String = "INSERT INTO CustomerOrdersOfPayStatus (OrderID, CustomerID, CompanyName, OrderDate, Final, Status, SubTotal, Receivd, Cash) VALUES (@p0, 1, @p1, @p2, @p3, @p4, @p5, @p6, @p6)"
        Query(local, orders, 1, "Bar Pepe", #1/2/2026#, "1", "已结账", 100D, 100D)
        Query(local, orders, 2, "Bar Pepe", #1/3/2026#, "1", "已结账", 50D, 20D)
        Query(local, orders, 3, "Bar Pepe", #1/4/2026#, "0", "未结账", 70D, 0D)
        Dim adapter As New CustomerOrdersOfPayStatusTableAdapter
        Dim table As New ds_shopDataSet.CustomerOrdersOfPayStatusDataTable
        ' Only orders 1 and 2 have Final "1". Phone is not inserted here, so it must come from the
        ' Customers row with CustomerID 1.
        Assert.Equal(2, adapter.Fill(table))
        Assert.Equal("600100200", table.Rows(0)("Phone"))
        Assert.Equal(1, adapter.FillBy(table, 1))
        Assert.Equal(2, table.Rows(0)("OrderID"))
        Assert.Equal(1, adapter.FillByTOTAL(table))
        Assert.Equal(50D, table.Rows(0)("SubTotal"))
        Assert.Equal(50D, adapter.ScalarQueryTotal())
        ' 30 is order 2's SubTotal of 50 minus its Receivd of 20. Order 1 is fully paid, and order
        ' 3's Final is "0".
        Assert.Equal(30D, adapter.ScalarQueryNoPayTotal())
    End Sub
End Class
