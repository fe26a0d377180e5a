' Drives the main window that fills an HTML template from CSV rows and writes one page for each
' selected row. The pick handlers choose the CSV files, the template and the output folder, and
' can guess each file's encoding to preselect its charset entry. ReadCsvMain and ReadCsvSub parse
' a CSV into a DataTable bound to DGVMain or DGVSub and then relabel the grid columns; those
' header texts become the {placeholder} names the runs replace. 実行 validates through finalCheck,
' then replaceHtmlBasic writes one page per selected main row plus _index.html, while
' replaceHtmlAdvance repeats the {#sub} section for the sub rows that match each main row on the
' link columns. controlControls re-derives which commands are enabled after most state changes,
' and My.Settings.appMode, numLinks and outputColname carry state between the handlers.
Imports Microsoft.VisualBasic.FileIO
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class frmMain

    ''' <summary>
    ''' The opacity preset menu item checked most recently. ChangeOpacity stores it so that the next
    ''' preset or a slider move can uncheck it, and it stays Nothing until a preset is first
    ''' clicked.
    ''' </summary>
    Private preMenu As ToolStripMenuItem = Nothing

#Region "イベントハンドラ"

#Region "メニュー系"

    ''' <summary>
    ''' Picks the main CSV from the menu, the button or a double-click on the path box, then can
    ''' detect its encoding, select the charset entry and read it. When RowComparer.sortColIndex is
    ''' not -1 the sub CSV has been bound through DataBind, so the user must first agree to undo
    ''' that. Answering No leaves everything unchanged; Yes resets sortColIndex to -1 and empties
    ''' the sub grid before the dialog opens.
    ''' </summary>
    Private Sub PointCsvMain(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVToolStripMenuItemMain.Click, btnPointCsvMain.Click, txtCsvMain.DoubleClick


        ' extCsv becomes the pattern half of the first filter entry, so it must use the dialog's
        ' pattern syntax, such as *.csv or *.csv;*.txt.
        Dim toDefaultExt As String = My.Settings.extCsv
        Dim isHaveBOM As Boolean
        Dim dgRes As DialogResult
        If RowComparer.sortColIndex <> -1 Then
            dgRes = MessageBox.Show("CSV（サブ）ですでにデータバインドされています。" & ControlChars.CrLf & "バインドを解除してファイルを選択し直しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If dgRes = Windows.Forms.DialogResult.No Then
                Return
            Else
                RowComparer.sortColIndex = -1
                DGVSub.Rows.Clear()
            End If
        End If

        ''ファイルを選択する
        With OpenFileDialog1
            ' OpenFileDialog1 is shared with the sub CSV and template pickers, so every property
            ' is set again on each call; clearing FileName keeps the last chosen path out of the
            ' dialog.
            .Title = "ファイル指定"
            .DefaultExt = "csv"
            .Filter = "CSVファイル|" & toDefaultExt & "|すべてのファイル|*.*"
            .FilterIndex = 1
            .FileName = ""

            dgRes = .ShowDialog()
            If dgRes = System.Windows.Forms.DialogResult.OK Then


                ' Choosing the file already set as the sub CSV is refused before txtCsvMain
                ' changes, so the previous main path stays. The test compares the path strings
                ' exactly.
                If txtCsvSub.Text <> "" Then
                    If txtCsvSub.Text = .FileName Then
                        MessageBox.Show("CSV（サブ）と同じファイルを選択できません。", "選択エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return
                    End If
                End If

                txtCsvMain.Text = .FileName

                ' Detection, the charset selection and the automatic read all sit inside this
                ' setting. With autoDetectCsvMain off, only the path is stored and the user reads
                ' the file with the read button.
                If My.Settings.autoDetectCsvMain = True Then
                    ''文字コードの自動判別
                    Dim fs As New FileStream(.FileName, FileMode.Open, FileAccess.Read)
                    ' The whole file is loaded into memory for detection. For an empty file Length
                    ' - 1 is -1, which declares a zero-length array.
                    Dim readByteData(CInt(fs.Length - 1)) As Byte
                    fs.Read(readByteData, 0, readByteData.Length)
                    fs.Close()
                    ' A Nothing result means detection failed, and UTF-8 is used after a warning.
                    ' isHaveBOM is set nowhere else in this method, so its value after this call
                    ' decides which UTF-8 label is chosen below.
                    Dim _EncodeType As Encoding = clsDetectEncode.GetCode(readByteData, isHaveBOM)
                    If _EncodeType Is Nothing Then
                        MessageBox.Show("自動判別不可能のため文字コードはUTF-8として読み込みます。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        _EncodeType = Encoding.UTF8
                    End If
                    Dim lc_nowCodePage As Integer = _EncodeType.CodePage  ''対象のコードページを格納する

                    Dim contents As String = _EncodeType.GetString(readByteData)
                    ' The charset value must be followed directly by a double quote and then only
                    ' whitespace before >. So content="text/html; charset=Shift_JIS"> matches and
                    ' captures Shift_JIS, while charset="utf-8"> gives no match, because the quote
                    ' comes before the value.
                    Dim pattern As String = "<meta(\s)*([^>])*charset(\s)*=(\s)*(?<charset>([a-zA-Z0-9-_])*)""(\s)*>"

                    ''ファイルの中にMETAタグが。あればそこからCHRSETを抽出する
                    Dim mHTML As Match
                    Dim metaEncodeName As String
                    Dim dispEncodeName As String = ""

                    mHTML = Regex.Match(contents, pattern, RegexOptions.IgnoreCase)
                    ' A failed match has an empty group value, which the warning test below treats
                    ' as having no META charset.
                    metaEncodeName = mHTML.Groups("charset").Value

                    ' Maps the detected code page to the wording the charset combo uses. Any code
                    ' page other than EUC-JP, Shift-JIS and UTF-8 leaves dispEncodeName empty, so
                    ' the message below then names no detected encoding.
                    Select Case lc_nowCodePage
                        Case Encoding.GetEncoding("EUC-JP").CodePage
                            dispEncodeName = "EUC-JP"
                        Case Encoding.GetEncoding("SHIFT_JIS").CodePage
                            dispEncodeName = "シフトJIS"
                        Case Encoding.GetEncoding("UTF-8").CodePage
                            If isHaveBOM = True Then
                                dispEncodeName = "UTF-8（BOM付き）"
                            Else
                                dispEncodeName = "UTF-8（BOMなし）"
                            End If
                    End Select

                    ' Warns only when the setting is on and the file declares a charset whose text
                    ' differs from the detected encoding's WebName; the two strings are compared
                    ' exactly as they are.
                    If My.Settings.warnUnmatchCharset AndAlso metaEncodeName <> "" AndAlso metaEncodeName <> _EncodeType.WebName Then
                        Dim message As String = String.Format("自動判別した文字コードは{0}ですが、METAタグのCHARSETに{1}が設定されています。", dispEncodeName, metaEncodeName)
                        MessageBox.Show(message, "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                    Dim itemindex As Integer
                    ' FindString is a prefix search that returns -1 when nothing matches. In that
                    ' case the combo keeps its previous selection and its error icon stays.
                    itemindex = cboCharsetCsvMain.FindString(dispEncodeName)
                    If itemindex <> -1 Then
                        cboCharsetCsvMain.SelectedIndex = itemindex
                        ErrorProvider1.SetError(cboCharsetCsvMain, "")
                    End If

                    ' ReadCsvMain reads txtCsvMain and the charset combo that were just set above,
                    ' so it must run after them.
                    If My.Settings.readWhenSelect = True Then
                        ReadCsvMain(Nothing, Nothing)
                    End If
                End If

            Else
                ' A cancelled dialog returns before the error icon is cleared and before the
                ' controls are re-evaluated.
                Return
            End If
        End With

        ' Runs after any accepted pick, whether or not detection ran. It clears the missing-file
        ' icon and lets controlControls enable commands for the new state.
        ErrorProvider1.SetError(txtCsvMain, "")
        controlControls()
    End Sub
    ''' <summary>
    ''' Follows the same flow as PointCsvMain for the sub CSV, with two differences. It refuses to
    ''' open until a main CSV path exists, and it neither checks nor resets the sub binding held in
    ''' RowComparer.sortColIndex.
    ''' </summary>
    Private Sub PointCsvSub(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVToolStripMenuItemSub.Click, btnPointCsvSub.Click, txtCsvSub.DoubleClick
        If txtCsvMain.Text = "" Then
            MessageBox.Show("メインのＣＳＶが指定されていません。", "入力", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Dim toDefaultExt As String = My.Settings.extCsv
        Dim dgRes As DialogResult
        Dim isHaveBOM As Boolean
        ''ファイルを選択する
        With OpenFileDialog1
            .Title = "ファイル指定"
            .DefaultExt = "csv"
            .Filter = "CSVファイル|" & toDefaultExt & "|すべてのファイル|*.*"
            .FilterIndex = 1
            .FileName = ""

            dgRes = .ShowDialog()
            If dgRes = System.Windows.Forms.DialogResult.OK Then

                If txtCsvMain.Text <> "" Then
                    If txtCsvMain.Text = .FileName Then
                        MessageBox.Show("CSV（メイン）と同じファイルを選択できません。", "選択エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return
                    End If
                End If

                txtCsvSub.Text = .FileName

                ' ReadCsvSub is called only when detection is on and readWhenSelect is set;
                ' otherwise the sub grid keeps its earlier data until the read button is used.
                If My.Settings.autoDetectCsvSub = True Then
                    ''文字コードの自動判別
                    Dim fs As New FileStream(.FileName, FileMode.Open, FileAccess.Read)
                    Dim readByteData(CInt(fs.Length - 1)) As Byte
                    fs.Read(readByteData, 0, readByteData.Length)
                    fs.Close()
                    Dim _EncodeType As Encoding = clsDetectEncode.GetCode(readByteData, isHaveBOM)
                    If _EncodeType Is Nothing Then
                        MessageBox.Show("自動判別不可能のため文字コードはUTF-8として読み込みます。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        _EncodeType = Encoding.UTF8
                    End If
                    Dim lc_nowCodePage As Integer = _EncodeType.CodePage  ''対象のコードページを格納する

                    Dim contents As String = _EncodeType.GetString(readByteData)
                    Dim pattern As String = "<meta(\s)*([^>])*charset(\s)*=(\s)*(?<charset>([a-zA-Z0-9-_])*)""(\s)*>"

                    ''ファイルの中にMETAタグが。あればそこからCHRSETを抽出する
                    Dim mHTML As Match
                    Dim metaEncodeName As String
                    Dim dispEncodeName As String = ""

                    mHTML = Regex.Match(contents, pattern, RegexOptions.IgnoreCase)
                    metaEncodeName = mHTML.Groups("charset").Value

                    Select Case lc_nowCodePage
                        Case Encoding.GetEncoding("EUC-JP").CodePage
                            dispEncodeName = "EUC-JP"
                        Case Encoding.GetEncoding("SHIFT_JIS").CodePage
                            dispEncodeName = "シフトJIS"
                        Case Encoding.GetEncoding("UTF-8").CodePage
                            If isHaveBOM = True Then
                                dispEncodeName = "UTF-8（BOM付き）"
                            Else
                                dispEncodeName = "UTF-8（BOMなし）"
                            End If
                    End Select

                    If My.Settings.warnUnmatchCharset AndAlso metaEncodeName <> "" AndAlso metaEncodeName <> _EncodeType.WebName Then
                        Dim message As String = String.Format("自動判別した文字コードは{0}ですが、METAタグのCHARSETに{1}が設定されています。", dispEncodeName, metaEncodeName)
                        MessageBox.Show(message, "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                    Dim itemindex As Integer
                    itemindex = cboCharsetCsvSub.FindString(dispEncodeName)
                    If itemindex <> -1 Then
                        cboCharsetCsvSub.SelectedIndex = itemindex
                        ErrorProvider1.SetError(cboCharsetCsvSub, "")
                    End If

                    If My.Settings.readWhenSelect = True Then
                        ReadCsvSub(Nothing, Nothing)
                    End If
                End If
            Else
                Return
            End If
        End With

        ErrorProvider1.SetError(txtCsvSub, "")
        controlControls()
    End Sub
    ''' <summary>
    ''' Picks the template and, when autoDetectHtml is on, detects its encoding and preselects
    ''' cboCharsetHtmlTemplate. Unlike the CSV pickers, it never reads the file into a grid and has
    ''' no same-file test.
    ''' </summary>
    Private Sub PointHtmlTemplate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLToolStripMenuItem.Click, btnPointHtmlTemplate.Click, txtHtmlTemplate.DoubleClick
        Dim toDefaultExt As String = My.Settings.extHtml
        Dim dgRes As DialogResult
        Dim isHaveBOM As Boolean

        ''ファイルを選択する
        With OpenFileDialog1
            .Title = "ファイル指定"
            .DefaultExt = "html"
            ' extHtml fills the pattern half of the first filter entry, as extCsv does for the CSV
            ' pickers.
            .Filter = "Htmlファイル|" & toDefaultExt & "|すべてのファイル|*.*"
            .FilterIndex = 1
            .FileName = ""

            dgRes = .ShowDialog()
            If dgRes = System.Windows.Forms.DialogResult.OK Then

                txtHtmlTemplate.Text = .FileName

                If My.Settings.autoDetectHtml = True Then
                    ''文字コードの自動判別
                    Dim fs As New FileStream(.FileName, FileMode.Open, FileAccess.Read)
                    Dim readByteData(CInt(fs.Length - 1)) As Byte
                    fs.Read(readByteData, 0, readByteData.Length)
                    fs.Close()
                    Dim _EncodeType As Encoding = clsDetectEncode.GetCode(readByteData, isHaveBOM)
                    If _EncodeType Is Nothing Then
                        MessageBox.Show("自動判別不可能のため文字コードはUTF-8として読み込みます。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        _EncodeType = Encoding.UTF8
                    End If
                    Dim lc_nowCodePage As Integer = _EncodeType.CodePage  ''対象のコードページを格納する
                    Dim contents As String = _EncodeType.GetString(readByteData)
                    Dim pattern As String = "<meta(\s)*([^>])*charset(\s)*=(\s)*(?<charset>([a-zA-Z0-9-_])*)""(\s)*>"
                    ''ファイルの中にMETAタグが。あればそこからCHRSETを抽出する
                    Dim mHTML As Match
                    Dim metaEncodeName As String
                    Dim dispEncodeName As String = ""

                    mHTML = Regex.Match(contents, pattern, RegexOptions.IgnoreCase)
                    metaEncodeName = mHTML.Groups("charset").Value

                    Select Case lc_nowCodePage
                        Case Encoding.GetEncoding("EUC-JP").CodePage
                            dispEncodeName = "EUC-JP"
                        Case Encoding.GetEncoding("SHIFT_JIS").CodePage
                            dispEncodeName = "シフトJIS"
                        Case Encoding.GetEncoding("UTF-8").CodePage
                            If isHaveBOM = True Then
                                dispEncodeName = "UTF-8（BOM付き）"
                            Else
                                dispEncodeName = "UTF-8（BOMなし）"
                            End If
                    End Select

                    ' UCase on both sides makes a tag value of UTF-8 equal the detected WebName
                    ' utf-8, so only a different encoding name raises the warning.
                    If My.Settings.warnUnmatchCharset AndAlso metaEncodeName <> "" AndAlso UCase(metaEncodeName) <> UCase(_EncodeType.WebName) Then
                        Dim message As String = String.Format("自動判別した文字コードは{0}ですが、METAタグのCHARSETに{1}が設定されています。", dispEncodeName, metaEncodeName)
                        MessageBox.Show(message, "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                    Dim itemindex As Integer
                    itemindex = cboCharsetHtmlTemplate.FindString(dispEncodeName)
                    If itemindex <> -1 Then
                        cboCharsetHtmlTemplate.SelectedIndex = itemindex
                        ErrorProvider1.SetError(cboCharsetHtmlTemplate, "")
                    End If

                End If
            Else
                Return
            End If

        End With

        ErrorProvider1.SetError(txtHtmlTemplate, "")
        controlControls()
    End Sub

    ''' <summary>
    ''' Chooses the output folder. A new-folder button is offered, and the browser starts at the
    ''' current path, or at the user's documents folder when none is set.
    ''' </summary>
    Private Sub btnPointOutputPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 出力先ToolStripMenuItem.Click, btnPointOutputPath.Click, txtOutputPath.DoubleClick
        Dim dgRes As DialogResult
        With FolderBrowserDialog1
            .ShowNewFolderButton = True
            .Description = "HTMLファイルを保存するフォルダを指定してください"
            ' IIf evaluates both branches, so GetFolderPath runs even when a path is already set;
            ' only the chosen value is used.
            .SelectedPath = IIf(txtOutputPath.Text = "", Environment.GetFolderPath(Environment.SpecialFolder.Personal), txtOutputPath.Text)

            dgRes = .ShowDialog()
            ' Only Cancel returns early; any other result copies SelectedPath into the path box.
            If dgRes = Windows.Forms.DialogResult.Cancel Then Return
        End With

        txtOutputPath.Text = FolderBrowserDialog1.SelectedPath
        ErrorProvider1.SetError(txtOutputPath, "")
        controlControls()

    End Sub


    ''' <summary>
    ''' アプリケーション初期化時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Tooltips appear and reappear with no delay and stay for five seconds.
        With ToolTip1
            .InitialDelay = 0
            .ReshowDelay = 0
            .AutoPopDelay = 5000
        End With

        ' readSettings must run first, because controlControls reads the appMode it may force to
        ' basic and the numLinks it resets.
        readSettings()
        controlControls()
    End Sub


    Private Sub btnDispCsv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txtCsvMain.Text = "" Then
            ErrorProvider1.SetError(txtCsvMain, "必ず入力")
        End If
    End Sub
    Private Sub アプリケーション設定(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles アプリケーション設定ToolStripMenuItem.Click
        Dim frm As frmConfigApp = New frmConfigApp
        frm.ShowDialog()
    End Sub

    Private Sub バインド設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmConfigLink.ShowDialog()
        frmConfigLink.Dispose()
    End Sub

    ''' <summary>
    ''' 設定の読み込み
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub readSettings()
        ' Builds the window from the saved settings: the title-row checkboxes, the tab layout and
        ' menu checks for the mode, the delimiter and output-extension lists, and the version
        ' title.
        Dim appmode As String = My.Settings.appMode
        Dim outputExts() As String
        ' extOutput is a semicolon-separated list, and empty parts are skipped, so html;;htm adds
        ' the entries html and htm after the fixed first entry.
        outputExts = Split(My.Settings.extOutput, ";")

        chkFirstRecIsTitleMain.Checked = My.Settings.regardTopLineIsColName
        chkFirstRecIsTitleSub.Checked = My.Settings.regardTopLineIsColName

        ' The stored mode is forced to basic too, as controlControls, finalCheck and 実行 read it.
        If My.Settings.SupportModeChange = False Then
            appmode = "basic"
            My.Settings.appMode = appmode
            CSVToolStripMenuItemSub.Enabled = False
            アドバンスToolStripMenuItem.Enabled = False
        End If


        If appmode = "basic" Then

            ' In basic mode the sub tab is removed; the アドバンス handler puts it back at index 1.
            tabCsv.TabPages.Remove(tabSub)
            tabMain.Text = "CSVデータ"

            ベーシックToolStripMenuItem.Checked = True
            アドバンスToolStripMenuItem.Checked = False
        Else
            tabMain.Text = "CSV(メイン)"
            tabSub.Text = "CSV(サブ)"

            ベーシックToolStripMenuItem.Checked = False
            アドバンスToolStripMenuItem.Checked = True
        End If

        ' Links are reset on every start, so an advanced run stays blocked by finalCheck and
        ' controlControls until the link dialog sets them again.
        My.Settings.numLinks = 0

        ' Both delimiter combos start on their first entry. The readers map the text カンマ to a
        ' comma, タブ to a tab, and anything else to a comma.
        cboDelimiterMain.SelectedIndex = 0
        cboDelimiterSub.SelectedIndex = 0

        ' The index is set before the list is refilled. After Clear, the fixed entry added next
        ' becomes item 0, which the runs read as meaning the template's own extension.
        cboOutputExt.SelectedIndex = 0
        cboOutputExt.Items.Clear()
        cboOutputExt.Items.Add("（テンプレートと同じ）")

        For i As Integer = 0 To outputExts.Length - 1
            If outputExts(i) <> "" Then
                cboOutputExt.Items.Add(outputExts(i))
            End If
        Next

        Dim ver As System.Version = My.Application.Info.Version
        ' Only Major, Minor and Revision appear in the title, and Build is left out. The load
        ' handler calls controlControls right afterwards, which sets Me.Text again from appName
        ' and the mode.
        Me.Text = "HTMLてんぷら Ver." & ver.Major & "." & ver.Minor & "(" & ver.Revision & ")"

        lblCopyright.Text = My.Application.Info.Copyright & " " & My.Application.Info.CompanyName
    End Sub




    ''' <summary>
    ''' Parses the main CSV into a DataTable of string columns named col001, col002 and so on, binds
    ''' it to DGVMain and then relabels the grid headers. Header texts come from the first record
    ''' when the title checkbox is ticked, and are 1, 2, 3 otherwise. The runs build their
    ''' placeholder patterns from these texts, so a template uses {name} in one case and {1} in the
    ''' other.
    ''' </summary>
    Private Sub ReadCsvMain(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadCsvMain.Click
        Dim dgvCell As DataGridViewCell
        Dim CountError As Long = 0

        Dim lc_CurrentRow As DataGridViewRow = Nothing

        Dim cnt_RicordRow As Integer = 0
        Dim cnt_HeaderCol As Integer = 0
        Dim arr_strColTitleat As String() = {}

        'ファイルの文字コードを取得
        Dim encodeCSV As System.Text.Encoding
        Dim pathCSV As String = txtCsvMain.Text
        Dim nameEncodeSelected As String = cboCharsetCsvMain.Text
        Dim blTitleLine As Boolean = False

        ' A missing path is flagged but does not return yet, so a missing charset is flagged in
        ' the same pass; its status text then replaces this one.
        If pathCSV = "" Then       ''CSVファイルが指定されていないならエラー
            lblStatus.Text = "CSVファイルが指定されていません。"
            CountError += 1

            With ErrorProvider1
                .BlinkStyle = ErrorBlinkStyle.NeverBlink
                .SetError(txtCsvMain, "CSVファイルを指定してください")
            End With

        End If

        If nameEncodeSelected = "" Then
            CountError += 1
            lblStatus.Text = "文字コードが指定されていません。"

            With ErrorProvider1
                .BlinkStyle = ErrorBlinkStyle.NeverBlink
                .SetError(cboCharsetCsvMain, "文字コードを指定してください")
            End With
            Return
        End If

        ' Reached only when a charset is chosen, so this returns just for the missing path.
        If CountError > 0 Then Return


        blTitleLine = chkFirstRecIsTitleMain.Checked

        ' Both UTF-8 labels give the same encoding, and any unknown label falls back to UTF-8. The
        ' BOM choice matters only when output is written.
        encodeCSV = System.Text.Encoding.UTF8
        Select Case nameEncodeSelected
            Case "UTF-8（BOMなし）"
                encodeCSV = System.Text.Encoding.GetEncoding("UTF-8")
            Case "UTF-8（BOM付き）"
                encodeCSV = System.Text.Encoding.GetEncoding("UTF-8")
            Case "シフトJIS"
                encodeCSV = System.Text.Encoding.GetEncoding("SHIFT_JIS")
            Case "EUC-JP"
                encodeCSV = System.Text.Encoding.GetEncoding("EUC-JP")
        End Select

        Try
            Dim dt1 As DataTable = New DataTable("csvmain")


            ' The parser is closed at the end of the Using block, including when a record throws.
            Using parser As New TextFieldParser(pathCSV, encodeCSV)
                parser.TextFieldType = FieldType.Delimited
                Dim strSeparator As String = ","

                Select Case cboDelimiterMain.Text
                    Case "カンマ"
                        strSeparator = ","
                    Case "タブ"
                        strSeparator = vbTab
                End Select

                parser.SetDelimiters(strSeparator)

                While Not parser.EndOfData
                    Dim recordFields As String()

                    ' ReadFields returns the next record as an array of field strings split on the
                    ' chosen delimiter.
                    recordFields = parser.ReadFields()     ''1レコード全体を取得

                    cnt_RicordRow += 1

                    '----------------------------------------------------------------------------------
                    If cnt_RicordRow = 1 Then
                        ' The first record fixes the column count: one DataTable column for each
                        ' of its fields.
                        DGVMain.Columns.Clear()
                        cnt_HeaderCol = 0

                        For Each fieldData1 As String In recordFields
                            cnt_HeaderCol += 1

                            ReDim Preserve arr_strColTitleat(cnt_HeaderCol - 1)

                            If blTitleLine Then
                                arr_strColTitleat(cnt_HeaderCol - 1) = fieldData1
                                ' Format(n, "000") pads to three digits, so the fourth field
                                ' becomes col004 and the thousandth becomes col1000.
                                Dim dataColumn As DataColumn = New DataColumn("col" & Format(cnt_HeaderCol, "000"))
                                dataColumn.DataType = System.Type.GetType("System.String")
                                dt1.Columns.Add(dataColumn)
                            Else
                                ' Without a title line the first record is also data, so its
                                ' carrier row is created at its first field and filled as the
                                ' header loop goes.
                                If cnt_HeaderCol = 1 Then
                                    lc_CurrentRow = New DataGridViewRow
                                    lc_CurrentRow.HeaderCell.Value = cnt_RicordRow.ToString
                                End If
                                dgvCell = New DataGridViewTextBoxCell
                                dgvCell.Value = fieldData1
                                lc_CurrentRow.Cells.Add(dgvCell)
                                arr_strColTitleat(cnt_HeaderCol - 1) = cnt_HeaderCol.ToString
                                Dim dataColumn As DataColumn = New DataColumn("col" & Format(cnt_HeaderCol, "000"))
                                dataColumn.DataType = System.Type.GetType("System.String")
                                dt1.Columns.Add(dataColumn)

                            End If

                        Next
                    Else
                        '-------------------------------------------------------------
                        lc_CurrentRow = New DataGridViewRow
                        ' Row numbers skip the title line: the third record is numbered 2 with a
                        ' title line and 3 without. The number stays on this carrier row, from
                        ' which insDataTable copies only cell values.
                        lc_CurrentRow.HeaderCell.Value = IIf(blTitleLine, cnt_RicordRow - 1, cnt_RicordRow).ToString

                        cnt_HeaderCol = 0

                        For Each fieldData As String In recordFields
                            cnt_HeaderCol += 1

                            dgvCell = New DataGridViewTextBoxCell
                            dgvCell.Value = fieldData
                            lc_CurrentRow.Cells.Add(dgvCell)
                        Next
                    End If

                    ' With a title line the first record leaves lc_CurrentRow as Nothing, so
                    ' nothing is inserted for it. insDataTable copies cells by position for each
                    ' table column. Extra fields in a longer record are dropped, while a shorter
                    ' record indexes past its cells and throws, which the Catch below reports.
                    If Not lc_CurrentRow Is Nothing Then
                        insDataTable(lc_CurrentRow, dt1)
                    End If

                End While

                With DGVMain
                    ' Binding gives the grid columns generated from dt1, so the header texts can
                    ' only be assigned after this.
                    .DataSource = dt1
                    .AutoResizeColumns()
                    .AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
                    .TopLeftHeaderCell.Value = "#"
                    ' SelectAll leaves the rows unselected under Mono in RowHeaderSelect mode, so each
                    ' row is selected itself; the runs write pages for selected rows only.
                    If My.Settings.selectAllWhenRead Then
                        For Each row As DataGridViewRow In .Rows
                            row.Selected = True
                        Next
                    End If
                    ' cnt_HeaderCol still holds the field count of the last record read, which
                    ' equals the column count when every record has as many fields as the first.
                    For i3 As Integer = 0 To cnt_HeaderCol - 1
                        DGVMain.Columns(i3).HeaderText = arr_strColTitleat(i3)
                    Next

                End With

                ''タイトル行が変わっているかもしれないので設定をクリアする
                My.Settings.outputColname = ""
                ' Re-evaluating after the clear disables the run while the naming rule is colval,
                ' until a column is chosen again.
                controlControls()

            End Using
        Catch ex As Exception
            ' Any parse or binding error ends the read with only its message; no status text or
            ' error icon is set.
            MessageBox.Show(ex.Message)
        Finally
        End Try


    End Sub

    Private Sub btnPointCsvMain_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPointCsvMain.Click

    End Sub

    Private Sub DGVMain_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVMain.CellClick
    End Sub

    Private Sub DGVMain_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVMain.CellContentClick
    End Sub

    Private Sub DGVMain_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVMain.ColumnHeaderMouseClick
    End Sub

    Private Sub cboCharsetCsvMain_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCharsetCsvMain.MouseClick
        ' Any click on the combo opens its list, not only a click on the arrow.
        cboCharsetCsvMain.DroppedDown = True
    End Sub

    Private Sub cboCharsetCsvMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCharsetCsvMain.SelectedIndexChanged
        ' Choosing an entry removes the icon left by ReadCsvMain or finalCheck.
        ErrorProvider1.SetError(cboCharsetCsvMain, "")
    End Sub
    Private Sub cboCharsetCsvSub_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCharsetCsvSub.MouseClick
        cboCharsetCsvSub.DroppedDown = True
    End Sub

    Private Sub cboCharsetCsvSub_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCharsetCsvSub.SelectedIndexChanged
        ErrorProvider1.SetError(cboCharsetCsvSub, "")
    End Sub

    ''' <summary>
    ''' Reads the sub CSV into a DataTable named csvsub bound to DGVSub, with the same column
    ''' naming, header and per-row rules as ReadCsvMain. Unlike it, this does not clear
    ''' outputColname and does not reset RowComparer.sortColIndex.
    ''' </summary>
    Private Sub ReadCsvSub(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadCsvSub.Click
        Dim dgvCell As DataGridViewCell
        Dim i1 As Integer

        Dim lc_CurrentRow As DataGridViewRow = Nothing

        Dim cnt_RicordRow As Integer = 0
        Dim cnt_HeaderCol As Integer = 0
        Dim arr_strColTitleat As String() = {}

        Dim encodeCSV As System.Text.Encoding
        Dim pathCSV As String = txtCsvSub.Text
        Dim nameEncodeSelected As String = cboCharsetCsvSub.Text
        Dim blTitleLine As Boolean = False
        blTitleLine = chkFirstRecIsTitleSub.Checked

        ' Either missing value sets the status text and both error icons, then returns before any
        ' parsing.
        If pathCSV = "" Or nameEncodeSelected = "" Then
            lblStatus.Text = "CSVファイルもしくは文字コードが指定されていません。"

            With ErrorProvider1
                .BlinkStyle = ErrorBlinkStyle.NeverBlink
                .SetError(txtCsvSub, "CSVファイルを指定してください")
                .SetError(cboCharsetCsvSub, "文字コードを指定してください")
            End With

            Return
        End If

        encodeCSV = System.Text.Encoding.UTF8
        Select Case nameEncodeSelected
            Case "UTF-8（BOMなし）"
                encodeCSV = System.Text.Encoding.GetEncoding("UTF-8")
            Case "UTF-8（BOM付き）"
                encodeCSV = System.Text.Encoding.GetEncoding("UTF-8")
            Case "シフトJIS"
                encodeCSV = System.Text.Encoding.GetEncoding("SHIFT_JIS")
            Case "EUC-JP"
                encodeCSV = System.Text.Encoding.GetEncoding("EUC-JP")
        End Select

        Try
            Dim dt1 As DataTable = New DataTable("csvsub")
            Using parser As New TextFieldParser(pathCSV, encodeCSV)
                parser.TextFieldType = FieldType.Delimited
                Dim strSeparator As String = ","

                Select Case cboDelimiterSub.Text
                    Case "カンマ"
                        strSeparator = ","
                    Case "タブ"
                        strSeparator = vbTab
                End Select

                parser.SetDelimiters(strSeparator)


                While Not parser.EndOfData
                    Dim recordFields As String()

                    recordFields = parser.ReadFields()     ''1レコード全体を取得

                    cnt_RicordRow += 1


                    '----------------------------------------------------------------------------------
                    If cnt_RicordRow = 1 Then

                        DGVSub.Columns.Clear()
                        cnt_HeaderCol = 0
                        For Each fieldData1 As String In recordFields
                            cnt_HeaderCol += 1

                            ReDim Preserve arr_strColTitleat(cnt_HeaderCol - 1)
                            If blTitleLine Then
                                arr_strColTitleat(cnt_HeaderCol - 1) = fieldData1
                                Dim dataColumn As DataColumn = New DataColumn("col" & Format(cnt_HeaderCol, "000"))
                                dataColumn.DataType = System.Type.GetType("System.String")
                                dt1.Columns.Add(dataColumn)

                            Else
                                If cnt_HeaderCol = 1 Then
                                    lc_CurrentRow = New DataGridViewRow
                                    lc_CurrentRow.HeaderCell.Value = cnt_RicordRow.ToString
                                End If
                                dgvCell = New DataGridViewTextBoxCell
                                dgvCell.Value = fieldData1
                                lc_CurrentRow.Cells.Add(dgvCell)
                                arr_strColTitleat(cnt_HeaderCol - 1) = cnt_HeaderCol.ToString
                                Dim dataColumn As DataColumn = New DataColumn("col" & Format(cnt_HeaderCol, "000"))
                                dataColumn.DataType = System.Type.GetType("System.String")
                                dt1.Columns.Add(dataColumn)
                            End If

                        Next
                    Else
                        lc_CurrentRow = New DataGridViewRow
                        lc_CurrentRow.HeaderCell.Value = IIf(blTitleLine, cnt_RicordRow - 1, cnt_RicordRow).ToString

                        cnt_HeaderCol = 0
                        For Each fieldData As String In recordFields
                            cnt_HeaderCol += 1

                            dgvCell = New DataGridViewTextBoxCell
                            dgvCell.Value = fieldData
                            lc_CurrentRow.Cells.Add(dgvCell)

                        Next

                    End If

                    If Not lc_CurrentRow Is Nothing Then
                        insDataTable(lc_CurrentRow, dt1)
                    End If
                    '-------------------------------------------------------------

                End While
                With DGVSub
                    ' DataBind and replaceHtmlAdvance both take this DataTable back from
                    ' DataSource, so the sub grid must stay bound to it.
                    .DataSource = dt1
                    .AutoResizeColumns()
                    .AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
                    .TopLeftHeaderCell.Value = "#"
                    ' SelectAll leaves the rows unselected under Mono in RowHeaderSelect mode, so each
                    ' row is selected itself; the runs write pages for selected rows only.
                    If My.Settings.selectAllWhenRead Then
                        For Each row As DataGridViewRow In .Rows
                            row.Selected = True
                        Next
                    End If
                    For i1 = 0 To cnt_HeaderCol - 1
                        DGVSub.Columns(i1).HeaderText = arr_strColTitleat(i1)
                    Next
                End With
                ' controlControls now sees the sub row count, which the link button and the
                ' advanced run both need to be above zero.
                controlControls()

            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

    End Sub

    Private Sub cboCharsetHtmlTemplate_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCharsetHtmlTemplate.MouseClick

        cboCharsetHtmlTemplate.DroppedDown = True
    End Sub

    Private Sub cboCharsetHtmlTemplate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCharsetHtmlTemplate.SelectedIndexChanged
        ErrorProvider1.SetError(cboCharsetHtmlTemplate, "")
    End Sub

    ''' <summary>
    ''' 置換処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Function replaceHtmlBasic() As Boolean
        ' Fills the template once for each selected main row, saves each page in the output folder
        ' and gathers one index_detail entry per written page, then writes _index.html. It returns
        ' False only after an exception has been shown; a Cancel in the overwrite prompt still
        ' ends with True and with the index file written.
        Try
            '-----------------------------------------
            Dim encodeHtLoad As System.Text.Encoding
            Dim encodeHtSave As System.Text.Encoding
            ' The load encoding is looked up with the template combo's index in the main CSV
            ' combo's items, so both lists must hold the same entries in the same order. A literal
            ' is passed as the ByRef flag, so the BOM result is dropped.
            Dim nameEncodeHtLoad As String = getEncodeName(cboCharsetCsvMain.Items(cboCharsetHtmlTemplate.SelectedIndex), False)
            encodeHtLoad = System.Text.Encoding.GetEncoding(nameEncodeHtLoad)

            Dim sr As StreamReader = New StreamReader(txtHtmlTemplate.Text, encodeHtLoad)

            Dim str As String = sr.ReadToEnd()

            Dim HTML As String
            Dim TemplateText As String
            Dim regexSearch() As String = {}
            Dim outputFileName As String = ""
            ' lc_nowNo starts at outputStartno and rises once per selected row, including rows
            ' that are skipped or declined below.
            Dim lc_nowNo As Long = My.Settings.outputStartno
            ' Holds an ALLYES, ALLNO or ALLRENAME answer once one is given, so later clashes in
            ' this run are settled without a prompt.
            Dim lc_ConfirmAnswer As Long = frmConfirmOverwrite.NONE
            Dim lc_template_index As String = My.Resources.index
            Dim lc_template_indexDetail As String = My.Resources.index_detail
            Dim lc_template_indexDetailTmp As String = ""
            Dim lc_indextext As String = ""
            Dim extName As String = cboOutputExt.Text
            ' Index 0 is the same-as-template entry and -1 means nothing is chosen. Both take the
            ' template's extension with its dot, such as .html.
            If cboOutputExt.SelectedIndex <= 0 Then
                extName = Path.GetExtension(txtHtmlTemplate.Text)
            End If

            Dim isHaveBOM As Boolean

            ' The save encoding and BOM flag come from the template's own charset entry, so pages
            ' are written in the template's encoding.
            nameEncodeHtLoad = getEncodeName(cboCharsetHtmlTemplate.Items(cboCharsetHtmlTemplate.SelectedIndex), isHaveBOM)
            encodeHtSave = System.Text.Encoding.GetEncoding(nameEncodeHtLoad)


            ' Switches to the result tab, where debugprint shows progress.
            tabCsv.SelectedTab = tabResult

            HTML = str
            TemplateText = ""
            regexSearch = {}

            outputFileName = ""
            Dim fieldData As String = ""

            sr.Close()

            ' Builds one escaped pattern per grid column, in column order. A header of price
            ' becomes the literal text {price}, and Escape stops characters such as . or ( in a
            ' header from acting as regex syntax.
            For iRegexCnt As Integer = 0 To DGVMain.ColumnCount - 1
                ReDim Preserve regexSearch(iRegexCnt)
                regexSearch(iRegexCnt) = Regex.Escape("{" & DGVMain.Columns(iRegexCnt).HeaderText & "}")
            Next


            debugprint(New String("-", 20))
            debugprint("処理開始" & Format(Now, "yyyy/MM/dd HH:mm:ss"))
            debugprint(New String("-", 20))
            For iRowCnt As Integer = 0 To DGVMain.RowCount - 1
                lc_indextext = lc_template_indexDetail
                Dim dgvRow As DataGridViewRow = DGVMain.Rows(iRowCnt)

                ' Only selected rows produce pages; unselected rows are passed over without using
                ' up a number.
                If dgvRow.Selected Then
                    TemplateText = HTML

                    For iColCnt As Integer = 0 To DGVMain.ColumnCount - 1

                        Dim dgvCell As DataGridViewCell = DGVMain.Item(iColCnt, iRowCnt)
                        fieldData = dgvCell.Value
                        If fieldData Is Nothing Then fieldData = ""
                        ' Each column's placeholder is replaced everywhere in the page, and an
                        ' empty cell value removes the placeholder.
                        TemplateText = Regex.Replace(TemplateText, regexSearch(iColCnt), fieldData)
                    Next
                    ' lineno uses the grid position, so the third grid row gives 3.html whatever
                    ' its line in the file; autono uses lc_nowNo; colval uses the cell whose
                    ' column name equals outputColname.
                    Select Case My.Settings.outputNameRule
                        Case "lineno"       ''行ナンバー使用
                            outputFileName = (iRowCnt + 1).ToString & extName
                        Case "autono"       ''連番使用
                            outputFileName = (lc_nowNo).ToString & extName
                        Case "colval"
                            outputFileName = DGVMain.Rows(iRowCnt).Cells(My.Settings.outputColname).Value & extName

                    End Select

                    ' The prefix goes in front of the whole name, so an outputPrefix of page_ and
                    ' row 3 give page_3.html.
                    outputFileName = My.Settings.outputPrefix & outputFileName
                    ''決め打ち

                    If Not isInsideFolder(txtOutputPath.Text, outputFileName) Then
                        ' A name that resolves outside the output folder, such as one holding ..\,
                        ' is logged and skipped, and the number still advances.
                        debugprint("保存先フォルダの外を指すファイル名のため保存しません：" & outputFileName)
                        GoTo EndWhile
                    End If

                    debugprint(TemplateText)

                    ' Loops while the target exists. Cancel stops all remaining rows but still
                    ' writes the index; Yes overwrites; No skips the row without an index entry.
                    ' Rename appends (2) to the full name and tests again, so 3.html becomes
                    ' 3.html(2) and then 3.html(2)(2).
                    While System.IO.File.Exists(txtOutputPath.Text & "\" & outputFileName)
                        Dim ans As Long = frmConfirmOverwrite.NONE
                        If lc_ConfirmAnswer = frmConfirmOverwrite.NONE Then
                            ans = modCommon.ConfirmOverWrite(outputFileName)
                        Else
                            ans = lc_ConfirmAnswer
                        End If

                        ''常に～する
                        If ans = frmConfirmOverwrite.ALLYES OrElse ans = frmConfirmOverwrite.ALLNO OrElse ans = frmConfirmOverwrite.ALLRENAME Then
                            lc_ConfirmAnswer = ans
                        End If
                        ''上書きする
                        Select Case ans
                            Case frmConfirmOverwrite.CANCEL
                                GoTo EndProc
                            Case frmConfirmOverwrite.YES, frmConfirmOverwrite.ALLYES
                                ' After an overwrite the index entry is added here, and the jump
                                ' skips the normal write below, so the page is written only once.
                                modCommon.writeText(txtOutputPath.Text & "\" & outputFileName, TemplateText, nameEncodeHtLoad, isHaveBOM, encodeHtSave)

                                ' index_detail carries two placeholders, the full saved path and
                                ' the name without extension, filled for each written page.
                                ' lc_indextext is reset from index_detail at the start of every
                                ' row.
                                lc_indextext = lc_indextext.Replace("{保存ファイル名フルパス}", txtOutputPath.Text & "\" & outputFileName)
                                lc_indextext = lc_indextext.Replace("{拡張子なし保存ファイル名}", Path.GetFileNameWithoutExtension(outputFileName))

                                lc_template_indexDetailTmp = lc_template_indexDetailTmp & lc_indextext
                                GoTo EndWhile
                            Case frmConfirmOverwrite.NO, frmConfirmOverwrite.ALLNO
                                GoTo EndWhile
                            Case frmConfirmOverwrite.RENAME, frmConfirmOverwrite.ALLRENAME
                                outputFileName &= "(2)"
                            Case Else
                                GoTo EndWhile
                        End Select
                    End While

                    ' Reached when the name was free at the first test or became free after
                    ' renaming.
                    modCommon.writeText(txtOutputPath.Text & "\" & outputFileName, TemplateText, nameEncodeHtLoad, isHaveBOM, encodeHtSave)

                    lc_indextext = lc_indextext.Replace("{保存ファイル名フルパス}", txtOutputPath.Text & "\" & outputFileName)
                    lc_indextext = lc_indextext.Replace("{拡張子なし保存ファイル名}", Path.GetFileNameWithoutExtension(outputFileName))

                    lc_template_indexDetailTmp = lc_template_indexDetailTmp & lc_indextext

' Every selected row leaves through this label, written or not, so lc_nowNo advances once per
' selected row.
EndWhile:
                    lc_nowNo = lc_nowNo + 1
                End If

            Next
' Reached after the last row or from a Cancel, so the index lists only the pages written before
' that point.
EndProc:

            ' All detail entries replace {#details} in the index resource. It is written as
            ' _index.html in UTF-8 without BOM, whatever encoding the pages use, and without an
            ' overwrite prompt.
            lc_template_index = lc_template_index.Replace("{#details}", lc_template_indexDetailTmp)
            encodeHtSave = System.Text.Encoding.GetEncoding("UTF-8")
            modCommon.writeText(txtOutputPath.Text & "\" & "_index.html", lc_template_index, "UTF-8", False, encodeHtSave)
            debugprint(New String("-", 20))
            debugprint("処理終了" & Format(Now, "yyyy/MM/dd HH:mm:ss"))
            debugprint(New String("-", 20))
            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
        End Try
    End Function

    ''' <summary>
    ''' The advanced run splits the template into a head before {#sub}, a section between {#sub} and
    ''' {#/sub}, and a tail after {#/sub}. For each selected main row, the section is filled once
    ''' per sub row that matches on the link columns. The head and tail are filled from the main
    ''' row, and all the parts are written as one page; no index file is written.
    ''' </summary>
    Private Function replaceHtmlAdvance() As Boolean
        Try

            '-----------------------------------------
            Dim encodeHtLoad As System.Text.Encoding
            Dim encodeHtSave As System.Text.Encoding
            ' The load encoding uses the same lookup as the basic run, so the same rule about both
            ' combo lists having matching entries applies.
            Dim nameEncodeHtLoad As String = getEncodeName(cboCharsetCsvMain.Items(cboCharsetHtmlTemplate.SelectedIndex), False)
            encodeHtLoad = System.Text.Encoding.GetEncoding(nameEncodeHtLoad)

            Dim mHtml As Match

            Dim r1 As String
            Dim r_sub_regex As String
            Dim r_sub_content As String

            Dim r_main_content As String
            Dim extName As String = cboOutputExt.Text
            Dim outputFileName As String
            Dim lc_nowNo As Long = My.Settings.outputStartno
            Dim sub_regexSearchMain() As String = {}
            Dim sub_regexSearchSub() As String = {}
            Dim r_file_template As String = ""
            Dim lc_ConfirmAnswer As Long = frmConfirmOverwrite.NONE

            Dim sr As StreamReader = New StreamReader(txtHtmlTemplate.Text, encodeHtLoad)

            Dim str As String = sr.ReadToEnd()
            sr.Close()

            r1 = str
            r_sub_regex = ""
            r_sub_content = ""

            r_main_content = ""
            outputFileName = ""
            sub_regexSearchMain = {}
            sub_regexSearchSub = {}
            r_file_template = ""
            lc_ConfirmAnswer = frmConfirmOverwrite.NONE

            ' A template with no {#sub} at all stops the run with a warning and False, before any
            ' file is written.
            If Regex.Match(r1, Regex.Escape("{#sub}")) Is Match.Empty Then
                MessageBox.Show("CSV（メイン）の中にサブセクション{#sub}が定義されていません", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            ' Singleline lets . cross line breaks, and the greedy (.*) runs from the first {#sub}
            ' to the last {#/sub}. For <ul>{#sub}<li>{name}</li>{#/sub}</ul> the section is
            ' <li>{name}</li>.
            r_sub_regex = "(" & Regex.Escape("{#sub}") & ")(.*)(" & Regex.Escape("{#/sub}") & ")"

            ''サブセクションの開始が定義されているかどうかをチェック
            mHtml = Regex.Match(r1, r_sub_regex, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If mHtml Is Match.Empty Then
                MessageBox.Show("CSV（メイン）の中にサブセクション{#/sub}が定義されていません", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            r_sub_content = mHtml.Groups(2).Value


            'find main content end
            r_sub_regex = "(.*)(" & Regex.Escape("{#sub}") & ")"
            ' The greedy (.*) before {#sub} takes everything up to the last {#sub}, so in that
            ' example the head is <ul>.
            mHtml = Regex.Match(r1, r_sub_regex, RegexOptions.IgnoreCase Or RegexOptions.Singleline)

            If mHtml Is Match.Empty Then
                r_file_template = ""
            Else
                r_file_template = mHtml.Groups(1).Value
            End If

            ' The match starts at the first {#/sub} and (.*) runs to the end of the text, so in
            ' that example the tail is </ul>.
            r_sub_regex = "(" & Regex.Escape("{#/sub}") & ")(.*)"
            mHtml = Regex.Match(r1, r_sub_regex, RegexOptions.IgnoreCase Or RegexOptions.Singleline)

            If mHtml Is Match.Empty Then
                r_main_content = ""
            Else
                r_main_content = mHtml.Groups(2).Value
            End If

            If cboOutputExt.SelectedIndex <= 0 Then
                extName = Path.GetExtension(txtHtmlTemplate.Text)
            End If

            Dim isHaveBOM As Boolean

            ' As in the basic run, the save encoding and BOM flag follow the template's charset
            ' entry.
            nameEncodeHtLoad = getEncodeName(cboCharsetHtmlTemplate.Items(cboCharsetHtmlTemplate.SelectedIndex), isHaveBOM)
            encodeHtSave = System.Text.Encoding.GetEncoding(nameEncodeHtLoad)


            tabCsv.SelectedTab = tabResult

            ' Main patterns come from DGVMain's headers and sub patterns from DGVSub's, each in
            ' its own column order.
            For iRegexCnt As Integer = 0 To DGVMain.ColumnCount - 1
                ReDim Preserve sub_regexSearchMain(iRegexCnt)
                sub_regexSearchMain(iRegexCnt) = Regex.Escape("{" & DGVMain.Columns(iRegexCnt).HeaderText & "}")
            Next

            For iRegexCnt As Integer = 0 To DGVSub.ColumnCount - 1
                ReDim Preserve sub_regexSearchSub(iRegexCnt)
                sub_regexSearchSub(iRegexCnt) = Regex.Escape("{" & DGVSub.Columns(iRegexCnt).HeaderText & "}")
            Next

            debugprint(New String("-", 20))
            debugprint("処理開始" & Format(Now, "yyyy/MM/dd HH:mm:ss"))
            debugprint(New String("-", 20))
            For iRowCnt As Integer = 0 To DGVMain.RowCount - 1
                Dim dgvMainRow As DataGridViewRow = DGVMain.Rows(iRowCnt)

                If dgvMainRow.Selected Then
                    Dim lc_file_template As String = r_file_template
                    Dim lc_main_content As String = r_main_content

                    ' Link pairs are read from the settings linkColMain1..n and linkColSub1..n.
                    ' The arrays are sized n + 1 and slot 0 stays unused, so a numLinks of 2 fills
                    ' slots 1 and 2. Each main value is read from the cell whose column name
                    ' matches linkColMainN.
                    Dim lc_linknum As Byte = My.Settings.numLinks

                    Dim lc_LinksMain(lc_linknum) As String
                    Dim lc_LinksSub(lc_linknum) As String
                    Dim lc_LinkValues(lc_linknum) As String
                    For i As Integer = 1 To lc_linknum
                        lc_LinksMain(i) = CType(My.Settings("linkColMain" & i.ToString), String)
                        lc_LinksSub(i) = CType(My.Settings("linkColSub" & i.ToString), String)
                        lc_LinkValues(i) = dgvMainRow.Cells(lc_LinksMain(i)).Value
                    Next

                    Dim dv As DataView = New DataView
                    ' A fresh DataView over the sub DataTable follows the table's row order.
                    ' DataBind writes its sorted order back into that table, so the sections come
                    ' out in that order.
                    dv.Table = DGVSub.DataSource

                    ''2012/11/20追加

                    Dim linkfilter As String = ""

                    For i As Integer = 1 To lc_linknum
                        If linkfilter <> "" Then
                            linkfilter &= " AND "
                        End If
                        ' Builds an equality filter on DataTable column names joined by AND,
                        ' doubling single quotes, for example col001 = 'A''B' AND col003 = '5'.
                        ' RowFilter uses column names such as col001, not header texts. With no
                        ' links the filter stays empty and every sub row matches.
                        linkfilter = linkfilter & lc_LinksSub(i) & " = '" & Replace(lc_LinkValues(i), "'", "''") & "'"
                    Next

                    dv.RowFilter = linkfilter

                    Dim stmp_main As String = ""
                    ' Each matching sub row fills its own copy of the section from the sub columns
                    ' only, and a CrLf is added after it. Main-column placeholders inside the
                    ' section are left as written, and with no matching rows the section part is
                    ' empty.
                    For iRowSub As Integer = 0 To dv.Count - 1
                        Dim dgvSubrow As String = r_sub_content

                        Dim dvrowview As DataRowView = dv(iRowSub)

                        For iColCnt As Integer = 0 To DGVSub.ColumnCount - 1
                            ' Items are taken by position, which lines up with the pattern array
                            ' because both follow the sub table's column order.
                            Dim fieldData As String = dvrowview.Item(iColCnt)

                            If fieldData Is Nothing Then
                                fieldData = ""
                            End If
                            dgvSubrow = Regex.Replace(dgvSubrow, sub_regexSearchSub(iColCnt), fieldData)

                        Next

                        stmp_main &= dgvSubrow & vbCrLf
                    Next


                    ''メインの計算
                    For iColCnt As Integer = 0 To DGVMain.ColumnCount - 1
                        Dim dgvCell As DataGridViewCell = DGVMain.Item(iColCnt, iRowCnt)
                        Dim fieldData As String = dgvCell.Value
                        If fieldData Is Nothing Then
                            fieldData = ""
                        End If

                        ' Main values fill only the head and the tail.
                        lc_file_template = Regex.Replace(lc_file_template, sub_regexSearchMain(iColCnt), fieldData)
                        lc_main_content = Regex.Replace(lc_main_content, sub_regexSearchMain(iColCnt), fieldData)

                    Next

                    Select Case My.Settings.outputNameRule
                        Case "lineno"       ''行ナンバー使用
                            outputFileName = (iRowCnt + 1).ToString & extName
                        Case "autono"       ''連番使用
                            outputFileName = (lc_nowNo).ToString & extName
                        Case "colval"
                            outputFileName = DGVMain.Rows(iRowCnt).Cells(My.Settings.outputColname).Value & extName

                    End Select

                    outputFileName = My.Settings.outputPrefix & outputFileName
                    ''決め打ち

                    If Not isInsideFolder(txtOutputPath.Text, outputFileName) Then
                        debugprint("保存先フォルダの外を指すファイル名のため保存しません：" & outputFileName)
                        GoTo EndWhile
                    End If

                    debugprint(lc_file_template & stmp_main & lc_main_content)

                    ' Overwrite answers work as in the basic run. ALL answers are remembered in
                    ' lc_ConfirmAnswer, and Rename appends (2) to the full name before testing
                    ' again.
                    While System.IO.File.Exists(txtOutputPath.Text & "\" & outputFileName)
                        Dim ans As Long = frmConfirmOverwrite.NONE
                        If lc_ConfirmAnswer = frmConfirmOverwrite.NONE Then
                            ans = modCommon.ConfirmOverWrite(outputFileName)
                        Else
                            ans = lc_ConfirmAnswer
                        End If

                        ''常に～する
                        If ans = frmConfirmOverwrite.ALLYES OrElse ans = frmConfirmOverwrite.ALLNO OrElse ans = frmConfirmOverwrite.ALLRENAME Then
                            lc_ConfirmAnswer = ans
                        End If
                        ''上書きする
                        Select Case ans
                            Case frmConfirmOverwrite.CANCEL
                                GoTo EndProc
                            Case frmConfirmOverwrite.YES, frmConfirmOverwrite.ALLYES
                                ' An overwrite writes the page here, and the jump skips the write
                                ' below; there is no index entry to record in this mode.
                                modCommon.writeText(txtOutputPath.Text & "\" & outputFileName, lc_file_template & stmp_main & lc_main_content, nameEncodeHtLoad, isHaveBOM, encodeHtSave)
                                GoTo EndWhile
                            Case frmConfirmOverwrite.NO, frmConfirmOverwrite.ALLNO
                                GoTo EndWhile
                            Case frmConfirmOverwrite.RENAME, frmConfirmOverwrite.ALLRENAME
                                outputFileName &= "(2)"
                            Case Else
                                GoTo EndWhile
                        End Select
                    End While

                    modCommon.writeText(txtOutputPath.Text & "\" & outputFileName, lc_file_template & stmp_main & lc_main_content, nameEncodeHtLoad, isHaveBOM, encodeHtSave)
EndWhile:
                    lc_nowNo = lc_nowNo + 1
                End If

            Next

' A Cancel lands here as well and still returns True, so 実行 reports success.
EndProc:

            debugprint(New String("-", 20))
            debugprint("処理終了" & Format(Now, "yyyy/MM/dd HH:mm:ss"))
            debugprint(New String("-", 20))
            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
        End Try

    End Function

    ''' <summary>
    ''' 文字コードオプションの表示名から値を取得
    ''' </summary>
    ''' <param name="lc_dispEncodeName">文字コードオプションの表示名</param>
    ''' <param name="lc_BOM">BOM付加の有無</param>
    ''' <returns>文字コードオプションの値</returns>
    ''' <remarks></remarks>
    Private Function getEncodeName(ByVal lc_dispEncodeName As String, ByRef lc_BOM As Boolean) As String
        ' Maps a combo label to an encoding name. EUC-JP and SHIFT_JIS pass through without
        ' touching lc_BOM, so the caller's flag keeps its prior value. The two UTF-8 labels set
        ' the flag, and any other label means UTF-8 without BOM.
        Select Case lc_dispEncodeName
            Case "EUC-JP"
                getEncodeName = "EUC-JP"
            Case "シフトJIS"
                getEncodeName = "SHIFT_JIS"
            Case "UTF-8（BOM付き）"
                lc_BOM = True
                getEncodeName = "UTF-8"
            Case "UTF-8（BOMなし）"
                lc_BOM = False
                getEncodeName = "UTF-8"
            Case Else
                lc_BOM = False
                getEncodeName = "UTF-8"
        End Select

        Return getEncodeName

    End Function

    ''' <summary>
    ''' Tells whether fileName stays inside baseDir once both are resolved to full paths. The base
    ''' gets exactly one trailing separator: with baseDir C:\out, a.html resolves to C:\out\a.html
    ''' and passes, ..\a.html resolves to C:\a.html and fails, and C:\out2 is not taken as being
    ''' inside C:\out. The prefix test ignores case.
    ''' </summary>
    Private Function isInsideFolder(ByVal baseDir As String, ByVal fileName As String) As Boolean
        Dim basePath As String = Path.GetFullPath(baseDir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim fullPath As String = Path.GetFullPath(baseDir & "\" & fileName)
        Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Appends a line to the result box. Refresh repaints the form so progress shows while a run
    ''' holds the UI thread, and moving the caret to the end keeps the newest line in view.
    ''' </summary>
    Private Sub debugprint(ByVal text As String)
        With txtResult
            .Text = .Text & text & vbCrLf
            Refresh()
            .SelectionStart = txtResult.TextLength
            .ScrollToCaret()
        End With
    End Sub

    Private Sub chkFirstRecIsTitleMain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFirstRecIsTitleMain.CheckedChanged

        ' Toggling before anything is loaded only changes the flag; this also covers readSettings
        ' setting the box at start-up.
        If DGVMain.RowCount = 0 Then
            Return
        End If
        ReadCsvMain(Nothing, Nothing)
    End Sub

    Private Sub TrackBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged
        ' The value is divided by 100, so 70 gives 0.7. A slider move no longer matches a preset,
        ' so the last preset item is unchecked.
        Me.Opacity = TrackBar1.Value / 100

        If Not preMenu Is Nothing Then
            preMenu.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Switches to advanced mode and stores it. The sub tab is inserted at index 1 unless the tab
    ''' there already names サブ, which needs the tab control to hold at least two pages.
    ''' </summary>
    Private Sub アドバンスToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles アドバンスToolStripMenuItem.Click
        ベーシックToolStripMenuItem.Checked = False
        アドバンスToolStripMenuItem.Checked = True
        CSVToolStripMenuItemSub.Enabled = True

        My.Settings.appMode = "advanced"

        If tabCsv.TabPages(1).Text.IndexOf("サブ") = -1 Then
            tabCsv.TabPages.Insert(1, tabSub)
        End If
        controlControls()
    End Sub

    ''' <summary>
    ''' Returns to basic mode. The sub path and charset are cleared, so finalCheck and the sub
    ''' picker start fresh, and the sub tab is removed.
    ''' </summary>
    Private Sub ベーシックToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ベーシックToolStripMenuItem.Click
        txtCsvSub.Text = ""
        cboCharsetCsvSub.SelectedIndex = -1
        CSVToolStripMenuItemSub.Enabled = False
        ベーシックToolStripMenuItem.Checked = True
        アドバンスToolStripMenuItem.Checked = False

        My.Settings.appMode = "basic"


        tabCsv.TabPages.Remove(tabSub)
        controlControls()
    End Sub

    Private Sub ChangeOpacity(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opacity00.Click, opacity10.Click, opacity20.Click, opacity30.Click, opacity40.Click, opacity50.Click

        ' The last two characters of the item's name give the transparency percent. opacity30
        ' gives 30, which means opacity 0.7 and slider 70, and opacity00 gives full opacity.
        ' sender is late-bound, so this needs the item to have Name and Checked members.
        Dim newOpacity As Long = CLng(Val(Strings.Right(sender.name, 2)))
        Me.Opacity = (100 - newOpacity) / 100
        ' Setting the slider to a new value raises its ValueChanged, which already unchecks the
        ' previous preset. Clicking the current preset again leaves the value unchanged, so the
        ' test below keeps that item checked.
        TrackBar1.Value = 100 - newOpacity
        sender.checked = True

        If Not preMenu Is Nothing AndAlso preMenu IsNot sender Then
            preMenu.Checked = False
        End If

        preMenu = sender
    End Sub

    ''' <summary>
    ''' プログラムの終了処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub 終了(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click, btnClose.Click
        ' Asks first, with No as the default button; Yes closes the form and then disposes it.
        Dim question As String = "終了しますか？"
        Dim result As DialogResult = MessageBox.Show(question, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If result = Windows.Forms.DialogResult.No Then Return
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' プログラムの実行処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub 実行(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 実行ToolStripMenuItem.Click, btnExec.Click
        ' Validates with finalCheck, asks for confirmation, then runs the basic or advanced fill.
        Dim message1 As String
        message1 = "入力が不完全です。赤いアイコンが表示されている箇所を入力してください。（アイコンの上にカーソルを移動するとエラー内容を確認できます）"
        Dim ret As Long
        ret = finalCheck()
        If ret > 0 Then
            lblStatus.Text = message1
            MessageBox.Show(message1, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' 1 means a main-level input is missing and 2 a sub-level one; the matching tab is
            ' shown so its icons are in view.
            Select Case ret
                Case 1
                    tabCsv.SelectedTab = tabMain
                Case 2
                    tabCsv.SelectedTab = tabSub
                Case Else
                    Return
            End Select
            Return
        End If
        message1 = "実行しますか？"
        Dim sel2 As DialogResult
        sel2 = MessageBox.Show(message1, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If sel2 = Windows.Forms.DialogResult.No Then Return
        ' The stored setting chooses the run type, not the local mode used by readSettings. A run
        ' that stopped on an error or a warning has shown it, and gets no notice of success.
        If My.Settings.appMode = "basic" Then
            If Not replaceHtmlBasic() Then Return
        Else
            If Not replaceHtmlAdvance() Then Return
        End If

        MessageBox.Show("処理が正常に終了しました", "通知", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    Private Sub chkFirstRecIsTitleSub_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFirstRecIsTitleSub.CheckedChanged
        ' Like the main checkbox, this rereads only when the sub grid already has rows.
        If DGVSub.RowCount = 0 Then
            Return
        End If
        ReadCsvSub(Nothing, Nothing)
    End Sub

    Private Sub データバインドToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub モードToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles モードToolStripMenuItem.Click

    End Sub

    Private Sub 透明度ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 透明度ToolStripMenuItem.Click

    End Sub

    Private Sub cboOutputExt_MouseCaptureChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOutputExt.MouseCaptureChanged
    End Sub

    Private Sub cboOutputExt_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboOutputExt.MouseClick
        cboOutputExt.DroppedDown = True
    End Sub

    Private Sub DGVSub_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVSub.CellClick
    End Sub

    Private Sub DGVSub_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVSub.CellDoubleClick

        MessageBox.Show("d")
    End Sub

    Private Sub brnBackMainPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles brnBackMainPage.Click
        tabCsv.SelectedTab = tabMain
    End Sub

    Private Sub btnReload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReload.Click
        Dim dgRes As DialogResult

        dgRes = MessageBox.Show("一旦アプリケーションを終了して設定を反映させます。", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If dgRes = Windows.Forms.DialogResult.No Then
            Return
        End If
        ' Restart runs start-up again, so readSettings applies the saved settings and resets
        ' numLinks to 0.
        System.Windows.Forms.Application.Restart()

    End Sub

    ''' <summary>
    ''' CSV（サブ）のカラムをデータバインドさせる
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DGVSub_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVSub.ColumnHeaderMouseClick
        ' Limits the bind column by both grids. With 5 main and 6 sub columns, index 4 fails the
        ' first test and indexes 0 to 3 pass both, so at least two sub columns always stay to the
        ' right of the bind column.
        If e.ColumnIndex > DGVMain.ColumnCount - 2 Then
            MessageBox.Show("CSV（メイン）とバインドする列数が長すぎるか、CSV（メイン）の列数が足りません。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If e.ColumnIndex > DGVSub.ColumnCount - 3 Then
            ' StrConv Wide shows the count in full-width digits, to match the rest of the message
            ' text.
            MessageBox.Show("バインド列に指定できるのは" & StrConv((DGVSub.ColumnCount - 2).ToString, VbStrConv.Wide) & "列（全列数－２列）までです。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        DataBind(e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' 指定されたカラムからデータバインドを行う
    ''' </summary>
    ''' <param name="lc_colIndex"></param>
    ''' <remarks></remarks>
    Private Sub DataBind(ByVal lc_colIndex As Integer)

        ' RowComparer reads this shared index, and PointCsvMain later takes any value other than
        ' -1 as meaning the sub CSV is bound.
        RowComparer.sortColIndex = lc_colIndex

        ' DataGridView.Sort(IComparer) refuses a data-bound grid, so the rows are ordered with
        ' RowComparer here and their values are written back to the bound DataTable in that
        ' order, after the sort that the header click gave the view is cleared.
        Dim rows As New ArrayList
        For Each r As DataGridViewRow In DGVSub.Rows
            ' The new-row placeholder is left out, so only data rows are sorted, and their sorted
            ' values fill the table from its first row.
            If Not r.IsNewRow Then rows.Add(r)
        Next
        rows.Sort(New RowComparer(SortOrder.Ascending))
        Dim values As New ArrayList
        For Each r As DataGridViewRow In rows
            ' ItemArray copies each row's values before any row is overwritten, so writing back
            ' cannot mix values from rows already changed.
            values.Add(CType(r.DataBoundItem, DataRowView).Row.ItemArray)
        Next
        Dim dt As DataTable = DGVSub.DataSource
        ' Clearing the view sort makes the grid show the table's own order, which now holds the
        ' sorted values.
        dt.DefaultView.Sort = ""
        For i As Integer = 0 To values.Count - 1
            dt.Rows(i).ItemArray = values(i)
        Next

        ' Marks the cells of the first grid row pink up to and including the bind column, so index
        ' 2 colours columns 0 to 2. This needs at least one row in the grid.
        For iSubHeaderColCnt As Integer = 0 To DGVSub.ColumnCount - 1
            Dim cellColor As Color = Color.White
            If iSubHeaderColCnt <= lc_colIndex Then
                cellColor = Color.Pink
            Else
                cellColor = Color.White
            End If
            DGVSub.Item(iSubHeaderColCnt, 0).Style.BackColor = cellColor
        Next
    End Sub

    ''' <summary>
    ''' Copies a carrier row's cell values into a new DataRow by position, for each column of the
    ''' table.
    ''' </summary>
    Private Sub insDataTable(ByVal r As DataGridViewRow, ByRef dt As DataTable)
        Dim dr As DataRow = dt.NewRow()
        For i As Integer = 0 To dt.Columns.Count - 1
            dr(i) = r.Cells(i).Value
        Next

        dt.Rows.Add(dr)
    End Sub

    Private Sub リンク設定(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles リンク設定ToolStripMenuItem.Click, btnLink.Click
        ' The link dialog opens only when both grids have rows. Its default instance is disposed
        ' after closing, so the next opening builds a fresh one. Controls are re-evaluated
        ' afterwards because numLinks decides whether the advanced run is enabled.
        If DGVMain.RowCount = 0 Then
            Return
        End If
        If DGVSub.RowCount = 0 Then
            Return
        End If

        frmConfigLink.ShowDialog()
        frmConfigLink.Dispose()
        controlControls()
    End Sub

    ''' <summary>
    ''' 最終チェック
    ''' </summary>
    ''' <remarks></remarks>
    Private Function finalCheck() As Long

        ' Clears all icons first, then counts main-level gaps in CountError and sub-level ones in
        ' CountErrorSub. It returns 1 when any main-level gap exists, else 2 for a sub-level gap,
        ' else 0.
        Dim CountError As Long = 0
        Dim CountErrorSub As Long = 0

        ErrorProvider1.Clear()
        lblStatus.Text = ""

        ErrorProvider1.BlinkStyle = ErrorBlinkStyle.NeverBlink

        If txtCsvMain.Text = "" Then
            ErrorProvider1.SetError(txtCsvMain, "CSVファイル（メイン）を指定してください")
            CountError = CountError + 1
            ' A sub path without a main path replaces the main box's message and also counts as a
            ' sub gap, though the result is still 1.
            If txtCsvSub.Text <> "" Then
                ErrorProvider1.SetError(txtCsvMain, "CSVファイル（サブ）のみ指定することはできません。" & ControlChars.CrLf & "CSVファイル（メイン）を指定してください")
                CountErrorSub = CountErrorSub + 1
            End If
        End If

        If txtHtmlTemplate.Text = "" Then
            ErrorProvider1.SetError(txtHtmlTemplate, "HTMLテンプレートファイルを指定してください")
            CountError = CountError + 1
        End If

        If txtOutputPath.Text = "" Then
            ErrorProvider1.SetError(txtOutputPath, "出力先フォルダを指定してください")
            CountError = CountError + 1

        End If

        ' An empty path also fails this test, so it counts twice and this message replaces the
        ' earlier one on the same box.
        If IO.Directory.Exists(txtOutputPath.Text) = False Then
            ErrorProvider1.SetError(txtOutputPath, "出力先フォルダが存在しません。")
            CountError = CountError + 1
        End If

        If cboCharsetCsvMain.SelectedIndex = -1 Then
            ErrorProvider1.SetError(cboCharsetCsvMain, "CSVファイル（メイン）の文字コードを指定してください")
            CountError = CountError + 1
        End If

        If My.Settings.appMode = "advanced" Then
            If txtCsvSub.Text = "" Then
                ErrorProvider1.SetError(txtCsvSub, "CSVファイル（サブ）を指定してください")
                CountErrorSub = CountErrorSub + 1
            End If
            If cboCharsetCsvSub.SelectedIndex = -1 Then
                ErrorProvider1.SetError(cboCharsetCsvSub, "CSVファイル（サブ）の文字コードを指定してください")
                CountErrorSub = CountErrorSub + 1
            End If
        End If

        If cboCharsetHtmlTemplate.SelectedIndex = -1 Then
            ErrorProvider1.SetError(cboCharsetHtmlTemplate, "HTMLテンプレートの文字コードを指定してください")
            CountError = CountError + 1
        End If

        If My.Settings.appMode = "advanced" Then
            ' numLinks is reset at start-up, so in each session an advanced run needs the link
            ' dialog first.
            If My.Settings.numLinks = 0 Then
                ErrorProvider1.SetError(btnLink, "リンク設定をしてください")
                CountErrorSub = CountErrorSub + 1
            End If
        End If

        If CountError > 0 Then
            Return 1
        ElseIf CountErrorSub > 0 Then
            Return 2
        Else
            Return 0
        End If
    End Function


    Private Sub txtCsvSub_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCsvSub.DoubleClick

    End Sub

    Private Sub txtCsvSub_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCsvSub.TextChanged
    End Sub

    Private Sub txtHtmlTemplate_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHtmlTemplate.DoubleClick

    End Sub

    Private Sub txtHtmlTemplate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHtmlTemplate.TextChanged
    End Sub

    Private Sub btnOutputName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutputName.Click, 出力ファイル名設定ToolStripMenuItem.Click
        ' Naming needs loaded rows to offer columns. The run button is re-evaluated after the
        ' dialog, since the colval rule with an empty outputColname disables it.
        If DGVMain.RowCount = 0 Then Return
        frmOutputName.ShowDialog()
        frmOutputName.Dispose()

        controlControls()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAboutBox.ShowDialog()
        frmAboutBox.Dispose()
    End Sub

    Private Sub controlControls()
        ' Derives command states from the row counts and settings. Naming needs main rows, and
        ' links need rows in both grids. The sub picker needs main rows, and its menu item also
        ' needs SupportModeChange.
        Dim CountMainRecord As Long = DGVMain.RowCount
        Dim CountSubRecord As Long = DGVSub.RowCount
        Dim outputRuleStr1 = My.Settings.outputNameRule
        Dim outputRuleStr2 = My.Settings.outputColname


        Dim mode As String = My.Settings.appMode

        Dim bfControlEnabled As Boolean ''1つ前のステータス

        bfControlEnabled = False
        bfControlEnabled = CountMainRecord > 0
        btnOutputName.Enabled = bfControlEnabled
        出力ファイル名設定ToolStripMenuItem.Enabled = bfControlEnabled

        bfControlEnabled = CountMainRecord > 0 And CountSubRecord > 0

        btnLink.Enabled = bfControlEnabled
        リンク設定ToolStripMenuItem.Enabled = bfControlEnabled

        bfControlEnabled = CountMainRecord > 0
        btnPointCsvSub.Enabled = bfControlEnabled


        CSVToolStripMenuItemSub.Enabled = bfControlEnabled And My.Settings.SupportModeChange
        If mode = "basic" Then
            ' A basic run needs main rows, a template path and an output folder path. An advanced
            ' run also needs sub rows and at least one link, so 10 main rows, 4 sub rows and a
            ' numLinks of 0 keep it disabled.
            bfControlEnabled = CountMainRecord > 0 And _
                            txtHtmlTemplate.Text <> "" And _
                            txtOutputPath.Text <> ""
        Else
            ''ハイパーリンク情報の設定がされていない場合はボタンコントロールを可能としない
            bfControlEnabled = CountMainRecord > 0 And CountSubRecord > 0 And My.Settings.numLinks > 0 And _
                       txtHtmlTemplate.Text <> "" And _
                       txtOutputPath.Text <> ""
        End If
        ' A colval naming rule with no column chosen disables the run in either mode.
        If outputRuleStr1 = "colval" And outputRuleStr2 = "" Then
            bfControlEnabled = False
        End If

        btnExec.Enabled = bfControlEnabled
        実行ToolStripMenuItem.Enabled = bfControlEnabled

        ' Only the menu item for the mode not in use can be clicked, and advanced mode only where
        ' mode changes are supported.
        bfControlEnabled = (mode = "basic")
        ベーシックToolStripMenuItem.Enabled = Not bfControlEnabled
        アドバンスToolStripMenuItem.Enabled = bfControlEnabled And My.Settings.SupportModeChange
        Dim frmText As String

        If mode = "basic" Then
            frmText = My.Settings.appName & "(ベーシックモード)"
        Else
            frmText = My.Settings.appName & "(アドバンスモード)"
        End If

        ' This replaces any title set earlier, including the version title from readSettings.
        Me.Text = frmText
    End Sub

    Private Sub btnOpenOutputPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenOutputPath.Click
        ' Opens the folder through the shell, and only when it exists.
        Dim dirname As String = txtOutputPath.Text
        If System.IO.Directory.Exists(dirname) = True Then
            System.Diagnostics.Process.Start(dirname)
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        MessageBox.Show(Application.ProductVersion)
    End Sub

    Private Sub cboDelimiterMain_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboDelimiterMain.MouseClick
        Me.cboDelimiterMain.DroppedDown = True
    End Sub

    Private Sub btnOpenIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenIndex.Click
        Dim dirname As String = txtOutputPath.Text
        ' _index.html exists only after a basic run has written it to this folder.
        If System.IO.File.Exists(dirname & "\" & "_index.html") = True Then
            System.Diagnostics.Process.Start(dirname & "\" & "_index.html")
        End If
    End Sub

    Private Sub btnCopyPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPath.Click

        ' Sets the output folder to the template's own folder; with no template, nothing changes.
        If txtHtmlTemplate.Text <> "" Then
            txtOutputPath.Text = Path.GetDirectoryName(txtHtmlTemplate.Text)
        Else
            Return
        End If
        controlControls()


    End Sub

#End Region

#End Region


End Class
