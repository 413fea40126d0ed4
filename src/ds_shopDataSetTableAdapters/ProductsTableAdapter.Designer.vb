Namespace ds_shopDataSetTableAdapters
    
    Partial Public Class ProductsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection
            Me._connection.ConnectionString = My.MySettings.Default.ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ProductID, BarCode, UserCode, ProductName, ProductName2, ProductName3, Pr"& _ 
                "oductName4, ProductName5, QuantityTotal, Tax, SupplierID, CategoryID, UnitPrice,"& _ 
                " UnitsInStock, UnitsOnOrder, ReorderLevel, Discontinued, MarketingNO, Picture, U"& _ 
                "nitPrice2, UnitPrice3, UnitPrice4, PricePurchase, Remark, BigProductID, UnitsOnP"& _ 
                "urchase, Image, QuantityPerUnit, QuantityPerUnit2nd, Discount, PriceTransport, P"& _ 
                "riceFactory, DtoExipDate FROM Products"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM Products;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"DBCC CHECKIDENT (Products, RESEED, 1)"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "DELETE FROM Products"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal BarCode As String,  _
                    ByVal UserCode As String,  _
                    ByVal ProductName As String,  _
                    ByVal ProductName2 As String,  _
                    ByVal ProductName3 As String,  _
                    ByVal ProductName4 As String,  _
                    ByVal ProductName5 As String,  _
                    ByVal QuantityTotal As Global.System.Nullable(Of Double),  _
                    ByVal Tax As Global.System.Nullable(Of Single),  _
                    ByVal SupplierID As Global.System.Nullable(Of Integer),  _
                    ByVal CategoryID As Global.System.Nullable(Of Integer),  _
                    ByVal UnitPrice As Decimal,  _
                    ByVal UnitsInStock As Global.System.Nullable(Of Double),  _
                    ByVal UnitsOnOrder As Global.System.Nullable(Of Double),  _
                    ByVal ReorderLevel As Global.System.Nullable(Of Double),  _
                    ByVal Discontinued As Global.System.Nullable(Of Boolean),  _
                    ByVal MarketingNO As Global.System.Nullable(Of Integer),  _
                    ByVal Picture As String,  _
                    ByVal UnitPrice2 As Global.System.Nullable(Of Decimal),  _
                    ByVal UnitPrice3 As Global.System.Nullable(Of Decimal),  _
                    ByVal UnitPrice4 As Global.System.Nullable(Of Decimal),  _
                    ByVal PricePurchase As Global.System.Nullable(Of Decimal),  _
                    ByVal Remark As String,  _
                    ByVal BigProductID As String,  _
                    ByVal UnitsOnPurchase As Global.System.Nullable(Of Double),  _
                    ByVal Image As Byte(),  _
                    ByVal QuantityPerUnit As Integer,  _
                    ByVal QuantityPerUnit2nd As Integer,  _
                    ByVal Discount As Global.System.Nullable(Of Integer),  _
                    ByVal PriceTransport As Global.System.Nullable(Of Decimal),  _
                    ByVal PriceFactory As Global.System.Nullable(Of Decimal),  _
                    ByVal DtoExipDate As Global.System.Nullable(Of Date)) As Integer
            If (BarCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(BarCode,String)
            End If
            If (UserCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UserCode")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(UserCode,String)
            End If
            If (ProductName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProductName")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(ProductName,String)
            End If
            If (ProductName2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(ProductName2,String)
            End If
            If (ProductName3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(ProductName3,String)
            End If
            If (ProductName4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(ProductName4,String)
            End If
            If (ProductName5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(ProductName5,String)
            End If
            If (QuantityTotal.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(QuantityTotal.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Tax.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Tax.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (SupplierID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(SupplierID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (CategoryID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(CategoryID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(UnitPrice,Decimal)
            If (UnitsInStock.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(UnitsInStock.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (UnitsOnOrder.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(UnitsOnOrder.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (ReorderLevel.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(ReorderLevel.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Discontinued.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Discontinued.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (MarketingNO.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(MarketingNO.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Picture Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Picture,String)
            End If
            If (UnitPrice2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(UnitPrice2.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (UnitPrice3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(UnitPrice3.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (UnitPrice4.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(UnitPrice4.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (PricePurchase.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(PricePurchase.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Remark Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Remark,String)
            End If
            If (BigProductID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(BigProductID,String)
            End If
            If (UnitsOnPurchase.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(UnitsOnPurchase.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Image Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Image,Byte())
            End If
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(QuantityPerUnit,Integer)
            Me.Adapter.InsertCommand.Parameters(27).Value = CType(QuantityPerUnit2nd,Integer)
            If (Discount.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Discount.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (PriceTransport.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(PriceTransport.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (PriceFactory.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(PriceFactory.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (DtoExipDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(DtoExipDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal BarCode As String,  _
                    ByVal UserCode As String,  _
                    ByVal ProductName As String,  _
                    ByVal ProductName2 As String,  _
                    ByVal ProductName3 As String,  _
                    ByVal ProductName4 As String,  _
                    ByVal ProductName5 As String,  _
                    ByVal QuantityTotal As Global.System.Nullable(Of Double),  _
                    ByVal Tax As Global.System.Nullable(Of Single),  _
                    ByVal SupplierID As Global.System.Nullable(Of Integer),  _
                    ByVal CategoryID As Global.System.Nullable(Of Integer),  _
                    ByVal UnitPrice As Decimal,  _
                    ByVal UnitsInStock As Global.System.Nullable(Of Double),  _
                    ByVal UnitsOnOrder As Global.System.Nullable(Of Double),  _
                    ByVal ReorderLevel As Global.System.Nullable(Of Double),  _
                    ByVal Discontinued As Global.System.Nullable(Of Boolean),  _
                    ByVal MarketingNO As Global.System.Nullable(Of Integer),  _
                    ByVal Picture As String,  _
                    ByVal UnitPrice2 As Global.System.Nullable(Of Decimal),  _
                    ByVal UnitPrice3 As Global.System.Nullable(Of Decimal),  _
                    ByVal UnitPrice4 As Global.System.Nullable(Of Decimal),  _
                    ByVal PricePurchase As Global.System.Nullable(Of Decimal),  _
                    ByVal Remark As String,  _
                    ByVal BigProductID As String,  _
                    ByVal UnitsOnPurchase As Global.System.Nullable(Of Double),  _
                    ByVal Image As Byte(),  _
                    ByVal QuantityPerUnit As Integer,  _
                    ByVal QuantityPerUnit2nd As Integer,  _
                    ByVal Discount As Global.System.Nullable(Of Integer),  _
                    ByVal PriceTransport As Global.System.Nullable(Of Decimal),  _
                    ByVal PriceFactory As Global.System.Nullable(Of Decimal),  _
                    ByVal DtoExipDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_BarCode As String,  _
                    ByVal Original_UserCode As String,  _
                    ByVal Original_ProductName As String,  _
                    ByVal Original_ProductName2 As String,  _
                    ByVal Original_ProductName3 As String,  _
                    ByVal Original_ProductName4 As String,  _
                    ByVal Original_ProductName5 As String,  _
                    ByVal Original_QuantityTotal As Global.System.Nullable(Of Double),  _
                    ByVal Original_Tax As Global.System.Nullable(Of Single),  _
                    ByVal Original_SupplierID As Global.System.Nullable(Of Integer),  _
                    ByVal Original_CategoryID As Global.System.Nullable(Of Integer),  _
                    ByVal Original_UnitPrice As Decimal,  _
                    ByVal Original_UnitsInStock As Global.System.Nullable(Of Double),  _
                    ByVal Original_UnitsOnOrder As Global.System.Nullable(Of Double),  _
                    ByVal Original_ReorderLevel As Global.System.Nullable(Of Double),  _
                    ByVal Original_Discontinued As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_MarketingNO As Global.System.Nullable(Of Integer),  _
                    ByVal Original_UnitPrice2 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_UnitPrice3 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_UnitPrice4 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_PricePurchase As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_BigProductID As String,  _
                    ByVal Original_UnitsOnPurchase As Global.System.Nullable(Of Double),  _
                    ByVal Original_QuantityPerUnit As Integer,  _
                    ByVal Original_QuantityPerUnit2nd As Integer,  _
                    ByVal Original_Discount As Global.System.Nullable(Of Integer),  _
                    ByVal Original_PriceTransport As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_PriceFactory As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_DtoExipDate As Global.System.Nullable(Of Date)) As Integer
            If (BarCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(BarCode,String)
            End If
            If (UserCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UserCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(UserCode,String)
            End If
            If (ProductName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProductName")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(ProductName,String)
            End If
            If (ProductName2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(ProductName2,String)
            End If
            If (ProductName3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(ProductName3,String)
            End If
            If (ProductName4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(ProductName4,String)
            End If
            If (ProductName5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(ProductName5,String)
            End If
            If (QuantityTotal.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(QuantityTotal.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Tax.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Tax.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (SupplierID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(SupplierID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (CategoryID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(CategoryID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(UnitPrice,Decimal)
            If (UnitsInStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(UnitsInStock.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (UnitsOnOrder.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(UnitsOnOrder.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (ReorderLevel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(ReorderLevel.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Discontinued.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Discontinued.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (MarketingNO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(MarketingNO.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Picture Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Picture,String)
            End If
            If (UnitPrice2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(UnitPrice2.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (UnitPrice3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(UnitPrice3.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (UnitPrice4.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(UnitPrice4.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (PricePurchase.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(PricePurchase.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Remark Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Remark,String)
            End If
            If (BigProductID Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(BigProductID,String)
            End If
            If (UnitsOnPurchase.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(UnitsOnPurchase.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Image Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Image,Byte())
            End If
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(QuantityPerUnit,Integer)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(QuantityPerUnit2nd,Integer)
            If (Discount.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Discount.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (PriceTransport.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(PriceTransport.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (PriceFactory.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(PriceFactory.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (DtoExipDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(DtoExipDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_ProductID,Integer)
            If (Original_BarCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_BarCode,String)
            End If
            If (Original_UserCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UserCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_UserCode,String)
            End If
            If (Original_ProductName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProductName")
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_ProductName,String)
            End If
            If (Original_ProductName2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_ProductName2,String)
            End If
            If (Original_ProductName3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_ProductName3,String)
            End If
            If (Original_ProductName4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_ProductName4,String)
            End If
            If (Original_ProductName5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_ProductName5,String)
            End If
            If (Original_QuantityTotal.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_QuantityTotal.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Original_Tax.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_Tax.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Original_SupplierID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_SupplierID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (Original_CategoryID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_CategoryID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_UnitPrice,Decimal)
            If (Original_UnitsInStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_UnitsInStock.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (Original_UnitsOnOrder.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_UnitsOnOrder.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (Original_ReorderLevel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_ReorderLevel.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (Original_Discontinued.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_Discontinued.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (Original_MarketingNO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_MarketingNO.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (Original_UnitPrice2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_UnitPrice2.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (Original_UnitPrice3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_UnitPrice3.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            If (Original_UnitPrice4.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_UnitPrice4.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (Original_PricePurchase.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_PricePurchase.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (Original_BigProductID Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_BigProductID,String)
            End If
            If (Original_UnitsOnPurchase.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_UnitsOnPurchase.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_QuantityPerUnit,Integer)
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_QuantityPerUnit2nd,Integer)
            If (Original_Discount.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_Discount.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (Original_PriceTransport.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_PriceTransport.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (Original_PriceFactory.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_PriceFactory.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            End If
            If (Original_DtoExipDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_DtoExipDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function DeleteAllQuery() As Object
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(1)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Object
            Try 
                returnValue = command.ExecuteScalar
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            If ((returnValue Is Nothing)  _
                        OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return Nothing
            Else
                Return CType(returnValue,Object)
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteQuery() As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(2)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
    End Class
    
End Namespace
