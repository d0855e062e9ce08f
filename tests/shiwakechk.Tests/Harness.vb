Imports System.ComponentModel
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as the program joins it: the form is shown, and its handlers are reached through the
''' events of its own controls (dialog FileOk, menu item Click, grid KeyPress and so on).
''' </summary>
Module Harness
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Sub New()
        'A fault in a handler or at paint fails the test, where Mono would open its exception window
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
    End Sub

    Function Shown() As Form1
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Raises a control's event through its protected On... method.</summary>
    Sub Raise(target As Object, method As String, e As EventArgs)
        Dim m = target.GetType().GetMethod(method, Flags, Nothing, {e.GetType()}, Nothing)
        m.Invoke(target, {e})
        Application.DoEvents()
    End Sub

    Function Field(f As Form1, name As String) As Object
        Return GetType(Form1).GetField(name, Flags).GetValue(f)
    End Function

    ''' <summary>One line of an EPSON R4 export: the fields EpsonR4 reads, the rest left empty.</summary>
    Function R4(day As String, no As Integer, debitCode As String, debitName As String, debit As Long,
                creditCode As String, creditName As String, credit As Long, description As String) As String
        Dim f(35) As String
        f(5) = day : f(6) = no : f(11) = debitCode : f(12) = debitName : f(15) = debit
        f(24) = creditCode : f(25) = creditName : f(28) = credit : f(35) = description
        Return String.Join(",", f)
    End Function

    ReadOnly Sample As String() = {
        R4("2021/04/01", 1, "111", "現金", 10000, "411", "売上高", 10000, "(株)山田商店 売上"),
        R4("2021/04/02", 2, "621", "旅費交通費", 2000, "111", "現金", 2000, "電車代 A&B <往復>"),
        R4("2021/04/03", 3, "131", "普通預金", 5000, "111", "現金", 5000, "O'Neil 入金"),
        R4("2021/04/04", 4, "131", "普通預金", 8000, "411", "売上高", 8000, "振込")}

    ''' <summary>Writes a Shift-JIS export with a header line and returns its path.</summary>
    Function WriteR4(ParamArray lines As String()) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "r4test" & Guid.NewGuid().ToString("N") & ".txt")
        IO.File.WriteAllLines(path, {"header"}.Concat(If(lines.Length = 0, Sample, lines)), Text.Encoding.GetEncoding("Shift-JIS"))
        Return path
    End Function

    ''' <summary>Runs action, which opens a modal window, and answers that window once it shows.</summary>
    Sub Modal(action As Action, answer As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim window = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(w) w.Modal)
                                   If window Is Nothing Then Return
                                   timer.Stop()
                                   answer()
                                   window.Close()
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
    End Sub

    ''' <summary>Clicks button and, in the file dialog it opens, picks path as the user does.</summary>
    Sub Pick(button As Button, dialog As FileDialog, path As String)
        Modal(AddressOf button.PerformClick, Sub()
                                                 dialog.FileName = path
                                                 Raise(dialog, "OnFileOk", New CancelEventArgs)
                                             End Sub)
    End Sub

    ''' <summary>Imports an export holding lines (or the sample) into the current grid through Button1.</summary>
    Function Import(f As Form1, ParamArray lines As String()) As Form1
        Pick(f.Button1, f.OpenFileDialog1, WriteR4(lines))
        Return f
    End Function

    Sub Press(grid As DataGridView, key As Char, ParamArray rows As Integer())
        grid.ClearSelection()
        For Each r In rows
            grid.Rows(r).Cells("日付").Selected = True
        Next
        Raise(grid, "OnKeyPress", New KeyPressEventArgs(key))
    End Sub

    Function Column(grid As DataGridView, name As String) As Object()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(name).Value).ToArray()
    End Function

    Function Numbers(grid As DataGridView) As Integer()
        Return Column(grid, "No").Select(Function(n) CInt(n)).ToArray()
    End Function

    Function Checks(grid As DataGridView) As Integer()
        Return Column(grid, "c").Select(Function(c) CInt(c)).ToArray()
    End Function

    Sub AssertColours(grid As DataGridView)
        Dim colours = {Color.Empty, Color.Aquamarine, Color.Gold, Color.Plum}
        For Each row As DataGridViewRow In grid.Rows
            Assert.Equal(colours(CInt(row.Cells("c").Value)), row.DefaultCellStyle.BackColor)
        Next
    End Sub

    Sub Filter(f As Form1, radio As RadioButton, text As String)
        radio.Checked = True
        f.TextBox1.Text = text
        f.Button4.PerformClick()
    End Sub
End Module
