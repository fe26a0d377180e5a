Imports System.Collections.Generic
Imports System.Reflection
Imports System.Text

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own forms as a user does: the default instances, their buttons and the
''' modal dialogs they open.
''' </summary>
Friend Module Ui

    Friend ReadOnly Property Settings As Global.HtmlTempla.My.MySettings
        Get
            Return Global.HtmlTempla.My.MySettings.Default
        End Get
    End Property

    ''' <summary>A new main window on the default instance, with every setting at its default but SupportModeChange.</summary>
    Friend Function NewMain(Optional ByVal supportModeChange As Boolean = True) As frmMain
        Settings.Reset()
        Settings.SupportModeChange = supportModeChange
        RowComparer.sortColIndex = -1
        Global.HtmlTempla.My.MyProject.Forms.frmMain = Nothing
        Dim main As frmMain = Global.HtmlTempla.My.MyProject.Forms.frmMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>A new main window with the main CSV and the template chosen in the file dialogs and the output folder typed in.</summary>
    Friend Function OpenMain(ByVal csv As String, ByVal template As String, ByVal out As String, Optional ByVal advanced As Boolean = False) As frmMain
        Dim main As frmMain = NewMain()
        If advanced Then main.アドバンスToolStripMenuItem.PerformClick()
        main.txtOutputPath.Text = out
        Using New DialogAnswers(PickFile(csv), PickFile(template))
            main.btnPointCsvMain.PerformClick()
            main.btnPointHtmlTemplate.PerformClick()
        End Using
        Return main
    End Function

    ''' <summary>Presses 実行 and answers its dialogs with the replies; returns the dialogs' captions.</summary>
    Friend Function Execute(ByVal main As frmMain, ByVal ParamArray replies() As Action(Of Form)) As List(Of String)
        Dim answers As New DialogAnswers(replies)
        Using answers
            main.btnExec.PerformClick()
        End Using
        Return answers.Captions
    End Function

    Friend Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    ''' <summary>A new folder holding the given files, written as UTF-8 without BOM: name, text, name, text…</summary>
    Friend Function NewFolder(ByVal ParamArray nameAndText() As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "htmltempla-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        For i As Integer = 0 To nameAndText.Length - 1 Step 2
            File.WriteAllText(Path.Combine(dir, nameAndText(i)), nameAndText(i + 1), New UTF8Encoding(False))
        Next
        Return dir
    End Function

    Friend Function Lines(ByVal ParamArray rows() As String) As String
        Return String.Join(vbCrLf, rows) & vbCrLf
    End Function

    ''' <summary>Answers a message box or any dialog with the given result.</summary>
    Friend Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ''' <summary>Types a path into Mono's file dialog and presses Open.</summary>
    Friend Function PickFile(ByVal fileName As String) As Action(Of Form)
        Return Sub(f)
                   For Each c As Control In f.Controls
                       If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = fileName
                   Next
                   For Each c As Control In f.Controls
                       If TypeOf c Is Button AndAlso c.Text = "Open" Then CType(c, Button).PerformClick()
                   Next
               End Sub
    End Function

    ''' <summary>Presses a button of the overwrite dialog; any other dialog is closed.</summary>
    Friend Function Press(ByVal button As Func(Of frmConfirmOverwrite, Button)) As Action(Of Form)
        Return Sub(f)
                   If TypeOf f Is frmConfirmOverwrite Then button(CType(f, frmConfirmOverwrite)).PerformClick() Else f.Close()
               End Sub
    End Function

End Module

''' <summary>
''' While it lives, answers each modal dialog that opens with the next reply (a dialog with no
''' reply left is closed) and records the dialogs' captions.
''' </summary>
Friend Class DialogAnswers
    Implements IDisposable

    Public ReadOnly Captions As New List(Of String)
    Private ReadOnly replies As New Queue(Of Action(Of Form))
    Private ReadOnly answered As New List(Of Form)
    Private failure As Exception
    Private WithEvents timer As New Timer With {.Interval = 50}

    Public Sub New(ByVal ParamArray replyList() As Action(Of Form))
        For Each r As Action(Of Form) In replyList
            replies.Enqueue(r)
        Next
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            Dim f As Form = Application.OpenForms(i)
            If f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f) Then
                answered.Add(f)
                AddHandler f.VisibleChanged, AddressOf dialog_VisibleChanged
                Captions.Add(f.Text)
                Dim answer As Action(Of Form) = If(replies.Count > 0, replies.Dequeue(), Sub(d) d.Close())
                ' Posted rather than run here, so a dialog that the answer opens is answered too. An
                ' answer that throws closes its dialog, and Dispose throws that exception again.
                f.BeginInvoke(Sub()
                                  Try
                                      answer(f)
                                  Catch ex As Exception
                                      failure = ex
                                      f.Close()
                                  End Try
                              End Sub)
                Return
            End If
        Next
    End Sub

    ' Mono's file dialog shows the same form each time, so a closed dialog counts as new again.
    Private Sub dialog_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As Form = CType(sender, Form)
        If Not f.Visible Then
            answered.Remove(f)
            RemoveHandler f.VisibleChanged, AddressOf dialog_VisibleChanged
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
        If failure IsNot Nothing Then Throw failure
    End Sub

End Class
