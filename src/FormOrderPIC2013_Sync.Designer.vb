<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOrderPIC2013_Sync
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label8 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim UnitPriceLabel As System.Windows.Forms.Label
        Dim PricePurchaseLabel As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim ProductNameLabel As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOrderPIC2013_Sync))
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ButtonSync = New System.Windows.Forms.Button()
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.LabelTimeStamp = New System.Windows.Forms.Label()
        Me.ProductsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_shopDataSet = New ralteNo.ds_shopDataSet()
        Me.ProductNameTextBox = New System.Windows.Forms.TextBox()
        Me.TextBoxQuantityPerUnit2 = New System.Windows.Forms.TextBox()
        Me.TextBoxQuantityPerUnit = New System.Windows.Forms.TextBox()
        Me.UserCodeTextBox = New System.Windows.Forms.TextBox()
        Me.TextBoxStock = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabelCategory = New System.Windows.Forms.Label()
        Me.TextBoxIVA = New System.Windows.Forms.TextBox()
        Me.UnitPrice2TextBox = New System.Windows.Forms.TextBox()
        Me.UnitPriceTextBox = New System.Windows.Forms.TextBox()
        Me.BarCodeTextBox = New System.Windows.Forms.TextBox()
        Me.TextBoxPID = New System.Windows.Forms.TextBox()
        Me.TextBoxName2 = New System.Windows.Forms.TextBox()
        Me.PricePurchaseTextBox = New System.Windows.Forms.TextBox()
        Me.TextBoxStatus = New System.Windows.Forms.TextBox()
        Me.TimerClose = New System.Windows.Forms.Timer(Me.components)
        Me.TimerRefreshStatus = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ProductsTableAdapter = New ralteNo.ds_shopDataSetTableAdapters.ProductsTableAdapter()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.TimerRepeat = New System.Windows.Forms.Timer(Me.components)
        Me.CategoriesTableAdapter = New ralteNo.ds_shopDataSetTableAdapters.CategoriesTableAdapter()
        Me.CategoriesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryIDComboBox = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CustomersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CustomersTableAdapter = New ralteNo.ds_shopDataSetTableAdapters.CustomersTableAdapter()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ConfigBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ConfigTableAdapter = New ralteNo.ds_shopDataSetTableAdapters.ConfigTableAdapter()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Label8 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        UnitPriceLabel = New System.Windows.Forms.Label()
        PricePurchaseLabel = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        ProductNameLabel = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        CType(Me.ProductsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_shopDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConfigBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label8
        '
        resources.ApplyResources(Label8, "Label8")
        Label8.Name = "Label8"
        '
        'Label6
        '
        resources.ApplyResources(Label6, "Label6")
        Label6.Name = "Label6"
        '
        'Label4
        '
        resources.ApplyResources(Label4, "Label4")
        Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Label3, "Label3")
        Label3.Name = "Label3"
        '
        'UnitPriceLabel
        '
        resources.ApplyResources(UnitPriceLabel, "UnitPriceLabel")
        UnitPriceLabel.Name = "UnitPriceLabel"
        '
        'PricePurchaseLabel
        '
        resources.ApplyResources(PricePurchaseLabel, "PricePurchaseLabel")
        PricePurchaseLabel.Name = "PricePurchaseLabel"
        '
        'Label2
        '
        resources.ApplyResources(Label2, "Label2")
        Label2.Name = "Label2"
        '
        'ProductNameLabel
        '
        resources.ApplyResources(ProductNameLabel, "ProductNameLabel")
        ProductNameLabel.Name = "ProductNameLabel"
        '
        'Label5
        '
        resources.ApplyResources(Label5, "Label5")
        Label5.Name = "Label5"
        '
        'Label7
        '
        resources.ApplyResources(Label7, "Label7")
        Label7.Name = "Label7"
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'ButtonSync
        '
        resources.ApplyResources(Me.ButtonSync, "ButtonSync")
        Me.ButtonSync.Name = "ButtonSync"
        Me.ButtonSync.UseVisualStyleBackColor = True
        '
        'LabelInfo
        '
        resources.ApplyResources(Me.LabelInfo, "LabelInfo")
        Me.LabelInfo.Name = "LabelInfo"
        '
        'LabelTimeStamp
        '
        resources.ApplyResources(Me.LabelTimeStamp, "LabelTimeStamp")
        Me.LabelTimeStamp.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "Picture", True))
        Me.LabelTimeStamp.Name = "LabelTimeStamp"
        '
        'ProductsBindingSource
        '
        Me.ProductsBindingSource.DataMember = "Products"
        Me.ProductsBindingSource.DataSource = Me.Ds_shopDataSet
        '
        'Ds_shopDataSet
        '
        Me.Ds_shopDataSet.DataSetName = "ds_shopDataSet"
        Me.Ds_shopDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ProductNameTextBox
        '
        Me.ProductNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "ProductName", True))
        resources.ApplyResources(Me.ProductNameTextBox, "ProductNameTextBox")
        Me.ProductNameTextBox.Name = "ProductNameTextBox"
        '
        'TextBoxQuantityPerUnit2
        '
        Me.TextBoxQuantityPerUnit2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "QuantityPerUnit2nd", True))
        resources.ApplyResources(Me.TextBoxQuantityPerUnit2, "TextBoxQuantityPerUnit2")
        Me.TextBoxQuantityPerUnit2.Name = "TextBoxQuantityPerUnit2"
        '
        'TextBoxQuantityPerUnit
        '
        Me.TextBoxQuantityPerUnit.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "QuantityPerUnit", True))
        resources.ApplyResources(Me.TextBoxQuantityPerUnit, "TextBoxQuantityPerUnit")
        Me.TextBoxQuantityPerUnit.Name = "TextBoxQuantityPerUnit"
        '
        'UserCodeTextBox
        '
        Me.UserCodeTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "UserCode", True))
        resources.ApplyResources(Me.UserCodeTextBox, "UserCodeTextBox")
        Me.UserCodeTextBox.Name = "UserCodeTextBox"
        '
        'TextBoxStock
        '
        Me.TextBoxStock.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "UnitsInStock", True))
        resources.ApplyResources(Me.TextBoxStock, "TextBoxStock")
        Me.TextBoxStock.Name = "TextBoxStock"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.DataBindings.Add(New System.Windows.Forms.Binding("Image", Me.ProductsBindingSource, "Image", True))
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'LabelCategory
        '
        resources.ApplyResources(Me.LabelCategory, "LabelCategory")
        Me.LabelCategory.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "CategoryID", True))
        Me.LabelCategory.Name = "LabelCategory"
        '
        'TextBoxIVA
        '
        Me.TextBoxIVA.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "Tax", True))
        resources.ApplyResources(Me.TextBoxIVA, "TextBoxIVA")
        Me.TextBoxIVA.Name = "TextBoxIVA"
        '
        'UnitPrice2TextBox
        '
        Me.UnitPrice2TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "UnitPrice2", True))
        resources.ApplyResources(Me.UnitPrice2TextBox, "UnitPrice2TextBox")
        Me.UnitPrice2TextBox.Name = "UnitPrice2TextBox"
        '
        'UnitPriceTextBox
        '
        Me.UnitPriceTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "UnitPrice", True))
        resources.ApplyResources(Me.UnitPriceTextBox, "UnitPriceTextBox")
        Me.UnitPriceTextBox.Name = "UnitPriceTextBox"
        '
        'BarCodeTextBox
        '
        Me.BarCodeTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "BarCode", True))
        resources.ApplyResources(Me.BarCodeTextBox, "BarCodeTextBox")
        Me.BarCodeTextBox.Name = "BarCodeTextBox"
        '
        'TextBoxPID
        '
        Me.TextBoxPID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "ProductID", True))
        resources.ApplyResources(Me.TextBoxPID, "TextBoxPID")
        Me.TextBoxPID.Name = "TextBoxPID"
        '
        'TextBoxName2
        '
        Me.TextBoxName2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "ProductName2", True))
        resources.ApplyResources(Me.TextBoxName2, "TextBoxName2")
        Me.TextBoxName2.Name = "TextBoxName2"
        '
        'PricePurchaseTextBox
        '
        Me.PricePurchaseTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "PricePurchase", True))
        resources.ApplyResources(Me.PricePurchaseTextBox, "PricePurchaseTextBox")
        Me.PricePurchaseTextBox.Name = "PricePurchaseTextBox"
        '
        'TextBoxStatus
        '
        Me.TextBoxStatus.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProductsBindingSource, "MarketingNO", True))
        resources.ApplyResources(Me.TextBoxStatus, "TextBoxStatus")
        Me.TextBoxStatus.Name = "TextBoxStatus"
        '
        'TimerClose
        '
        Me.TimerClose.Interval = 500
        '
        'TimerRefreshStatus
        '
        Me.TimerRefreshStatus.Interval = 1000
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'ProductsTableAdapter
        '
        Me.ProductsTableAdapter.ClearBeforeFill = True
        '
        'NotifyIcon1
        '
        resources.ApplyResources(Me.NotifyIcon1, "NotifyIcon1")
        '
        'ButtonExit
        '
        resources.ApplyResources(Me.ButtonExit, "ButtonExit")
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'TimerRepeat
        '
        Me.TimerRepeat.Interval = 1000
        '
        'CategoriesTableAdapter
        '
        Me.CategoriesTableAdapter.ClearBeforeFill = True
        '
        'CategoriesBindingSource
        '
        Me.CategoriesBindingSource.DataMember = "Categories"
        Me.CategoriesBindingSource.DataSource = Me.Ds_shopDataSet
        '
        'CategoryIDComboBox
        '
        resources.ApplyResources(Me.CategoryIDComboBox, "CategoryIDComboBox")
        Me.CategoryIDComboBox.DataSource = Me.CategoriesBindingSource
        Me.CategoryIDComboBox.DisplayMember = "CategoryName"
        Me.CategoryIDComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryIDComboBox.FormattingEnabled = True
        Me.CategoryIDComboBox.Name = "CategoryIDComboBox"
        Me.CategoryIDComboBox.ValueMember = "CategoryID"
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.DataSource = Me.CustomersBindingSource
        Me.ComboBox1.DisplayMember = "CompanyName"
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.ValueMember = "CategoryID"
        '
        'CustomersBindingSource
        '
        Me.CustomersBindingSource.DataMember = "Customers"
        Me.CustomersBindingSource.DataSource = Me.Ds_shopDataSet
        '
        'CustomersTableAdapter
        '
        Me.CustomersTableAdapter.ClearBeforeFill = True
        '
        'LinkLabel2
        '
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabStop = True
        '
        'ComboBox2
        '
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.DataSource = Me.ConfigBindingSource
        Me.ComboBox2.DisplayMember = "UserID"
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.ValueMember = "CategoryID"
        '
        'ConfigBindingSource
        '
        Me.ConfigBindingSource.DataMember = "Config"
        Me.ConfigBindingSource.DataSource = Me.Ds_shopDataSet
        '
        'ConfigTableAdapter
        '
        Me.ConfigTableAdapter.ClearBeforeFill = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'LinkLabel3
        '
        resources.ApplyResources(Me.LinkLabel3, "LinkLabel3")
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.TabStop = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FormOrderPIC2013_Sync
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.CategoryIDComboBox)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.LabelTimeStamp)
        Me.Controls.Add(Me.ProductNameTextBox)
        Me.Controls.Add(Me.TextBoxQuantityPerUnit2)
        Me.Controls.Add(Me.TextBoxQuantityPerUnit)
        Me.Controls.Add(Me.UserCodeTextBox)
        Me.Controls.Add(Me.TextBoxStock)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LabelCategory)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.TextBoxIVA)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.UnitPrice2TextBox)
        Me.Controls.Add(Me.UnitPriceTextBox)
        Me.Controls.Add(Me.BarCodeTextBox)
        Me.Controls.Add(UnitPriceLabel)
        Me.Controls.Add(Me.TextBoxPID)
        Me.Controls.Add(Me.TextBoxName2)
        Me.Controls.Add(Me.PricePurchaseTextBox)
        Me.Controls.Add(PricePurchaseLabel)
        Me.Controls.Add(Label2)
        Me.Controls.Add(ProductNameLabel)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.TextBoxStatus)
        Me.Controls.Add(Me.LabelInfo)
        Me.Controls.Add(Me.ButtonSync)
        Me.Controls.Add(Me.ProgressBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FormOrderPIC2013_Sync"
        CType(Me.ProductsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_shopDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConfigBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ButtonSync As System.Windows.Forms.Button
    Friend WithEvents LabelInfo As System.Windows.Forms.Label

    Friend WithEvents ProductsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Ds_shopDataSet As ds_shopDataSet
    Friend WithEvents ProductsTableAdapter As ralteNo.ds_shopDataSetTableAdapters.ProductsTableAdapter
    Friend WithEvents LabelTimeStamp As System.Windows.Forms.Label
    Friend WithEvents ProductNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxQuantityPerUnit2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxQuantityPerUnit As System.Windows.Forms.TextBox
    Friend WithEvents UserCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxStock As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents TextBoxIVA As System.Windows.Forms.TextBox
    Friend WithEvents UnitPrice2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents UnitPriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BarCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPID As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxName2 As System.Windows.Forms.TextBox
    Friend WithEvents PricePurchaseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxStatus As System.Windows.Forms.TextBox
    Friend WithEvents TimerClose As System.Windows.Forms.Timer
    Friend WithEvents TimerRefreshStatus As System.Windows.Forms.Timer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents TimerRepeat As System.Windows.Forms.Timer
    Friend WithEvents CategoriesTableAdapter As ralteNo.ds_shopDataSetTableAdapters.CategoriesTableAdapter
    Friend WithEvents CategoriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CategoryIDComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CustomersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CustomersTableAdapter As ralteNo.ds_shopDataSetTableAdapters.CustomersTableAdapter
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ConfigBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ConfigTableAdapter As ralteNo.ds_shopDataSetTableAdapters.ConfigTableAdapter
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
