' An options dialog that loads the stored user name, address, phone, save folder and printer name
' into its controls, lists the installed printers, and on save copies the edited values back to
' those same variables before calling Put_Sys and closing.
Imports ORCA_TaiinDoc.basORCA_TaiinDoc
Imports ORCA_TaiinDoc.basNetKyoutuu
Imports System.Drawing.Printing


Public Class frmOption
    ''' <summary>
    ''' 「キャンセル」ボタンクリック
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        'キャンセル
        Me.Close()

    End Sub
    ''' <summary>
    ''' 「参照」ボタンクリック
    ''' </summary>
    Private Sub cmdSansyo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSansyo.Click
        'フォルダー選択
        Dim sDir As String

        'フォルダー選択ダイアログを表示する
        sDir = Get_Forder("データを保存するフォルダー", Get_AppPath2)
        ' A zero-length result leaves the existing folder text unchanged.
        If (sDir.Length > 0) Then
            'テキストボックスに表示する
            txtForderName.Text = sDir
        End If

    End Sub
    ''' <summary>
    ''' 「保存」ボタンクリック
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Dim iRet As Integer

        ' Each control is copied back in the same pairing used on load.
        strUserName = txtUserName.Text
        strUserAdd = txtUserAdd.Text
        strUserTel = txtUserTel.Text
        strSaveForderName = txtForderName.Text
        strPrinterName = cmbPrinter.Text

        ' The form closes whatever Put_Sys returns.
        iRet = Put_Sys()
        Me.Close()

    End Sub

    Private Sub frmOption_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim sPrinter As String

        Me.Icon = frmMain.Icon
        txtUserName.Text = strUserName
        txtUserAdd.Text = strUserAdd
        txtUserTel.Text = strUserTel
        txtForderName.Text = strSaveForderName

        '接続されているプリンタ名を取得
        For Each sPrinter In PrinterSettings.InstalledPrinters

            cmbPrinter.Items.Add(sPrinter)

        Next
        ' This is assigned after the list is filled, so a stored name that matches an entry
        ' selects it.
        cmbPrinter.Text = strPrinterName

    End Sub
End Class
