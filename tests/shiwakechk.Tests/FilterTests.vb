''' <summary>
''' Checks Form1's search, where a radio button picks the field, TextBox1 holds the text, and
''' Button4 applies it to the grid that last had the focus. The Harness's Filter helper does these
''' three steps, and results are read as the No column of the rows left. Expected rows come from the
''' sample: 借方コード 111, 621, 131, 131 and 貸方コード 411, 111, 111, 411.
''' </summary>
Public Class FilterTests
    <Fact>
    Sub DescriptionFilterTakesAQuoteAndEmptyTextShowsAll()
        Using f = Import(Shown())
            ' A single quote in the text must still match, here the 摘要 of No 3.
            Filter(f, f.RadioButton3, "O'Neil")
            Assert.Equal({3}, Numbers(f.DataGridView1))
            Filter(f, f.RadioButton3, "")
            Assert.Equal({1, 2, 3, 4}, Numbers(f.DataGridView1))
        End Using
    End Sub

    <Fact>
    Sub NonNumericCodeOrAmountWarnsAndChangesNothing()
        Using f = Import(Shown())
            ' 貸方コード 411 leaves No 1 and No 4. Each rejected search below must leave exactly this
            ' view.
            Filter(f, f.RadioButton2, "411")
            For Each radio In {f.RadioButton1, f.RadioButton2, f.RadioButton4, f.RadioButton5}
                radio.Checked = True
                f.TextBox1.Text = "abc"
                Dim warned = False
                ' Modal answers the warning window once it opens, so warned shows that a warning
                ' was given.
                Modal(AddressOf f.Button4.PerformClick, Sub() warned = True)
                Assert.True(warned)
                Assert.Equal({1, 4}, Numbers(f.DataGridView1))
            Next
        End Using
    End Sub

    <Fact>
    Sub F1ToF5PickTheSearchField()
        Using f = Import(Shown())
            'F2 first: 借方コード is checked at start, so F1 is tried after another field
            Dim cases = {
                (f.貸方科目ToolStripMenuItem, f.RadioButton2, "111", {2, 3}),
                (f.借方科目ToolStripMenuItem1, f.RadioButton1, "111", {1}),
                (f.両科目ToolStripMenuItem, f.RadioButton4, "111", {1, 2, 3}),
                (f.金額ToolStripMenuItem, f.RadioButton5, "5000", {3}),
                (f.摘要ToolStripMenuItem, f.RadioButton3, "振込", {4})}
            For Each c In cases
                c.Item1.PerformClick()
                Assert.True(c.Item2.Checked, c.Item1.Text)
                f.TextBox1.Text = c.Item3
                f.Button4.PerformClick()
                Assert.Equal(c.Item4, Numbers(f.DataGridView1))
            Next
        End Using
    End Sub

    <Fact>
    Sub ColumnsShowAndHideAlsoAfterAFilter()
        Using f = Import(Shown())
            Dim grid = f.DataGridView1
            ' Reads visibility by column name, so the check is independent of column order.
            Dim shown = Function(name As String) grid.Columns(name).Visible
            Assert.True(shown("No"))
            Assert.False(shown("借方補助") Or shown("貸方部門コード") Or shown("借方消費税"))
            For Each item In {f.仕訳番号ToolStripMenuItem, f.補助科目ToolStripMenuItem, f.部門ToolStripMenuItem, f.消費税ToolStripMenuItem}
                item.PerformClick()
            Next
            ' The filter rebuilds the rows shown, and the column choices made just before must
            ' outlast it.
            Filter(f, f.RadioButton1, "131")
            ' The 仕訳番号 item hides the No column, which is shown at start.
            Assert.False(shown("No"), "No")
            For Each name In {"借方補助コード", "借方補助", "貸方補助コード", "貸方補助", "借方部門コード", "借方部門", "貸方部門コード", "貸方部門", "借方消費税", "貸方消費税"}
                Assert.True(shown(name), name)
            Next
            ' Unchecking CheckBox2 hides the sub-account columns that the menu item had shown.
            f.CheckBox2.Checked = False
            Assert.False(shown("借方補助") Or shown("貸方補助コード"), "sub")
            ' The check value column c stays hidden throughout.
            Assert.False(shown("c"), "c")
        End Using
    End Sub

    <Fact>
    Sub ImportAndFilterWorkOnTheGridThatLastHadTheFocus()
        Using f = Import(Shown())
            Raise(f.DataGridView2, "OnGotFocus", EventArgs.Empty)
            Import(f, R4("2021/06/01", 7, "111", "現金", 700, "411", "売上高", 700, "二つ目"),
                      R4("2021/06/02", 8, "131", "普通預金", 800, "411", "売上高", 800, "二つ目"))
            ' The second grid had the focus last, so both the import and this filter go to it,
            ' leaving No 8 from the two new rows.
            Filter(f, f.RadioButton1, "131")
            Assert.Equal({8}, Numbers(f.DataGridView2))
            Assert.Equal({1, 2, 3, 4}, Numbers(f.DataGridView1))
            Raise(f.DataGridView1, "OnGotFocus", EventArgs.Empty)
            ' Once the first grid has the focus, the search moves to it and the second grid keeps
            ' its own result.
            Filter(f, f.RadioButton1, "111")
            Assert.Equal({1}, Numbers(f.DataGridView1))
            Assert.Equal({8}, Numbers(f.DataGridView2))
        End Using
    End Sub
End Class
