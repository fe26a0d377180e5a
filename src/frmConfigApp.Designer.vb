<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmConfigApp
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkReadWhenSelect = New System.Windows.Forms.CheckBox
        Me.chkSelectAllWhenRead = New System.Windows.Forms.CheckBox
        Me.chkRegardTopLineIsColName = New System.Windows.Forms.CheckBox
        Me.chkWarnUnmatchCharset = New System.Windows.Forms.CheckBox
        Me.chkAutoDetectCsvMain = New System.Windows.Forms.CheckBox
        Me.chkAutoDetectHtml = New System.Windows.Forms.CheckBox
        Me.chkAutoDetectCsvSub = New System.Windows.Forms.CheckBox
        Me.lblAutoDetect = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblInitExt = New System.Windows.Forms.Label
        Me.lblCsvExt = New System.Windows.Forms.Label
        Me.lblHtmlExt = New System.Windows.Forms.Label
        Me.txtExeHtml = New System.Windows.Forms.TextBox
        Me.txtExtCsv = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnInitialize = New System.Windows.Forms.Button
        Me.lblOutputExt = New System.Windows.Forms.Label
        Me.txtExtOutput = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbtColName = New System.Windows.Forms.RadioButton
        Me.rbtAutono = New System.Windows.Forms.RadioButton
        Me.rbtLineno = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkReadWhenSelect)
        Me.GroupBox1.Controls.Add(Me.chkSelectAllWhenRead)
        Me.GroupBox1.Controls.Add(Me.chkRegardTopLineIsColName)
        Me.GroupBox1.Controls.Add(Me.chkWarnUnmatchCharset)
        Me.GroupBox1.Controls.Add(Me.chkAutoDetectCsvMain)
        Me.GroupBox1.Controls.Add(Me.chkAutoDetectHtml)
        Me.GroupBox1.Controls.Add(Me.chkAutoDetectCsvSub)
        Me.GroupBox1.Controls.Add(Me.lblAutoDetect)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(507, 135)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "既定の動作設定"
        '
        'chkReadWhenSelect
        '
        Me.chkReadWhenSelect.AutoSize = True
        Me.chkReadWhenSelect.Checked = My.MySettings.Default.readWhenSelect
        Me.chkReadWhenSelect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReadWhenSelect.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "readWhenSelect", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkReadWhenSelect.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkReadWhenSelect.Location = New System.Drawing.Point(16, 44)
        Me.chkReadWhenSelect.Name = "chkReadWhenSelect"
        Me.chkReadWhenSelect.Size = New System.Drawing.Size(134, 16)
        Me.chkReadWhenSelect.TabIndex = 9
        Me.chkReadWhenSelect.Text = "選択と同時に読み込む"
        Me.chkReadWhenSelect.UseVisualStyleBackColor = True
        '
        'chkSelectAllWhenRead
        '
        Me.chkSelectAllWhenRead.AutoSize = True
        Me.chkSelectAllWhenRead.Checked = My.MySettings.Default.selectAllWhenRead
        Me.chkSelectAllWhenRead.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectAllWhenRead.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "selectAllWhenRead", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkSelectAllWhenRead.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSelectAllWhenRead.Location = New System.Drawing.Point(16, 66)
        Me.chkSelectAllWhenRead.Name = "chkSelectAllWhenRead"
        Me.chkSelectAllWhenRead.Size = New System.Drawing.Size(166, 16)
        Me.chkSelectAllWhenRead.TabIndex = 5
        Me.chkSelectAllWhenRead.Text = "読み込みと同時に全選択する"
        Me.chkSelectAllWhenRead.UseVisualStyleBackColor = True
        '
        'chkRegardTopLineIsColName
        '
        Me.chkRegardTopLineIsColName.AutoSize = True
        Me.chkRegardTopLineIsColName.Checked = My.MySettings.Default.regardTopLineIsColName
        Me.chkRegardTopLineIsColName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegardTopLineIsColName.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "regardTopLineIsColName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkRegardTopLineIsColName.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRegardTopLineIsColName.Location = New System.Drawing.Point(16, 110)
        Me.chkRegardTopLineIsColName.Name = "chkRegardTopLineIsColName"
        Me.chkRegardTopLineIsColName.Size = New System.Drawing.Size(177, 16)
        Me.chkRegardTopLineIsColName.TabIndex = 7
        Me.chkRegardTopLineIsColName.Text = "CSVの先頭行を項目名とみなす"
        Me.chkRegardTopLineIsColName.UseVisualStyleBackColor = True
        '
        'chkWarnUnmatchCharset
        '
        Me.chkWarnUnmatchCharset.AutoSize = True
        Me.chkWarnUnmatchCharset.Checked = My.MySettings.Default.warnUnmatchCharset
        Me.chkWarnUnmatchCharset.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWarnUnmatchCharset.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "warnUnmatchCharset", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkWarnUnmatchCharset.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkWarnUnmatchCharset.Location = New System.Drawing.Point(16, 88)
        Me.chkWarnUnmatchCharset.Name = "chkWarnUnmatchCharset"
        Me.chkWarnUnmatchCharset.Size = New System.Drawing.Size(379, 16)
        Me.chkWarnUnmatchCharset.TabIndex = 5
        Me.chkWarnUnmatchCharset.Text = "HTMLのMETAタグのCharsetが文字コードと一致していない場合に警告する"
        Me.chkWarnUnmatchCharset.UseVisualStyleBackColor = True
        '
        'chkAutoDetectCsvMain
        '
        Me.chkAutoDetectCsvMain.AutoSize = True
        Me.chkAutoDetectCsvMain.Checked = My.MySettings.Default.autoDetectCsvMain
        Me.chkAutoDetectCsvMain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoDetectCsvMain.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "autoDetectCsvMain", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkAutoDetectCsvMain.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkAutoDetectCsvMain.Location = New System.Drawing.Point(144, 23)
        Me.chkAutoDetectCsvMain.Name = "chkAutoDetectCsvMain"
        Me.chkAutoDetectCsvMain.Size = New System.Drawing.Size(85, 16)
        Me.chkAutoDetectCsvMain.TabIndex = 4
        Me.chkAutoDetectCsvMain.Text = "CSV（メイン）"
        Me.chkAutoDetectCsvMain.UseVisualStyleBackColor = True
        '
        'chkAutoDetectHtml
        '
        Me.chkAutoDetectHtml.AutoSize = True
        Me.chkAutoDetectHtml.Checked = My.MySettings.Default.autoDetectHtml
        Me.chkAutoDetectHtml.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoDetectHtml.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "autoDetectHtml", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkAutoDetectHtml.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkAutoDetectHtml.Location = New System.Drawing.Point(319, 23)
        Me.chkAutoDetectHtml.Name = "chkAutoDetectHtml"
        Me.chkAutoDetectHtml.Size = New System.Drawing.Size(108, 16)
        Me.chkAutoDetectHtml.TabIndex = 3
        Me.chkAutoDetectHtml.Text = "HTMLテンプレート"
        Me.chkAutoDetectHtml.UseVisualStyleBackColor = True
        '
        'chkAutoDetectCsvSub
        '
        Me.chkAutoDetectCsvSub.AutoSize = True
        Me.chkAutoDetectCsvSub.Checked = My.MySettings.Default.autoDetectCsvSub
        Me.chkAutoDetectCsvSub.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoDetectCsvSub.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "autoDetectCsvSub", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkAutoDetectCsvSub.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkAutoDetectCsvSub.Location = New System.Drawing.Point(235, 23)
        Me.chkAutoDetectCsvSub.Name = "chkAutoDetectCsvSub"
        Me.chkAutoDetectCsvSub.Size = New System.Drawing.Size(78, 16)
        Me.chkAutoDetectCsvSub.TabIndex = 2
        Me.chkAutoDetectCsvSub.Text = "CSV（サブ）"
        Me.chkAutoDetectCsvSub.UseVisualStyleBackColor = True
        '
        'lblAutoDetect
        '
        Me.lblAutoDetect.AutoSize = True
        Me.lblAutoDetect.Location = New System.Drawing.Point(15, 23)
        Me.lblAutoDetect.Name = "lblAutoDetect"
        Me.lblAutoDetect.Size = New System.Drawing.Size(114, 12)
        Me.lblAutoDetect.TabIndex = 1
        Me.lblAutoDetect.Text = "文字コードの自動判別"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblInitExt)
        Me.GroupBox2.Controls.Add(Me.lblCsvExt)
        Me.GroupBox2.Controls.Add(Me.lblHtmlExt)
        Me.GroupBox2.Controls.Add(Me.txtExeHtml)
        Me.GroupBox2.Controls.Add(Me.txtExtCsv)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 164)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(507, 106)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ファイルオープンダイアログのフィルタ設定"
        '
        'lblInitExt
        '
        Me.lblInitExt.AutoSize = True
        Me.lblInitExt.Location = New System.Drawing.Point(17, 26)
        Me.lblInitExt.Name = "lblInitExt"
        Me.lblInitExt.Size = New System.Drawing.Size(224, 12)
        Me.lblInitExt.TabIndex = 6
        Me.lblInitExt.Text = "ここで指定した拡張子のみ初期表示されます。"
        '
        'lblCsvExt
        '
        Me.lblCsvExt.AutoSize = True
        Me.lblCsvExt.Location = New System.Drawing.Point(22, 54)
        Me.lblCsvExt.Name = "lblCsvExt"
        Me.lblCsvExt.Size = New System.Drawing.Size(108, 12)
        Me.lblCsvExt.TabIndex = 5
        Me.lblCsvExt.Text = "CSVファイルの拡張子"
        '
        'lblHtmlExt
        '
        Me.lblHtmlExt.AutoSize = True
        Me.lblHtmlExt.Location = New System.Drawing.Point(14, 79)
        Me.lblHtmlExt.Name = "lblHtmlExt"
        Me.lblHtmlExt.Size = New System.Drawing.Size(115, 12)
        Me.lblHtmlExt.TabIndex = 4
        Me.lblHtmlExt.Text = "HTMLファイルの拡張子"
        '
        'txtExeHtml
        '
        Me.txtExeHtml.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "extHtml", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtExeHtml.Location = New System.Drawing.Point(143, 76)
        Me.txtExeHtml.Name = "txtExeHtml"
        Me.txtExeHtml.Size = New System.Drawing.Size(253, 19)
        Me.txtExeHtml.TabIndex = 1
        Me.txtExeHtml.Text = My.MySettings.Default.extHtml
        '
        'txtExtCsv
        '
        Me.txtExtCsv.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "extCsv", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtExtCsv.Location = New System.Drawing.Point(143, 51)
        Me.txtExtCsv.Name = "txtExtCsv"
        Me.txtExtCsv.Size = New System.Drawing.Size(253, 19)
        Me.txtExtCsv.TabIndex = 0
        Me.txtExtCsv.Text = My.MySettings.Default.extCsv
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(436, 383)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(83, 30)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnInitialize
        '
        Me.btnInitialize.Location = New System.Drawing.Point(12, 383)
        Me.btnInitialize.Name = "btnInitialize"
        Me.btnInitialize.Size = New System.Drawing.Size(97, 30)
        Me.btnInitialize.TabIndex = 4
        Me.btnInitialize.Text = "初期設定に戻す"
        Me.btnInitialize.UseVisualStyleBackColor = True
        '
        'lblOutputExt
        '
        Me.lblOutputExt.AutoSize = True
        Me.lblOutputExt.Location = New System.Drawing.Point(20, 54)
        Me.lblOutputExt.Name = "lblOutputExt"
        Me.lblOutputExt.Size = New System.Drawing.Size(109, 12)
        Me.lblOutputExt.TabIndex = 6
        Me.lblOutputExt.Text = "出力ファイルの拡張子"
        '
        'txtExtOutput
        '
        Me.txtExtOutput.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "extOutput", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtExtOutput.Location = New System.Drawing.Point(143, 51)
        Me.txtExtOutput.Name = "txtExtOutput"
        Me.txtExtOutput.Size = New System.Drawing.Size(253, 19)
        Me.txtExtOutput.TabIndex = 5
        Me.txtExtOutput.Text = My.MySettings.Default.extOutput
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbtColName)
        Me.GroupBox3.Controls.Add(Me.lblOutputExt)
        Me.GroupBox3.Controls.Add(Me.rbtAutono)
        Me.GroupBox3.Controls.Add(Me.txtExtOutput)
        Me.GroupBox3.Controls.Add(Me.rbtLineno)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 289)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(507, 78)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "出力ファイルの設定"
        '
        'rbtColName
        '
        Me.rbtColName.AutoSize = True
        Me.rbtColName.Location = New System.Drawing.Point(125, 29)
        Me.rbtColName.Name = "rbtColName"
        Me.rbtColName.Size = New System.Drawing.Size(81, 16)
        Me.rbtColName.TabIndex = 2
        Me.rbtColName.Text = "任意の項目"
        Me.rbtColName.UseVisualStyleBackColor = True
        '
        'rbtAutono
        '
        Me.rbtAutono.AutoSize = True
        Me.rbtAutono.Location = New System.Drawing.Point(75, 29)
        Me.rbtAutono.Name = "rbtAutono"
        Me.rbtAutono.Size = New System.Drawing.Size(47, 16)
        Me.rbtAutono.TabIndex = 1
        Me.rbtAutono.Text = "連番"
        Me.rbtAutono.UseVisualStyleBackColor = True
        '
        'rbtLineno
        '
        Me.rbtLineno.AutoSize = True
        Me.rbtLineno.Checked = True
        Me.rbtLineno.Location = New System.Drawing.Point(10, 29)
        Me.rbtLineno.Name = "rbtLineno"
        Me.rbtLineno.Size = New System.Drawing.Size(59, 16)
        Me.rbtLineno.TabIndex = 0
        Me.rbtLineno.TabStop = True
        Me.rbtLineno.Text = "行番号"
        Me.rbtLineno.UseVisualStyleBackColor = True
        '
        'frmConfigApp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(531, 424)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnInitialize)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "LocationOfConfigApp", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.LocationOfConfigApp
        Me.Name = "frmConfigApp"
        Me.Text = "アプリケーション設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAutoDetectHtml As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoDetectCsvSub As System.Windows.Forms.CheckBox
    Friend WithEvents lblAutoDetect As System.Windows.Forms.Label
    Friend WithEvents chkAutoDetectCsvMain As System.Windows.Forms.CheckBox
    Friend WithEvents chkWarnUnmatchCharset As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegardTopLineIsColName As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCsvExt As System.Windows.Forms.Label
    Friend WithEvents lblHtmlExt As System.Windows.Forms.Label
    Friend WithEvents txtExeHtml As System.Windows.Forms.TextBox
    Friend WithEvents txtExtCsv As System.Windows.Forms.TextBox
    Friend WithEvents lblInitExt As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnInitialize As System.Windows.Forms.Button
    Friend WithEvents chkSelectAllWhenRead As System.Windows.Forms.CheckBox
    Friend WithEvents lblOutputExt As System.Windows.Forms.Label
    Friend WithEvents txtExtOutput As System.Windows.Forms.TextBox
    Friend WithEvents chkReadWhenSelect As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtLineno As System.Windows.Forms.RadioButton
    Friend WithEvents rbtColName As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAutono As System.Windows.Forms.RadioButton
End Class
