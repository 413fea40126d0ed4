Option Strict Off
Option Explicit On

Namespace ds_shopDataSetTableAdapters
    
    Partial Public Class ProductsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' The adapter is built on first read of Adapter and kept for the life of the component.
        ''' WithEvents lets methods of this class handle its events, such as RowUpdating and
        ''' RowUpdated, through Handles clauses. Those events see each row's command and outcome
        ''' while Update runs. Outside InitAdapter, the code here reaches this field only through
        ''' the Adapter property, which builds the adapter while the field is still Nothing.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' InitAdapter gives this one connection object to the Delete, Insert and Update commands,
        ''' so a single Update call runs all three kinds of statement on it. The field is filled on
        ''' the first read of Connection. Because InitAdapter reads Connection, building the adapter
        ''' also builds the connection when it does not exist yet.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' This array of commands is separate from the adapter's Delete, Insert and Update
        ''' commands. It stays Nothing until CommandCollection is first read, which calls
        ''' InitCommandCollection to fill it. The Protected property is the only route to it shown
        ''' here, so a derived class reaches it the same way.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' This is the backing field for ClearBeforeFill. A Boolean field starts as False, so the
        ''' default of True comes from the constructor's assignment, not from the field itself.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' MyBase.New runs the Component constructor first, so the base component exists before
            ' any field of this class is set. No adapter, connection or command is created here;
            ' each one waits for the first read of its property.
            MyBase.New
            ' The assignment goes through the property setter, which stores straight into
            ' _clearBeforeFill, so it has the same effect as writing the field. A new instance
            ' reports True until a caller sets the flag otherwise.
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' Because the property is Private, only this class can reach the adapter. The first read
        ''' sets off a chain: Adapter calls InitAdapter, InitAdapter reads Connection, and
        ''' Connection calls InitConnection when needed. Every later read returns the objects
        ''' already built.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' The Nothing check means construction happens once per instance. If _adapter were
                ' set back to Nothing, the next read would run InitAdapter again and build a fresh
                ' adapter with a new mapping and new commands.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                ' After the first read, the same adapter instance is returned each time. Its
                ' commands and mapping therefore persist between calls, including any changes a
                ' caller makes to them.
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' Friend means other code in the same assembly can read this property, but code outside
        ''' the assembly cannot. The commands took this object when InitAdapter ran, so a read
        ''' afterwards returns the object they use, as long as _connection has not been replaced
        ''' since.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend ReadOnly Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' InitConnection runs only while _connection is Nothing. Whoever reads first,
                ' InitAdapter or any other caller in the assembly, creates the connection, and
                ' every later reader shares it.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
        End Property
        
        ''' <summary>
        ''' Code in this class or a derived class can read this property. The first read fills the
        ''' array through InitCommandCollection. The property returns the field's array reference
        ''' itself, so replacing an element of the returned array changes what every later read
        ''' sees.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                ' The array is built once, like the adapter and the connection. It is rebuilt only
                ' if _commandCollection is set back to Nothing.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' The getter and setter pass the value straight through, with no check and no side effect.
        ''' Setting the flag changes no other state, and InitAdapter never reads it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        ''' <summary>
        ''' Builds the adapter in three steps: the column mapping, then parameterised Delete, Insert
        ''' and Update commands. Delete and Update compare original values to detect concurrent
        ''' edits, and Insert writes current values only. DebuggerNonUserCode makes the debugger
        ''' step over this method.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            ' A new adapter replaces any earlier one, together with its mapping and commands.
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            ' A table mapping ties a result-set name the adapter sees to a DataTable in the
            ' DataSet, and it carries its own list of column pairs. If a query returns a column
            ' that has no pair, the adapter's default MissingMappingAction of Passthrough uses
            ' that column under its source name.
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' "Table" is the name a DataAdapter gives the first result set of Fill when no other
            ' name is set. Mapping it to Products sends that result into the typed Products table.
            tableMapping.SourceTable = "Table"
            ' Fill and Update find this mapping by comparing strings against table names. The
            ' string must therefore be spelled exactly as the typed table's name, or this mapping
            ' is never applied.
            tableMapping.DataSetTable = "Products"
            ' Each pair is the source column, then the DataTable column. Parameter SourceColumn
            ' values name the source side and are resolved through these pairs to the row, so
            ' renaming a DataTable column means changing only the second argument.
            tableMapping.ColumnMappings.Add("ProductID", "ProductID")
            ' In every pair here the source name and the DataSet name are the same, so the mapping
            ' renames nothing. What it does is tie each SourceColumn named by a parameter below to
            ' the DataTable column of that name.
            tableMapping.ColumnMappings.Add("BarCode", "BarCode")
            tableMapping.ColumnMappings.Add("UserCode", "UserCode")
            tableMapping.ColumnMappings.Add("ProductName", "ProductName")
            tableMapping.ColumnMappings.Add("ProductName2", "ProductName2")
            tableMapping.ColumnMappings.Add("ProductName3", "ProductName3")
            tableMapping.ColumnMappings.Add("ProductName5", "ProductName5")
            ' QuantityTotal is the first mapped column that the commands send as Float. The wire
            ' type comes from the SqlDbType chosen on each parameter, not from this mapping.
            tableMapping.ColumnMappings.Add("QuantityTotal", "QuantityTotal")
            tableMapping.ColumnMappings.Add("Tax", "Tax")
            tableMapping.ColumnMappings.Add("SupplierID", "SupplierID")
            tableMapping.ColumnMappings.Add("CategoryID", "CategoryID")
            tableMapping.ColumnMappings.Add("UnitPrice", "UnitPrice")
            tableMapping.ColumnMappings.Add("UnitsInStock", "UnitsInStock")
            tableMapping.ColumnMappings.Add("UnitsOnOrder", "UnitsOnOrder")
            tableMapping.ColumnMappings.Add("ReorderLevel", "ReorderLevel")
            tableMapping.ColumnMappings.Add("Discontinued", "Discontinued")
            tableMapping.ColumnMappings.Add("MarketingNO", "MarketingNO")
            ' Picture is mapped like every other column, so Fill loads it and Insert and Update
            ' write it. Only the WHERE clauses below leave it out.
            tableMapping.ColumnMappings.Add("Picture", "Picture")
            tableMapping.ColumnMappings.Add("UnitPrice2", "UnitPrice2")
            tableMapping.ColumnMappings.Add("UnitPrice3", "UnitPrice3")
            tableMapping.ColumnMappings.Add("UnitPrice4", "UnitPrice4")
            tableMapping.ColumnMappings.Add("PricePurchase", "PricePurchase")
            tableMapping.ColumnMappings.Add("Remark", "Remark")
            ' BigProductID is mapped as text, and the parameters below send it as NVarChar rather
            ' than as an integer. It therefore compares under the column's collation like the
            ' other strings.
            tableMapping.ColumnMappings.Add("BigProductID", "BigProductID")
            tableMapping.ColumnMappings.Add("UnitsOnPurchase", "UnitsOnPurchase")
            tableMapping.ColumnMappings.Add("Image", "Image")
            tableMapping.ColumnMappings.Add("QuantityPerUnit", "QuantityPerUnit")
            tableMapping.ColumnMappings.Add("QuantityPerUnit2nd", "QuantityPerUnit2nd")
            tableMapping.ColumnMappings.Add("Discount", "Discount")
            ' ProductName4 sits after Discount. Mappings are matched by name, so their order has
            ' no effect.
            tableMapping.ColumnMappings.Add("ProductName4", "ProductName4")
            tableMapping.ColumnMappings.Add("PriceTransport", "PriceTransport")
            tableMapping.ColumnMappings.Add("PriceFactory", "PriceFactory")
            ' This is the last of 33 pairs. A new Products column that the commands must read or
            ' write needs a pair here and matching parameters in each command that uses it.
            ' Without the parameters, Fill may load the column while Update never sends it.
            tableMapping.ColumnMappings.Add("DtoExipDate", "DtoExipDate")
            ' Update on the Products table finds this mapping by its DataSet table name, Products.
            Me._adapter.TableMappings.Add(tableMapping)
            ' When Update is called, the adapter runs DeleteCommand once for each DataRow whose
            ' RowState is Deleted. Added rows go to InsertCommand, Modified rows go to
            ' UpdateCommand, and Unchanged rows are skipped.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' The command keeps the Connection object it receives at this moment. If Connection is
            ' replaced later, these commands must be given the new object too.
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Optimistic concurrency. A row is deleted only if every compared column still holds
            ' the value it had when the row was loaded or last accepted. If another user changed
            ' any of them, the WHERE clause matches nothing and zero rows are affected.
            ' DataAdapter.Update then raises DBConcurrencyException for that row instead of
            ' deleting anything. Thirty columns are compared: six by plain equality and
            ' twenty-four through IsNull pairs. Picture, Remark and Image are left out because
            ' ntext and image columns cannot be compared with = in SQL Server, so a change to only
            ' those columns does not block the delete.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Products] WHERE (([ProductID] = @Original_ProductID) AND ((@IsNull_B"& _ 
                "arCode = 1 AND [BarCode] IS NULL) OR ([BarCode] = @Original_BarCode)) AND ([User"& _ 
                "Code] = @Original_UserCode) AND ([ProductName] = @Original_ProductName) AND ((@I"& _ 
                "sNull_ProductName2 = 1 AND [ProductName2] IS NULL) OR ([ProductName2] = @Origina"& _ 
                "l_ProductName2)) AND ((@IsNull_ProductName3 = 1 AND [ProductName3] IS NULL) OR ("& _ 
                "[ProductName3] = @Original_ProductName3)) AND ((@IsNull_ProductName4 = 1 AND [Pr"& _ 
                "oductName4] IS NULL) OR ([ProductName4] = @Original_ProductName4)) AND ((@IsNull"& _ 
                "_ProductName5 = 1 AND [ProductName5] IS NULL) OR ([ProductName5] = @Original_Pro"& _ 
                "ductName5)) AND ((@IsNull_QuantityTotal = 1 AND [QuantityTotal] IS NULL) OR ([Qu"& _ 
                "antityTotal] = @Original_QuantityTotal)) AND ((@IsNull_Tax = 1 AND [Tax] IS NULL"& _ 
                ") OR ([Tax] = @Original_Tax)) AND ((@IsNull_SupplierID = 1 AND [SupplierID] IS N"& _ 
                "ULL) OR ([SupplierID] = @Original_SupplierID)) AND ((@IsNull_CategoryID = 1 AND ["& _ 
                "CategoryID] IS NULL) OR ([CategoryID] = @Original_CategoryID)) AND ([UnitPrice] "& _ 
                "= @Original_UnitPrice) AND ((@IsNull_UnitsInStock = 1 AND [UnitsInStock] IS NULL"& _ 
                ") OR ([UnitsInStock] = @Original_UnitsInStock)) AND ((@IsNull_UnitsOnOrder = 1 A"& _ 
                "ND [UnitsOnOrder] IS NULL) OR ([UnitsOnOrder] = @Original_UnitsOnOrder)) AND ((@"& _ 
                "IsNull_ReorderLevel = 1 AND [ReorderLevel] IS NULL) OR ([ReorderLevel] = @Origin"& _ 
                "al_ReorderLevel)) AND ((@IsNull_Discontinued = 1 AND [Discontinued] IS NULL) OR "& _ 
                "([Discontinued] = @Original_Discontinued)) AND ((@IsNull_MarketingNO = 1 AND [Ma"& _ 
                "rketingNO] IS NULL) OR ([MarketingNO] = @Original_MarketingNO)) AND ((@IsNull_Un"& _ 
                "itPrice2 = 1 AND [UnitPrice2] IS NULL) OR ([UnitPrice2] = @Original_UnitPrice2))"& _ 
                " AND ((@IsNull_UnitPrice3 = 1 AND [UnitPrice3] IS NULL) OR ([UnitPrice3] = @Orig"& _ 
                "inal_UnitPrice3)) AND ((@IsNull_UnitPrice4 = 1 AND [UnitPrice4] IS NULL) OR ([Un"& _ 
                "itPrice4] = @Original_UnitPrice4)) AND ((@IsNull_PricePurchase = 1 AND [PricePur"& _ 
                "chase] IS NULL) OR ([PricePurchase] = @Original_PricePurchase)) AND ((@IsNull_Bi"& _ 
                "gProductID = 1 AND [BigProductID] IS NULL) OR ([BigProductID] = @Original_BigPro"& _ 
                "ductID)) AND ((@IsNull_UnitsOnPurchase = 1 AND [UnitsOnPurchase] IS NULL) OR ([U"& _ 
                "nitsOnPurchase] = @Original_UnitsOnPurchase)) AND ([QuantityPerUnit] = @Original"& _ 
                "_QuantityPerUnit) AND ([QuantityPerUnit2nd] = @Original_QuantityPerUnit2nd) AND "& _ 
                "((@IsNull_Discount = 1 AND [Discount] IS NULL) OR ([Discount] = @Original_Discou"& _ 
                "nt)) AND ((@IsNull_PriceTransport = 1 AND [PriceTransport] IS NULL) OR ([PriceTr"& _ 
                "ansport] = @Original_PriceTransport)) AND ((@IsNull_PriceFactory = 1 AND [PriceF"& _ 
                "actory] IS NULL) OR ([PriceFactory] = @Original_PriceFactory)) AND ((@IsNull_Dto"& _ 
                "ExipDate = 1 AND [DtoExipDate] IS NULL) OR ([DtoExipDate] = @Original_DtoExipDat"& _ 
                "e)))"
            ' SqlClient binds parameters by name, so each name added below must match its @ name
            ' in the command text exactly. The order of the Add calls does not change binding.
            ' Delete needs 54 parameters: 6 direct values plus 24 flag and value pairs, that is 6
            ' + 24 × 2.
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' SqlParameter arguments, in order: name, SQL type, size, direction, precision, scale,
            ' source column, row version, source-column null mapping, value, and three XML schema
            ' collection names left empty. Size 0 lets SqlClient size each value as it is sent.
            ' Value stays Nothing here because the adapter sets it from the row on every update.
            ' Original is required for Delete, since a deleted DataRow has no Current version.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' SourceColumnNullMapping is True here, so the adapter fills @IsNull_BarCode with 1
            ' when the original BarCode is DBNull and with 0 otherwise. The flag is needed because
            ' [BarCode] = NULL is never true in SQL. For example, an original DBNull gives 1 and
            ' the IS NULL branch matches, while an original "A1" gives 0 and only the equality
            ' branch can match. Every nullable compared column uses the same pair of flag and
            ' value.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BarCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BarCode", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' This is the value half of the pair. It reads the same source column and the same
            ' Original version as @IsNull_BarCode, but with SourceColumnNullMapping False, so it
            ' carries the stored text itself, or DBNull. If either parameter of a pair is removed,
            ' its @ name is left unbound and SQL Server rejects the statement when it is sent.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BarCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BarCode", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' UserCode has no IsNull flag, and neither do ProductID, ProductName, UnitPrice,
            ' QuantityPerUnit and QuantityPerUnit2nd. These six are compared by plain equality, so
            ' if the original value in the row is DBNull the WHERE clause matches no row and the
            ' row is reported as a concurrency conflict.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserCode", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' For NVarChar, equality follows the column's collation and ignores trailing spaces.
            ' An original 'Tea' therefore still matches a stored 'Tea  ', and whether 'tea'
            ' matches depends on that collation.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' IsNull flags are sent as Int, even when they describe text, date or money columns.
            ' The SQL compares each flag only with the literal 1, so a flag of 0 makes the IS NULL
            ' branch false and leaves only the equality branch to match.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProductName2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName2", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductName2", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName2", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProductName3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName3", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductName3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName3", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProductName4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName4", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductName4", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName4", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' The ProductName variants 2 to 5 all use the IsNull pair, while ProductName itself
            ' does not. A DBNull is therefore accepted as an original value in these four name
            ' columns but not in the main one.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProductName5", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName5", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductName5", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName5", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_QuantityTotal", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityTotal", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' Float is SQL Server's eight-byte floating type, carried as a Double. For example, an
            ' original of 2.5 matches a stored 2.5, but a stored 2.4 written by another user does
            ' not, so that row is reported as a conflict.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QuantityTotal", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityTotal", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Tax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' Real is the four-byte floating type, carried as a Single. Tax is the only column
            ' here sent as Real; the other floating columns use Float.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Tax", Global.System.Data.SqlDbType.Real, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SupplierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SupplierID", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' Worked case: a row loaded with SupplierID 7 sends @IsNull_SupplierID 0 and
            ' @Original_SupplierID 7, which gives (0 = 1 AND [SupplierID] IS NULL) OR
            ' ([SupplierID] = 7). The delete goes ahead only if the stored value is still 7.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SupplierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SupplierID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_CategoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CategoryID", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' Worked case: a row loaded with CategoryID DBNull sends a flag of 1 and a value of
            ' DBNull. The clause (1 = 1 AND [CategoryID] IS NULL) OR ([CategoryID] = NULL) is true
            ' only while the stored value is still NULL. If another user has set it to 3, both
            ' branches fail and the delete is refused.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CategoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CategoryID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' UnitPrice is compared directly, with no IsNull flag, like UserCode.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitPrice", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitsInStock", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsInStock", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' UnitsInStock, UnitsOnOrder, ReorderLevel and UnitsOnPurchase are all sent as Float,
            ' so quantities can be fractional. They are compared with exactly the value read into
            ' the row's Original version.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitsInStock", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsInStock", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitsOnOrder", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnOrder", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitsOnOrder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnOrder", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ReorderLevel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReorderLevel", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' ReorderLevel follows the same Float pair as UnitsInStock. An original of 5 stays a
            ' match only if no one has changed the stored value to anything else, including 5.5.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReorderLevel", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReorderLevel", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Discontinued", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discontinued", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' Bit sends True as 1 and False as 0. Worked case: a row loaded with Discontinued
            ' False sends a flag of 0 and a value of 0. If another user has since set the column
            ' to 1, [Discontinued] = 0 is false and the row counts as a conflict.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Discontinued", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discontinued", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MarketingNO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarketingNO", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' MarketingNO is a nullable Int compared through its pair. An original of 0 is a real
            ' value here and gives a flag of 0; only a DBNull original sets the flag to 1.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MarketingNO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarketingNO", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitPrice2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice2", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' UnitPrice2 to UnitPrice4 are compared as Money, which keeps four decimal places. A
            ' row filled from the database already holds values in that form, so a row that no one
            ' else has touched still matches.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitPrice2", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice2", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitPrice3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice3", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitPrice3", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice3", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitPrice4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice4", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitPrice4", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice4", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PricePurchase", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PricePurchase", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PricePurchase", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PricePurchase", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BigProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BigProductID", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' BigProductID goes through the IsNull pair like the other nullable strings. Its
            ' equality test uses the column's collation, so whether 'ab' matches a stored 'AB'
            ' depends on that collation.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BigProductID", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BigProductID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitsOnPurchase", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnPurchase", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' This is the last Float pair in the delete set. After it come the two Int columns
            ' that are compared without a flag.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitsOnPurchase", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnPurchase", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' QuantityPerUnit and QuantityPerUnit2nd are also compared without an IsNull flag, so
            ' a DBNull original here always counts as a conflict.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QuantityPerUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityPerUnit", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' Worked case: an original of 12 gives [QuantityPerUnit2nd] = 12. If another user has
            ' stored 24, the whole WHERE clause is false, zero rows are affected, and Update
            ' raises DBConcurrencyException for this row.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QuantityPerUnit2nd", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityPerUnit2nd", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Discount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discount", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' Discount is an Int that accepts DBNull through its pair, unlike QuantityPerUnit and
            ' QuantityPerUnit2nd just above it.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Discount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discount", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PriceTransport", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceTransport", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' PriceTransport and PriceFactory are Money columns compared through IsNull pairs. An
            ' original of 0.0000 and a DBNull original are treated differently: the first sends a
            ' flag of 0, the second a flag of 1.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PriceTransport", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceTransport", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PriceFactory", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceFactory", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PriceFactory", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceFactory", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' This is the flag for the last nullable column. With the value parameter that
            ' follows, the delete command holds all 54 parameters named in its WHERE clause.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DtoExipDate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DtoExipDate", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' The stored original value is compared with datetime equality, so an unchanged row
            ' matches only when its original value came back from the database unmodified.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DtoExipDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DtoExipDate", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' The adapter runs InsertCommand for each row whose RowState is Added. After a
            ' successful insert, it accepts the row's changes under the default
            ' AcceptChangesDuringUpdate of True, so the Current values become the Original ones.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' This is the same connection object that DeleteCommand uses. If the connection is
            ' closed when Update begins, the adapter opens it for the call and closes it again
            ' afterwards.
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' ProductID is not in the column list, so the database has to supply it. The command
            ' returns no result set and has no output parameter, so the new key is not copied back
            ' into the DataRow. The row keeps whatever ProductID it held locally.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Products] ([BarCode], [UserCode], [ProductName], [ProductName2], [Pr"& _ 
                "oductName3], [ProductName4], [ProductName5], [QuantityTotal], [Tax], [SupplierID"& _ 
                "], [CategoryID], [UnitPrice], [UnitsInStock], [UnitsOnOrder], [ReorderLevel], [D"& _ 
                "iscontinued], [MarketingNO], [Picture], [UnitPrice2], [UnitPrice3], [UnitPrice4]"& _ 
                ", [PricePurchase], [Remark], [BigProductID], [UnitsOnPurchase], [Image], [Quanti"& _ 
                "tyPerUnit], [QuantityPerUnit2nd], [Discount], [PriceTransport], [PriceFactory], ["& _ 
                "DtoExipDate]) VALUES (@BarCode, @UserCode, @ProductName, @ProductName2, @Product"& _ 
                "Name3, @ProductName4, @ProductName5, @QuantityTotal, @Tax, @SupplierID, @Categor"& _ 
                "yID, @UnitPrice, @UnitsInStock, @UnitsOnOrder, @ReorderLevel, @Discontinued, @Ma"& _ 
                "rketingNO, @Picture, @UnitPrice2, @UnitPrice3, @UnitPrice4, @PricePurchase, @Rem"& _ 
                "ark, @BigProductID, @UnitsOnPurchase, @Image, @QuantityPerUnit, @QuantityPerUnit"& _ 
                "2nd, @Discount, @PriceTransport, @PriceFactory, @DtoExipDate)"
            ' Text means the string above is sent as a parameterised SQL batch, not as the name of
            ' a stored procedure.
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert reads only Current values, because an added row has no Original version. The
            ' 32 parameters cover every mapped column except ProductID.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BarCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BarCode", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' A DBNull Current value is sent as SQL NULL. Whether the database accepts NULL is
            ' decided by the table's own column rules, not by anything here.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserCode", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductName2", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName2", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductName3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName3", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductName4", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName4", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductName5", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName5", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' The row's QuantityTotal is sent as Float. This matches the type used for
            ' QuantityTotal in the WHERE clauses, so a later comparison of the inserted value uses
            ' the same type.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QuantityTotal", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityTotal", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Tax is inserted as Real, the same type its WHERE comparison uses. The value read
            ' back on a later Fill is therefore the one Delete and Update compare.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tax", Global.System.Data.SqlDbType.Real, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SupplierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SupplierID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' CategoryID, like SupplierID, is inserted as Int. A DBNull in the row becomes NULL,
            ' which the WHERE clauses later accept through @IsNull_CategoryID.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CategoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CategoryID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Money keeps four decimal places, so a price of 12.34567 is stored as 12.3457. The
            ' same rule applies to every Money parameter here: the UnitPrice variants,
            ' PricePurchase, PriceTransport and PriceFactory.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitPrice", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitsInStock", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsInStock", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitsOnOrder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnOrder", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReorderLevel", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReorderLevel", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Discontinued is sent as Bit: True becomes 1, False becomes 0 and DBNull becomes
            ' NULL.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Discontinued", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discontinued", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' MarketingNO is the last Int written before the long-value columns. It uses the same
            ' type in VALUES, SET and WHERE.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MarketingNO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarketingNO", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Picture and Remark go over as NText and Image as Image. These are the only mapped
            ' columns that SQL Server cannot compare with =, which is why they appear in VALUES
            ' and SET but in no WHERE clause.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Picture", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Picture", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitPrice2", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice2", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitPrice3", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice3", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitPrice4", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice4", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PricePurchase", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PricePurchase", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' NText carries Unicode text of any length. Unlike the NVarChar columns, Remark never
            ' appears in a WHERE clause.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Remark", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Remark", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BigProductID", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BigProductID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitsOnPurchase", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnPurchase", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' SqlDbType.Image sends the column as raw bytes, so the row's Image value is expected
            ' to be a byte array or DBNull.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Image", Global.System.Data.SqlDbType.Image, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Image", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QuantityPerUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityPerUnit", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QuantityPerUnit2nd", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityPerUnit2nd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Discount is inserted as Int. A row value of 15 is stored as 15, and a DBNull becomes
            ' NULL, which the WHERE clauses accept through @IsNull_Discount.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Discount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discount", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PriceTransport", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceTransport", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' PriceFactory is the last Money column. Like the others, it goes through the
            ' four-decimal rounding described at UnitPrice.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PriceFactory", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceFactory", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' SqlDbType.DateTime accepts only values inside the SQL datetime range, so
            ' DateTime.MinValue fails the insert. No date is sent as DBNull, which the WHERE
            ' clauses handle through @IsNull_DtoExipDate. Stored times are rounded to steps of
            ' about 3 ms.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DtoExipDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DtoExipDate", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' The adapter runs UpdateCommand once per Modified row. With the adapter's default
            ' UpdateBatchSize of 1, each row is sent as a separate round trip.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' This is the third command on the same connection object, so inserts, updates and
            ' deletes from one Update call all use one connection.
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' Update uses the same optimistic check as Delete. SET takes each column's Current
            ' value, and WHERE takes the Original values. ProductID is not in the SET list, so an
            ' edit to ProductID in the DataRow is never written; the original ProductID only
            ' locates the row. Picture, Remark and Image are written but never compared, so a
            ' concurrent change to just those columns is overwritten without a conflict. The
            ' command carries 32 SET parameters plus the 54 WHERE parameters, 86 per row.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Products] SET [BarCode] = @BarCode, [UserCode] = @UserCode, [ProductName]"& _ 
                " = @ProductName, [ProductName2] = @ProductName2, [ProductName3] = @ProductName3,"& _ 
                " [ProductName4] = @ProductName4, [ProductName5] = @ProductName5, [QuantityTotal]"& _ 
                " = @QuantityTotal, [Tax] = @Tax, [SupplierID] = @SupplierID, [CategoryID] = @Cat"& _ 
                "egoryID, [UnitPrice] = @UnitPrice, [UnitsInStock] = @UnitsInStock, [UnitsOnOrder"& _ 
                "] = @UnitsOnOrder, [ReorderLevel] = @ReorderLevel, [Discontinued] = @Discontinue"& _ 
                "d, [MarketingNO] = @MarketingNO, [Picture] = @Picture, [UnitPrice2] = @UnitPrice2"& _ 
                ", [UnitPrice3] = @UnitPrice3, [UnitPrice4] = @UnitPrice4, [PricePurchase] = @Pric"& _ 
                "ePurchase, [Remark] = @Remark, [BigProductID] = @BigProductID, [UnitsOnPurchase]"& _ 
                " = @UnitsOnPurchase, [Image] = @Image, [QuantityPerUnit] = @QuantityPerUnit, [Qu"& _ 
                "antityPerUnit2nd] = @QuantityPerUnit2nd, [Discount] = @Discount, [PriceTransport"& _ 
                "] = @PriceTransport, [PriceFactory] = @PriceFactory, [DtoExipDate] = @DtoExipDat"& _ 
                "e WHERE (([ProductID] = @Original_ProductID) AND ((@IsNull_BarCode = 1 AND [BarC"& _ 
                "ode] IS NULL) OR ([BarCode] = @Original_BarCode)) AND ([UserCode] = @Original_Us"& _ 
                "erCode) AND ([ProductName] = @Original_ProductName) AND ((@IsNull_ProductName2 ="& _ 
                " 1 AND [ProductName2] IS NULL) OR ([ProductName2] = @Original_ProductName2)) AND"& _ 
                " ((@IsNull_ProductName3 = 1 AND [ProductName3] IS NULL) OR ([ProductName3] = @Or"& _ 
                "iginal_ProductName3)) AND ((@IsNull_ProductName4 = 1 AND [ProductName4] IS NULL)"& _ 
                " OR ([ProductName4] = @Original_ProductName4)) AND ((@IsNull_ProductName5 = 1 AN"& _ 
                "D [ProductName5] IS NULL) OR ([ProductName5] = @Original_ProductName5)) AND ((@I"& _ 
                "sNull_QuantityTotal = 1 AND [QuantityTotal] IS NULL) OR ([QuantityTotal] = @Orig"& _ 
                "inal_QuantityTotal)) AND ((@IsNull_Tax = 1 AND [Tax] IS NULL) OR ([Tax] = @Origin"& _ 
                "al_Tax)) AND ((@IsNull_SupplierID = 1 AND [SupplierID] IS NULL) OR ([SupplierID]"& _ 
                " = @Original_SupplierID)) AND ((@IsNull_CategoryID = 1 AND [CategoryID] IS NULL)"& _ 
                " OR ([CategoryID] = @Original_CategoryID)) AND ([UnitPrice] = @Original_UnitPric"& _ 
                "e) AND ((@IsNull_UnitsInStock = 1 AND [UnitsInStock] IS NULL) OR ([UnitsInStock]"& _ 
                " = @Original_UnitsInStock)) AND ((@IsNull_UnitsOnOrder = 1 AND [UnitsOnOrder] IS"& _ 
                " NULL) OR ([UnitsOnOrder] = @Original_UnitsOnOrder)) AND ((@IsNull_ReorderLevel "& _ 
                "= 1 AND [ReorderLevel] IS NULL) OR ([ReorderLevel] = @Original_ReorderLevel)) AN"& _ 
                "D ((@IsNull_Discontinued = 1 AND [Discontinued] IS NULL) OR ([Discontinued] = @O"& _ 
                "riginal_Discontinued)) AND ((@IsNull_MarketingNO = 1 AND [MarketingNO] IS NULL) "& _ 
                "OR ([MarketingNO] = @Original_MarketingNO)) AND ((@IsNull_UnitPrice2 = 1 AND [Un"& _ 
                "itPrice2] IS NULL) OR ([UnitPrice2] = @Original_UnitPrice2)) AND ((@IsNull_UnitP"& _ 
                "rice3 = 1 AND [UnitPrice3] IS NULL) OR ([UnitPrice3] = @Original_UnitPrice3)) AN"& _ 
                "D ((@IsNull_UnitPrice4 = 1 AND [UnitPrice4] IS NULL) OR ([UnitPrice4] = @Origina"& _ 
                "l_UnitPrice4)) AND ((@IsNull_PricePurchase = 1 AND [PricePurchase] IS NULL) OR (["& _ 
                "PricePurchase] = @Original_PricePurchase)) AND ((@IsNull_BigProductID = 1 AND [B"& _ 
                "igProductID] IS NULL) OR ([BigProductID] = @Original_BigProductID)) AND ((@IsNul"& _ 
                "l_UnitsOnPurchase = 1 AND [UnitsOnPurchase] IS NULL) OR ([UnitsOnPurchase] = @Or"& _ 
                "iginal_UnitsOnPurchase)) AND ([QuantityPerUnit] = @Original_QuantityPerUnit) AND"& _ 
                " ([QuantityPerUnit2nd] = @Original_QuantityPerUnit2nd) AND ((@IsNull_Discount = "& _ 
                "1 AND [Discount] IS NULL) OR ([Discount] = @Original_Discount)) AND ((@IsNull_Pr"& _ 
                "iceTransport = 1 AND [PriceTransport] IS NULL) OR ([PriceTransport] = @Original_"& _ 
                "PriceTransport)) AND ((@IsNull_PriceFactory = 1 AND [PriceFactory] IS NULL) OR (["& _ 
                "PriceFactory] = @Original_PriceFactory)) AND ((@IsNull_DtoExipDate = 1 AND [DtoEx"& _ 
                "ipDate] IS NULL) OR ([DtoExipDate] = @Original_DtoExipDate)))"
            ' Text again: the UPDATE string is sent with its named parameters as a single
            ' statement per row.
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' These Current-version parameters feed the SET list. Each one shares its source
            ' column with an Original-version parameter further down, and only the row version
            ' differs.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BarCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BarCode", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Every non-key column gets its Current value in SET, even when the value is
            ' unchanged, so each update rewrites the whole row apart from ProductID.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserCode", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductName2", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName2", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductName3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName3", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductName4", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName4", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductName5", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName5", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QuantityTotal", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityTotal", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Worked case: Tax loaded as NULL and edited to 0.17 gives @Tax 0.17 here, and further
            ' down @IsNull_Tax 1 and @Original_Tax DBNull. The row is written only while the
            ' stored Tax is still NULL.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tax", Global.System.Data.SqlDbType.Real, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SupplierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SupplierID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CategoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CategoryID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Worked case: UnitPrice loaded as 10 and edited to 12 sends @UnitPrice 12 in SET and
            ' @Original_UnitPrice 10 in WHERE. If another user has already changed the price to
            ' 11, WHERE matches nothing and the 12 is not written.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitPrice", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitsInStock", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsInStock", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitsOnOrder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnOrder", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReorderLevel", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReorderLevel", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Bit in SET: setting Discontinued to True in the row writes 1. The WHERE test on
            ' Discontinued uses the Original value, so the new value does not affect whether this
            ' row is found.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Discontinued", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discontinued", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MarketingNO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarketingNO", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Picture's Current value is written on every update of the row, even when only
            ' another column was edited.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Picture", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Picture", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitPrice2", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice2", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitPrice3", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice3", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitPrice4", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice4", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PricePurchase", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PricePurchase", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Remark", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Remark", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BigProductID", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BigProductID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitsOnPurchase", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnPurchase", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Image is rewritten in full with each update, using the same byte form as the insert.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Image", Global.System.Data.SqlDbType.Image, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Image", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QuantityPerUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityPerUnit", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QuantityPerUnit2nd", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityPerUnit2nd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Discount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discount", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PriceTransport", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceTransport", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PriceFactory", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceFactory", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' This is the last SET parameter. A DateTime outside the SQL datetime range fails
            ' here, just as it does for the insert.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DtoExipDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DtoExipDate", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' From here the parameters repeat the delete command's WHERE set, with the same names,
            ' types and Original versions. A column added to or dropped from one WHERE clause must
            ' change in the other as well, or Delete and Update will detect conflicts differently.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' If the WHERE clause fails for any row, the default ContinueUpdateOnError of False
            ' makes the adapter stop at that row with DBConcurrencyException. Rows sent before it
            ' stay written unless the caller wraps the call in a transaction.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BarCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BarCode", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BarCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BarCode", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' UserCode is compared by plain equality here as well, so Update and Delete treat a
            ' DBNull original UserCode the same way.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserCode", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProductName2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName2", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductName2", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName2", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProductName3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName3", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductName3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName3", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProductName4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName4", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductName4", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName4", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProductName5", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName5", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductName5", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductName5", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' Worked case: QuantityTotal loaded as 40 and edited to 35 sends @QuantityTotal 35,
            ' with @IsNull_QuantityTotal 0 and @Original_QuantityTotal 40. The update succeeds
            ' only while 40 is still stored.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_QuantityTotal", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityTotal", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' The Original value is sent as Float, the same type as in the delete set, so both
            ' commands judge a QuantityTotal conflict alike.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QuantityTotal", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityTotal", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Tax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Tax", Global.System.Data.SqlDbType.Real, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SupplierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SupplierID", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SupplierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SupplierID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' Worked case: CategoryID loaded as 3 and cleared to DBNull sends NULL in SET, with a
            ' flag of 0 and an original of 3 here. The row is written only if 3 is still stored.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_CategoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CategoryID", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CategoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CategoryID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' UnitPrice has no IsNull pair here either, matching the delete set.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitPrice", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitsInStock", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsInStock", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitsInStock", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsInStock", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitsOnOrder", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnOrder", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitsOnOrder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnOrder", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ReorderLevel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReorderLevel", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReorderLevel", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReorderLevel", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Discontinued", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discontinued", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' Worked case: Discontinued changed in the row from False to True sends 1 in SET and
            ' an original of 0 here. If someone else has already stored 1, the equality fails and
            ' the change is reported as a conflict.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Discontinued", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discontinued", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MarketingNO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarketingNO", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' MarketingNO uses the same Int pair as in the delete set, so a DBNull original still
            ' matches through the flag.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MarketingNO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarketingNO", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitPrice2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice2", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitPrice2", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice2", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitPrice3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice3", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitPrice3", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice3", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitPrice4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice4", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitPrice4", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice4", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PricePurchase", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PricePurchase", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PricePurchase", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PricePurchase", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BigProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BigProductID", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BigProductID", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BigProductID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnitsOnPurchase", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnPurchase", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' UnitsOnPurchase is the last Float pair before the two Int columns that have no flag.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitsOnPurchase", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitsOnPurchase", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QuantityPerUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityPerUnit", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' With no IsNull flag, a DBNull original QuantityPerUnit2nd never matches here, so
            ' updates of such a row are reported as conflicts just as deletes are.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QuantityPerUnit2nd", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QuantityPerUnit2nd", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Discount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discount", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' Discount's Original Int value is compared through its flag. An original of 0 sends a
            ' flag of 0 and requires a stored 0.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Discount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Discount", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PriceTransport", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceTransport", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PriceTransport", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceTransport", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PriceFactory", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceFactory", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' PriceFactory's Original is sent as Money, so it matches a stored value with the same
            ' four-decimal form.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PriceFactory", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceFactory", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' This flag is 1 when the row's original DtoExipDate was DBNull, which lets an update
            ' match a row whose date is still empty.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DtoExipDate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DtoExipDate", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            ' This is the final WHERE parameter. The update command now holds the same 54 WHERE
            ' parameters as DeleteCommand plus the SET list, so the adapter returned by the
            ' Adapter property is complete once InitAdapter returns.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DtoExipDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DtoExipDate", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        End Sub
        
    End Class
    
End Namespace
