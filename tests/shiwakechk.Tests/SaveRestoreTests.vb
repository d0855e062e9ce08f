''' <summary>
''' Checks saving the work through Button3 and loading it back through Button5 into a new form, once
''' into each grid. The file keeps every row with its check values, whatever filter was on when it
''' was saved.
''' </summary>
Public Class SaveRestoreTests
    <Fact>
    Sub SavedWorkComesBackWithItsChecks()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "work" & Guid.NewGuid().ToString("N") & ".sck")
        Using f = Import(Shown())
            Press(f.DataGridView1, "1"c, 0)
            Press(f.DataGridView1, "3"c, 2)
            ' Saving with only No 3 and No 4 shown must still write all four rows.
            Filter(f, f.RadioButton1, "131")
            Pick(f.Button3, f.SaveFileDialog1, path)
        End Using
        Using g = Shown()
            Pick(g.Button5, g.OpenFileDialog2, path)
            ' Loading hides WebBrowser1.
            Assert.False(g.WebBrowser1.Visible)
            Assert.EndsWith("〔 " & IO.Path.GetFileNameWithoutExtension(path) & " 〕", g.Text)
            Raise(g.DataGridView2, "OnGotFocus", EventArgs.Empty)
            ' The second load goes to the second grid, which got the focus just before.
            Pick(g.Button5, g.OpenFileDialog2, path)
            For Each grid In {g.DataGridView1, g.DataGridView2}
                Assert.Equal({1, 2, 3, 4}, Numbers(grid))
                Assert.Equal({1, 0, 3, 0}, Checks(grid))
                AssertColours(grid)
            Next
            ' The counts come from the loaded check values: one row at 1 and one at 3.
            Assert.Contains("データ数 4  チェック1の数 1  チェック2の数 0  チェック3の数 1", g.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Sub AfterEitherDialogTheFocusLeavesItsButtonSoTheKeysReachTheGrid()
        Using f = Import(Shown())
            For Each button In {f.Button3, f.Button5}
                button.Focus()
                ' The dialog is closed without picking a file. The focus must still move to
                ' TextBox1 rather than stay on the button.
                Modal(AddressOf button.PerformClick, Sub() Return)
                Assert.True(f.TextBox1.Focused, button.Text)
            Next
        End Using
    End Sub
End Class
