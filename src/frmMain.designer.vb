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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCsvSub = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.アプリケーションToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.実行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVToolStripMenuItemMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.HTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.出力先ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CSVToolStripMenuItemSub = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.アプリケーション設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.リンク設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バインド設定BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.出力ファイル名設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.モードToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ベーシックToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.アドバンスToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.透明度ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.opacity00 = New System.Windows.Forms.ToolStripMenuItem()
        Me.opacity10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.opacity20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.opacity30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.opacity40 = New System.Windows.Forms.ToolStripMenuItem()
        Me.opacity50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCopyright = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboCharsetCsvSub = New System.Windows.Forms.ComboBox()
        Me.cboCharsetCsvMain = New System.Windows.Forms.ComboBox()
        Me.cboCharsetHtmlTemplate = New System.Windows.Forms.ComboBox()
        Me.cboOutputExt = New System.Windows.Forms.ComboBox()
        Me.btnOutputName = New System.Windows.Forms.Button()
        Me.btnPointHtmlTemplate = New System.Windows.Forms.Button()
        Me.btnPointOutputPath = New System.Windows.Forms.Button()
        Me.btnPointCsvMain = New System.Windows.Forms.Button()
        Me.txtOutputPath = New System.Windows.Forms.TextBox()
        Me.txtHtmlTemplate = New System.Windows.Forms.TextBox()
        Me.txtCsvMain = New System.Windows.Forms.TextBox()
        Me.btnPointCsvSub = New System.Windows.Forms.Button()
        Me.cboDelimiterMain = New System.Windows.Forms.ComboBox()
        Me.cboDelimiterSub = New System.Windows.Forms.ComboBox()
        Me.tabCsv = New System.Windows.Forms.TabControl()
        Me.tabMain = New System.Windows.Forms.TabPage()
        Me.btnReadCsvMain = New System.Windows.Forms.Button()
        Me.chkFirstRecIsTitleMain = New System.Windows.Forms.CheckBox()
        Me.DGVMain = New System.Windows.Forms.DataGridView()
        Me.tabSub = New System.Windows.Forms.TabPage()
        Me.btnLink = New System.Windows.Forms.Button()
        Me.btnReadCsvSub = New System.Windows.Forms.Button()
        Me.chkFirstRecIsTitleSub = New System.Windows.Forms.CheckBox()
        Me.DGVSub = New System.Windows.Forms.DataGridView()
        Me.tabResult = New System.Windows.Forms.TabPage()
        Me.btnOpenIndex = New System.Windows.Forms.Button()
        Me.btnOpenOutputPath = New System.Windows.Forms.Button()
        Me.brnBackMainPage = New System.Windows.Forms.Button()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnExec = New System.Windows.Forms.Button()
        Me.btnCopyPath = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCsv.SuspendLayout()
        Me.tabMain.SuspendLayout()
        CType(Me.DGVMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSub.SuspendLayout()
        CType(Me.DGVSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabResult.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(54, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "CSV"
        Me.ToolTip1.SetToolTip(Me.Label1, "メインのＣＳＶファイルを選択してください。")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(54, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "CSV"
        Me.ToolTip1.SetToolTip(Me.Label2, "サブのＣＳＶファイルを選択してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（これはオプションです）")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "テンプレート"
        Me.ToolTip1.SetToolTip(Me.Label3, "テンプレートとなるＨＴＭＬファイルを指定してください。")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "保存先フォルダ"
        Me.ToolTip1.SetToolTip(Me.Label4, "出来あがったファイルを出力するフォルダを指定してください。")
        '
        'txtCsvSub
        '
        Me.txtCsvSub.BackColor = System.Drawing.SystemColors.Window
        Me.txtCsvSub.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCsvSub.Location = New System.Drawing.Point(88, 19)
        Me.txtCsvSub.Name = "txtCsvSub"
        Me.txtCsvSub.Size = New System.Drawing.Size(313, 19)
        Me.txtCsvSub.TabIndex = 5
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.アプリケーションToolStripMenuItem, Me.指定ToolStripMenuItem, Me.設定ToolStripMenuItem, Me.モードToolStripMenuItem, Me.透明度ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(704, 26)
        Me.MenuStrip1.TabIndex = 15
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'アプリケーションToolStripMenuItem
        '
        Me.アプリケーションToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.実行ToolStripMenuItem, Me.ToolStripMenuItem4, Me.終了ToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.アプリケーションToolStripMenuItem.Image = CType(resources.GetObject("アプリケーションToolStripMenuItem.Image"), System.Drawing.Image)
        Me.アプリケーションToolStripMenuItem.Name = "アプリケーションToolStripMenuItem"
        Me.アプリケーションToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.アプリケーションToolStripMenuItem.Text = "アプリケーション(&A)"
        '
        '実行ToolStripMenuItem
        '
        Me.実行ToolStripMenuItem.Image = My.Resources.Resources.selects
        Me.実行ToolStripMenuItem.Name = "実行ToolStripMenuItem"
        Me.実行ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.実行ToolStripMenuItem.Text = "実行(&E)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(175, 6)
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Image = My.Resources.Resources.Shutdown
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.終了ToolStripMenuItem.Text = "終了(&Q)"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.Help
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.AboutToolStripMenuItem.Text = "バージョン情報(&V)"
        '
        '指定ToolStripMenuItem
        '
        Me.指定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CSVToolStripMenuItemMain, Me.HTMLToolStripMenuItem, Me.出力先ToolStripMenuItem, Me.ToolStripMenuItem1, Me.CSVToolStripMenuItemSub})
        Me.指定ToolStripMenuItem.Image = My.Resources.Resources.Add
        Me.指定ToolStripMenuItem.Name = "指定ToolStripMenuItem"
        Me.指定ToolStripMenuItem.Size = New System.Drawing.Size(101, 22)
        Me.指定ToolStripMenuItem.Text = "ファイル(&F)"
        Me.指定ToolStripMenuItem.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'CSVToolStripMenuItemMain
        '
        Me.CSVToolStripMenuItemMain.Image = My.Resources.Resources.MyPictures
        Me.CSVToolStripMenuItemMain.Name = "CSVToolStripMenuItemMain"
        Me.CSVToolStripMenuItemMain.Size = New System.Drawing.Size(216, 22)
        Me.CSVToolStripMenuItemMain.Text = "CSVデータ（メイン）(&M)"
        '
        'HTMLToolStripMenuItem
        '
        Me.HTMLToolStripMenuItem.Image = My.Resources.Resources.MyPictures
        Me.HTMLToolStripMenuItem.Name = "HTMLToolStripMenuItem"
        Me.HTMLToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.HTMLToolStripMenuItem.Text = "HTMLテンプレート(&H)"
        '
        '出力先ToolStripMenuItem
        '
        Me.出力先ToolStripMenuItem.Image = My.Resources.Resources.Folder
        Me.出力先ToolStripMenuItem.Name = "出力先ToolStripMenuItem"
        Me.出力先ToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.出力先ToolStripMenuItem.Text = "保存先フォルダ(&O)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(213, 6)
        '
        'CSVToolStripMenuItemSub
        '
        Me.CSVToolStripMenuItemSub.Image = My.Resources.Resources.MyPictures
        Me.CSVToolStripMenuItemSub.Name = "CSVToolStripMenuItemSub"
        Me.CSVToolStripMenuItemSub.Size = New System.Drawing.Size(216, 22)
        Me.CSVToolStripMenuItemSub.Text = "CSVデータ（サブ）(&S)"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.アプリケーション設定ToolStripMenuItem, Me.リンク設定ToolStripMenuItem, Me.バインド設定BToolStripMenuItem, Me.出力ファイル名設定ToolStripMenuItem})
        Me.設定ToolStripMenuItem.Image = CType(resources.GetObject("設定ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(78, 22)
        Me.設定ToolStripMenuItem.Text = "設定(&S)"
        '
        'アプリケーション設定ToolStripMenuItem
        '
        Me.アプリケーション設定ToolStripMenuItem.Image = My.Resources.Resources.Upload
        Me.アプリケーション設定ToolStripMenuItem.Name = "アプリケーション設定ToolStripMenuItem"
        Me.アプリケーション設定ToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.アプリケーション設定ToolStripMenuItem.Text = "アプリケーション設定(&A)"
        '
        'リンク設定ToolStripMenuItem
        '
        Me.リンク設定ToolStripMenuItem.Image = My.Resources.Resources.Forward
        Me.リンク設定ToolStripMenuItem.Name = "リンク設定ToolStripMenuItem"
        Me.リンク設定ToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.リンク設定ToolStripMenuItem.Text = "リンク設定(&L)"
        '
        'バインド設定BToolStripMenuItem
        '
        Me.バインド設定BToolStripMenuItem.Enabled = False
        Me.バインド設定BToolStripMenuItem.Image = My.Resources.Resources.Download
        Me.バインド設定BToolStripMenuItem.Name = "バインド設定BToolStripMenuItem"
        Me.バインド設定BToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.バインド設定BToolStripMenuItem.Text = "バインド設定(&B)"
        '
        '出力ファイル名設定ToolStripMenuItem
        '
        Me.出力ファイル名設定ToolStripMenuItem.Name = "出力ファイル名設定ToolStripMenuItem"
        Me.出力ファイル名設定ToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.出力ファイル名設定ToolStripMenuItem.Text = "保存ファイル名設定"
        '
        'モードToolStripMenuItem
        '
        Me.モードToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ベーシックToolStripMenuItem, Me.アドバンスToolStripMenuItem})
        Me.モードToolStripMenuItem.Image = My.Resources.Resources.User
        Me.モードToolStripMenuItem.Name = "モードToolStripMenuItem"
        Me.モードToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.モードToolStripMenuItem.Text = "モード(&M)"
        '
        'ベーシックToolStripMenuItem
        '
        Me.ベーシックToolStripMenuItem.Image = My.Resources.Resources.User2
        Me.ベーシックToolStripMenuItem.Name = "ベーシックToolStripMenuItem"
        Me.ベーシックToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ベーシックToolStripMenuItem.Text = "ベーシック(&B)"
        '
        'アドバンスToolStripMenuItem
        '
        Me.アドバンスToolStripMenuItem.Image = My.Resources.Resources.Secuty_agent
        Me.アドバンスToolStripMenuItem.Name = "アドバンスToolStripMenuItem"
        Me.アドバンスToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.アドバンスToolStripMenuItem.Text = "アドバンス(&A)"
        '
        '透明度ToolStripMenuItem
        '
        Me.透明度ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.opacity00, Me.opacity10, Me.opacity20, Me.opacity30, Me.opacity40, Me.opacity50})
        Me.透明度ToolStripMenuItem.Image = My.Resources.Resources.Stats
        Me.透明度ToolStripMenuItem.Name = "透明度ToolStripMenuItem"
        Me.透明度ToolStripMenuItem.Size = New System.Drawing.Size(90, 22)
        Me.透明度ToolStripMenuItem.Text = "透明度(&T)"
        '
        'opacity00
        '
        Me.opacity00.Name = "opacity00"
        Me.opacity00.Size = New System.Drawing.Size(179, 22)
        Me.opacity00.Text = "00%(&0)（不透明）"
        '
        'opacity10
        '
        Me.opacity10.Name = "opacity10"
        Me.opacity10.Size = New System.Drawing.Size(179, 22)
        Me.opacity10.Text = "10%(&1)"
        '
        'opacity20
        '
        Me.opacity20.Name = "opacity20"
        Me.opacity20.Size = New System.Drawing.Size(179, 22)
        Me.opacity20.Text = "20%(&2)"
        '
        'opacity30
        '
        Me.opacity30.Name = "opacity30"
        Me.opacity30.Size = New System.Drawing.Size(179, 22)
        Me.opacity30.Text = "30%(&3)"
        '
        'opacity40
        '
        Me.opacity40.Name = "opacity40"
        Me.opacity40.Size = New System.Drawing.Size(179, 22)
        Me.opacity40.Text = "40%(&4)"
        '
        'opacity50
        '
        Me.opacity50.Name = "opacity50"
        Me.opacity50.Size = New System.Drawing.Size(179, 22)
        Me.opacity50.Text = "50%(&5)（半透明）"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.lblCopyright})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 443)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(704, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 16
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(344, 17)
        Me.lblStatus.Spring = True
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCopyright
        '
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(344, 17)
        Me.lblCopyright.Spring = True
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cboCharsetCsvSub
        '
        Me.cboCharsetCsvSub.BackColor = System.Drawing.SystemColors.Window
        Me.cboCharsetCsvSub.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCharsetCsvSub.FormattingEnabled = True
        Me.cboCharsetCsvSub.Items.AddRange(New Object() {"UTF-8（BOMなし）", "UTF-8（BOM付き）", "シフトJIS", "EUC-JP"})
        Me.cboCharsetCsvSub.Location = New System.Drawing.Point(489, 19)
        Me.cboCharsetCsvSub.Name = "cboCharsetCsvSub"
        Me.cboCharsetCsvSub.Size = New System.Drawing.Size(122, 20)
        Me.cboCharsetCsvSub.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cboCharsetCsvSub, "CSV（サブ）の文字コードを指定してください")
        '
        'cboCharsetCsvMain
        '
        Me.cboCharsetCsvMain.BackColor = System.Drawing.SystemColors.Window
        Me.cboCharsetCsvMain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCharsetCsvMain.FormattingEnabled = True
        Me.cboCharsetCsvMain.Items.AddRange(New Object() {"UTF-8（BOMなし）", "UTF-8（BOM付き）", "シフトJIS", "EUC-JP"})
        Me.cboCharsetCsvMain.Location = New System.Drawing.Point(489, 19)
        Me.cboCharsetCsvMain.Name = "cboCharsetCsvMain"
        Me.cboCharsetCsvMain.Size = New System.Drawing.Size(122, 20)
        Me.cboCharsetCsvMain.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboCharsetCsvMain, "CSV（メイン）の文字コードを指定してください")
        '
        'cboCharsetHtmlTemplate
        '
        Me.cboCharsetHtmlTemplate.BackColor = System.Drawing.SystemColors.Window
        Me.cboCharsetHtmlTemplate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCharsetHtmlTemplate.FormattingEnabled = True
        Me.cboCharsetHtmlTemplate.Items.AddRange(New Object() {"UTF-8（BOMなし）", "UTF-8（BOM付き）", "シフトJIS", "EUC-JP"})
        Me.cboCharsetHtmlTemplate.Location = New System.Drawing.Point(489, 44)
        Me.cboCharsetHtmlTemplate.Name = "cboCharsetHtmlTemplate"
        Me.cboCharsetHtmlTemplate.Size = New System.Drawing.Size(122, 20)
        Me.cboCharsetHtmlTemplate.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cboCharsetHtmlTemplate, "HTMLテンプレートの文字コードを指定してください")
        '
        'cboOutputExt
        '
        Me.cboOutputExt.BackColor = System.Drawing.SystemColors.Window
        Me.cboOutputExt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOutputExt.FormattingEnabled = True
        Me.cboOutputExt.Items.AddRange(New Object() {"（テンプレートと同じ）", "html", "htm", "shtml", "php"})
        Me.cboOutputExt.Location = New System.Drawing.Point(489, 68)
        Me.cboOutputExt.Name = "cboOutputExt"
        Me.cboOutputExt.Size = New System.Drawing.Size(122, 20)
        Me.cboOutputExt.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.cboOutputExt, "HTMLテンプレートの文字コードを指定してください")
        '
        'btnOutputName
        '
        Me.btnOutputName.Enabled = False
        Me.btnOutputName.Image = My.Resources.Resources.Tools
        Me.btnOutputName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOutputName.Location = New System.Drawing.Point(322, 94)
        Me.btnOutputName.Name = "btnOutputName"
        Me.btnOutputName.Size = New System.Drawing.Size(143, 28)
        Me.btnOutputName.TabIndex = 34
        Me.btnOutputName.Text = "保存ファイル名設定(&N)"
        Me.btnOutputName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnOutputName, "保存ファイルの命名ルールを設定します")
        Me.btnOutputName.UseVisualStyleBackColor = True
        '
        'btnPointHtmlTemplate
        '
        Me.btnPointHtmlTemplate.Image = CType(resources.GetObject("btnPointHtmlTemplate.Image"), System.Drawing.Image)
        Me.btnPointHtmlTemplate.Location = New System.Drawing.Point(628, 44)
        Me.btnPointHtmlTemplate.Name = "btnPointHtmlTemplate"
        Me.btnPointHtmlTemplate.Size = New System.Drawing.Size(32, 23)
        Me.btnPointHtmlTemplate.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.btnPointHtmlTemplate, "テンプレートを指定します")
        Me.btnPointHtmlTemplate.UseVisualStyleBackColor = True
        '
        'btnPointOutputPath
        '
        Me.btnPointOutputPath.Image = My.Resources.Resources.Folder
        Me.btnPointOutputPath.Location = New System.Drawing.Point(628, 69)
        Me.btnPointOutputPath.Name = "btnPointOutputPath"
        Me.btnPointOutputPath.Size = New System.Drawing.Size(32, 23)
        Me.btnPointOutputPath.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.btnPointOutputPath, "保存先フォルダを指定します")
        Me.btnPointOutputPath.UseVisualStyleBackColor = True
        '
        'btnPointCsvMain
        '
        Me.btnPointCsvMain.Image = CType(resources.GetObject("btnPointCsvMain.Image"), System.Drawing.Image)
        Me.btnPointCsvMain.Location = New System.Drawing.Point(628, 17)
        Me.btnPointCsvMain.Name = "btnPointCsvMain"
        Me.btnPointCsvMain.Size = New System.Drawing.Size(32, 23)
        Me.btnPointCsvMain.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.btnPointCsvMain, "CSVデータを指定します")
        Me.btnPointCsvMain.UseVisualStyleBackColor = True
        '
        'txtOutputPath
        '
        Me.txtOutputPath.BackColor = System.Drawing.SystemColors.Window
        Me.txtOutputPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "outputPath", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtOutputPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOutputPath.Location = New System.Drawing.Point(88, 69)
        Me.txtOutputPath.Name = "txtOutputPath"
        Me.txtOutputPath.Size = New System.Drawing.Size(351, 19)
        Me.txtOutputPath.TabIndex = 4
        Me.txtOutputPath.Text = My.MySettings.Default.outputPath
        Me.ToolTip1.SetToolTip(Me.txtOutputPath, "保存先フォルダが表示されます。ダブルクリックするとフォルダ指定ファイアログが開きます。")
        '
        'txtHtmlTemplate
        '
        Me.txtHtmlTemplate.BackColor = System.Drawing.SystemColors.Window
        Me.txtHtmlTemplate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHtmlTemplate.Location = New System.Drawing.Point(88, 44)
        Me.txtHtmlTemplate.Name = "txtHtmlTemplate"
        Me.txtHtmlTemplate.Size = New System.Drawing.Size(377, 19)
        Me.txtHtmlTemplate.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtHtmlTemplate, "テンプレートが表示されます。ダブルクリックするとファイル指定ファイアログが開きます。")
        '
        'txtCsvMain
        '
        Me.txtCsvMain.BackColor = System.Drawing.SystemColors.Window
        Me.txtCsvMain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCsvMain.Location = New System.Drawing.Point(88, 19)
        Me.txtCsvMain.Name = "txtCsvMain"
        Me.txtCsvMain.Size = New System.Drawing.Size(313, 19)
        Me.txtCsvMain.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtCsvMain, "CSVデータ(メイン)が表示されます。ダブルクリックするとファイル指定ファイアログが開きます。")
        '
        'btnPointCsvSub
        '
        Me.btnPointCsvSub.Enabled = False
        Me.btnPointCsvSub.Image = My.Resources.Resources.MyPictures
        Me.btnPointCsvSub.Location = New System.Drawing.Point(628, 17)
        Me.btnPointCsvSub.Name = "btnPointCsvSub"
        Me.btnPointCsvSub.Size = New System.Drawing.Size(32, 23)
        Me.btnPointCsvSub.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.btnPointCsvSub, "CSVデータ(サブ)を指定します")
        Me.btnPointCsvSub.UseVisualStyleBackColor = True
        '
        'cboDelimiterMain
        '
        Me.cboDelimiterMain.BackColor = System.Drawing.SystemColors.Window
        Me.cboDelimiterMain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDelimiterMain.FormattingEnabled = True
        Me.cboDelimiterMain.Items.AddRange(New Object() {"カンマ", "タブ"})
        Me.cboDelimiterMain.Location = New System.Drawing.Point(419, 19)
        Me.cboDelimiterMain.Name = "cboDelimiterMain"
        Me.cboDelimiterMain.Size = New System.Drawing.Size(64, 20)
        Me.cboDelimiterMain.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.cboDelimiterMain, "CSV（メイン）の区切り文字(セパレーター)を指定してください")
        '
        'cboDelimiterSub
        '
        Me.cboDelimiterSub.AutoCompleteCustomSource.AddRange(New String() {"カンマ", "タブ"})
        Me.cboDelimiterSub.BackColor = System.Drawing.SystemColors.Window
        Me.cboDelimiterSub.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDelimiterSub.FormattingEnabled = True
        Me.cboDelimiterSub.Items.AddRange(New Object() {"カンマ", "タブ"})
        Me.cboDelimiterSub.Location = New System.Drawing.Point(419, 19)
        Me.cboDelimiterSub.Name = "cboDelimiterSub"
        Me.cboDelimiterSub.Size = New System.Drawing.Size(64, 20)
        Me.cboDelimiterSub.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.cboDelimiterSub, "CSV（メイン）の区切り文字(セパレーター)を指定してください")
        '
        'tabCsv
        '
        Me.tabCsv.Controls.Add(Me.tabMain)
        Me.tabCsv.Controls.Add(Me.tabSub)
        Me.tabCsv.Controls.Add(Me.tabResult)
        Me.tabCsv.Location = New System.Drawing.Point(14, 29)
        Me.tabCsv.Name = "tabCsv"
        Me.tabCsv.SelectedIndex = 0
        Me.tabCsv.Size = New System.Drawing.Size(674, 381)
        Me.tabCsv.TabIndex = 0
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.btnCopyPath)
        Me.tabMain.Controls.Add(Me.cboDelimiterMain)
        Me.tabMain.Controls.Add(Me.btnOutputName)
        Me.tabMain.Controls.Add(Me.cboOutputExt)
        Me.tabMain.Controls.Add(Me.cboCharsetCsvMain)
        Me.tabMain.Controls.Add(Me.cboCharsetHtmlTemplate)
        Me.tabMain.Controls.Add(Me.btnPointHtmlTemplate)
        Me.tabMain.Controls.Add(Me.btnPointOutputPath)
        Me.tabMain.Controls.Add(Me.btnPointCsvMain)
        Me.tabMain.Controls.Add(Me.Label4)
        Me.tabMain.Controls.Add(Me.txtOutputPath)
        Me.tabMain.Controls.Add(Me.Label3)
        Me.tabMain.Controls.Add(Me.txtHtmlTemplate)
        Me.tabMain.Controls.Add(Me.txtCsvMain)
        Me.tabMain.Controls.Add(Me.Label1)
        Me.tabMain.Controls.Add(Me.btnReadCsvMain)
        Me.tabMain.Controls.Add(Me.chkFirstRecIsTitleMain)
        Me.tabMain.Controls.Add(Me.DGVMain)
        Me.tabMain.Location = New System.Drawing.Point(4, 22)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMain.Size = New System.Drawing.Size(666, 355)
        Me.tabMain.TabIndex = 0
        Me.tabMain.Text = "メイン"
        Me.tabMain.UseVisualStyleBackColor = True
        '
        'btnReadCsvMain
        '
        Me.btnReadCsvMain.Image = My.Resources.Resources.Refresh
        Me.btnReadCsvMain.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReadCsvMain.Location = New System.Drawing.Point(489, 94)
        Me.btnReadCsvMain.Name = "btnReadCsvMain"
        Me.btnReadCsvMain.Size = New System.Drawing.Size(122, 28)
        Me.btnReadCsvMain.TabIndex = 24
        Me.btnReadCsvMain.Text = "データ読み直し(&D)"
        Me.btnReadCsvMain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnReadCsvMain, "再度データを読み直します。")
        Me.btnReadCsvMain.UseVisualStyleBackColor = True
        '
        'chkFirstRecIsTitleMain
        '
        Me.chkFirstRecIsTitleMain.AutoSize = True
        Me.chkFirstRecIsTitleMain.Location = New System.Drawing.Point(8, 101)
        Me.chkFirstRecIsTitleMain.Name = "chkFirstRecIsTitleMain"
        Me.chkFirstRecIsTitleMain.Size = New System.Drawing.Size(132, 16)
        Me.chkFirstRecIsTitleMain.TabIndex = 20
        Me.chkFirstRecIsTitleMain.Text = "先頭行を項目名とする"
        Me.chkFirstRecIsTitleMain.UseVisualStyleBackColor = True
        '
        'DGVMain
        '
        Me.DGVMain.AllowUserToAddRows = False
        Me.DGVMain.AllowUserToDeleteRows = False
        Me.DGVMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVMain.Location = New System.Drawing.Point(0, 123)
        Me.DGVMain.Name = "DGVMain"
        Me.DGVMain.ReadOnly = True
        Me.DGVMain.RowTemplate.Height = 21
        Me.DGVMain.Size = New System.Drawing.Size(666, 232)
        Me.DGVMain.TabIndex = 18
        '
        'tabSub
        '
        Me.tabSub.Controls.Add(Me.cboDelimiterSub)
        Me.tabSub.Controls.Add(Me.btnLink)
        Me.tabSub.Controls.Add(Me.btnReadCsvSub)
        Me.tabSub.Controls.Add(Me.cboCharsetCsvSub)
        Me.tabSub.Controls.Add(Me.chkFirstRecIsTitleSub)
        Me.tabSub.Controls.Add(Me.DGVSub)
        Me.tabSub.Controls.Add(Me.Label2)
        Me.tabSub.Controls.Add(Me.txtCsvSub)
        Me.tabSub.Controls.Add(Me.btnPointCsvSub)
        Me.tabSub.Location = New System.Drawing.Point(4, 22)
        Me.tabSub.Name = "tabSub"
        Me.tabSub.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSub.Size = New System.Drawing.Size(666, 355)
        Me.tabSub.TabIndex = 1
        Me.tabSub.Text = "サブ"
        Me.tabSub.UseVisualStyleBackColor = True
        '
        'btnLink
        '
        Me.btnLink.Enabled = False
        Me.btnLink.Image = My.Resources.Resources.Forward
        Me.btnLink.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLink.Location = New System.Drawing.Point(146, 94)
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Size = New System.Drawing.Size(99, 28)
        Me.btnLink.TabIndex = 26
        Me.btnLink.Text = "　　　リンク設定(&L)"
        Me.btnLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnLink, "リンクを設定します。")
        Me.btnLink.UseVisualStyleBackColor = True
        '
        'btnReadCsvSub
        '
        Me.btnReadCsvSub.Image = My.Resources.Resources.Refresh
        Me.btnReadCsvSub.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReadCsvSub.Location = New System.Drawing.Point(489, 94)
        Me.btnReadCsvSub.Name = "btnReadCsvSub"
        Me.btnReadCsvSub.Size = New System.Drawing.Size(122, 28)
        Me.btnReadCsvSub.TabIndex = 25
        Me.btnReadCsvSub.Text = "データ読み直し(&D)"
        Me.btnReadCsvSub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnReadCsvSub, "再度データを読み直します。")
        Me.btnReadCsvSub.UseVisualStyleBackColor = True
        '
        'chkFirstRecIsTitleSub
        '
        Me.chkFirstRecIsTitleSub.AutoSize = True
        Me.chkFirstRecIsTitleSub.Location = New System.Drawing.Point(8, 101)
        Me.chkFirstRecIsTitleSub.Name = "chkFirstRecIsTitleSub"
        Me.chkFirstRecIsTitleSub.Size = New System.Drawing.Size(132, 16)
        Me.chkFirstRecIsTitleSub.TabIndex = 22
        Me.chkFirstRecIsTitleSub.Text = "先頭行を項目名とする"
        Me.chkFirstRecIsTitleSub.UseVisualStyleBackColor = True
        '
        'DGVSub
        '
        Me.DGVSub.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSub.Location = New System.Drawing.Point(0, 123)
        Me.DGVSub.Name = "DGVSub"
        Me.DGVSub.RowTemplate.Height = 21
        Me.DGVSub.Size = New System.Drawing.Size(666, 232)
        Me.DGVSub.TabIndex = 0
        '
        'tabResult
        '
        Me.tabResult.Controls.Add(Me.btnOpenIndex)
        Me.tabResult.Controls.Add(Me.btnOpenOutputPath)
        Me.tabResult.Controls.Add(Me.brnBackMainPage)
        Me.tabResult.Controls.Add(Me.txtResult)
        Me.tabResult.Location = New System.Drawing.Point(4, 22)
        Me.tabResult.Name = "tabResult"
        Me.tabResult.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResult.Size = New System.Drawing.Size(666, 355)
        Me.tabResult.TabIndex = 2
        Me.tabResult.Text = "処理結果"
        Me.tabResult.UseVisualStyleBackColor = True
        '
        'btnOpenIndex
        '
        Me.btnOpenIndex.Image = My.Resources.Resources.Folder
        Me.btnOpenIndex.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenIndex.Location = New System.Drawing.Point(277, 318)
        Me.btnOpenIndex.Name = "btnOpenIndex"
        Me.btnOpenIndex.Size = New System.Drawing.Size(102, 31)
        Me.btnOpenIndex.TabIndex = 36
        Me.btnOpenIndex.Text = "索引を開く(&I)"
        Me.btnOpenIndex.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOpenIndex.UseVisualStyleBackColor = True
        '
        'btnOpenOutputPath
        '
        Me.btnOpenOutputPath.Image = My.Resources.Resources.Folder
        Me.btnOpenOutputPath.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenOutputPath.Location = New System.Drawing.Point(129, 318)
        Me.btnOpenOutputPath.Name = "btnOpenOutputPath"
        Me.btnOpenOutputPath.Size = New System.Drawing.Size(142, 31)
        Me.btnOpenOutputPath.TabIndex = 35
        Me.btnOpenOutputPath.Text = "保存先フォルダを開く(&O)"
        Me.btnOpenOutputPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOpenOutputPath.UseVisualStyleBackColor = True
        '
        'brnBackMainPage
        '
        Me.brnBackMainPage.Image = My.Resources.Resources.Arrow_Right
        Me.brnBackMainPage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.brnBackMainPage.Location = New System.Drawing.Point(11, 318)
        Me.brnBackMainPage.Name = "brnBackMainPage"
        Me.brnBackMainPage.Size = New System.Drawing.Size(112, 31)
        Me.brnBackMainPage.TabIndex = 34
        Me.brnBackMainPage.Text = "メインに戻る(&B)"
        Me.brnBackMainPage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.brnBackMainPage.UseVisualStyleBackColor = True
        '
        'txtResult
        '
        Me.txtResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtResult.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtResult.ForeColor = System.Drawing.Color.White
        Me.txtResult.Location = New System.Drawing.Point(3, 3)
        Me.txtResult.Multiline = True
        Me.txtResult.Name = "txtResult"
        Me.txtResult.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResult.Size = New System.Drawing.Size(660, 309)
        Me.txtResult.TabIndex = 0
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 10
        Me.TrackBar1.Location = New System.Drawing.Point(556, 0)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Minimum = 50
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(148, 45)
        Me.TrackBar1.SmallChange = 10
        Me.TrackBar1.TabIndex = 26
        Me.TrackBar1.TickFrequency = 10
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar1.Value = 100
        '
        'btnReload
        '
        Me.btnReload.Image = My.Resources.Resources.Refresh
        Me.btnReload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReload.Location = New System.Drawing.Point(14, 412)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(95, 28)
        Me.btnReload.TabIndex = 28
        Me.btnReload.Text = "設定再読(&R)"
        Me.btnReload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnReload, "ツールを再起動して設定を反映します。")
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources.Shutdown
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnClose.Location = New System.Drawing.Point(606, 412)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(82, 28)
        Me.btnClose.TabIndex = 27
        Me.btnClose.Text = "終了(&Q)"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnClose, "ツールを終了します。")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnExec
        '
        Me.btnExec.Enabled = False
        Me.btnExec.Image = My.Resources.Resources.selects
        Me.btnExec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExec.Location = New System.Drawing.Point(518, 412)
        Me.btnExec.Name = "btnExec"
        Me.btnExec.Size = New System.Drawing.Size(82, 28)
        Me.btnExec.TabIndex = 20
        Me.btnExec.Text = "実行(&E)"
        Me.btnExec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnExec, "ファイルを生成します。")
        Me.btnExec.UseVisualStyleBackColor = True
        '
        'btnCopyPath
        '
        Me.btnCopyPath.Location = New System.Drawing.Point(457, 69)
        Me.btnCopyPath.Name = "btnCopyPath"
        Me.btnCopyPath.Size = New System.Drawing.Size(26, 19)
        Me.btnCopyPath.TabIndex = 36
        Me.btnCopyPath.Text = "↓"
        Me.ToolTip1.SetToolTip(Me.btnCopyPath, "テンプレートのフォルダを保存先に設定します")
        Me.btnCopyPath.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 465)
        Me.Controls.Add(Me.btnReload)
        Me.Controls.Add(Me.tabCsv)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btnExec)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "LocationOfMain", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.LocationOfMain
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "HTMLてんぷら"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCsv.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        CType(Me.DGVMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSub.ResumeLayout(False)
        Me.tabSub.PerformLayout()
        CType(Me.DGVSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabResult.ResumeLayout(False)
        Me.tabResult.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCsvSub As System.Windows.Forms.TextBox
    Friend WithEvents btnPointCsvSub As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents 指定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVToolStripMenuItemMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVToolStripMenuItemSub As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 出力先ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExec As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents 設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents アプリケーション設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tabCsv As System.Windows.Forms.TabControl
    Friend WithEvents tabMain As System.Windows.Forms.TabPage
    Friend WithEvents DGVMain As System.Windows.Forms.DataGridView
    Friend WithEvents tabSub As System.Windows.Forms.TabPage
    Friend WithEvents DGVSub As System.Windows.Forms.DataGridView
    Friend WithEvents btnReadCsvMain As System.Windows.Forms.Button
    Friend WithEvents chkFirstRecIsTitleMain As System.Windows.Forms.CheckBox
    Friend WithEvents btnReadCsvSub As System.Windows.Forms.Button
    Friend WithEvents chkFirstRecIsTitleSub As System.Windows.Forms.CheckBox
    Friend WithEvents cboCharsetCsvSub As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cboCharsetCsvMain As System.Windows.Forms.ComboBox
    Friend WithEvents cboCharsetHtmlTemplate As System.Windows.Forms.ComboBox
    Friend WithEvents btnPointHtmlTemplate As System.Windows.Forms.Button
    Friend WithEvents btnPointOutputPath As System.Windows.Forms.Button
    Friend WithEvents btnPointCsvMain As System.Windows.Forms.Button
    Friend WithEvents txtOutputPath As System.Windows.Forms.TextBox
    Friend WithEvents txtHtmlTemplate As System.Windows.Forms.TextBox
    Friend WithEvents txtCsvMain As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tabResult As System.Windows.Forms.TabPage
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents 透明度ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opacity00 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opacity10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opacity20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opacity30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents モードToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ベーシックToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents アドバンスToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opacity40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opacity50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents アプリケーションToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 実行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents リンク設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboOutputExt As System.Windows.Forms.ComboBox
    Friend WithEvents brnBackMainPage As System.Windows.Forms.Button
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents lblCopyright As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents バインド設定BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnLink As System.Windows.Forms.Button
    Friend WithEvents btnOutputName As System.Windows.Forms.Button
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 出力ファイル名設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOpenOutputPath As System.Windows.Forms.Button
    Friend WithEvents cboDelimiterMain As System.Windows.Forms.ComboBox
    Friend WithEvents cboDelimiterSub As System.Windows.Forms.ComboBox
    Friend WithEvents btnOpenIndex As System.Windows.Forms.Button
    Friend WithEvents btnCopyPath As System.Windows.Forms.Button

End Class
