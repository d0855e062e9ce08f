''' <summary>
''' Checks Form1's marking of rows with check values 0 to 3, along with its views, reset, copy,
''' alternate colour, sorting and font size. Each test shows a form and imports the four-row sample
''' through the Harness. It then selects cells and raises key presses, mouse events or menu clicks
''' the way the program receives them. Finally it reads back the grid's values, row colours, status
''' labels, the clipboard or private fields. The expected numbers depend on the sample's order: rows
''' 0 to 3 hold No 1 to 4.
''' </summary>
Public Class CheckTests
    <Fact>
    Sub Keys0To3SetTheChecksColoursAndCounts()
        Using f = Import(Shown())
            Dim grid = f.DataGridView1
            ' Key 1 marks rows 0 and 2, key 2 marks row 1 and key 3 marks row 3.
            Press(grid, "1"c, 0, 2)
            Press(grid, "2"c, 1)
            Press(grid, "3"c, 3)
            ' Key 0 clears the mark that key 1 gave row 2, leaving 1, 2, 0, 3.
            Press(grid, "0"c, 2)
            ' A key outside 0 to 3 leaves the marks of the selected rows as they were.
            Press(grid, "x"c, 0, 1, 3)
            Assert.Equal({1, 2, 0, 3}, Checks(grid))
            ' Each row's background must follow its check value: 0 has no colour, then Aquamarine,
            ' Gold and Plum.
            AssertColours(grid)
            ' Row 2 is back at 0, so each of the three checks is counted once.
            Assert.Contains("チェック1の数 1  チェック2の数 1  チェック3の数 1", f.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Sub SelectedAmountsGiveDebitCreditAndDifference()
        Using f = Import(Shown())
            Dim grid = f.DataGridView1
            grid.ClearSelection()
            grid.Rows(0).Cells("借方金額").Selected = True
            grid.Rows(1).Cells("貸方金額").Selected = True
            grid.Rows(2).Cells("摘要").Selected = True
            ' The mouse-up event carries no amounts itself; the label is computed from whichever
            ' cells are selected when it fires.
            Dim up = New DataGridViewCellMouseEventArgs(2, 0, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
            Raise(grid, "OnCellMouseUp", up)
            ' Row 0's 借方金額 is 10,000 and row 1's 貸方金額 is 2,000, so the difference is 10,000 -
            ' 2,000 = 8,000. The selected 摘要 cell is not an amount and adds nothing.
            Assert.Equal(" ●選択金額：借方 10,000 貸方 2,000 差額 8,000", f.ToolStripStatusLabel3.Text)
            grid.ClearSelection()
            Raise(grid, "OnCellMouseUp", up)
            ' With no cell selected the label is emptied rather than showing zeros.
            Assert.Equal("", f.ToolStripStatusLabel3.Text)
        End Using
    End Sub

    <Fact>
    Sub ViewsShowTheCheckedRows()
        Using f = Import(Shown())
            Dim grid = f.DataGridView1
            Press(grid, "1"c, 0)
            Press(grid, "2"c, 1)
            Press(grid, "3"c, 2)
            f.チェックのみToolStripMenuItem.PerformClick()
            ' No 4 was never marked, so only rows with a non-zero check remain.
            Assert.Equal({1, 2, 3}, Numbers(grid))
            Dim views = {(f.C1のみ表示ToolStripMenuItem1, {1}), (f.C2のみ表示ToolStripMenuItem1, {2}),
                         (f.C3のみ表示ToolStripMenuItem1, {3}), (f.すべてのチェックを表示ToolStripMenuItem, {1, 2, 3})}
            For Each v In views
                v.Item1.PerformClick()
                Assert.Equal(v.Item2, Numbers(grid))
                ' Colours must still match the marks after each view rebuilds the rows shown.
                AssertColours(grid)
            Next
            'Ctrl+9 narrows the view the grid shows: both sides of an either-code filter, or no filter at all
            Filter(f, f.RadioButton4, "131")
            f.チェックのみToolStripMenuItem.PerformClick()
            Assert.Equal({3}, Numbers(grid))
            AssertColours(grid)
            ' Empty search text drops the filter, so the checked-only view again covers all four
            ' rows.
            Filter(f, f.RadioButton4, "")
            f.チェックのみToolStripMenuItem.PerformClick()
            Assert.Equal({1, 2, 3}, Numbers(grid))
            Import(f) 'a new import shows all its rows, whatever view the grid had
            Assert.Equal({0, 0, 0, 0}, Checks(grid))
        End Using
    End Sub

    <Fact>
    Sub ResetClearsTheShownRowsOnly()
        Using f = Import(Shown())
            Dim grid = f.DataGridView1
            Press(grid, "1"c, 0, 1, 3)
            Press(grid, "2"c, 2)
            f.C1のみ表示ToolStripMenuItem1.PerformClick()
            ' Only rows with check 1 are shown, so only those are reset. That empties the view,
            ' since none of them has check 1 any more.
            f.背景色を初期化するToolStripMenuItem.PerformClick()
            Assert.Equal(0, grid.RowCount)
            ' The private dataset holds every imported row, so it shows what the reset left on
            ' rows outside the view.
            Dim data = DirectCast(Field(f, "ds1"), DataSet).Tables(0)
            ' Row 2, hidden under the check-1 view, keeps its 2.
            Assert.Equal({0, 0, 2, 0}, data.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("c"))).ToArray())
        End Using
    End Sub

    <Fact>
    Sub CopyPutsTheSelectionWithHeadersOnTheClipboard()
        Using f = Import(Shown())
            Dim grid = f.DataGridView1
            grid.ClearSelection()
            grid.Rows(1).Cells("借方科目").Selected = True
            grid.Rows(1).Cells("摘要").Selected = True
            f.選択範囲をコピーするToolStripMenuItem.PerformClick()
            Dim text = Clipboard.GetText()
            Assert.Contains("借方科目", text)
            Assert.Contains("摘要", text)
            ' Both selected cells of row 1 must be copied, with their headers.
            Assert.Contains("旅費交通費", text)
            ' Ampersand and angle brackets must come through as written.
            Assert.Contains("電車代 A&B <往復>", text)
            ' 現金 is row 1's 貸方科目, which was not selected, so cells outside the selection are left
            ' out.
            Assert.DoesNotContain("現金", text)
        End Using
    End Sub

    <Fact>
    Sub AlternateRowColourGoesOffAndOn()
        Using f = Import(Shown())
            Dim grid = f.DataGridView1
            f.無効ToolStripMenuItem.PerformClick()
            ' Painting with the alternate colour off must not throw, since the Harness makes a
            ' fault at paint fail the test.
            Using picture As New Bitmap(grid.Width, grid.Height)
                grid.DrawToBitmap(picture, New Rectangle(Point.Empty, grid.Size))
            End Using
            Assert.Equal(Color.Empty, grid.AlternatingRowsDefaultCellStyle.BackColor)
            f.有効ToolStripMenuItem.PerformClick()
            Assert.Equal(Color.FromArgb(192, 192, 255), grid.AlternatingRowsDefaultCellStyle.BackColor)
        End Using
    End Sub

    <Fact>
    Sub SortKeepsTheCheckColours()
        Using f = Import(Shown())
            Dim grid = f.DataGridView1
            Press(grid, "1"c, 0)
            Press(grid, "2"c, 1)
            Dim header = grid.Columns("借方科目").Index
            Raise(grid, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(header, -1, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
            ' Sorting on 借方科目 changes the row order, so the colours checked next cannot simply be
            ' in the old positions.
            Assert.NotEqual({1, 2, 3, 4}, Numbers(grid))
            AssertColours(grid)
            ' Exactly the two marked rows, wherever they moved, keep a background colour.
            Assert.Equal(2, grid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) r.DefaultCellStyle.BackColor <> Color.Empty))
        End Using
    End Sub

    <Fact>
    Sub FontSizeItemsSetTheFontTheCellsAreDrawnWith()
        Using f = Import(Shown())
            Dim grid = f.DataGridView1
            ' Each item's text is the point size it sets, parsed below as a Single.
            For Each item In {f.ToolStripMenuItem6, f.ToolStripMenuItem5, f.ToolStripMenuItem4, f.ToolStripMenuItem3, f.ToolStripMenuItem2}
                item.PerformClick()
                ' Both body cells and header cells must pick up the size.
                Assert.Equal(CSng(item.Text), grid.Rows(0).Cells("日付").InheritedStyle.Font.Size)
                Assert.Equal(CSng(item.Text), grid.Columns("日付").HeaderCell.InheritedStyle.Font.Size)
            Next
            'At 12 a date is drawn, not left out of a row too low for it, also in the rows a filter makes
            Filter(f, f.RadioButton1, "131")
            ' Clearing the selection keeps the highlight colour out of the pixels counted as ink.
            grid.ClearSelection()
            Using picture As New Bitmap(grid.Width, grid.Height)
                grid.DrawToBitmap(picture, New Rectangle(Point.Empty, grid.Size))
                Dim cell = grid.GetCellDisplayRectangle(grid.Columns("日付").Index, 1, False)
                ' The cell's one-pixel border is skipped, so only dark pixels drawn inside it
                ' count as the date.
                Dim ink = From x In Enumerable.Range(cell.Left + 1, cell.Width - 2), y In Enumerable.Range(cell.Top + 1, cell.Height - 2)
                          Where picture.GetPixel(x, y).GetBrightness() < 0.5
                Assert.NotEmpty(ink)
            End Using
        End Using
    End Sub

    <Fact>
    Sub ResetAndCopyWorkOnTheSecondGrid()
        Using f = Import(Shown())
            ' Check 3 on every row of the first grid must survive everything done to the second
            ' grid.
            Press(f.DataGridView1, "3"c, 0, 1, 2, 3)
            Dim grid = f.DataGridView2
            ' Raising the focus event on the second grid makes it the one that later imports,
            ' resets and copies act on.
            Raise(grid, "OnGotFocus", EventArgs.Empty)
            Press(grid, "1"c) 'a key on the second grid before its import changes nothing
            Import(f, R4("2021/06/01", 7, "111", "現金", 700, "411", "売上高", 700, "右の一行目"),
                      R4("2021/06/02", 8, "131", "普通預金", 800, "411", "売上高", 800, "右の二行目"))
            Press(grid, "1"c, 0, 1)
            f.背景色を初期化するToolStripMenuItem.PerformClick()
            ' The reset acts only on the second grid, so the first grid keeps its 3s below.
            Assert.Equal({0, 0}, Checks(grid))
            AssertColours(grid)
            Assert.Equal({3, 3, 3, 3}, Checks(f.DataGridView1))
            ' This selection is added to the one the key press left, so row 1 is selected and its
            ' 摘要 is copied.
            grid.Rows(1).Cells("摘要").Selected = True
            f.選択範囲をコピーするToolStripMenuItem.PerformClick()
            Assert.Contains("右の二行目", Clipboard.GetText())
        End Using
    End Sub
End Class
