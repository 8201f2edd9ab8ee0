<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolORCA = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuToolOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpVerup = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbGenericName = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSNissu2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSNissu1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.optKubun2 = New System.Windows.Forms.RadioButton()
        Me.optKubun1 = New System.Windows.Forms.RadioButton()
        Me.cmbSDrugKubun = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.txtSName = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSCode = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbSYakko = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSMadoku = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdOut = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkValueSave = New System.Windows.Forms.CheckBox()
        Me.cmbChokiErr = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtChokiDay = New WakoDateTimePicker.WakoDateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdSkip = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtChokiNissu = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbName = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbCode = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTool, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1107, 26)
        Me.MenuStrip1.TabIndex = 1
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
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolORCA, Me.ToolStripMenuItem1, Me.mnuToolOption})
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Size = New System.Drawing.Size(74, 22)
        Me.mnuTool.Text = "ツール(&T)"
        '
        'mnuToolORCA
        '
        Me.mnuToolORCA.Name = "mnuToolORCA"
        Me.mnuToolORCA.Size = New System.Drawing.Size(155, 22)
        Me.mnuToolORCA.Text = "ORCA設定(&S)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(152, 6)
        '
        'mnuToolOption
        '
        Me.mnuToolOption.Name = "mnuToolOption"
        Me.mnuToolOption.Size = New System.Drawing.Size(155, 22)
        Me.mnuToolOption.Text = "オプション(&O)"
        Me.mnuToolOption.Visible = False
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpManual, Me.ToolStripMenuItem2, Me.mnuHelpAbout, Me.ToolStripMenuItem3, Me.mnuHelpVerup})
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
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(213, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpAbout.Text = "バージョン情報(&A)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(213, 6)
        '
        'mnuHelpVerup
        '
        Me.mnuHelpVerup.Name = "mnuHelpVerup"
        Me.mnuHelpVerup.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpVerup.Text = "バージョンアップ確認(&U)"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 113.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 119.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1107, 685)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbGenericName)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtSNissu2)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtSNissu1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.optKubun2)
        Me.GroupBox1.Controls.Add(Me.optKubun1)
        Me.GroupBox1.Controls.Add(Me.cmbSDrugKubun)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.txtSName)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtSCode)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbSYakko)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbSMadoku)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(981, 107)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索条件"
        '
        'cmbGenericName
        '
        Me.cmbGenericName.BackColor = System.Drawing.Color.White
        Me.cmbGenericName.FormattingEnabled = True
        Me.cmbGenericName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbGenericName.Location = New System.Drawing.Point(341, 80)
        Me.cmbGenericName.Name = "cmbGenericName"
        Me.cmbGenericName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbGenericName.OutBackColor = System.Drawing.Color.White
        Me.cmbGenericName.Size = New System.Drawing.Size(396, 23)
        Me.cmbGenericName.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(283, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 15)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "一般名"
        '
        'txtSNissu2
        '
        Me.txtSNissu2.BackColor = System.Drawing.Color.White
        Me.txtSNissu2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSNissu2.Location = New System.Drawing.Point(205, 79)
        Me.txtSNissu2.Name = "txtSNissu2"
        Me.txtSNissu2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSNissu2.OutBackColor = System.Drawing.Color.White
        Me.txtSNissu2.Size = New System.Drawing.Size(55, 22)
        Me.txtSNissu2.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(170, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 15)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "から"
        '
        'txtSNissu1
        '
        Me.txtSNissu1.BackColor = System.Drawing.Color.White
        Me.txtSNissu1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSNissu1.Location = New System.Drawing.Point(112, 79)
        Me.txtSNissu1.Name = "txtSNissu1"
        Me.txtSNissu1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSNissu1.OutBackColor = System.Drawing.Color.White
        Me.txtSNissu1.Size = New System.Drawing.Size(55, 22)
        Me.txtSNissu1.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 82)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 15)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "長期投与日数"
        '
        'optKubun2
        '
        Me.optKubun2.AutoSize = True
        Me.optKubun2.Location = New System.Drawing.Point(685, 55)
        Me.optKubun2.Name = "optKubun2"
        Me.optKubun2.Size = New System.Drawing.Size(52, 19)
        Me.optKubun2.TabIndex = 10
        Me.optKubun2.TabStop = True
        Me.optKubun2.Text = "含む"
        Me.optKubun2.UseVisualStyleBackColor = True
        '
        'optKubun1
        '
        Me.optKubun1.AutoSize = True
        Me.optKubun1.Checked = True
        Me.optKubun1.Location = New System.Drawing.Point(594, 55)
        Me.optKubun1.Name = "optKubun1"
        Me.optKubun1.Size = New System.Drawing.Size(85, 19)
        Me.optKubun1.TabIndex = 9
        Me.optKubun1.TabStop = True
        Me.optKubun1.Text = "先頭一致"
        Me.optKubun1.UseVisualStyleBackColor = True
        '
        'cmbSDrugKubun
        '
        Me.cmbSDrugKubun.BackColor = System.Drawing.Color.White
        Me.cmbSDrugKubun.FormattingEnabled = True
        Me.cmbSDrugKubun.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSDrugKubun.Items.AddRange(New Object() {"1-内服薬", "3-その他", "4-注射薬", "6-外用薬", "8-歯科用薬剤"})
        Me.cmbSDrugKubun.Location = New System.Drawing.Point(76, 20)
        Me.cmbSDrugKubun.Name = "cmbSDrugKubun"
        Me.cmbSDrugKubun.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbSDrugKubun.OutBackColor = System.Drawing.Color.White
        Me.cmbSDrugKubun.Size = New System.Drawing.Size(134, 23)
        Me.cmbSDrugKubun.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "薬剤区分"
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(880, 51)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(95, 42)
        Me.cmdSearch.TabIndex = 17
        Me.cmdSearch.Text = "検索(&S)"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'txtSName
        '
        Me.txtSName.BackColor = System.Drawing.Color.White
        Me.txtSName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtSName.Location = New System.Drawing.Point(296, 51)
        Me.txtSName.Name = "txtSName"
        Me.txtSName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSName.OutBackColor = System.Drawing.Color.White
        Me.txtSName.Size = New System.Drawing.Size(282, 22)
        Me.txtSName.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(238, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 15)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "薬品名"
        '
        'txtSCode
        '
        Me.txtSCode.BackColor = System.Drawing.Color.White
        Me.txtSCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode.Location = New System.Drawing.Point(76, 51)
        Me.txtSCode.Name = "txtSCode"
        Me.txtSCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode.OutBackColor = System.Drawing.Color.White
        Me.txtSCode.Size = New System.Drawing.Size(134, 22)
        Me.txtSCode.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "コード"
        '
        'cmbSYakko
        '
        Me.cmbSYakko.BackColor = System.Drawing.Color.White
        Me.cmbSYakko.FormattingEnabled = True
        Me.cmbSYakko.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSYakko.Location = New System.Drawing.Point(496, 20)
        Me.cmbSYakko.Name = "cmbSYakko"
        Me.cmbSYakko.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbSYakko.OutBackColor = System.Drawing.Color.White
        Me.cmbSYakko.Size = New System.Drawing.Size(391, 23)
        Me.cmbSYakko.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(453, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "薬効"
        '
        'cmbSMadoku
        '
        Me.cmbSMadoku.BackColor = System.Drawing.Color.White
        Me.cmbSMadoku.FormattingEnabled = True
        Me.cmbSMadoku.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSMadoku.Items.AddRange(New Object() {"0-一般", "1-麻薬", "2-毒薬", "3-覚せい剤原料", "5-向精神薬"})
        Me.cmbSMadoku.Location = New System.Drawing.Point(299, 20)
        Me.cmbSMadoku.Name = "cmbSMadoku"
        Me.cmbSMadoku.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbSMadoku.OutBackColor = System.Drawing.Color.White
        Me.cmbSMadoku.Size = New System.Drawing.Size(134, 23)
        Me.cmbSMadoku.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(229, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "麻毒区分"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdEnd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(990, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(114, 107)
        Me.Panel1.TabIndex = 1
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(3, 3)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(108, 42)
        Me.cmdEnd.TabIndex = 0
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvData)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 116)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(981, 447)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "結果"
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(3, 18)
        Me.dgvData.MultiSelect = False
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.RowTemplate.Height = 21
        Me.dgvData.Size = New System.Drawing.Size(975, 426)
        Me.dgvData.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdOut)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(990, 116)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(114, 447)
        Me.Panel2.TabIndex = 3
        '
        'cmdOut
        '
        Me.cmdOut.Location = New System.Drawing.Point(3, 109)
        Me.cmdOut.Name = "cmdOut"
        Me.cmdOut.Size = New System.Drawing.Size(107, 42)
        Me.cmdOut.TabIndex = 2
        Me.cmdOut.Text = "CSV出力(&O)"
        Me.cmdOut.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkValueSave)
        Me.GroupBox3.Controls.Add(Me.cmbChokiErr)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtChokiDay)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.cmdSkip)
        Me.GroupBox3.Controls.Add(Me.cmdSave)
        Me.GroupBox3.Controls.Add(Me.txtChokiNissu)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.lbName)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.lbCode)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 569)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(978, 113)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "登録/修正"
        '
        'chkValueSave
        '
        Me.chkValueSave.AutoSize = True
        Me.chkValueSave.Location = New System.Drawing.Point(567, 88)
        Me.chkValueSave.Name = "chkValueSave"
        Me.chkValueSave.Size = New System.Drawing.Size(106, 19)
        Me.chkValueSave.TabIndex = 12
        Me.chkValueSave.Text = "値を保存する"
        Me.chkValueSave.UseVisualStyleBackColor = True
        '
        'cmbChokiErr
        '
        Me.cmbChokiErr.BackColor = System.Drawing.Color.White
        Me.cmbChokiErr.FormattingEnabled = True
        Me.cmbChokiErr.Items.AddRange(New Object() {"0-なし", "1-エラー", "9-警告"})
        Me.cmbChokiErr.Location = New System.Drawing.Point(558, 60)
        Me.cmbChokiErr.Name = "cmbChokiErr"
        Me.cmbChokiErr.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbChokiErr.OutBackColor = System.Drawing.Color.White
        Me.cmbChokiErr.Size = New System.Drawing.Size(141, 23)
        Me.cmbChokiErr.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(452, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 15)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "長期投与エラー"
        '
        'txtChokiDay
        '
        Me.txtChokiDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtChokiDay.Location = New System.Drawing.Point(304, 61)
        Me.txtChokiDay.Name = "txtChokiDay"
        Me.txtChokiDay.Size = New System.Drawing.Size(128, 22)
        Me.txtChokiDay.TabIndex = 9
        Me.txtChokiDay.Value = New Date(2016, 11, 18, 18, 52, 23, 73)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(201, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 15)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "長期投与期限"
        '
        'cmdSkip
        '
        Me.cmdSkip.Location = New System.Drawing.Point(873, 51)
        Me.cmdSkip.Name = "cmdSkip"
        Me.cmdSkip.Size = New System.Drawing.Size(98, 38)
        Me.cmdSkip.TabIndex = 7
        Me.cmdSkip.Text = "次へ(&N)"
        Me.cmdSkip.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(726, 51)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(141, 38)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "保存して次(&V)"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'txtChokiNissu
        '
        Me.txtChokiNissu.BackColor = System.Drawing.Color.White
        Me.txtChokiNissu.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtChokiNissu.Location = New System.Drawing.Point(111, 61)
        Me.txtChokiNissu.Name = "txtChokiNissu"
        Me.txtChokiNissu.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtChokiNissu.OutBackColor = System.Drawing.Color.White
        Me.txtChokiNissu.Size = New System.Drawing.Size(45, 22)
        Me.txtChokiNissu.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 15)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "長期投与日数"
        '
        'lbName
        '
        Me.lbName.Location = New System.Drawing.Point(292, 25)
        Me.lbName.Name = "lbName"
        Me.lbName.Size = New System.Drawing.Size(425, 15)
        Me.lbName.TabIndex = 3
        Me.lbName.Text = "*"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(228, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 15)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "薬品名："
        '
        'lbCode
        '
        Me.lbCode.Location = New System.Drawing.Point(54, 25)
        Me.lbCode.Name = "lbCode"
        Me.lbCode.Size = New System.Drawing.Size(155, 15)
        Me.lbCode.TabIndex = 1
        Me.lbCode.Text = "*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "コード："
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1107, 711)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.Text = "薬品マスタ　投与チェック設定"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolORCA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpVerup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdOut As System.Windows.Forms.Button
    Friend WithEvents cmbSMadoku As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbSYakko As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents txtSName As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSCode As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSDrugKubun As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optKubun2 As System.Windows.Forms.RadioButton
    Friend WithEvents optKubun1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtSNissu2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSNissu1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChokiNissu As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbName As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbCode As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdSkip As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmbChokiErr As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtChokiDay As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkValueSave As System.Windows.Forms.CheckBox
    Friend WithEvents cmbGenericName As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
