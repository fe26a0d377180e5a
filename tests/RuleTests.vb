''' <summary>
''' Checks rules of the main form beyond dialogs: a page name that leads outside the output folder,
''' the order in which finalCheck reports missing input, and how RowComparer orders rows up to its
''' shared sort column.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub PageNamedOutsideOutputFolderIsNotWritten()
        Dim dir As String = NewFolder("data.csv", Lines("name", "a"), "page.html", "<p>{name}</p>")
        Dim parent As String = NewFolder()
        Dim out As String = Path.Combine(parent, "out")
        Directory.CreateDirectory(out)
        Dim main As frmMain = OpenMain(Path.Combine(dir, "data.csv"), Path.Combine(dir, "page.html"), out)
        ' The prefix ..\ would place the page beside out. The page is skipped and reported in
        ' txtResult, and only the index is written.
        Settings.outputPrefix = "..\"

        Execute(main, Reply(DialogResult.Yes), Reply(DialogResult.OK))

        Assert.Equal({"_index.html"}, Directory.GetFileSystemEntries(out).Select(Function(p) Path.GetFileName(p)).ToArray())
        Assert.Equal({out}, Directory.GetFileSystemEntries(parent))
        Assert.Contains("保存先フォルダの外", main.txtResult.Text)
    End Sub

    <Fact>
    Public Sub FinalCheckPointsToMainThenSubThenPasses()
        Dim main As frmMain = NewMain()
        ' finalCheck returns 1 while main input is missing, and 0 once the main CSV, template,
        ' folder and both charsets are set. In advanced mode with no sub CSV, it returns 2.
        Assert.Equal(1L, CallPrivate(main, "finalCheck"))

        main.txtCsvMain.Text = "main.csv"
        main.txtHtmlTemplate.Text = "page.html"
        main.txtOutputPath.Text = NewFolder()
        main.cboCharsetCsvMain.SelectedIndex = 0
        main.cboCharsetHtmlTemplate.SelectedIndex = 0
        Assert.Equal(0L, CallPrivate(main, "finalCheck"))

        main.アドバンスToolStripMenuItem.PerformClick()
        Assert.Equal(2L, CallPrivate(main, "finalCheck"))
    End Sub

    <Fact>
    Public Sub RowComparerOrdersByColumnsUpToSortIndex()
        Dim grid As New DataGridView
        grid.Columns.Add("k1", "k1")
        grid.Columns.Add("k2", "k2")
        grid.Rows.Add("a", "2")
        grid.Rows.Add("a", "10")
        Dim first As DataGridViewRow = grid.Rows(0)
        Dim second As DataGridViewRow = grid.Rows(1)

        ' sortColIndex is shared. At -1 no column is compared, and at 0 only k1 is compared, where
        ' both rows hold "a". At 1, k2 is compared as text, so "2" follows "10", and Descending
        ' flips the sign.
        RowComparer.sortColIndex = -1
        Assert.Equal(0, New RowComparer(SortOrder.Ascending).Compare(first, second))
        RowComparer.sortColIndex = 0
        Assert.Equal(0, New RowComparer(SortOrder.Ascending).Compare(first, second))
        RowComparer.sortColIndex = 1
        Assert.True(New RowComparer(SortOrder.Ascending).Compare(first, second) > 0)
        Assert.True(New RowComparer(SortOrder.Descending).Compare(first, second) < 0)
        RowComparer.sortColIndex = -1
    End Sub

End Class
