Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下の手順を使用して、Windows フォーム デザイナを使って変更できます。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。このコードは、IDE によって変更されます。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolORCA = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuToolOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuToolDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHistorySearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdSearchName = New System.Windows.Forms.Button()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSCode = New WakoTextBoxEx.WakoTextBoxEx()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtHakkouDay = New WakoDateTimePicker.WakoDateTimePicker()
        Me.cmbDoctor = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmdCalc = New System.Windows.Forms.Button()
        Me.chkPreview = New System.Windows.Forms.CheckBox()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.txtGenzaiDay = New WakoDateTimePicker.WakoDateTimePicker()
        Me.txtTaiinDay = New WakoDateTimePicker.WakoDateTimePicker()
        Me.txtNyuinDay = New WakoDateTimePicker.WakoDateTimePicker()
        Me.txtEDay4 = New WakoDateTimePicker.WakoDateTimePicker()
        Me.txtSDay4 = New WakoDateTimePicker.WakoDateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtNisu4 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbNyuin4 = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.optTenki4 = New System.Windows.Forms.RadioButton()
        Me.txtEDay3 = New WakoDateTimePicker.WakoDateTimePicker()
        Me.txtEDay2 = New WakoDateTimePicker.WakoDateTimePicker()
        Me.txtSDay3 = New WakoDateTimePicker.WakoDateTimePicker()
        Me.txtSDay2 = New WakoDateTimePicker.WakoDateTimePicker()
        Me.txtEDay1 = New WakoDateTimePicker.WakoDateTimePicker()
        Me.txtSDay1 = New WakoDateTimePicker.WakoDateTimePicker()
        Me.txtSonota = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.optTenki3 = New System.Windows.Forms.RadioButton()
        Me.optTenki2 = New System.Windows.Forms.RadioButton()
        Me.optTenki1 = New System.Windows.Forms.RadioButton()
        Me.txtByomei = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtSantei = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtNisu3 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtNisu2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtNisu1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbNyuin3 = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbNyuin2 = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbNyuin1 = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgvData3 = New System.Windows.Forms.DataGridView()
        Me.cmdSelectNyuin = New System.Windows.Forms.Button()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdSelectByomei = New System.Windows.Forms.Button()
        Me.dgvData2 = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbSex = New System.Windows.Forms.Label()
        Me.lbBirth = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbKana = New System.Windows.Forms.Label()
        Me.lbName = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbCode = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lbAddress = New System.Windows.Forms.Label()
        Me.lbTel = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvData3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvData2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTool, Me.mnuHistory, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(952, 26)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileEnd})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(85, 22)
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuFileEnd
        '
        Me.mnuFileEnd.Name = "mnuFileEnd"
        Me.mnuFileEnd.Size = New System.Drawing.Size(118, 22)
        Me.mnuFileEnd.Text = "終了(&X)"
        '
        'mnuTool
        '
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolORCA, Me.ToolStripMenuItem2, Me.mnuToolOption, Me.ToolStripSeparator1, Me.mnuToolDB})
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Size = New System.Drawing.Size(74, 22)
        Me.mnuTool.Text = "ツール(&T)"
        '
        'mnuToolORCA
        '
        Me.mnuToolORCA.Name = "mnuToolORCA"
        Me.mnuToolORCA.Size = New System.Drawing.Size(191, 22)
        Me.mnuToolORCA.Text = "ORCA設定(&S)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(188, 6)
        '
        'mnuToolOption
        '
        Me.mnuToolOption.Name = "mnuToolOption"
        Me.mnuToolOption.Size = New System.Drawing.Size(191, 22)
        Me.mnuToolOption.Text = "オプション(&O)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(188, 6)
        '
        'mnuToolDB
        '
        Me.mnuToolDB.Name = "mnuToolDB"
        Me.mnuToolDB.Size = New System.Drawing.Size(191, 22)
        Me.mnuToolDB.Text = "データベース設定(&D)"
        '
        'mnuHistory
        '
        Me.mnuHistory.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHistorySearch})
        Me.mnuHistory.Name = "mnuHistory"
        Me.mnuHistory.Size = New System.Drawing.Size(86, 22)
        Me.mnuHistory.Text = "作成履歴(&C)"
        '
        'mnuHistorySearch
        '
        Me.mnuHistorySearch.Name = "mnuHistorySearch"
        Me.mnuHistorySearch.Size = New System.Drawing.Size(118, 22)
        Me.mnuHistorySearch.Text = "検索(&S)"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpManual, Me.ToolStripMenuItem1, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(75, 22)
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mnuHelpManual
        '
        Me.mnuHelpManual.Name = "mnuHelpManual"
        Me.mnuHelpManual.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpManual.Text = "オンラインマニュアル(&M)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(213, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpAbout.Text = "バージョン情報(&A)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdSearchName)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtSCode)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 30)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(505, 56)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "患者検索"
        '
        'cmdSearchName
        '
        Me.cmdSearchName.Location = New System.Drawing.Point(375, 14)
        Me.cmdSearchName.Name = "cmdSearchName"
        Me.cmdSearchName.Size = New System.Drawing.Size(115, 37)
        Me.cmdSearchName.TabIndex = 3
        Me.cmdSearchName.Text = "氏名検索(&N)"
        Me.cmdSearchName.UseVisualStyleBackColor = True
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(254, 14)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(115, 37)
        Me.cmdSearch.TabIndex = 2
        Me.cmdSearch.Text = "検索(&S)"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "患者番号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSCode
        '
        Me.txtSCode.BackColor = System.Drawing.Color.White
        Me.txtSCode.Location = New System.Drawing.Point(91, 22)
        Me.txtSCode.Name = "txtSCode"
        Me.txtSCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode.OutBackColor = System.Drawing.Color.White
        Me.txtSCode.Size = New System.Drawing.Size(144, 22)
        Me.txtSCode.TabIndex = 0
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(825, 37)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(115, 37)
        Me.cmdEnd.TabIndex = 3
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.txtHakkouDay)
        Me.GroupBox3.Controls.Add(Me.cmbDoctor)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.cmdCalc)
        Me.GroupBox3.Controls.Add(Me.chkPreview)
        Me.GroupBox3.Controls.Add(Me.cmdPrint)
        Me.GroupBox3.Controls.Add(Me.txtGenzaiDay)
        Me.GroupBox3.Controls.Add(Me.txtTaiinDay)
        Me.GroupBox3.Controls.Add(Me.txtNyuinDay)
        Me.GroupBox3.Controls.Add(Me.txtEDay4)
        Me.GroupBox3.Controls.Add(Me.txtSDay4)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.txtNisu4)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.cmbNyuin4)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.optTenki4)
        Me.GroupBox3.Controls.Add(Me.txtEDay3)
        Me.GroupBox3.Controls.Add(Me.txtEDay2)
        Me.GroupBox3.Controls.Add(Me.txtSDay3)
        Me.GroupBox3.Controls.Add(Me.txtSDay2)
        Me.GroupBox3.Controls.Add(Me.txtEDay1)
        Me.GroupBox3.Controls.Add(Me.txtSDay1)
        Me.GroupBox3.Controls.Add(Me.txtSonota)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.optTenki3)
        Me.GroupBox3.Controls.Add(Me.optTenki2)
        Me.GroupBox3.Controls.Add(Me.optTenki1)
        Me.GroupBox3.Controls.Add(Me.txtByomei)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtSantei)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtNisu3)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtNisu2)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtNisu1)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.cmbNyuin3)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.cmbNyuin2)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.cmbNyuin1)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 420)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(924, 288)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "発行データ"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(718, 235)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(69, 16)
        Me.Label32.TabIndex = 51
        Me.Label32.Text = "発行日"
        '
        'txtHakkouDay
        '
        Me.txtHakkouDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtHakkouDay.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHakkouDay.Location = New System.Drawing.Point(721, 255)
        Me.txtHakkouDay.Name = "txtHakkouDay"
        Me.txtHakkouDay.Size = New System.Drawing.Size(107, 22)
        Me.txtHakkouDay.TabIndex = 52
        Me.txtHakkouDay.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'cmbDoctor
        '
        Me.cmbDoctor.BackColor = System.Drawing.Color.White
        Me.cmbDoctor.FormattingEnabled = True
        Me.cmbDoctor.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbDoctor.Location = New System.Drawing.Point(586, 254)
        Me.cmbDoctor.Name = "cmbDoctor"
        Me.cmbDoctor.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbDoctor.OutBackColor = System.Drawing.Color.White
        Me.cmbDoctor.Size = New System.Drawing.Size(129, 23)
        Me.cmbDoctor.TabIndex = 50
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(586, 235)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(90, 16)
        Me.Label29.TabIndex = 49
        Me.Label29.Text = "主治医"
        '
        'cmdCalc
        '
        Me.cmdCalc.Location = New System.Drawing.Point(822, 164)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.Size = New System.Drawing.Size(76, 24)
        Me.cmdCalc.TabIndex = 54
        Me.cmdCalc.Text = "日数計算"
        Me.cmdCalc.UseVisualStyleBackColor = True
        '
        'chkPreview
        '
        Me.chkPreview.AutoSize = True
        Me.chkPreview.Location = New System.Drawing.Point(838, 222)
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.Size = New System.Drawing.Size(81, 19)
        Me.chkPreview.TabIndex = 53
        Me.chkPreview.Text = "プレビュー"
        Me.chkPreview.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(834, 241)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(79, 36)
        Me.cmdPrint.TabIndex = 54
        Me.cmdPrint.Text = "発行(&P)"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'txtGenzaiDay
        '
        Me.txtGenzaiDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtGenzaiDay.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtGenzaiDay.Location = New System.Drawing.Point(237, 164)
        Me.txtGenzaiDay.Name = "txtGenzaiDay"
        Me.txtGenzaiDay.Size = New System.Drawing.Size(117, 22)
        Me.txtGenzaiDay.TabIndex = 39
        Me.txtGenzaiDay.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'txtTaiinDay
        '
        Me.txtTaiinDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtTaiinDay.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaiinDay.Location = New System.Drawing.Point(360, 23)
        Me.txtTaiinDay.Name = "txtTaiinDay"
        Me.txtTaiinDay.Size = New System.Drawing.Size(117, 22)
        Me.txtTaiinDay.TabIndex = 50
        Me.txtTaiinDay.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'txtNyuinDay
        '
        Me.txtNyuinDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtNyuinDay.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtNyuinDay.Location = New System.Drawing.Point(102, 23)
        Me.txtNyuinDay.Name = "txtNyuinDay"
        Me.txtNyuinDay.Size = New System.Drawing.Size(117, 22)
        Me.txtNyuinDay.TabIndex = 49
        Me.txtNyuinDay.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'txtEDay4
        '
        Me.txtEDay4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtEDay4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEDay4.Location = New System.Drawing.Point(662, 136)
        Me.txtEDay4.Name = "txtEDay4"
        Me.txtEDay4.Size = New System.Drawing.Size(117, 22)
        Me.txtEDay4.TabIndex = 33
        Me.txtEDay4.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'txtSDay4
        '
        Me.txtSDay4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtSDay4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSDay4.Location = New System.Drawing.Point(476, 137)
        Me.txtSDay4.Name = "txtSDay4"
        Me.txtSDay4.Size = New System.Drawing.Size(117, 22)
        Me.txtSDay4.TabIndex = 31
        Me.txtSDay4.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(834, 138)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 16)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "日間"
        '
        'txtNisu4
        '
        Me.txtNisu4.BackColor = System.Drawing.Color.White
        Me.txtNisu4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtNisu4.Location = New System.Drawing.Point(785, 135)
        Me.txtNisu4.Name = "txtNisu4"
        Me.txtNisu4.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtNisu4.OutBackColor = System.Drawing.Color.White
        Me.txtNisu4.Size = New System.Drawing.Size(43, 22)
        Me.txtNisu4.TabIndex = 34
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(605, 138)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 16)
        Me.Label26.TabIndex = 32
        Me.Label26.Text = "終了日"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(426, 139)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 16)
        Me.Label27.TabIndex = 30
        Me.Label27.Text = "開始日"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbNyuin4
        '
        Me.cmbNyuin4.BackColor = System.Drawing.Color.White
        Me.cmbNyuin4.FormattingEnabled = True
        Me.cmbNyuin4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbNyuin4.Location = New System.Drawing.Point(102, 135)
        Me.cmbNyuin4.Name = "cmbNyuin4"
        Me.cmbNyuin4.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbNyuin4.OutBackColor = System.Drawing.Color.White
        Me.cmbNyuin4.Size = New System.Drawing.Size(315, 23)
        Me.cmbNyuin4.TabIndex = 29
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 138)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 16)
        Me.Label28.TabIndex = 28
        Me.Label28.Text = "入院基本料"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'optTenki4
        '
        Me.optTenki4.AutoSize = True
        Me.optTenki4.Location = New System.Drawing.Point(839, 194)
        Me.optTenki4.Name = "optTenki4"
        Me.optTenki4.Size = New System.Drawing.Size(79, 19)
        Me.optTenki4.TabIndex = 46
        Me.optTenki4.TabStop = True
        Me.optTenki4.Text = "印字なし"
        Me.optTenki4.UseVisualStyleBackColor = True
        '
        'txtEDay3
        '
        Me.txtEDay3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtEDay3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEDay3.Location = New System.Drawing.Point(662, 108)
        Me.txtEDay3.Name = "txtEDay3"
        Me.txtEDay3.Size = New System.Drawing.Size(117, 22)
        Me.txtEDay3.TabIndex = 25
        Me.txtEDay3.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'txtEDay2
        '
        Me.txtEDay2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtEDay2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEDay2.Location = New System.Drawing.Point(662, 76)
        Me.txtEDay2.Name = "txtEDay2"
        Me.txtEDay2.Size = New System.Drawing.Size(117, 22)
        Me.txtEDay2.TabIndex = 17
        Me.txtEDay2.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'txtSDay3
        '
        Me.txtSDay3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtSDay3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSDay3.Location = New System.Drawing.Point(476, 109)
        Me.txtSDay3.Name = "txtSDay3"
        Me.txtSDay3.Size = New System.Drawing.Size(117, 22)
        Me.txtSDay3.TabIndex = 23
        Me.txtSDay3.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'txtSDay2
        '
        Me.txtSDay2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtSDay2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSDay2.Location = New System.Drawing.Point(476, 77)
        Me.txtSDay2.Name = "txtSDay2"
        Me.txtSDay2.Size = New System.Drawing.Size(117, 22)
        Me.txtSDay2.TabIndex = 15
        Me.txtSDay2.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'txtEDay1
        '
        Me.txtEDay1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtEDay1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEDay1.Location = New System.Drawing.Point(662, 48)
        Me.txtEDay1.Name = "txtEDay1"
        Me.txtEDay1.Size = New System.Drawing.Size(117, 22)
        Me.txtEDay1.TabIndex = 9
        Me.txtEDay1.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'txtSDay1
        '
        Me.txtSDay1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtSDay1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSDay1.Location = New System.Drawing.Point(476, 49)
        Me.txtSDay1.Name = "txtSDay1"
        Me.txtSDay1.Size = New System.Drawing.Size(117, 22)
        Me.txtSDay1.TabIndex = 7
        Me.txtSDay1.Value = New Date(2012, 6, 28, 15, 10, 33, 150)
        '
        'txtSonota
        '
        Me.txtSonota.BackColor = System.Drawing.Color.White
        Me.txtSonota.Location = New System.Drawing.Point(102, 237)
        Me.txtSonota.Multiline = True
        Me.txtSonota.Name = "txtSonota"
        Me.txtSonota.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSonota.OutBackColor = System.Drawing.Color.White
        Me.txtSonota.Size = New System.Drawing.Size(478, 40)
        Me.txtSonota.TabIndex = 48
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 225)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 16)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "その他"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'optTenki3
        '
        Me.optTenki3.AutoSize = True
        Me.optTenki3.Location = New System.Drawing.Point(770, 194)
        Me.optTenki3.Name = "optTenki3"
        Me.optTenki3.Size = New System.Drawing.Size(63, 19)
        Me.optTenki3.TabIndex = 45
        Me.optTenki3.TabStop = True
        Me.optTenki3.Text = "その他"
        Me.optTenki3.UseVisualStyleBackColor = True
        '
        'optTenki2
        '
        Me.optTenki2.AutoSize = True
        Me.optTenki2.Location = New System.Drawing.Point(670, 194)
        Me.optTenki2.Name = "optTenki2"
        Me.optTenki2.Size = New System.Drawing.Size(94, 19)
        Me.optTenki2.TabIndex = 44
        Me.optTenki2.TabStop = True
        Me.optTenki2.Text = "治癒に近い"
        Me.optTenki2.UseVisualStyleBackColor = True
        '
        'optTenki1
        '
        Me.optTenki1.AutoSize = True
        Me.optTenki1.Location = New System.Drawing.Point(599, 194)
        Me.optTenki1.Name = "optTenki1"
        Me.optTenki1.Size = New System.Drawing.Size(55, 19)
        Me.optTenki1.TabIndex = 43
        Me.optTenki1.TabStop = True
        Me.optTenki1.Text = "治癒"
        Me.optTenki1.UseVisualStyleBackColor = True
        '
        'txtByomei
        '
        Me.txtByomei.BackColor = System.Drawing.Color.White
        Me.txtByomei.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtByomei.Location = New System.Drawing.Point(102, 193)
        Me.txtByomei.Multiline = True
        Me.txtByomei.Name = "txtByomei"
        Me.txtByomei.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtByomei.OutBackColor = System.Drawing.Color.White
        Me.txtByomei.Size = New System.Drawing.Size(478, 38)
        Me.txtByomei.TabIndex = 42
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 196)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(90, 16)
        Me.Label23.TabIndex = 41
        Me.Label23.Text = "傷病名"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(357, 164)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 16)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "現在"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(151, 164)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 16)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "日間"
        '
        'txtSantei
        '
        Me.txtSantei.BackColor = System.Drawing.Color.White
        Me.txtSantei.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSantei.Location = New System.Drawing.Point(102, 161)
        Me.txtSantei.Name = "txtSantei"
        Me.txtSantei.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSantei.OutBackColor = System.Drawing.Color.White
        Me.txtSantei.Size = New System.Drawing.Size(43, 22)
        Me.txtSantei.TabIndex = 37
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 164)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(90, 16)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "算定期間"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(834, 110)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 16)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "日間"
        '
        'txtNisu3
        '
        Me.txtNisu3.BackColor = System.Drawing.Color.White
        Me.txtNisu3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtNisu3.Location = New System.Drawing.Point(785, 107)
        Me.txtNisu3.Name = "txtNisu3"
        Me.txtNisu3.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtNisu3.OutBackColor = System.Drawing.Color.White
        Me.txtNisu3.Size = New System.Drawing.Size(43, 22)
        Me.txtNisu3.TabIndex = 26
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(834, 82)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 16)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "日間"
        '
        'txtNisu2
        '
        Me.txtNisu2.BackColor = System.Drawing.Color.White
        Me.txtNisu2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtNisu2.Location = New System.Drawing.Point(785, 79)
        Me.txtNisu2.Name = "txtNisu2"
        Me.txtNisu2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtNisu2.OutBackColor = System.Drawing.Color.White
        Me.txtNisu2.Size = New System.Drawing.Size(43, 22)
        Me.txtNisu2.TabIndex = 18
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(834, 51)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(42, 16)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "日間"
        '
        'txtNisu1
        '
        Me.txtNisu1.BackColor = System.Drawing.Color.White
        Me.txtNisu1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtNisu1.Location = New System.Drawing.Point(785, 48)
        Me.txtNisu1.Name = "txtNisu1"
        Me.txtNisu1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtNisu1.OutBackColor = System.Drawing.Color.White
        Me.txtNisu1.Size = New System.Drawing.Size(43, 22)
        Me.txtNisu1.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(605, 110)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 16)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "終了日"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(426, 111)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 16)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "開始日"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbNyuin3
        '
        Me.cmbNyuin3.BackColor = System.Drawing.Color.White
        Me.cmbNyuin3.FormattingEnabled = True
        Me.cmbNyuin3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbNyuin3.Location = New System.Drawing.Point(102, 107)
        Me.cmbNyuin3.Name = "cmbNyuin3"
        Me.cmbNyuin3.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbNyuin3.OutBackColor = System.Drawing.Color.White
        Me.cmbNyuin3.Size = New System.Drawing.Size(315, 23)
        Me.cmbNyuin3.TabIndex = 21
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 16)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "入院基本料"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(605, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 16)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "終了日"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(426, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 16)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "開始日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbNyuin2
        '
        Me.cmbNyuin2.BackColor = System.Drawing.Color.White
        Me.cmbNyuin2.FormattingEnabled = True
        Me.cmbNyuin2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbNyuin2.Location = New System.Drawing.Point(102, 79)
        Me.cmbNyuin2.Name = "cmbNyuin2"
        Me.cmbNyuin2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbNyuin2.OutBackColor = System.Drawing.Color.White
        Me.cmbNyuin2.Size = New System.Drawing.Size(315, 23)
        Me.cmbNyuin2.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 82)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 16)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "入院基本料"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(606, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "終了日"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(423, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "開始日"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbNyuin1
        '
        Me.cmbNyuin1.BackColor = System.Drawing.Color.White
        Me.cmbNyuin1.FormattingEnabled = True
        Me.cmbNyuin1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbNyuin1.Location = New System.Drawing.Point(102, 51)
        Me.cmbNyuin1.Name = "cmbNyuin1"
        Me.cmbNyuin1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbNyuin1.OutBackColor = System.Drawing.Color.White
        Me.cmbNyuin1.Size = New System.Drawing.Size(315, 23)
        Me.cmbNyuin1.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 16)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "入院基本料"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(285, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "退院日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(30, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "入院日"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(13, 139)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(927, 275)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.dgvData3)
        Me.TabPage1.Controls.Add(Me.cmdSelectNyuin)
        Me.TabPage1.Controls.Add(Me.dgvData)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(919, 246)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "入院履歴"
        '
        'dgvData3
        '
        Me.dgvData3.AllowUserToAddRows = False
        Me.dgvData3.AllowUserToDeleteRows = False
        Me.dgvData3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData3.Location = New System.Drawing.Point(6, 122)
        Me.dgvData3.Name = "dgvData3"
        Me.dgvData3.ReadOnly = True
        Me.dgvData3.RowHeadersWidth = 24
        Me.dgvData3.RowTemplate.Height = 21
        Me.dgvData3.Size = New System.Drawing.Size(817, 118)
        Me.dgvData3.TabIndex = 16
        '
        'cmdSelectNyuin
        '
        Me.cmdSelectNyuin.Location = New System.Drawing.Point(829, 122)
        Me.cmdSelectNyuin.Name = "cmdSelectNyuin"
        Me.cmdSelectNyuin.Size = New System.Drawing.Size(79, 31)
        Me.cmdSelectNyuin.TabIndex = 15
        Me.cmdSelectNyuin.Text = "入院転帰"
        Me.cmdSelectNyuin.UseVisualStyleBackColor = True
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Location = New System.Drawing.Point(6, 6)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.RowHeadersWidth = 24
        Me.dgvData.RowTemplate.Height = 21
        Me.dgvData.Size = New System.Drawing.Size(817, 101)
        Me.dgvData.TabIndex = 14
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.cmdSelectByomei)
        Me.TabPage2.Controls.Add(Me.dgvData2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(919, 246)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "傷病名"
        '
        'cmdSelectByomei
        '
        Me.cmdSelectByomei.Location = New System.Drawing.Point(827, 6)
        Me.cmdSelectByomei.Name = "cmdSelectByomei"
        Me.cmdSelectByomei.Size = New System.Drawing.Size(79, 31)
        Me.cmdSelectByomei.TabIndex = 16
        Me.cmdSelectByomei.Text = "病名転帰"
        Me.cmdSelectByomei.UseVisualStyleBackColor = True
        '
        'dgvData2
        '
        Me.dgvData2.AllowUserToAddRows = False
        Me.dgvData2.AllowUserToDeleteRows = False
        Me.dgvData2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData2.Location = New System.Drawing.Point(6, 6)
        Me.dgvData2.Name = "dgvData2"
        Me.dgvData2.ReadOnly = True
        Me.dgvData2.RowHeadersWidth = 24
        Me.dgvData2.RowTemplate.Height = 21
        Me.dgvData2.Size = New System.Drawing.Size(815, 234)
        Me.dgvData2.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(588, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 23)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "性別"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbSex
        '
        Me.lbSex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbSex.Location = New System.Drawing.Point(588, 113)
        Me.lbSex.Name = "lbSex"
        Me.lbSex.Size = New System.Drawing.Size(51, 23)
        Me.lbSex.TabIndex = 20
        Me.lbSex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbBirth
        '
        Me.lbBirth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbBirth.Location = New System.Drawing.Point(455, 113)
        Me.lbBirth.Name = "lbBirth"
        Me.lbBirth.Size = New System.Drawing.Size(137, 23)
        Me.lbBirth.TabIndex = 19
        Me.lbBirth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(455, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 23)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "生年月日"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbKana
        '
        Me.lbKana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbKana.Location = New System.Drawing.Point(289, 113)
        Me.lbKana.Name = "lbKana"
        Me.lbKana.Size = New System.Drawing.Size(169, 23)
        Me.lbKana.TabIndex = 17
        Me.lbKana.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbName
        '
        Me.lbName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbName.Location = New System.Drawing.Point(120, 113)
        Me.lbName.Name = "lbName"
        Me.lbName.Size = New System.Drawing.Size(172, 23)
        Me.lbName.TabIndex = 16
        Me.lbName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(120, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(338, 23)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "氏　　名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCode
        '
        Me.lbCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbCode.Location = New System.Drawing.Point(16, 113)
        Me.lbCode.Name = "lbCode"
        Me.lbCode.Size = New System.Drawing.Size(108, 23)
        Me.lbCode.TabIndex = 14
        Me.lbCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(16, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 23)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "患者番号"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'XlsReportCtrl1
        '
        Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsReportCtrl1.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.xlManual
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(712, 37)
        Me.XlsReportCtrl1.Margin = New System.Windows.Forms.Padding(5)
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(64, 32)
        Me.XlsReportCtrl1.TabIndex = 22
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(631, 90)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(194, 23)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "住所"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbAddress
        '
        Me.lbAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbAddress.Location = New System.Drawing.Point(631, 113)
        Me.lbAddress.Name = "lbAddress"
        Me.lbAddress.Size = New System.Drawing.Size(194, 23)
        Me.lbAddress.TabIndex = 24
        Me.lbAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTel
        '
        Me.lbTel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbTel.Location = New System.Drawing.Point(824, 113)
        Me.lbTel.Name = "lbTel"
        Me.lbTel.Size = New System.Drawing.Size(116, 23)
        Me.lbTel.TabIndex = 25
        Me.lbTel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(824, 90)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(116, 23)
        Me.Label31.TabIndex = 26
        Me.Label31.Text = "電話"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 720)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.lbTel)
        Me.Controls.Add(Me.lbAddress)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.XlsReportCtrl1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbSex)
        Me.Controls.Add(Me.lbBirth)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbKana)
        Me.Controls.Add(Me.lbName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "ORCA 退院証明書"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvData3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvData2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
