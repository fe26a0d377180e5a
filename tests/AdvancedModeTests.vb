Imports System.ComponentModel

Public Class AdvancedModeTests

    ''' <summary>Advanced mode with main CSV, template, output folder and sub CSV chosen as a user does.</summary>
    Private Shared Function OpenAdvanced(ByVal dir As String, ByVal out As String) As frmMain
        Dim main As frmMain = OpenMain(Path.Combine(dir, "main.csv"), Path.Combine(dir, "page.html"), out, advanced:=True)
        ' The sub tab is brought forward before its button is pressed, as a user would do.
        main.tabCsv.SelectedTab = main.tabSub
        ' The file dialog opened by the click is answered by typing the sub CSV path and pressing
        ' Open.
        Using New DialogAnswers(PickFile(Path.Combine(dir, "sub.csv")))
            main.btnPointCsvSub.PerformClick()
        End Using
        Return main
    End Function

    ''' <summary>Links the first main column to the first (or the given) sub column in リンク設定.</summary>
    Private Shared Sub LinkFirstColumns(ByVal main As frmMain, Optional ByVal subColumn As Integer = 0)
        ' Runs inside the modal link dialog. It moves the first main column across, binds it to
        ' sub column subColumn and confirms with OK, which stores the pair in Settings.
        Using New DialogAnswers(Sub(f)
                                    Dim link As frmConfigLink = CType(f, frmConfigLink)
                                    link.lstCandidateMain.SelectedIndex = 0
                                    link.btmAdd.PerformClick()
                                    link.cboCandidateSub.SelectedIndex = subColumn
                                    link.btmBind.PerformClick()
                                    link.btnOK.PerformClick()
                                End Sub)
            main.btnLink.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub AdvancedRunRepeatsSubBlockForLinkedRows()
        ' A1 matches cup and book, in sub-file order, and B2 matches pen. C3 matches no main row,
        ' so it appears in no page.
        Dim dir As String = NewFolder("main.csv", Lines("id,name", "A1,Alice", "B2,Bob"),
                                      "sub.csv", Lines("id,item", "B2,pen", "A1,cup", "A1,book", "C3,ink"),
                                      "page.html", "<h1>{name}</h1>{#sub}<li>{item}</li>{#/sub}<p>{id}</p>")
        Dim out As String = NewFolder()
        Dim main As frmMain = OpenAdvanced(dir, out)
        Assert.True(main.tabCsv.TabPages.Contains(main.tabSub))
        Assert.Equal("pen", main.DGVSub.Rows(0).Cells(1).Value)

        LinkFirstColumns(main)
        ' The pair is saved by generated column name, where col001 is each file's first column,
        ' not by header text.
        Assert.Equal({"1", "col001", "col001"}, {Settings.numLinks.ToString, Settings.linkColMain1, Settings.linkColSub1})
        ' Yes answers the run's confirmation, and OK dismisses the final notice.
        Execute(main, Reply(DialogResult.Yes), Reply(DialogResult.OK))

        ' Each copy of the sub block is followed by CRLF. The text around the block is filled
        ' once, from the main row.
        Assert.Equal("<h1>Alice</h1><li>cup</li>" & vbCrLf & "<li>book</li>" & vbCrLf & "<p>A1</p>", File.ReadAllText(Path.Combine(out, "1.html")))
        Assert.Equal("<h1>Bob</h1><li>pen</li>" & vbCrLf & "<p>B2</p>", File.ReadAllText(Path.Combine(out, "2.html")))
    End Sub

    <Fact>
    Public Sub SubCsvIsRefusedWithoutMainCsv()
        Dim main As frmMain = NewMain()
        main.アドバンスToolStripMenuItem.PerformClick()

        Dim answers As New DialogAnswers(Reply(DialogResult.OK))
        Using answers
            ' Focus goes to the sub path box, then PointCsvSub is invoked by reflection with that
            ' box as sender. With no main CSV chosen, it must refuse.
            main.txtCsvSub.Focus()
            CallPrivate(main, "PointCsvSub", main.txtCsvSub, EventArgs.Empty)
        End Using

        ' Exactly one dialog appears, the 入力 message. No file dialog opens, and the box stays
        ' empty.
        Assert.Equal({"入力"}, answers.Captions)
        Assert.Equal("", main.txtCsvSub.Text)
    End Sub

    <Fact>
    Public Sub TemplateWithoutSubBlockIsWarnedAndWritesNothing()
        Dim dir As String = NewFolder("main.csv", Lines("id,name", "A1,Alice"), "sub.csv", Lines("id,item", "A1,cup"),
                                      "page.html", "<h1>{name}</h1>")
        Dim out As String = NewFolder()
        Dim main As frmMain = OpenAdvanced(dir, out)
        LinkFirstColumns(main)

        ' In advanced mode, a template without a sub block gets the confirmation and then a 警告.
        ' The folder stays empty, without even an index.
        Dim captions As List(Of String) = Execute(main, Reply(DialogResult.Yes), Reply(DialogResult.OK))

        Assert.Equal({"確認", "警告"}, captions)
        Assert.Empty(Directory.GetFiles(out))
    End Sub

    <Fact>
    Public Sub LinkDialogLeavesOutPairOfColumnNoLongerRead()
        Dim dir As String = NewFolder("main.csv", Lines("id,name", "A1,Alice"), "sub.csv", Lines("id,item", "A1,cup"),
                                      "narrow.csv", Lines("id", "A1"), "page.html", "{#sub}{id}{#/sub}")
        Dim main As frmMain = OpenAdvanced(dir, NewFolder())
        ' Binds main col001 to the sub file's second column. Choosing narrow.csv then leaves only
        ' one sub column, so the pair points at a column that is no longer read.
        LinkFirstColumns(main, subColumn:=1)
        Using New DialogAnswers(PickFile(Path.Combine(dir, "narrow.csv")))
            main.btnPointCsvSub.PerformClick()
        End Using

        Dim pairs As Integer = -1
        ' Counts the listed pairs, then closes the dialog instead of pressing OK.
        Using New DialogAnswers(Sub(f)
                                    pairs = CType(f, frmConfigLink).lsvLink.Items.Count
                                    f.Close()
                                End Sub)
            main.btnLink.PerformClick()
        End Using

        Assert.Equal(0, pairs)
    End Sub

    <Fact>
    Public Sub LinkValueWithQuoteMatchesSubRows()
        ' The link value holds a single quote, and only the O'Neil row may match, not the Neil
        ' row.
        Dim dir As String = NewFolder("main.csv", Lines("id,name", "O'Neil,Neil"), "sub.csv", Lines("id,item", "O'Neil,cap", "Neil,pen"),
                                      "page.html", "{#sub}<li>{item}</li>{#/sub}")
        Dim out As String = NewFolder()
        Dim main As frmMain = OpenAdvanced(dir, out)
        LinkFirstColumns(main)

        Execute(main, Reply(DialogResult.Yes), Reply(DialogResult.OK))

        Assert.Equal("<li>cap</li>" & vbCrLf, File.ReadAllText(Path.Combine(out, "1.html")))
    End Sub

    <Fact>
    Public Sub DataBindSortsSubRowsUpToClickedColumn()
        ' The sub keys k1 and k2 are unordered in the file, and k2 is the clicked column.
        Dim dir As String = NewFolder("main.csv", Lines("a,b,c", "1,2,3"),
                                      "sub.csv", Lines("k1,k2,v,w", "b,2,x,x", "a,9,x,x", "b,1,x,x", "a,10,x,x"),
                                      "page.html", "{#sub}{/sub}")
        Dim main As frmMain = OpenAdvanced(dir, NewFolder())

        ' A header click first sorts the view by that column (Mono's automatic sort), then binds.
        main.DGVSub.Sort(main.DGVSub.Columns(1), ListSortDirection.Ascending)
        ' Column index 1 with row index -1 is a click on the k2 header.
        CallPrivate(main, "DGVSub_ColumnHeaderMouseClick", main.DGVSub,
                    New DataGridViewCellMouseEventArgs(1, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))

        Dim keys As String() = main.DGVSub.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow) _
                                   .Select(Function(r) CStr(r.Cells(0).Value) & CStr(r.Cells(1).Value)).ToArray()
        ' Rows sort by k1 then k2 as text, so "10" precedes "9" and a10 comes before a9.
        Assert.Equal({"a10", "a9", "b1", "b2"}, keys)
        Assert.Equal(1, RowComparer.sortColIndex)
        ' In row 0, the cells of sorted columns 0 and 1 turn pink, while columns 2 and 3 stay
        ' white.
        Assert.Equal({Color.Pink, Color.Pink, Color.White, Color.White},
                     Enumerable.Range(0, 4).Select(Function(i) main.DGVSub.Item(i, 0).Style.BackColor).ToArray())
    End Sub

End Class
