Imports System.IO
Imports System.Text

''' <summary>
''' 複数の画面から使う共通処理
''' </summary>
Public Module modCommon

    ''' <summary>
    ''' 上書き確認画面を表示し、押されたボタンの値（frmConfirmOverwrite の定数）を返す
    ''' </summary>
    ''' <param name="fileName">既に存在するファイル名</param>
    Public Function ConfirmOverWrite(ByVal fileName As String) As Long
        ' The Using block disposes the dialog only after ShowDialog has returned and Result has
        ' been read, so Result comes from a closed but still undisposed form.
        Using frm As New frmConfirmOverwrite(fileName)
            frm.ShowDialog()
            Return frm.Result
        End Using
    End Function

    ''' <summary>
    ''' 文字列を指定の文字コードでファイルに書き込む。UTF-8 は isHaveBOM が真のときだけ BOM を付ける
    ''' </summary>
    Public Sub writeText(ByVal path As String, ByVal text As String, ByVal encodeName As String, ByVal isHaveBOM As Boolean, ByVal encoding As Encoding)
        ' Only the exact name "UTF-8" replaces the passed encoding. UTF8Encoding(True) makes
        ' WriteAllText write EF BB BF first, and False writes no BOM. Any other name keeps the
        ' caller's encoding unchanged.
        If encodeName = "UTF-8" Then
            encoding = New UTF8Encoding(isHaveBOM)
        End If
        File.WriteAllText(path, text, encoding)
    End Sub

    ''' <summary>
    ''' 見出しの文字列から列名を取得する。見つからない場合は空文字
    ''' </summary>
    Public Function getColnameFromText(ByVal grid As DataGridView, ByVal headerText As String) As String
        For Each col As DataGridViewColumn In grid.Columns
            ' When headers repeat, the first matching column wins.
            If col.HeaderText = headerText Then
                Return col.Name
            End If
        Next
        Return ""
    End Function

End Module
