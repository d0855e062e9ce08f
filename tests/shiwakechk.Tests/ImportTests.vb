''' <summary>
''' Checks importing an export. Picking a file fills the main grid and sets the title and status
''' totals. A temporary XML file lives only as long as the form. A blank amount is read as zero, and
''' a short line raises a warning and ends the import.
''' </summary>
Public Class ImportTests
    <Fact>
    Sub ImportShowsTheRowsInTheMainGridWithTotals()
        Dim f = Shown()
        Dim path = WriteR4()
        Pick(f.Button1, f.OpenFileDialog1, path)
        ' The title ends with the file's name, without its extension, in brackets.
        Assert.EndsWith("〔 " & IO.Path.GetFileNameWithoutExtension(path) & " 〕", f.Text)
        Dim grid = f.DataGridView1
        Assert.Equal(4, grid.RowCount)
        ' With no grid focused yet, the import goes to the first grid only.
        Assert.Equal(0, f.DataGridView2.RowCount)
        Assert.Equal({"2021/04/01", "2021/04/02", "2021/04/03", "2021/04/04"}, Column(grid, "日付"))
        Assert.Equal({"111", "621", "131", "131"}, Column(grid, "借方コード"))
        Assert.Equal({"現金", "旅費交通費", "普通預金", "普通預金"}, Column(grid, "借方科目"))
        Assert.Equal({"411", "111", "111", "411"}, Column(grid, "貸方コード"))
        Assert.Equal({"売上高", "現金", "現金", "売上高"}, Column(grid, "貸方科目"))
        Assert.Equal(New Object() {10000L, 2000L, 5000L, 8000L}, Column(grid, "借方金額"))
        Assert.Equal(New Object() {10000L, 2000L, 5000L, 8000L}, Column(grid, "貸方金額"))
        ' The parenthesised form in the sample's first 摘要 comes back as the single character ㈱.
        Assert.Equal({"㈱山田商店 売上", "電車代 A&B <往復>", "O'Neil 入金", "振込"}, Column(grid, "摘要"))
        Assert.Contains("データ数 4", f.ToolStripStatusLabel1.Text)
        ' 10,000 + 2,000 + 5,000 + 8,000 = 25,000, and the credit side adds up the same.
        Assert.Contains("借方金額合計25,000", f.ToolStripStatusLabel2.Text)
        Assert.Contains("貸方金額合計 25,000", f.ToolStripStatusLabel2.Text)
        ' The path is built from the private field x, so this test does not depend on how that
        ' value is made.
        Dim temporary = IO.Path.GetTempPath() & "zaimu" & Field(f, "x") & ".xml"
        Assert.True(IO.File.Exists(temporary))
        ' The form is disposed here rather than by Using, so the file can be checked after
        ' disposal.
        f.Dispose()
        Assert.False(IO.File.Exists(temporary))
    End Sub

    <Fact>
    Sub ImportTakesABlankCreditAsZeroAndWarnsAndStopsAtAShortRow()
        Using f = Shown()
            Dim blankCredit = R4("2021/05/01", 1, "111", "現金", 100, "411", "売上高", 0, "一行目").Split(","c)
            ' Field 28 holds the credit amount in the Harness's layout, so this line has a blank
            ' credit.
            blankCredit(28) = ""
            f.OpenFileDialog1.FileName = WriteR4(String.Join(",", blankCredit),
                                                 "2021/05/02,short,row",
                                                 R4("2021/05/03", 3, "111", "現金", 300, "411", "売上高", 300, "三行目"))
            Dim warned = False
            ' FileOk is raised directly, so the window Modal answers is the warning, not the file
            ' dialog.
            Modal(Sub() Raise(f.OpenFileDialog1, "OnFileOk", New ComponentModel.CancelEventArgs), Sub() warned = True)
            Assert.True(warned)
            ' The second line has too few fields, and the third line is not imported after it.
            Assert.Equal({"一行目"}, Column(f.DataGridView1, "摘要"))
            Assert.Equal(New Object() {0L}, Column(f.DataGridView1, "貸方金額"))
        End Using
    End Sub
End Class
