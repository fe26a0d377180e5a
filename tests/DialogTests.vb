
''' <summary>
''' Checks the dialogs reached from the main window: the charset warning, output naming, the
''' overwrite choices, the application settings and settings persistence. Each test builds the
''' window through the Ui helpers and presses buttons. DialogAnswers answers each modal dialog in
''' the order it opens, so the replies must follow the program's own dialog order. Settings is the
''' shared default instance that NewMain resets.
''' </summary>
Public Class DialogTests

    ''' <summary>Basic mode with a three-row CSV and a template chosen as a user does.</summary>
    Private Shared Function OpenBasic(ByVal out As String) As frmMain
        ' Three rows, so a run writes at most three pages.
        Dim dir As String = NewFolder("data.csv", Lines("name,price", "りんご,100", "みかん,80", "ぶどう,300"), "page.html", "<p>{name}</p>")
        Return OpenMain(Path.Combine(dir, "data.csv"), Path.Combine(dir, "page.html"), out)
    End Function

    ''' <summary>Presses 実行, answers はい, gives the overwrite dialogs their replies, then closes the notice.</summary>
    Private Shared Function ExecuteAnswering(ByVal main As frmMain, ByVal ParamArray overwriteReplies() As Action(Of Form)) As List(Of String)
        ' Replies go in dialog order: Yes to the confirmation, one reply per overwrite dialog,
        ' then OK to the final notice.
        Dim replies As New List(Of Action(Of Form)) From {Reply(DialogResult.Yes)}
        replies.AddRange(overwriteReplies)
        replies.Add(Reply(DialogResult.OK))
        Return Execute(main, replies.ToArray())
    End Function

    <Fact>
    Public Sub CharsetWarningFollowsItsSetting()
        ' The file is stored as UTF-8 but declares Shift_JIS, so the declared and detected
        ' charsets disagree.
        Dim dir As String = NewFolder("page.html", "<meta http-equiv=""Content-Type"" content=""text/html; charset=Shift_JIS""><p>{name}</p>")
        Dim main As frmMain = NewMain()

        Settings.warnUnmatchCharset = False
        Dim quiet As New DialogAnswers(PickFile(Path.Combine(dir, "page.html")), Reply(DialogResult.OK))
        Using quiet
            main.btnPointHtmlTemplate.PerformClick()
        End Using
        Settings.warnUnmatchCharset = True
        Dim warned As New DialogAnswers(PickFile(Path.Combine(dir, "page.html")), Reply(DialogResult.OK))
        Using warned
            main.btnPointHtmlTemplate.PerformClick()
        End Using

        ' Only the run with warnUnmatchCharset on shows a 警告 dialog.
        Assert.DoesNotContain("警告", quiet.Captions)
        Assert.Contains("警告", warned.Captions)
    End Sub

    <Fact>
    Public Sub OutputNameDialogSetsNamesOfPages()
        Dim out As String = NewFolder()
        Dim main As frmMain = OpenBasic(out)

        ' An empty start number and "1.5" must both be refused, each time leaving the dialog open.
        Dim stayedOpen As Boolean
        Using New DialogAnswers(Sub(f)
                                    Dim names As frmOutputName = CType(f, frmOutputName)
                                    names.rbtAutono.Checked = True
                                    names.txtStartno.Text = ""
                                    names.btnClose.PerformClick()
                                    stayedOpen = names.Visible
                                    names.txtStartno.Text = "1.5"
                                    names.btnClose.PerformClick()
                                    ' The And keeps the flag true only if the dialog stayed open
                                    ' both times.
                                    stayedOpen = stayedOpen And names.Visible
                                    ' Start number 7 and prefix p_ name the three rows p_7, p_8
                                    ' and p_9.
                                    names.txtStartno.Text = "7"
                                    names.txtPrefix.Text = "p_"
                                    names.btnClose.PerformClick()
                                End Sub)
            main.出力ファイル名設定ToolStripMenuItem.PerformClick()
        End Using
        ExecuteAnswering(main)
        Assert.True(stayedOpen)
        ' The filter keeps only names that exist, so the arrays are equal only when all three
        ' pages were written.
        Assert.Equal({"p_7.html", "p_8.html", "p_9.html"}, {"p_7.html", "p_8.html", "p_9.html"}.Where(Function(n) File.Exists(Path.Combine(out, n))).ToArray())

        Using New DialogAnswers(Sub(f)
                                    Dim names As frmOutputName = CType(f, frmOutputName)
                                    ' Naming by column value: the みかん row's price, 80, with the
                                    ' prefix kept from before, gives p_80.html.
                                    names.rbtColval.Checked = True
                                    names.cboColval.SelectedItem = "price"
                                    names.btnClose.PerformClick()
                                End Sub)
            main.出力ファイル名設定ToolStripMenuItem.PerformClick()
        End Using
        ExecuteAnswering(main)
        Assert.Equal("<p>みかん</p>", File.ReadAllText(Path.Combine(out, "p_80.html")))
    End Sub

    <Fact>
    Public Sub OverwriteAnswersDoWhatTheyOffer()
        ' 1.html to 3.html already exist, so every page meets the overwrite dialog.
        Dim out As String = NewFolder("1.html", "old", "2.html", "old", "3.html", "old")
        Dim main As frmMain = OpenBasic(out)

        ' Yes overwrites 1.html and No keeps 2.html. Rename writes 3.html(2) and leaves the old
        ' 3.html in place.
        ExecuteAnswering(main, Press(Function(d) d.btnYes), Press(Function(d) d.btnNo), Press(Function(d) d.btnRename))
        Assert.Equal({"<p>りんご</p>", "old", "old", "<p>ぶどう</p>"},
                     {"1.html", "2.html", "3.html", "3.html(2)"}.Select(Function(n) File.ReadAllText(Path.Combine(out, n))).ToArray())

        ' All-rename answers every conflict at once, so only the confirmation, one overwrite
        ' dialog and the notice appear. Because 3.html(2) exists, the name gains another (2).
        Dim captions As List(Of String) = ExecuteAnswering(main, Press(Function(d) d.btnAllRename))
        Assert.Equal(3, captions.Count)
        Assert.True(File.Exists(Path.Combine(out, "3.html(2)(2)")))

        File.WriteAllText(Path.Combine(out, "1.html"), "old")
        ' Cancel at the first conflict stops the run. 1.html keeps its text, no further renamed
        ' page appears, and the index links no page.
        ExecuteAnswering(main, Press(Function(d) d.btnCancel))
        Assert.Equal("old", File.ReadAllText(Path.Combine(out, "1.html")))
        Assert.False(File.Exists(Path.Combine(out, "2.html(2)(2)")))
        Assert.DoesNotContain(".html", File.ReadAllText(Path.Combine(out, "_index.html")).Replace("_index.html", ""))
    End Sub

    <Fact>
    Public Sub ApplicationSettingsSaveRuleAndRestoreDefaults()
        Dim main As frmMain = NewMain()
        Using New DialogAnswers(Sub(f)
                                    Dim config As frmConfigApp = CType(f, frmConfigApp)
                                    ' Choosing automatic numbering and closing saves the rule as
                                    ' autono.
                                    config.rbtAutono.Checked = True
                                    config.btnClose.PerformClick()
                                End Sub)
            main.アプリケーション設定ToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("autono", Settings.outputNameRule)

        Settings.extCsv = "*.x;"
        Settings.warnUnmatchCharset = False
        Dim keptOnNo, shownAfterReset As Boolean
        ' Each btnInitialize press asks for confirmation, answered by the queued No and then Yes.
        ' No keeps extCsv, while Yes restores the defaults and updates the check box.
        Using New DialogAnswers(Sub(f)
                                    Dim config As frmConfigApp = CType(f, frmConfigApp)
                                    config.btnInitialize.PerformClick()
                                    keptOnNo = Settings.extCsv = "*.x;"
                                    config.btnInitialize.PerformClick()
                                    shownAfterReset = config.chkWarnUnmatchCharset.Checked
                                    config.btnClose.PerformClick()
                                End Sub, Reply(DialogResult.No), Reply(DialogResult.Yes))
            main.アプリケーション設定ToolStripMenuItem.PerformClick()
        End Using

        Assert.True(keptOnNo)
        Assert.True(shownAfterReset)
        ' These are the defaults: the CSV extension list, the warning on and the lineno naming
        ' rule.
        Assert.Equal({"*.csv;*.tab;*.txt;", "True", "lineno"}, {Settings.extCsv, Settings.warnUnmatchCharset.ToString, Settings.outputNameRule})
    End Sub

    ''' <summary>A setting chosen before the exit is still chosen at the next start, with the others at their defaults, in a new user folder.</summary>
    <Fact>
    Public Sub SavedSettingsComeBackAtNextStart()
        Dim dataHome As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        ' XDG_DATA_HOME points at a new empty folder for this test and is restored in Finally.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", NewFolder())
        Try
            Dim firstRun As New Global.HtmlTempla.My.MySettings()
            firstRun.appMode = "advanced"
            ' Save raises SettingsSaving, whose handler reassigns every value before anything is
            ' written.
            firstRun.Save()
            Dim nextRun As New Global.HtmlTempla.My.MySettings()
            ' A new instance loads what was saved: appMode comes back, while appName and
            ' warnUnmatchCharset keep their defaults.
            Assert.Equal({"ＨＴＭＬてんぷら", "advanced", "True"}, {nextRun.appName, nextRun.appMode, nextRun.warnUnmatchCharset.ToString})
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", dataHome)
        End Try
    End Sub

End Class
