Imports System.Text

Public Class BasicModeTests

    ''' <summary>
    ''' Three data rows under a header line. NewFolder writes this text as UTF-8 without BOM.
    ''' </summary>
    Private Const CsvText As String = "name,price" & vbCrLf & "りんご,100" & vbCrLf & "みかん,80" & vbCrLf & "ぶどう,300" & vbCrLf

    <Fact>
    Public Sub MainWindowOpensInBasicMode()
        Dim main As frmMain = NewMain()

        Assert.False(main.tabCsv.TabPages.Contains(main.tabSub))
        ' A fresh window starts in basic mode, with no sub tab and a title ending in (ベーシックモード).
        Assert.Equal(Settings.appName & "(ベーシックモード)", main.Text)

        ' With SupportModeChange off, the advanced menu item is disabled.
        main = NewMain(supportModeChange:=False)
        Assert.False(main.アドバンスToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub ChoosingMainCsvReadsItWithTitlesAndSelectsEveryRow()
        Dim dir As String = NewFolder("data.csv", CsvText)
        Dim main As frmMain = NewMain()

        Using New DialogAnswers(PickFile(Path.Combine(dir, "data.csv")))
            main.btnPointCsvMain.PerformClick()
        End Using

        ' The charset box shows the detected encoding, here UTF-8 without BOM.
        Assert.Equal("UTF-8（BOMなし）", main.cboCharsetCsvMain.Text)
        Assert.Equal({"name", "price"}, main.DGVMain.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToArray())
        ' The header line becomes the column titles, so three data rows remain.
        Assert.Equal(3, main.DGVMain.RowCount)
        Assert.Equal("みかん", main.DGVMain.Rows(1).Cells(0).Value)
        Assert.All(main.DGVMain.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.True(r.Selected))
    End Sub

    <Fact>
    Public Sub BasicRunWritesSelectedRowsAndIndex()
        Dim dir As String = NewFolder("data.csv", CsvText, "page.html", "<p>{name}:{price}</p>")
        Dim out As String = NewFolder()
        Dim main As frmMain = OpenMain(Path.Combine(dir, "data.csv"), Path.Combine(dir, "page.html"), out)
        ' The template charset choice governs the pages' encoding, and this choice adds a BOM.
        main.cboCharsetHtmlTemplate.Text = "UTF-8（BOM付き）"
        ' Deselecting row 0 skips its page, and the other rows keep their numbers, so pages 2 and
        ' 3 are written rather than 1 and 2.
        main.DGVMain.Rows(0).Selected = False

        Dim captions As List(Of String) = Execute(main, Reply(DialogResult.Yes), Reply(DialogResult.OK))

        ' The dialogs seen are the 確認 prompt, then the 通知 notice.
        Assert.Equal({"確認", "通知"}, captions)
        Assert.False(File.Exists(Path.Combine(out, "1.html")))
        Dim page As Byte() = File.ReadAllBytes(Path.Combine(out, "2.html"))
        ' EF BB BF is the UTF-8 BOM added by the chosen charset.
        Assert.Equal(New Byte() {&HEF, &HBB, &HBF}, page.Take(3).ToArray())
        Assert.Equal("<p>みかん:80</p>", Encoding.UTF8.GetString(page, 3, page.Length - 3))
        Assert.Equal("<p>ぶどう:300</p>", File.ReadAllText(Path.Combine(out, "3.html")))
        Dim index As Byte() = File.ReadAllBytes(Path.Combine(out, "_index.html"))
        ' The index page is written without a BOM even though the pages have one.
        Assert.NotEqual(&HEF, index(0))
        Dim indexText As String = Encoding.UTF8.GetString(index)
        ' Index links use the full output path and show the page number as the link text.
        Assert.Contains(out & "\2.html"">2<", indexText)
        Assert.Contains(out & "\3.html"">3<", indexText)
        Assert.DoesNotContain("1.html", indexText)
    End Sub

    <Fact>
    Public Sub TemplateFolderButtonEnablesRunIntoThatFolder()
        Dim dir As String = NewFolder("data.csv", CsvText, "page.html", "<p>{name}</p>")
        Dim main As frmMain = OpenMain(Path.Combine(dir, "data.csv"), Path.Combine(dir, "page.html"), "")

        ' The button fills the output box with the template's folder, as the assertion below
        ' confirms.
        main.btnCopyPath.PerformClick()
        Execute(main, Reply(DialogResult.Yes), Reply(DialogResult.OK))

        Assert.Equal(dir, main.txtOutputPath.Text)
        Assert.Equal("<p>みかん</p>", File.ReadAllText(Path.Combine(dir, "2.html")))
        Assert.True(File.Exists(Path.Combine(dir, "_index.html")))
    End Sub

    <Fact>
    Public Sub GetCodeTellsJapaneseEncodingsAndRefusesBinary()
        Dim text As String = "日本語の文章です。テンプレートを置き換えます。"
        Dim bom As Boolean

        ' GetCode returns the detected encoding and sets bom by reference. 932, 51932 and 50220
        ' are Shift_JIS, EUC-JP and ISO-2022-JP.
        Assert.Equal(932, clsDetectEncode.GetCode(Encoding.GetEncoding(932).GetBytes(text), bom).CodePage)
        Assert.Equal(51932, clsDetectEncode.GetCode(Encoding.GetEncoding(51932).GetBytes(text), bom).CodePage)
        Assert.Equal(50220, clsDetectEncode.GetCode(Encoding.GetEncoding(50220).GetBytes(text), bom).CodePage)
        Assert.Equal(65001, clsDetectEncode.GetCode(New UTF8Encoding(False).GetBytes(text), bom).CodePage)
        Assert.False(bom)
        Assert.Equal(65001, clsDetectEncode.GetCode(Encoding.UTF8.GetPreamble().Concat(Encoding.UTF8.GetBytes(text)).ToArray(), bom).CodePage)
        Assert.True(bom)
        ' Bytes that fit no encoding give Nothing.
        Assert.Null(clsDetectEncode.GetCode(New Byte() {&H41, &H1, &H2, &HFF}, bom))
        ' One two-byte UTF-8 character is enough to be detected as UTF-8.
        Assert.Equal(65001, clsDetectEncode.GetCode(Encoding.UTF8.GetBytes("ß"), bom).CodePage)
    End Sub

End Class
