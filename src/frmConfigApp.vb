''' <summary>
''' Form for choosing how output files are named and for resetting every application setting to its
''' defaults. Load maps the stored naming-rule string in My.Settings onto three radio buttons, and
''' the close button writes the checked button's string back before closing. The reset button asks
''' for confirmation, overwrites the settings, makes bound controls re-read them, and reruns Load so
''' the radio buttons match.
''' </summary>
Public Class frmConfigApp
    ''' <summary>
    ''' The checks are independent Ifs, so if several buttons were checked the last one, "colval",
    ''' would win; if none is checked, the stored rule keeps its previous value.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        '-------------------------------------------------------------------------------
        '出力ファイルのネーミングに関する設定を変更する
        '-------------------------------------------------------------------------------
        If rbtLineno.Checked = True Then
            '「行番号」
            My.Settings.outputNameRule = "lineno"
        End If

        If rbtAutono.Checked = True Then
            '「連番」
            My.Settings.outputNameRule = "autono"
        End If

        If rbtColName.Checked = True Then
            '「任意の項目」
            My.Settings.outputNameRule = "colval"
        End If

        Me.Close()
    End Sub

    Private Sub frmConfigApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-------------------------------------------------------------------------------
        'ファイルのネーミングに関する設定を参照する
        '-------------------------------------------------------------------------------
        Select Case My.Settings.outputNameRule
            Case "lineno"           '行番号
                rbtLineno.Checked = True
                rbtAutono.Checked = False
                rbtColName.Checked = False

            Case "autono"           '連番
                rbtLineno.Checked = False
                rbtAutono.Checked = True
                rbtColName.Checked = False

            Case "colval"           '任意の項目
                rbtLineno.Checked = False
                rbtAutono.Checked = False
                rbtColName.Checked = True

        End Select
    End Sub

    Private Sub btnInitialize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInitialize.Click
        Dim strMsg As String                    'メッセージ
        Dim intResult As System.Windows.Forms.DialogResult  'MsgBox実行結果

        strMsg = "すべての設定を初期状態に戻しますか？"

        ' Button2 (No) is the default, so pressing Enter declines the reset.
        intResult = MessageBox.Show(strMsg, _
                                    "確認", _
                                    MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button2)

        If intResult = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        With My.Settings
            .autoDetectCsvMain = True
            .autoDetectCsvSub = True
            .autoDetectHtml = True
            .selectAllWhenRead = True
            .readWhenSelect = True
            .warnUnmatchCharset = True
            .regardTopLineIsColName = True
            ' This matches the "lineno" Case in Load, so the rerun at the end checks rbtLineno.
            .outputNameRule = "lineno"
            ' These lists end with a trailing semicolon, and the output list holds bare extensions
            ' without the "*" wildcard.
            .extCsv = "*.csv;*.tab;*.txt;"
            .extHtml = "*.html;*.htm;*.shtml;*.php;*.asp;"
            .extOutput = ".html;.htm;.shtml;.php;.asp;"
        End With

        ' Mono does not refresh the bound checkboxes and text boxes when the settings change, so
        ' each binding reads its setting again; the radio buttons are not bound, so Load is rerun
        ' to show "lineno".
        For Each box As GroupBox In New GroupBox() {GroupBox1, GroupBox2, GroupBox3}
            ' Only direct children of the three group boxes are visited, so bindings on deeper
            ' nested controls are not re-read.
            For Each ctl As Control In box.Controls
                For Each b As Binding In ctl.DataBindings
                    b.ReadValue()
                Next
            Next
        Next
        ' Load ignores sender and e, so passing Nothing is harmless.
        frmConfigApp_Load(Nothing, Nothing)
    End Sub
End Class
