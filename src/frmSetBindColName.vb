''' <summary>
''' Shows a column name passed in through the form's Tag, lets the user edit it, and can restore the
''' original. Load splits Tag on commas: "x,Name" gives two parts, Name fills the text box, and s
''' keeps it for the Resume button. Any other part count shows a message and closes the form. Close
''' runs checkDuplex and stays open with a message when it returns True, while Cancel closes without
''' a check.
''' </summary>
Public Class frmSetBindColName
    Dim s() As String = {"", ""} 'index(0) : 更新日時、index(1) : カラム名


    Private Sub frmSetBindColName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        s = Split(CStr(Me.Tag), ",")

        If s.Length <> 2 Then
            MessageBox.Show("おかしい")
            Me.Close()
            Exit Sub
        End If

        txtBindColName.Text = s(1)

    End Sub

    Private Sub frmSetBindColName_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' フォームを閉じる。

        ' 重複を調べる
        If checkDuplex() Then
            MessageBox.Show("エラー")
            Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub btnResume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResume.Click
        txtBindColName.Text = s(1)
    End Sub

    Private Function checkDuplex() As Boolean
        Return True
    End Function


End Class
