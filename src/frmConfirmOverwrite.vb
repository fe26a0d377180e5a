''' <summary>
''' Asks the user what to do about a file name that already exists, showing that name in its
''' message. Each button stores a code in Result and closes the form, so the caller reads Result
''' once the form has closed. The "all" codes add 128 to the Yes, No and Rename codes.
''' </summary>
Public Class frmConfirmOverwrite
    Public Shared NONE As Integer = DialogResult.None
    Public Shared YES As Integer = DialogResult.Yes
    Public Shared NO As Integer = DialogResult.No
    Public Shared CANCEL As Integer = DialogResult.Cancel
    ''' <summary>
    ''' With DialogResult.Yes = 6, ALLYES is 134. Since 6 and 7 are below 128, bit 128 marks an
    ''' apply-to-all answer.
    ''' </summary>
    Public shared ALLYES As Integer = DialogResult.Yes + 128
    Public shared ALLNO As Integer = DialogResult.No + 128
    ''' <summary>
    ''' 256 sits above every ALL code (at most 135), so ALLRENAME is 384 and does not clash with
    ''' them.
    ''' </summary>
    Public Shared RENAME As Integer = 256
    Public Shared ALLRENAME As integer = RENAME + 128
    ''' <summary>
    ''' Stays NONE when the dialog is closed without pressing a button.
    ''' </summary>
    Public Result As Long = NONE

    Private filename As String = ""

    Public Sub New(ByVal filename As String)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.filename = filename
    End Sub

    Private Sub doYes(sender As System.Object, e As System.EventArgs) Handles btnYes.Click
        Result = YES
        Me.Close()
    End Sub

    Private Sub doNo(sender As System.Object, e As System.EventArgs) Handles btnNo.Click
        Result = NO
        Me.Close()
    End Sub

    Private Sub doAllYes(sender As System.Object, e As System.EventArgs) Handles btnAllYes.Click
        Result = ALLYES
        Me.Close()
    End Sub

    Private Sub doAllNo(sender As System.Object, e As System.EventArgs) Handles btnAllNo.Click
        Result = ALLNO
        Me.Close()
    End Sub

    Private Sub doCancel(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Result = CANCEL
        Me.Close()
    End Sub

    Private Sub doRename(sender As System.Object, e As System.EventArgs) Handles btnRename.Click
        Result = RENAME
        Me.Close()
    End Sub

    Private Sub doAllRename(sender As System.Object, e As System.EventArgs) Handles btnAllRename.Click
        Result = ALLRENAME
        Me.Close()
    End Sub

    Private Sub frmConfirmOverwrite_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The label is set on every repaint, so it shows the constructor's filename only once the
        ' form is painted.
        lblMsg1.Text = "このフォルダには既に'" + filename + "'が存在します。"
    End Sub
End Class
