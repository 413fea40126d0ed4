''' <summary>
''' Shows the stored settings for editing: on load each control is filled from My.Settings, and only
''' the Save button writes every control back, persists them with My.Settings.Save and closes the
''' form, so closing it any other way leaves the stored settings unchanged.
''' </summary>
Public Class FormConfig
    Private Sub FormConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBoxCusConnectionString.Text = My.Settings.CusConnectionString
        TextBoxConnectionString.Text = My.Settings.ConnectionString
        NumericUpDownSyncTimes.Value = My.Settings.SyncTimes
        NumericUpDownTimeOut.Value = My.Settings.RemoteConnectTimeOut
        ' Only "es-ES" selects the second entry; any other stored value selects the first, so
        ' saving afterwards writes "" in its place.
        ComboBoxLanguage.SelectedIndex = IIf(My.Settings.Language = "es-ES", 1, 0)
        CheckBoxDebug.Checked = My.Settings.Debug
        CheckBoxUpdateClient.Checked = My.Settings.UpdateClient
        CheckBoxUpdateEmployee.Checked = My.Settings.UpdateEmployee
        CheckBoxSwitchFillbyStock.Checked = My.Settings.SwitchFillbyStock
        CheckBoxStockNectivoNoSync.Checked = My.Settings.StockNectivoNoSync
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        My.Settings.CusConnectionString = TextBoxCusConnectionString.Text
        My.Settings.ConnectionString = TextBoxConnectionString.Text
        My.Settings.SyncTimes = NumericUpDownSyncTimes.Value
        My.Settings.RemoteConnectTimeOut = NumericUpDownTimeOut.Value
        ' "" is Chinese, "es-ES" the Spanish texts.
        My.Settings.Language = IIf(ComboBoxLanguage.SelectedIndex = 1, "es-ES", "")
        My.Settings.Debug = CheckBoxDebug.Checked
        My.Settings.UpdateClient = CheckBoxUpdateClient.Checked
        My.Settings.UpdateEmployee = CheckBoxUpdateEmployee.Checked
        My.Settings.SwitchFillbyStock = CheckBoxSwitchFillbyStock.Checked
        My.Settings.StockNectivoNoSync = CheckBoxStockNectivoNoSync.Checked
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub ButtonContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContact.Click
        ' Show does not block this form, and repeated clicks reuse the one default instance of
        ' FormContacMe rather than opening new windows.
        FormContacMe.Show()
    End Sub
End Class
