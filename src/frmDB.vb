''' <summary>
''' 退院証明データの保存先（ローカル / サーバー）とサーバーデータベースの接続設定。
''' </summary>
Public Class frmDB

    Private Sub frmDB_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Uses the icon of the default frmMain instance.
        Me.Icon = frmMain.Icon
        ' Only 1 selects the server option; every other stored value shows local.
        optServer.Checked = (intDBType = 1)
        optLocal.Checked = (intDBType <> 1)
        txtHost.Text = strSQLHost
        txtPort.Text = strSQLPort
        txtDBName.Text = strSQLDBName
        txtUser.Text = strSQLUser
        txtPassword.Text = strSQLPassword
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        ' The local option is saved as 0.
        intDBType = If(optServer.Checked, 1, 0)
        strSQLHost = txtHost.Text
        strSQLPort = txtPort.Text
        strSQLDBName = txtDBName.Text
        strSQLUser = txtUser.Text
        strSQLPassword = txtPassword.Text

        ' The globals change before the file is written, so the new settings stay in effect for
        ' this run even if saving fails.
        Put_Sys()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        ' Closes without changing any setting.
        Me.Close()
    End Sub

End Class
