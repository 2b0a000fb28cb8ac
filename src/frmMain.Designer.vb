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
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuToolUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIkkatu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIkkatuMoji = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuIkkatuImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkFukumu = New System.Windows.Forms.CheckBox()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.txtKigo = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtType = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtColor = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDrugName = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDrugCode = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdWA = New System.Windows.Forms.Button()
        Me.cmdRO = New System.Windows.Forms.Button()
        Me.cmdRE = New System.Windows.Forms.Button()
        Me.cmdRU = New System.Windows.Forms.Button()
        Me.cmdRI = New System.Windows.Forms.Button()
        Me.cmdRA = New System.Windows.Forms.Button()
        Me.cmdYO = New System.Windows.Forms.Button()
        Me.cmdYU = New System.Windows.Forms.Button()
        Me.cmdYA = New System.Windows.Forms.Button()
        Me.cmdMO = New System.Windows.Forms.Button()
        Me.cmdME = New System.Windows.Forms.Button()
        Me.cmdMU = New System.Windows.Forms.Button()
        Me.cmdMI = New System.Windows.Forms.Button()
        Me.cmdMA = New System.Windows.Forms.Button()
        Me.cmdHO = New System.Windows.Forms.Button()
        Me.cmdHE = New System.Windows.Forms.Button()
        Me.cmdHU = New System.Windows.Forms.Button()
        Me.cmdHI = New System.Windows.Forms.Button()
        Me.cmdHA = New System.Windows.Forms.Button()
        Me.cmdNO = New System.Windows.Forms.Button()
        Me.cmdNE = New System.Windows.Forms.Button()
        Me.cmdNU = New System.Windows.Forms.Button()
        Me.cmdNI = New System.Windows.Forms.Button()
        Me.cmdNA = New System.Windows.Forms.Button()
        Me.cmdTO = New System.Windows.Forms.Button()
        Me.cmdTE = New System.Windows.Forms.Button()
        Me.cmdTU = New System.Windows.Forms.Button()
        Me.cmdTI = New System.Windows.Forms.Button()
        Me.cmdTA = New System.Windows.Forms.Button()
        Me.cmdSO = New System.Windows.Forms.Button()
        Me.cmdSE = New System.Windows.Forms.Button()
        Me.cmdSU = New System.Windows.Forms.Button()
        Me.cmdSI = New System.Windows.Forms.Button()
        Me.cmdSA = New System.Windows.Forms.Button()
        Me.cmdKO = New System.Windows.Forms.Button()
        Me.cmdKE = New System.Windows.Forms.Button()
        Me.cmdKU = New System.Windows.Forms.Button()
        Me.cmdKI = New System.Windows.Forms.Button()
        Me.cmdKA = New System.Windows.Forms.Button()
        Me.cmdO = New System.Windows.Forms.Button()
        Me.cmdE = New System.Windows.Forms.Button()
        Me.cmdU = New System.Windows.Forms.Button()
        Me.cmdI = New System.Windows.Forms.Button()
        Me.cmdA = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdOut = New System.Windows.Forms.Button()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpVerUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTool, Me.mnuIkkatu, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(942, 26)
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
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolORCA, Me.ToolStripMenuItem1, Me.mnuToolOption, Me.ToolStripMenuItem4, Me.mnuToolUpdate})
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
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(152, 6)
        '
        'mnuToolUpdate
        '
        Me.mnuToolUpdate.Name = "mnuToolUpdate"
        Me.mnuToolUpdate.Size = New System.Drawing.Size(155, 22)
        Me.mnuToolUpdate.Text = "CSV更新(&U)"
        Me.mnuToolUpdate.Visible = False
        '
        'mnuIkkatu
        '
        Me.mnuIkkatu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIkkatuMoji, Me.ToolStripMenuItem3, Me.mnuIkkatuImage})
        Me.mnuIkkatu.Name = "mnuIkkatu"
        Me.mnuIkkatu.Size = New System.Drawing.Size(83, 22)
        Me.mnuIkkatu.Text = "一括処理(&I)"
        '
        'mnuIkkatuMoji
        '
        Me.mnuIkkatuMoji.Name = "mnuIkkatuMoji"
        Me.mnuIkkatuMoji.Size = New System.Drawing.Size(166, 22)
        Me.mnuIkkatuMoji.Text = "一括文章置換(&C)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(163, 6)
        '
        'mnuIkkatuImage
        '
        Me.mnuIkkatuImage.Name = "mnuIkkatuImage"
        Me.mnuIkkatuImage.Size = New System.Drawing.Size(166, 22)
        Me.mnuIkkatuImage.Text = "一括画像変更(&I)"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpManual, Me.ToolStripMenuItem2, Me.mnuHelpAbout, Me.ToolStripMenuItem5, Me.mnuHelpVerUp})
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
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 119.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.dgvData, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(942, 508)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkFukumu)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.txtKigo)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtType)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtColor)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDrugName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDrugCode)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(817, 116)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索条件"
        '
        'chkFukumu
        '
        Me.chkFukumu.AutoSize = True
        Me.chkFukumu.Location = New System.Drawing.Point(317, 53)
        Me.chkFukumu.Name = "chkFukumu"
        Me.chkFukumu.Size = New System.Drawing.Size(53, 19)
        Me.chkFukumu.TabIndex = 6
        Me.chkFukumu.Text = "含む"
        Me.chkFukumu.UseVisualStyleBackColor = True
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(376, 43)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(42, 63)
        Me.cmdSearch.TabIndex = 11
        Me.cmdSearch.Text = "検索"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'txtKigo
        '
        Me.txtKigo.BackColor = System.Drawing.Color.White
        Me.txtKigo.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtKigo.Location = New System.Drawing.Point(255, 84)
        Me.txtKigo.Name = "txtKigo"
        Me.txtKigo.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtKigo.OutBackColor = System.Drawing.Color.White
        Me.txtKigo.Size = New System.Drawing.Size(112, 22)
        Me.txtKigo.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(212, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 15)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "記号"
        '
        'txtType
        '
        Me.txtType.BackColor = System.Drawing.Color.White
        Me.txtType.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtType.Location = New System.Drawing.Point(40, 85)
        Me.txtType.Name = "txtType"
        Me.txtType.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtType.OutBackColor = System.Drawing.Color.White
        Me.txtType.Size = New System.Drawing.Size(162, 22)
        Me.txtType.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "形"
        '
        'txtColor
        '
        Me.txtColor.BackColor = System.Drawing.Color.White
        Me.txtColor.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtColor.Location = New System.Drawing.Point(255, 21)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtColor.OutBackColor = System.Drawing.Color.White
        Me.txtColor.Size = New System.Drawing.Size(112, 22)
        Me.txtColor.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(231, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "色"
        '
        'txtDrugName
        '
        Me.txtDrugName.BackColor = System.Drawing.Color.White
        Me.txtDrugName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtDrugName.Location = New System.Drawing.Point(82, 51)
        Me.txtDrugName.Name = "txtDrugName"
        Me.txtDrugName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDrugName.OutBackColor = System.Drawing.Color.White
        Me.txtDrugName.Size = New System.Drawing.Size(229, 22)
        Me.txtDrugName.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "医薬品名"
        '
        'txtDrugCode
        '
        Me.txtDrugCode.BackColor = System.Drawing.Color.White
        Me.txtDrugCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDrugCode.Location = New System.Drawing.Point(91, 21)
        Me.txtDrugCode.Name = "txtDrugCode"
        Me.txtDrugCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDrugCode.OutBackColor = System.Drawing.Color.White
        Me.txtDrugCode.Size = New System.Drawing.Size(127, 22)
        Me.txtDrugCode.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "医薬品コード"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdWA)
        Me.GroupBox2.Controls.Add(Me.cmdRO)
        Me.GroupBox2.Controls.Add(Me.cmdRE)
        Me.GroupBox2.Controls.Add(Me.cmdRU)
        Me.GroupBox2.Controls.Add(Me.cmdRI)
        Me.GroupBox2.Controls.Add(Me.cmdRA)
        Me.GroupBox2.Controls.Add(Me.cmdYO)
        Me.GroupBox2.Controls.Add(Me.cmdYU)
        Me.GroupBox2.Controls.Add(Me.cmdYA)
        Me.GroupBox2.Controls.Add(Me.cmdMO)
        Me.GroupBox2.Controls.Add(Me.cmdME)
        Me.GroupBox2.Controls.Add(Me.cmdMU)
        Me.GroupBox2.Controls.Add(Me.cmdMI)
        Me.GroupBox2.Controls.Add(Me.cmdMA)
        Me.GroupBox2.Controls.Add(Me.cmdHO)
        Me.GroupBox2.Controls.Add(Me.cmdHE)
        Me.GroupBox2.Controls.Add(Me.cmdHU)
        Me.GroupBox2.Controls.Add(Me.cmdHI)
        Me.GroupBox2.Controls.Add(Me.cmdHA)
        Me.GroupBox2.Controls.Add(Me.cmdNO)
        Me.GroupBox2.Controls.Add(Me.cmdNE)
        Me.GroupBox2.Controls.Add(Me.cmdNU)
        Me.GroupBox2.Controls.Add(Me.cmdNI)
        Me.GroupBox2.Controls.Add(Me.cmdNA)
        Me.GroupBox2.Controls.Add(Me.cmdTO)
        Me.GroupBox2.Controls.Add(Me.cmdTE)
        Me.GroupBox2.Controls.Add(Me.cmdTU)
        Me.GroupBox2.Controls.Add(Me.cmdTI)
        Me.GroupBox2.Controls.Add(Me.cmdTA)
        Me.GroupBox2.Controls.Add(Me.cmdSO)
        Me.GroupBox2.Controls.Add(Me.cmdSE)
        Me.GroupBox2.Controls.Add(Me.cmdSU)
        Me.GroupBox2.Controls.Add(Me.cmdSI)
        Me.GroupBox2.Controls.Add(Me.cmdSA)
        Me.GroupBox2.Controls.Add(Me.cmdKO)
        Me.GroupBox2.Controls.Add(Me.cmdKE)
        Me.GroupBox2.Controls.Add(Me.cmdKU)
        Me.GroupBox2.Controls.Add(Me.cmdKI)
        Me.GroupBox2.Controls.Add(Me.cmdKA)
        Me.GroupBox2.Controls.Add(Me.cmdO)
        Me.GroupBox2.Controls.Add(Me.cmdE)
        Me.GroupBox2.Controls.Add(Me.cmdU)
        Me.GroupBox2.Controls.Add(Me.cmdI)
        Me.GroupBox2.Controls.Add(Me.cmdA)
        Me.GroupBox2.Location = New System.Drawing.Point(418, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(393, 106)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        '
        'cmdWA
        '
        Me.cmdWA.BackColor = System.Drawing.Color.Orange
        Me.cmdWA.Location = New System.Drawing.Point(332, 66)
        Me.cmdWA.Name = "cmdWA"
        Me.cmdWA.Size = New System.Drawing.Size(28, 27)
        Me.cmdWA.TabIndex = 43
        Me.cmdWA.Text = "わ"
        Me.cmdWA.UseVisualStyleBackColor = False
        '
        'cmdRO
        '
        Me.cmdRO.BackColor = System.Drawing.Color.CornflowerBlue
        Me.cmdRO.Location = New System.Drawing.Point(307, 66)
        Me.cmdRO.Name = "cmdRO"
        Me.cmdRO.Size = New System.Drawing.Size(28, 27)
        Me.cmdRO.TabIndex = 42
        Me.cmdRO.Text = "ろ"
        Me.cmdRO.UseVisualStyleBackColor = False
        '
        'cmdRE
        '
        Me.cmdRE.BackColor = System.Drawing.Color.CornflowerBlue
        Me.cmdRE.Location = New System.Drawing.Point(282, 66)
        Me.cmdRE.Name = "cmdRE"
        Me.cmdRE.Size = New System.Drawing.Size(28, 27)
        Me.cmdRE.TabIndex = 41
        Me.cmdRE.Text = "れ"
        Me.cmdRE.UseVisualStyleBackColor = False
        '
        'cmdRU
        '
        Me.cmdRU.BackColor = System.Drawing.Color.CornflowerBlue
        Me.cmdRU.Location = New System.Drawing.Point(257, 66)
        Me.cmdRU.Name = "cmdRU"
        Me.cmdRU.Size = New System.Drawing.Size(28, 27)
        Me.cmdRU.TabIndex = 40
        Me.cmdRU.Text = "る"
        Me.cmdRU.UseVisualStyleBackColor = False
        '
        'cmdRI
        '
        Me.cmdRI.BackColor = System.Drawing.Color.CornflowerBlue
        Me.cmdRI.Location = New System.Drawing.Point(232, 66)
        Me.cmdRI.Name = "cmdRI"
        Me.cmdRI.Size = New System.Drawing.Size(28, 27)
        Me.cmdRI.TabIndex = 39
        Me.cmdRI.Text = "り"
        Me.cmdRI.UseVisualStyleBackColor = False
        '
        'cmdRA
        '
        Me.cmdRA.BackColor = System.Drawing.Color.CornflowerBlue
        Me.cmdRA.Location = New System.Drawing.Point(207, 66)
        Me.cmdRA.Name = "cmdRA"
        Me.cmdRA.Size = New System.Drawing.Size(28, 27)
        Me.cmdRA.TabIndex = 38
        Me.cmdRA.Text = "ら"
        Me.cmdRA.UseVisualStyleBackColor = False
        '
        'cmdYO
        '
        Me.cmdYO.BackColor = System.Drawing.Color.Pink
        Me.cmdYO.Location = New System.Drawing.Point(182, 66)
        Me.cmdYO.Name = "cmdYO"
        Me.cmdYO.Size = New System.Drawing.Size(28, 27)
        Me.cmdYO.TabIndex = 37
        Me.cmdYO.Text = "よ"
        Me.cmdYO.UseVisualStyleBackColor = False
        '
        'cmdYU
        '
        Me.cmdYU.BackColor = System.Drawing.Color.Pink
        Me.cmdYU.Location = New System.Drawing.Point(157, 66)
        Me.cmdYU.Name = "cmdYU"
        Me.cmdYU.Size = New System.Drawing.Size(28, 27)
        Me.cmdYU.TabIndex = 36
        Me.cmdYU.Text = "ゆ"
        Me.cmdYU.UseVisualStyleBackColor = False
        '
        'cmdYA
        '
        Me.cmdYA.BackColor = System.Drawing.Color.Pink
        Me.cmdYA.Location = New System.Drawing.Point(132, 66)
        Me.cmdYA.Name = "cmdYA"
        Me.cmdYA.Size = New System.Drawing.Size(28, 27)
        Me.cmdYA.TabIndex = 35
        Me.cmdYA.Text = "や"
        Me.cmdYA.UseVisualStyleBackColor = False
        '
        'cmdMO
        '
        Me.cmdMO.BackColor = System.Drawing.Color.SpringGreen
        Me.cmdMO.Location = New System.Drawing.Point(107, 66)
        Me.cmdMO.Name = "cmdMO"
        Me.cmdMO.Size = New System.Drawing.Size(28, 27)
        Me.cmdMO.TabIndex = 34
        Me.cmdMO.Text = "も"
        Me.cmdMO.UseVisualStyleBackColor = False
        '
        'cmdME
        '
        Me.cmdME.BackColor = System.Drawing.Color.SpringGreen
        Me.cmdME.Location = New System.Drawing.Point(82, 66)
        Me.cmdME.Name = "cmdME"
        Me.cmdME.Size = New System.Drawing.Size(28, 27)
        Me.cmdME.TabIndex = 33
        Me.cmdME.Text = "め"
        Me.cmdME.UseVisualStyleBackColor = False
        '
        'cmdMU
        '
        Me.cmdMU.BackColor = System.Drawing.Color.SpringGreen
        Me.cmdMU.Location = New System.Drawing.Point(57, 66)
        Me.cmdMU.Name = "cmdMU"
        Me.cmdMU.Size = New System.Drawing.Size(28, 27)
        Me.cmdMU.TabIndex = 32
        Me.cmdMU.Text = "む"
        Me.cmdMU.UseVisualStyleBackColor = False
        '
        'cmdMI
        '
        Me.cmdMI.BackColor = System.Drawing.Color.SpringGreen
        Me.cmdMI.Location = New System.Drawing.Point(32, 66)
        Me.cmdMI.Name = "cmdMI"
        Me.cmdMI.Size = New System.Drawing.Size(28, 27)
        Me.cmdMI.TabIndex = 31
        Me.cmdMI.Text = "み"
        Me.cmdMI.UseVisualStyleBackColor = False
        '
        'cmdMA
        '
        Me.cmdMA.BackColor = System.Drawing.Color.SpringGreen
        Me.cmdMA.Location = New System.Drawing.Point(7, 66)
        Me.cmdMA.Name = "cmdMA"
        Me.cmdMA.Size = New System.Drawing.Size(28, 27)
        Me.cmdMA.TabIndex = 30
        Me.cmdMA.Text = "ま"
        Me.cmdMA.UseVisualStyleBackColor = False
        '
        'cmdHO
        '
        Me.cmdHO.BackColor = System.Drawing.Color.Violet
        Me.cmdHO.Location = New System.Drawing.Point(357, 42)
        Me.cmdHO.Name = "cmdHO"
        Me.cmdHO.Size = New System.Drawing.Size(28, 27)
        Me.cmdHO.TabIndex = 29
        Me.cmdHO.Text = "ほ"
        Me.cmdHO.UseVisualStyleBackColor = False
        '
        'cmdHE
        '
        Me.cmdHE.BackColor = System.Drawing.Color.Violet
        Me.cmdHE.Location = New System.Drawing.Point(332, 42)
        Me.cmdHE.Name = "cmdHE"
        Me.cmdHE.Size = New System.Drawing.Size(28, 27)
        Me.cmdHE.TabIndex = 28
        Me.cmdHE.Text = "へ"
        Me.cmdHE.UseVisualStyleBackColor = False
        '
        'cmdHU
        '
        Me.cmdHU.BackColor = System.Drawing.Color.Violet
        Me.cmdHU.Location = New System.Drawing.Point(307, 42)
        Me.cmdHU.Name = "cmdHU"
        Me.cmdHU.Size = New System.Drawing.Size(28, 27)
        Me.cmdHU.TabIndex = 27
        Me.cmdHU.Text = "ふ"
        Me.cmdHU.UseVisualStyleBackColor = False
        '
        'cmdHI
        '
        Me.cmdHI.BackColor = System.Drawing.Color.Violet
        Me.cmdHI.Location = New System.Drawing.Point(282, 42)
        Me.cmdHI.Name = "cmdHI"
        Me.cmdHI.Size = New System.Drawing.Size(28, 27)
        Me.cmdHI.TabIndex = 26
        Me.cmdHI.Text = "ひ"
        Me.cmdHI.UseVisualStyleBackColor = False
        '
        'cmdHA
        '
        Me.cmdHA.BackColor = System.Drawing.Color.Violet
        Me.cmdHA.Location = New System.Drawing.Point(257, 42)
        Me.cmdHA.Name = "cmdHA"
        Me.cmdHA.Size = New System.Drawing.Size(28, 27)
        Me.cmdHA.TabIndex = 25
        Me.cmdHA.Text = "は"
        Me.cmdHA.UseVisualStyleBackColor = False
        '
        'cmdNO
        '
        Me.cmdNO.BackColor = System.Drawing.Color.Yellow
        Me.cmdNO.Location = New System.Drawing.Point(232, 42)
        Me.cmdNO.Name = "cmdNO"
        Me.cmdNO.Size = New System.Drawing.Size(28, 27)
        Me.cmdNO.TabIndex = 24
        Me.cmdNO.Text = "の"
        Me.cmdNO.UseVisualStyleBackColor = False
        '
        'cmdNE
        '
        Me.cmdNE.BackColor = System.Drawing.Color.Yellow
        Me.cmdNE.Location = New System.Drawing.Point(207, 42)
        Me.cmdNE.Name = "cmdNE"
        Me.cmdNE.Size = New System.Drawing.Size(28, 27)
        Me.cmdNE.TabIndex = 23
        Me.cmdNE.Text = "ね"
        Me.cmdNE.UseVisualStyleBackColor = False
        '
        'cmdNU
        '
        Me.cmdNU.BackColor = System.Drawing.Color.Yellow
        Me.cmdNU.Location = New System.Drawing.Point(182, 42)
        Me.cmdNU.Name = "cmdNU"
        Me.cmdNU.Size = New System.Drawing.Size(28, 27)
        Me.cmdNU.TabIndex = 22
        Me.cmdNU.Text = "ぬ"
        Me.cmdNU.UseVisualStyleBackColor = False
        '
        'cmdNI
        '
        Me.cmdNI.BackColor = System.Drawing.Color.Yellow
        Me.cmdNI.Location = New System.Drawing.Point(157, 42)
        Me.cmdNI.Name = "cmdNI"
        Me.cmdNI.Size = New System.Drawing.Size(28, 27)
        Me.cmdNI.TabIndex = 21
        Me.cmdNI.Text = "に"
        Me.cmdNI.UseVisualStyleBackColor = False
        '
        'cmdNA
        '
        Me.cmdNA.BackColor = System.Drawing.Color.Yellow
        Me.cmdNA.Location = New System.Drawing.Point(132, 42)
        Me.cmdNA.Name = "cmdNA"
        Me.cmdNA.Size = New System.Drawing.Size(28, 27)
        Me.cmdNA.TabIndex = 20
        Me.cmdNA.Text = "な"
        Me.cmdNA.UseVisualStyleBackColor = False
        '
        'cmdTO
        '
        Me.cmdTO.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cmdTO.Location = New System.Drawing.Point(107, 42)
        Me.cmdTO.Name = "cmdTO"
        Me.cmdTO.Size = New System.Drawing.Size(28, 27)
        Me.cmdTO.TabIndex = 19
        Me.cmdTO.Text = "と"
        Me.cmdTO.UseVisualStyleBackColor = False
        '
        'cmdTE
        '
        Me.cmdTE.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cmdTE.Location = New System.Drawing.Point(82, 42)
        Me.cmdTE.Name = "cmdTE"
        Me.cmdTE.Size = New System.Drawing.Size(28, 27)
        Me.cmdTE.TabIndex = 18
        Me.cmdTE.Text = "て"
        Me.cmdTE.UseVisualStyleBackColor = False
        '
        'cmdTU
        '
        Me.cmdTU.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cmdTU.Location = New System.Drawing.Point(57, 42)
        Me.cmdTU.Name = "cmdTU"
        Me.cmdTU.Size = New System.Drawing.Size(28, 27)
        Me.cmdTU.TabIndex = 17
        Me.cmdTU.Text = "つ"
        Me.cmdTU.UseVisualStyleBackColor = False
        '
        'cmdTI
        '
        Me.cmdTI.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cmdTI.Location = New System.Drawing.Point(32, 42)
        Me.cmdTI.Name = "cmdTI"
        Me.cmdTI.Size = New System.Drawing.Size(28, 27)
        Me.cmdTI.TabIndex = 16
        Me.cmdTI.Text = "ち"
        Me.cmdTI.UseVisualStyleBackColor = False
        '
        'cmdTA
        '
        Me.cmdTA.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cmdTA.Location = New System.Drawing.Point(7, 42)
        Me.cmdTA.Name = "cmdTA"
        Me.cmdTA.Size = New System.Drawing.Size(28, 27)
        Me.cmdTA.TabIndex = 15
        Me.cmdTA.Text = "た"
        Me.cmdTA.UseVisualStyleBackColor = False
        '
        'cmdSO
        '
        Me.cmdSO.BackColor = System.Drawing.Color.Tomato
        Me.cmdSO.Location = New System.Drawing.Point(357, 18)
        Me.cmdSO.Name = "cmdSO"
        Me.cmdSO.Size = New System.Drawing.Size(28, 27)
        Me.cmdSO.TabIndex = 14
        Me.cmdSO.Text = "そ"
        Me.cmdSO.UseVisualStyleBackColor = False
        '
        'cmdSE
        '
        Me.cmdSE.BackColor = System.Drawing.Color.Tomato
        Me.cmdSE.Location = New System.Drawing.Point(332, 18)
        Me.cmdSE.Name = "cmdSE"
        Me.cmdSE.Size = New System.Drawing.Size(28, 27)
        Me.cmdSE.TabIndex = 13
        Me.cmdSE.Text = "せ"
        Me.cmdSE.UseVisualStyleBackColor = False
        '
        'cmdSU
        '
        Me.cmdSU.BackColor = System.Drawing.Color.Tomato
        Me.cmdSU.Location = New System.Drawing.Point(307, 18)
        Me.cmdSU.Name = "cmdSU"
        Me.cmdSU.Size = New System.Drawing.Size(28, 27)
        Me.cmdSU.TabIndex = 12
        Me.cmdSU.Text = "す"
        Me.cmdSU.UseVisualStyleBackColor = False
        '
        'cmdSI
        '
        Me.cmdSI.BackColor = System.Drawing.Color.Tomato
        Me.cmdSI.Location = New System.Drawing.Point(282, 18)
        Me.cmdSI.Name = "cmdSI"
        Me.cmdSI.Size = New System.Drawing.Size(28, 27)
        Me.cmdSI.TabIndex = 11
        Me.cmdSI.Text = "し"
        Me.cmdSI.UseVisualStyleBackColor = False
        '
        'cmdSA
        '
        Me.cmdSA.BackColor = System.Drawing.Color.Tomato
        Me.cmdSA.Location = New System.Drawing.Point(257, 18)
        Me.cmdSA.Name = "cmdSA"
        Me.cmdSA.Size = New System.Drawing.Size(28, 27)
        Me.cmdSA.TabIndex = 10
        Me.cmdSA.Text = "さ"
        Me.cmdSA.UseVisualStyleBackColor = False
        '
        'cmdKO
        '
        Me.cmdKO.BackColor = System.Drawing.Color.YellowGreen
        Me.cmdKO.Location = New System.Drawing.Point(232, 18)
        Me.cmdKO.Name = "cmdKO"
        Me.cmdKO.Size = New System.Drawing.Size(28, 27)
        Me.cmdKO.TabIndex = 9
        Me.cmdKO.Text = "こ"
        Me.cmdKO.UseVisualStyleBackColor = False
        '
        'cmdKE
        '
        Me.cmdKE.BackColor = System.Drawing.Color.YellowGreen
        Me.cmdKE.Location = New System.Drawing.Point(207, 18)
        Me.cmdKE.Name = "cmdKE"
        Me.cmdKE.Size = New System.Drawing.Size(28, 27)
        Me.cmdKE.TabIndex = 8
        Me.cmdKE.Text = "け"
        Me.cmdKE.UseVisualStyleBackColor = False
        '
        'cmdKU
        '
        Me.cmdKU.BackColor = System.Drawing.Color.YellowGreen
        Me.cmdKU.Location = New System.Drawing.Point(182, 18)
        Me.cmdKU.Name = "cmdKU"
        Me.cmdKU.Size = New System.Drawing.Size(28, 27)
        Me.cmdKU.TabIndex = 7
        Me.cmdKU.Text = "く"
        Me.cmdKU.UseVisualStyleBackColor = False
        '
        'cmdKI
        '
        Me.cmdKI.BackColor = System.Drawing.Color.YellowGreen
        Me.cmdKI.Location = New System.Drawing.Point(157, 18)
        Me.cmdKI.Name = "cmdKI"
        Me.cmdKI.Size = New System.Drawing.Size(28, 27)
        Me.cmdKI.TabIndex = 6
        Me.cmdKI.Text = "き"
        Me.cmdKI.UseVisualStyleBackColor = False
        '
        'cmdKA
        '
        Me.cmdKA.BackColor = System.Drawing.Color.YellowGreen
        Me.cmdKA.Location = New System.Drawing.Point(132, 18)
        Me.cmdKA.Name = "cmdKA"
        Me.cmdKA.Size = New System.Drawing.Size(28, 27)
        Me.cmdKA.TabIndex = 5
        Me.cmdKA.Text = "か"
        Me.cmdKA.UseVisualStyleBackColor = False
        '
        'cmdO
        '
        Me.cmdO.BackColor = System.Drawing.Color.LightCoral
        Me.cmdO.Location = New System.Drawing.Point(107, 18)
        Me.cmdO.Name = "cmdO"
        Me.cmdO.Size = New System.Drawing.Size(28, 27)
        Me.cmdO.TabIndex = 4
        Me.cmdO.Text = "お"
        Me.cmdO.UseVisualStyleBackColor = False
        '
        'cmdE
        '
        Me.cmdE.BackColor = System.Drawing.Color.LightCoral
        Me.cmdE.Location = New System.Drawing.Point(82, 18)
        Me.cmdE.Name = "cmdE"
        Me.cmdE.Size = New System.Drawing.Size(28, 27)
        Me.cmdE.TabIndex = 3
        Me.cmdE.Text = "え"
        Me.cmdE.UseVisualStyleBackColor = False
        '
        'cmdU
        '
        Me.cmdU.BackColor = System.Drawing.Color.LightCoral
        Me.cmdU.Location = New System.Drawing.Point(57, 18)
        Me.cmdU.Name = "cmdU"
        Me.cmdU.Size = New System.Drawing.Size(28, 27)
        Me.cmdU.TabIndex = 2
        Me.cmdU.Text = "う"
        Me.cmdU.UseVisualStyleBackColor = False
        '
        'cmdI
        '
        Me.cmdI.BackColor = System.Drawing.Color.LightCoral
        Me.cmdI.Location = New System.Drawing.Point(32, 18)
        Me.cmdI.Name = "cmdI"
        Me.cmdI.Size = New System.Drawing.Size(28, 27)
        Me.cmdI.TabIndex = 1
        Me.cmdI.Text = "い"
        Me.cmdI.UseVisualStyleBackColor = False
        '
        'cmdA
        '
        Me.cmdA.BackColor = System.Drawing.Color.LightCoral
        Me.cmdA.Location = New System.Drawing.Point(7, 18)
        Me.cmdA.Name = "cmdA"
        Me.cmdA.Size = New System.Drawing.Size(28, 27)
        Me.cmdA.TabIndex = 0
        Me.cmdA.Text = "あ"
        Me.cmdA.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdEnd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(826, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(113, 116)
        Me.Panel1.TabIndex = 1
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(4, 3)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(105, 43)
        Me.cmdEnd.TabIndex = 0
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(3, 125)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.RowTemplate.Height = 21
        Me.dgvData.Size = New System.Drawing.Size(817, 380)
        Me.dgvData.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdOut)
        Me.Panel2.Controls.Add(Me.cmdEdit)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(826, 125)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(113, 380)
        Me.Panel2.TabIndex = 3
        '
        'cmdOut
        '
        Me.cmdOut.Location = New System.Drawing.Point(5, 91)
        Me.cmdOut.Name = "cmdOut"
        Me.cmdOut.Size = New System.Drawing.Size(105, 43)
        Me.cmdOut.TabIndex = 2
        Me.cmdOut.Text = "CSV出力(&O)"
        Me.cmdOut.UseVisualStyleBackColor = True
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(5, 13)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(105, 43)
        Me.cmdEdit.TabIndex = 1
        Me.cmdEdit.Text = "編集(&E)"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(213, 6)
        '
        'mnuHelpVerUp
        '
        Me.mnuHelpVerUp.Name = "mnuHelpVerUp"
        Me.mnuHelpVerUp.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpVerUp.Text = "バージョンアップ確認(&V)"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(942, 534)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.Text = "薬剤情報データ編集"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolORCA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdWA As System.Windows.Forms.Button
    Friend WithEvents cmdRO As System.Windows.Forms.Button
    Friend WithEvents cmdRE As System.Windows.Forms.Button
    Friend WithEvents cmdRU As System.Windows.Forms.Button
    Friend WithEvents cmdRI As System.Windows.Forms.Button
    Friend WithEvents cmdRA As System.Windows.Forms.Button
    Friend WithEvents cmdYO As System.Windows.Forms.Button
    Friend WithEvents cmdYU As System.Windows.Forms.Button
    Friend WithEvents cmdYA As System.Windows.Forms.Button
    Friend WithEvents cmdMO As System.Windows.Forms.Button
    Friend WithEvents cmdME As System.Windows.Forms.Button
    Friend WithEvents cmdMU As System.Windows.Forms.Button
    Friend WithEvents cmdMI As System.Windows.Forms.Button
    Friend WithEvents cmdMA As System.Windows.Forms.Button
    Friend WithEvents cmdHO As System.Windows.Forms.Button
    Friend WithEvents cmdHE As System.Windows.Forms.Button
    Friend WithEvents cmdHU As System.Windows.Forms.Button
    Friend WithEvents cmdHI As System.Windows.Forms.Button
    Friend WithEvents cmdHA As System.Windows.Forms.Button
    Friend WithEvents cmdNO As System.Windows.Forms.Button
    Friend WithEvents cmdNE As System.Windows.Forms.Button
    Friend WithEvents cmdNU As System.Windows.Forms.Button
    Friend WithEvents cmdNI As System.Windows.Forms.Button
    Friend WithEvents cmdNA As System.Windows.Forms.Button
    Friend WithEvents cmdTO As System.Windows.Forms.Button
    Friend WithEvents cmdTE As System.Windows.Forms.Button
    Friend WithEvents cmdTU As System.Windows.Forms.Button
    Friend WithEvents cmdTI As System.Windows.Forms.Button
    Friend WithEvents cmdTA As System.Windows.Forms.Button
    Friend WithEvents cmdSO As System.Windows.Forms.Button
    Friend WithEvents cmdSE As System.Windows.Forms.Button
    Friend WithEvents cmdSU As System.Windows.Forms.Button
    Friend WithEvents cmdSI As System.Windows.Forms.Button
    Friend WithEvents cmdSA As System.Windows.Forms.Button
    Friend WithEvents cmdKO As System.Windows.Forms.Button
    Friend WithEvents cmdKE As System.Windows.Forms.Button
    Friend WithEvents cmdKU As System.Windows.Forms.Button
    Friend WithEvents cmdKI As System.Windows.Forms.Button
    Friend WithEvents cmdKA As System.Windows.Forms.Button
    Friend WithEvents cmdO As System.Windows.Forms.Button
    Friend WithEvents cmdE As System.Windows.Forms.Button
    Friend WithEvents cmdU As System.Windows.Forms.Button
    Friend WithEvents cmdI As System.Windows.Forms.Button
    Friend WithEvents cmdA As System.Windows.Forms.Button
    Friend WithEvents txtDrugName As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDrugCode As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKigo As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtType As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtColor As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents chkFukumu As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOut As System.Windows.Forms.Button
    Friend WithEvents mnuIkkatu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIkkatuMoji As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuIkkatuImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpVerUp As System.Windows.Forms.ToolStripMenuItem

End Class
