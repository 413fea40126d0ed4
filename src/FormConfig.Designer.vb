<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfig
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxCusConnectionString = New System.Windows.Forms.TextBox
        Me.TextBoxConnectionString = New System.Windows.Forms.TextBox
        Me.NumericUpDownSyncTimes = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownTimeOut = New System.Windows.Forms.NumericUpDown
        Me.ComboBoxLanguage = New System.Windows.Forms.ComboBox
        Me.CheckBoxDebug = New System.Windows.Forms.CheckBox
        Me.CheckBoxUpdateClient = New System.Windows.Forms.CheckBox
        Me.CheckBoxUpdateEmployee = New System.Windows.Forms.CheckBox
        Me.CheckBoxSwitchFillbyStock = New System.Windows.Forms.CheckBox
        Me.CheckBoxStockNectivoNoSync = New System.Windows.Forms.CheckBox
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonContact = New System.Windows.Forms.Button
        CType(Me.NumericUpDownSyncTimes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownTimeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "远程数据库"
        '
        'TextBoxCusConnectionString
        '
        Me.TextBoxCusConnectionString.Location = New System.Drawing.Point(110, 12)
        Me.TextBoxCusConnectionString.Name = "TextBoxCusConnectionString"
        Me.TextBoxCusConnectionString.Size = New System.Drawing.Size(400, 21)
        Me.TextBoxCusConnectionString.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "本地数据库"
        '
        'TextBoxConnectionString
        '
        Me.TextBoxConnectionString.Location = New System.Drawing.Point(110, 42)
        Me.TextBoxConnectionString.Name = "TextBoxConnectionString"
        Me.TextBoxConnectionString.Size = New System.Drawing.Size(400, 21)
        Me.TextBoxConnectionString.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "同步间隔(分钟)"
        '
        'NumericUpDownSyncTimes
        '
        Me.NumericUpDownSyncTimes.Location = New System.Drawing.Point(110, 72)
        Me.NumericUpDownSyncTimes.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownSyncTimes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSyncTimes.Name = "NumericUpDownSyncTimes"
        Me.NumericUpDownSyncTimes.Size = New System.Drawing.Size(80, 21)
        Me.NumericUpDownSyncTimes.TabIndex = 5
        Me.NumericUpDownSyncTimes.Value = New Decimal(New Integer() {240, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(210, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "远程连接超时(秒)"
        '
        'NumericUpDownTimeOut
        '
        Me.NumericUpDownTimeOut.Location = New System.Drawing.Point(340, 72)
        Me.NumericUpDownTimeOut.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.NumericUpDownTimeOut.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownTimeOut.Name = "NumericUpDownTimeOut"
        Me.NumericUpDownTimeOut.Size = New System.Drawing.Size(80, 21)
        Me.NumericUpDownTimeOut.TabIndex = 7
        Me.NumericUpDownTimeOut.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "语言"
        '
        'ComboBoxLanguage
        '
        Me.ComboBoxLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLanguage.FormattingEnabled = True
        Me.ComboBoxLanguage.Items.AddRange(New Object() {"中文", "es-ES"})
        Me.ComboBoxLanguage.Location = New System.Drawing.Point(110, 102)
        Me.ComboBoxLanguage.Name = "ComboBoxLanguage"
        Me.ComboBoxLanguage.Size = New System.Drawing.Size(80, 20)
        Me.ComboBoxLanguage.TabIndex = 9
        '
        'CheckBoxDebug
        '
        Me.CheckBoxDebug.AutoSize = True
        Me.CheckBoxDebug.Location = New System.Drawing.Point(14, 135)
        Me.CheckBoxDebug.Name = "CheckBoxDebug"
        Me.CheckBoxDebug.Size = New System.Drawing.Size(150, 16)
        Me.CheckBoxDebug.TabIndex = 10
        Me.CheckBoxDebug.Text = "调试(每15秒同步一次)"
        Me.CheckBoxDebug.UseVisualStyleBackColor = True
        '
        'CheckBoxUpdateClient
        '
        Me.CheckBoxUpdateClient.AutoSize = True
        Me.CheckBoxUpdateClient.Location = New System.Drawing.Point(14, 160)
        Me.CheckBoxUpdateClient.Name = "CheckBoxUpdateClient"
        Me.CheckBoxUpdateClient.Size = New System.Drawing.Size(72, 16)
        Me.CheckBoxUpdateClient.TabIndex = 11
        Me.CheckBoxUpdateClient.Text = "同步客户"
        Me.CheckBoxUpdateClient.UseVisualStyleBackColor = True
        '
        'CheckBoxUpdateEmployee
        '
        Me.CheckBoxUpdateEmployee.AutoSize = True
        Me.CheckBoxUpdateEmployee.Location = New System.Drawing.Point(14, 185)
        Me.CheckBoxUpdateEmployee.Name = "CheckBoxUpdateEmployee"
        Me.CheckBoxUpdateEmployee.Size = New System.Drawing.Size(84, 16)
        Me.CheckBoxUpdateEmployee.TabIndex = 12
        Me.CheckBoxUpdateEmployee.Text = "同步销售员"
        Me.CheckBoxUpdateEmployee.UseVisualStyleBackColor = True
        '
        'CheckBoxSwitchFillbyStock
        '
        Me.CheckBoxSwitchFillbyStock.AutoSize = True
        Me.CheckBoxSwitchFillbyStock.Location = New System.Drawing.Point(210, 160)
        Me.CheckBoxSwitchFillbyStock.Name = "CheckBoxSwitchFillbyStock"
        Me.CheckBoxSwitchFillbyStock.Size = New System.Drawing.Size(120, 16)
        Me.CheckBoxSwitchFillbyStock.TabIndex = 13
        Me.CheckBoxSwitchFillbyStock.Text = "库存变化单独更新"
        Me.CheckBoxSwitchFillbyStock.UseVisualStyleBackColor = True
        '
        'CheckBoxStockNectivoNoSync
        '
        Me.CheckBoxStockNectivoNoSync.AutoSize = True
        Me.CheckBoxStockNectivoNoSync.Location = New System.Drawing.Point(210, 185)
        Me.CheckBoxStockNectivoNoSync.Name = "CheckBoxStockNectivoNoSync"
        Me.CheckBoxStockNectivoNoSync.Size = New System.Drawing.Size(180, 16)
        Me.CheckBoxStockNectivoNoSync.TabIndex = 14
        Me.CheckBoxStockNectivoNoSync.Text = "无库存商品只更新库存和时间"
        Me.CheckBoxStockNectivoNoSync.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(418, 215)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(92, 30)
        Me.ButtonSave.TabIndex = 15
        Me.ButtonSave.Text = "保存"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonContact
        '
        Me.ButtonContact.Location = New System.Drawing.Point(14, 215)
        Me.ButtonContact.Name = "ButtonContact"
        Me.ButtonContact.Size = New System.Drawing.Size(92, 30)
        Me.ButtonContact.TabIndex = 16
        Me.ButtonContact.Text = "联络我们"
        Me.ButtonContact.UseVisualStyleBackColor = True
        '
        'FormConfig
        '
        Me.AcceptButton = Me.ButtonSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 257)
        Me.Controls.Add(Me.ButtonContact)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.CheckBoxStockNectivoNoSync)
        Me.Controls.Add(Me.CheckBoxSwitchFillbyStock)
        Me.Controls.Add(Me.CheckBoxUpdateEmployee)
        Me.Controls.Add(Me.CheckBoxUpdateClient)
        Me.Controls.Add(Me.CheckBoxDebug)
        Me.Controls.Add(Me.ComboBoxLanguage)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.NumericUpDownTimeOut)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NumericUpDownSyncTimes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxConnectionString)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxCusConnectionString)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "设置"
        CType(Me.NumericUpDownSyncTimes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownTimeOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCusConnectionString As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxConnectionString As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDownSyncTimes As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownTimeOut As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBoxLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxDebug As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxUpdateClient As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxUpdateEmployee As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSwitchFillbyStock As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxStockNectivoNoSync As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonContact As System.Windows.Forms.Button
End Class
