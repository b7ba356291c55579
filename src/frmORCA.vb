''' <summary>
''' ORCAデータベースの接続設定。保存すると次のORCAへの問合せから使われる。
''' </summary>
Public Class frmORCA

    ''' <summary>
    ''' Each box starts from the current shared ORCA connection values, so reopening the form shows
    ''' what was last saved.
    ''' </summary>
    Private Sub frmORCA_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = frmMain.Icon
        txtHost.Text = strORCAHost
        txtPort.Text = strORCAPort
        txtDBName.Text = strORCADBName
        txtUser.Text = strORCAUser
        txtPassword.Text = strORCAPassword
    End Sub

    ''' <summary>
    ''' Text is copied exactly as typed, with no trimming or checks, before Put_Sys runs.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        strORCAHost = txtHost.Text
        strORCAPort = txtPort.Text
        strORCADBName = txtDBName.Text
        strORCAUser = txtUser.Text
        strORCAPassword = txtPassword.Text

        Put_Sys()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing here copies nothing, so the shared connection values keep their earlier contents.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
