Imports System.Diagnostics

Public Class StartTests
    <Fact>
    Sub ProgramStartsThroughItsOwnStartAndShowsTheTitle()
        ' Runs the built program under mono with its standard error read, as a user would start
        ' it.
        Dim info As New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "shiwakechk.exe")) With {
            .UseShellExecute = False, .RedirectStandardError = True}
        Dim errors As New Text.StringBuilder
        Using p = Process.Start(info)
            'Mono's X11 layer now and then warns of the locale modifiers at start: not the program's fault
            AddHandler p.ErrorDataReceived, Sub(s, e) If e.Data IsNot Nothing AndAlso e.Data <> "Could not set X locale modifiers" Then errors.AppendLine(e.Data)
            p.BeginErrorReadLine()
            ' After eight seconds a program still running has started, not crashed.
            Threading.Thread.Sleep(8000)
            Dim running = Not p.HasExited
            If running Then p.Kill()
            Assert.True(running, errors.ToString())
            ' Any error text other than the locale warning fails the test.
            Assert.Equal("", errors.ToString())
        End Using
        Using f = Shown()
            ' Before any import the window text is just the private title, with no file name
            ' added.
            Assert.Equal(Field(f, "title"), f.Text)
        End Using
    End Sub

    <Fact>
    Sub ShortcutKeysWindowListsTheKeys()
        Using f = Shown()
            f.ショートカットキーの表示ToolStripMenuItem.PerformClick()
            Application.DoEvents()
            ' Exactly one sc window must be open.
            Dim window = Application.OpenForms.OfType(Of sc)().Single()
            Assert.True(window.Visible)
            ' sc reads the same resource string that Form1 uses as its own tooltip.
            Assert.Equal(f.ToolTip1.GetToolTip(f), window.Label1.Text)
            For Each key In {"F1", "F5", "F10", "Ctrl+1", "Ctrl+9", "Ctrl+F2", "Alt+I"}
                Assert.Contains(key, window.Label1.Text)
            Next
            window.Close()
        End Using
    End Sub
End Class
