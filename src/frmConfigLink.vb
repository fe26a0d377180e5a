''' <summary>
''' A dialog for pairing columns of frmMain.DGVMain with columns of frmMain.DGVSub, at most three
''' pairs, stored in My.Settings as numLinks plus keys linkColMain1…N and linkColSub1…N. On load,
''' readSetting fills the main candidate list and sub combo with grid header texts, adds the stored
''' pairs to lsvLink, and removes those headers from the candidates. Add, remove, bind and
''' remove-all move header texts between the candidates and the link list and set dirty. OK checks
''' every row, converts header texts to column names and saves them; Cancel asks for confirmation
''' only when dirty is set.
''' </summary>
Public Class frmConfigLink
    ''' <summary>
    '''         フォームを閉じる際にdirty判定を行うフラグ
    ''' </summary>
    ''' <remarks>リスト操作をすると真</remarks>
    Private dirty As Boolean
    ''' <summary>
    '''     リンク内容のハイライトを解除するためのクラス変数
    ''' </summary>
    Private preSelectedListViewItem As ListViewItem = Nothing

#Region "event"
    ''' <summary>
    '''         フォームのロードイベント時処理を行う
    ''' </summary>
    Private Sub frmConfigLink_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '設定読み込み
        Call readSetting()


        'リスト初期設定
        With Me.lsvLink
            ' Each row holds two subitems, main header then sub header, which the other handlers
            ' read as SubItems(0) and SubItems(1).
            .FullRowSelect = True
            .GridLines = True
            ' With ascending sorting, rows are ordered by main header text, not by the order they
            ' were added.
            .Sorting = SortOrder.Ascending
            .View = View.Details
            'ヘッダ設定
            Dim titleHead As New ColumnHeader
            Dim titleBottom As New ColumnHeader
            titleHead.Text = "メイン"
            titleHead.Width = 150
            titleBottom.Text = "サブ"
            titleBottom.Width = 150
            Dim titles() As ColumnHeader = {titleHead, titleBottom}
            Me.lsvLink.Columns.AddRange(titles)
        End With
    End Sub
    ''' <summary>
    '''         OKボタン押下時処理
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Saving needs at least one link.
        If Me.lsvLink.Items.Count = 0 Then
            MessageBox.Show("リンク項目は最低１項目必要です。")
            Exit Sub
        End If
        'リンク項目がリンク設定されているかを検証する
        Dim item As ListViewItem
        For Each item In Me.lsvLink.Items
            Dim sub_item As String = item.SubItems(1).Text
            ' The placeholder marks a main column added without a sub; any such row blocks saving,
            ' so nothing is written.
            If sub_item = "（未設定）" Then
                MessageBox.Show("リンク設定されていない項目があります。")
                Exit Sub
            End If
        Next

        ' 全設定を保存
        My.Settings.numLinks = Me.lsvLink.Items.Count
        For i As Integer = 0 To Me.lsvLink.Items.Count - 1
            Dim eachItem As ListViewItem = Me.lsvLink.Items.Item(i)
            ' The list shows header texts, but column names are stored; readSetting turns them
            ' back into headers through Columns(name).HeaderText.
            Dim main_col As String = modCommon.getColnameFromText(frmMain.DGVMain, eachItem.SubItems(0).Text)
            Dim sub_col As String = modCommon.getColnameFromText(frmMain.DGVSub, eachItem.SubItems(1).Text)

            My.Settings("linkColMain" & (i + 1).ToString) = main_col
            My.Settings("linkColSub" & (i + 1).ToString) = sub_col
        Next
        Me.Close()
    End Sub
    ''' <summary>
    '''         追加ボタン押下時処理
    ''' </summary>
    Private Sub btmAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btmAdd.Click, lstCandidateMain.DoubleClick
        ' Double-clicking a main candidate also runs this handler.
        Dim selectedMainCand As String
        Dim newIdx As Integer
        '前提処理
        If Me.lstCandidateMain.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' The three-link cap is checked before the candidate is moved, so a refused add changes
        ' nothing.
        If Me.lsvLink.Items.Count = 3 Then
            MessageBox.Show("リンク項目は３項目までです。これ以上追加できません。")
            Exit Sub
        End If
        '各候補のチェック
        dirty = True
        selectedMainCand = Me.lstCandidateMain.SelectedItem.ToString
        ' Taking the header out of the candidates stops the same main column from being linked
        ' twice.
        Me.lstCandidateMain.Items.Remove(selectedMainCand)

        '' リスト作成
        Dim lvString() As String = {selectedMainCand, "（未設定）"}
        ' The index is read from the added item rather than assumed to be last, because the list
        ' sorts by main text.
        newIdx = Me.lsvLink.Items.Add(New ListViewItem(lvString)).Index

        ' 追加選択
        Me.lsvLink.Items.Item(newIdx).Selected = True
    End Sub
    ''' <summary>
    '''         除外ボタン押下時処理
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click, lsvLink.DoubleClick
        '事前処理
        If Me.lsvLink.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        dirty = True

        ' Only the first selected row is removed.
        Dim target As ListViewItem = Me.lsvLink.SelectedItems(0)
        Dim main As String = target.SubItems(0).Text
        Dim sub_ As String = target.SubItems(1).Text
        '' リンク削除
        Me.lsvLink.Items.Remove(target)

        '' メイン候補にメインを追加
        Me.lstCandidateMain.Items.Add(main)

        '' サブはサブ候補にダイレクトバインド
        If sub_ <> "（未設定）" Then
            Me.cboCandidateSub.Items.Add(sub_)
        End If
    End Sub
    ''' <summary>
    '''         すべて除外ボタン押下時処理
    ''' </summary>
    Private Sub btnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click
        dirty = True
        ' Both candidate lists are rebuilt from the grid headers and the link list is emptied.
        ' This gives the same state readSetting builds when numLinks is 0. Settings stay unchanged
        ' until OK.
        Me.lstCandidateMain.Items.Clear()
        Dim j As Integer

        For j = 0 To frmMain.DGVMain.ColumnCount - 1
            Me.lstCandidateMain.Items.Add(frmMain.DGVMain.Columns(j).HeaderText)
        Next

        Me.cboCandidateSub.Items.Clear()
        For j = 0 To frmMain.DGVSub.ColumnCount - 1
            Me.cboCandidateSub.Items.Add(frmMain.DGVSub.Columns(j).HeaderText)
        Next

        Me.lsvLink.Items.Clear()
    End Sub
    ''' <summary>
    '''         メインリスト選択変更処理
    ''' </summary>
    Private Sub lstCandidateMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCandidateMain.SelectedIndexChanged
    End Sub
    ''' <summary>
    '''         リンクリストダブルクリック時処理
    ''' </summary>
    Private Sub lsvLink_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvLink.DoubleClick
    End Sub
    ''' <summary>
    '''         リンク選択変更処理
    ''' </summary>
    Private Sub lsvLink_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvLink.SelectedIndexChanged
        ' When the selection clears, the last row keeps its highlight.
        If Me.lsvLink.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim item As ListViewItem = Me.lsvLink.SelectedItems(0)

        ' The selected row is highlighted by hand. The previous row is reset to white only when it
        ' is a different item, so selecting the same row again keeps it aqua.
        item.BackColor = Color.Aqua
        If Not preSelectedListViewItem Is Nothing AndAlso Not preSelectedListViewItem Is item Then
            preSelectedListViewItem.BackColor = Color.White
        End If
        preSelectedListViewItem = item
    End Sub
    ''' <summary>
    '''         リンクボタン押下時処理
    ''' </summary>
    Private Sub btmBind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btmBind.Click
        '事前処理
        If Me.cboCandidateSub.SelectedIndex = -1 Then
            MessageBox.Show("リンクするサブの項目を選択してください。")
            Exit Sub
        ElseIf Me.lsvLink.SelectedItems.Count = 0 Then
            MessageBox.Show("リンクするメインの項目を選択してください。")
            Exit Sub
        End If
        dirty = True

        '' サブ項目の差し替え
        Dim target As ListViewItem = Me.lsvLink.SelectedItems(0)
        Dim target_oldSub As String
        target_oldSub = target.SubItems(1).Text
        ' The sub is swapped. For example, if a row linked to B is bound to C, the row shows C, C
        ' leaves the combo, and B goes back into it.
        target.SubItems(1).Text = Me.cboCandidateSub.SelectedItem.ToString

        ''  サブ候補から設定内容削除
        Me.cboCandidateSub.Items.Remove(Me.cboCandidateSub.SelectedItem)

        ''  サブ候補に退避させていたサブの内容を追加
        If target_oldSub <> "" And target_oldSub <> "（未設定）" Then
            Me.cboCandidateSub.Items.Add(target_oldSub)
        End If
    End Sub
    ''' <summary>
    '''         キャンセルボタン押下時処理
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim result As System.Windows.Forms.DialogResult
        ' If no list operation has happened, the form closes without asking.
        If Me.dirty Then
            result = MessageBox.Show("設定を破棄してこの画面を閉じますか？", _
                                     "確認", _
                                     MessageBoxButtons.YesNo, _
                                     MessageBoxIcon.Question, _
                                     MessageBoxDefaultButton.Button2)
            If result = Windows.Forms.DialogResult.No Then
                Return
            End If
        Else
            result = Windows.Forms.DialogResult.Yes
        End If
        ' The form closes with Cancel, so settings are not written.
        Me.btnCancel.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

#Region "method"
    ''' <summary>
    '''         初期設定情報をラインされる
    ''' </summary>
    Private Sub readSetting()
        Dim i As Integer
        ' Load calls this before setting up the list columns; it fills the candidates with every
        ' header of both grids.
        For i = 0 To frmMain.DGVMain.ColumnCount - 1
            Me.lstCandidateMain.Items.Add(frmMain.DGVMain.Columns(i).HeaderText)
        Next
        For i = 0 To frmMain.DGVSub.ColumnCount - 1
            Me.cboCandidateSub.Items.Add(frmMain.DGVSub.Columns(i).HeaderText)
        Next

        ' 登録されているリンク情報を設定する
        Dim lvString() As String
        ' Stored pairs are read from 1 to numLinks, matching how btnOK_Click writes them; when
        ' numLinks is 0 no rows are added.
        For i = 1 To My.Settings.numLinks
            Dim coltext_main As String = My.Settings("linkColMain" & i.ToString).ToString
            Dim coltext_sub As String = My.Settings("linkColSub" & i.ToString).ToString
            ' A pair whose stored names are no longer both in the grids, as after reading a file
            ' with fewer columns, is left out.
            If Not frmMain.DGVMain.Columns.Contains(coltext_main) OrElse Not frmMain.DGVSub.Columns.Contains(coltext_sub) Then Continue For
            Dim mainHead As String = frmMain.DGVMain.Columns(coltext_main).HeaderText
            Dim subHead As String = frmMain.DGVSub.Columns(coltext_sub).HeaderText

            '' リンクに登録
            lvString = New String() {mainHead, subHead}
            Me.lsvLink.Items.Add(New ListViewItem(lvString))

            '' 候補の削除
            Me.lstCandidateMain.Items.Remove(mainHead)
            Me.cboCandidateSub.Items.Remove(subHead)
        Next
    End Sub
#End Region

    Private Sub cboCandidateSub_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCandidateSub.MouseClick
        ' A click on the combo opens its dropdown at once.
        Me.cboCandidateSub.DroppedDown = True
    End Sub
End Class
