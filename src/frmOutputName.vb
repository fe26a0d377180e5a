''' <summary>
''' Lets the user choose how output file names are formed: by line number, by an automatic number
''' counted from a start value, or by a grid column's value. The rule, prefix, start number and
''' column are stored in My.Settings. Load and every radio-button change pass a rule string to
''' hideControl, which checks the matching radio button and shows only the inputs that rule needs.
''' The close button checks the inputs, writes the settings back and closes the form.
''' </summary>
Public Class frmOutputName


    Private Sub frmOutputName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' 出力ファイル名の付け方
        Dim wRule As String = My.Settings.outputNameRule

        txtStartno.Text = CStr(My.Settings.outputStartno)
        txtPrefix.Text = My.Settings.outputPrefix
        hideControl(wRule)

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Starts as "lineno", so if no radio button is checked the line-number rule is the one
        ' saved.
        Dim wRule As String = "lineno" ' 出力ファイル名設定保持変数

        If rbtLineno.Checked Then
            wRule = "lineno"
        End If


        ' With "autono", a blank start number or one that is not a whole number an Integer holds
        ' returns here, so the dialog stays open and nothing is saved.
        If rbtAutono.Checked = True Then
            wRule = "autono"

            ' 開始番号がブランクの場合、復帰して処理を継続する
            If txtStartno.Text = "" Then
                Exit Sub
            End If

            ' 開始番号 Numeric check
            If Not Integer.TryParse(txtStartno.Text, Nothing) Then
                Exit Sub
            End If

        End If

        If rbtColval.Checked Then
            ' With the column rule, an empty selection returns before anything is saved, so the
            ' dialog stays open.
            If cboColval.SelectedItem Is Nothing Then
                Exit Sub
            End If

            If cboColval.SelectedItem.ToString = "" Then
                Exit Sub
            End If

            wRule = "colval"
        End If

        ' Prefix, start number and column are saved whatever rule is chosen. A start number that is
        ' not a whole number an Integer holds is stored as 1.
        My.Settings.outputPrefix = txtPrefix.Text
        My.Settings.outputNameRule = wRule

        If Integer.TryParse(txtStartno.Text, Nothing) Then
            My.Settings.outputStartno = Integer.Parse(txtStartno.Text)
        Else
            My.Settings.outputStartno = 1
        End If
        ' The combo shows header text, but the setting keeps the column name; hideControl reverses
        ' this by indexing the grid's columns with the saved name. This line runs for every rule,
        ' not only the column rule.
        My.Settings.outputColname = getColnameFromText(frmMain.DGVMain, cboColval.Text)

        ' The button's DialogResult is set just before the form is closed in code.
        btnClose.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons and passes the checked one's rule to hideControl.
    ''' </summary>
    Private Sub CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtColval.CheckedChanged, rbtAutono.CheckedChanged, rbtLineno.CheckedChanged


        Dim wRule As String = ""
        If rbtLineno.Checked Then
            wRule = "lineno"
        ElseIf rbtAutono.Checked Then
            wRule = "autono"
        ElseIf rbtColval.Checked Then
            wRule = "colval"
        End If
        hideControl(wRule)

    End Sub

    ''' <summary>
    ''' Setting a radio button's Checked here can raise CheckedChanged, which calls this method
    ''' again with the rule of whichever button is checked.
    ''' </summary>
    Private Sub hideControl(ByVal rule As String)
        Select Case rule

            Case "lineno"
                rbtLineno.Checked = True

                lblStartno.Visible = False
                txtStartno.Visible = False
                lblColname.Visible = False
                cboColval.Visible = False

            Case "autono"
                rbtAutono.Checked = True

                lblStartno.Visible = True
                txtStartno.Visible = True
                lblColname.Visible = False
                cboColval.Visible = False

            Case "colval"
                rbtColval.Checked = True

                lblStartno.Visible = False
                txtStartno.Visible = False


                ' Cleared and refilled from the main grid's headers each time the column rule is
                ' shown, so the list follows the grid's current columns and repeated switching
                ' adds no duplicates.
                cboColval.Items.Clear()
                For i As Integer = 0 To frmMain.DGVMain.ColumnCount - 1
                    cboColval.Items.Add(frmMain.DGVMain.Columns(i).HeaderText)
                Next

                If My.Settings.outputColname <> "" Then
                    ' The saved name must still match a column in frmMain.DGVMain for this lookup
                    ' to find one.
                    cboColval.Text = frmMain.DGVMain.Columns(My.Settings.outputColname).HeaderText
                End If


                lblColname.Visible = True
                cboColval.Visible = True

        End Select

    End Sub

    Private Sub cboColval_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboColval.MouseClick
        ' Opens the drop-down list on any click in the combo, not only on its arrow.
        cboColval.DroppedDown = True

    End Sub

    Private Sub cboColval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColval.SelectedIndexChanged

    End Sub


End Class
