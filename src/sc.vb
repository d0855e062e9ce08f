''' <summary>
''' Shows the shortcut key list, read from Form1's own resources, when the window loads.
''' </summary>
Public Class sc
    Private Sub sc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Form1のツールチップと同じショートカットキー一覧を表示する
        Label1.Text = New System.ComponentModel.ComponentResourceManager(GetType(Form1)).GetString("$this.ToolTip")
    End Sub
End Class
