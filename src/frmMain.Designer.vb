<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolORCA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSCode As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbNyuin1 As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbNyuin3 As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbNyuin2 As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtNisu1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtNisu3 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtNisu2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtSantei As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents optTenki3 As System.Windows.Forms.RadioButton
    Friend WithEvents optTenki2 As System.Windows.Forms.RadioButton
    Friend WithEvents optTenki1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtByomei As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtSonota As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdSelectNyuin As System.Windows.Forms.Button
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents cmdSelectByomei As System.Windows.Forms.Button
    Friend WithEvents dgvData2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbSex As System.Windows.Forms.Label
    Friend WithEvents lbBirth As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbKana As System.Windows.Forms.Label
    Friend WithEvents lbName As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbCode As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvData3 As System.Windows.Forms.DataGridView
    Friend WithEvents txtSDay1 As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents txtEDay1 As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents txtSDay3 As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents txtSDay2 As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents txtEDay3 As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents txtEDay2 As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents optTenki4 As System.Windows.Forms.RadioButton
    Friend WithEvents txtEDay4 As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents txtSDay4 As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtNisu4 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbNyuin4 As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtGenzaiDay As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents txtTaiinDay As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents txtNyuinDay As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
    Friend WithEvents cmdCalc As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbDoctor As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lbAddress As System.Windows.Forms.Label
    Friend WithEvents lbTel As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtHakkouDay As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents mnuHistorySearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSearchName As System.Windows.Forms.Button

End Class
