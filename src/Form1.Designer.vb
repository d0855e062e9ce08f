<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.選択範囲をコピーするToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.背景色を初期化するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.C1のみ表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.C1のみ表示ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.C2のみ表示ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.C3のみ表示ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.すべてのチェックを表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.チェックのみToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.C2のみ表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.有効ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.無効ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ショートカットキーの表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.借方科目ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.借方科目ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.貸方科目ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.両科目ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.金額ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.摘要ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.仕訳番号ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.補助科目ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.部門ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.消費税ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ショートカットキーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Text files (*.txt)|*.txt|(*.csv)|*.csv"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.StatusStrip1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.MenuStrip1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1029, 561)
        Me.SplitContainer1.SplitterDistance = 100
        Me.SplitContainer1.TabIndex = 0
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(932, 50)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 28
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(932, 21)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 27
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(105, 50)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(86, 32)
        Me.Button5.TabIndex = 26
        Me.Button5.Text = "作業データの復帰"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(105, 12)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(86, 32)
        Me.Button3.TabIndex = 25
        Me.Button3.Text = "作業データの保存"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(103, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 12)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "データの種類"
        Me.Label2.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"EPSON(R4)"})
        Me.ComboBox1.Location = New System.Drawing.Point(103, 9)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(97, 20)
        Me.ComboBox1.TabIndex = 22
        Me.ComboBox1.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(197, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(716, 95)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "抽出条件等"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBox4)
        Me.GroupBox3.Controls.Add(Me.CheckBox3)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(529, 14)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(180, 75)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "表示項目"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(81, 42)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(81, 16)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "消費税(F9)"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(69, 16)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "部門(F8)"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(6, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(69, 16)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "番号(F6)"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(81, 20)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(93, 16)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "補助科目(F7)"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(12, 25)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(68, 47)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "抽出(&F)"
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button4.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton5)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(86, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(437, 75)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "抽出項目"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(297, 48)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(68, 16)
        Me.RadioButton5.TabIndex = 5
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "金額(F4)"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(203, 48)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "科目コード(F3)"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(365, 48)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(68, 16)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "摘要(F5)"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(107, 48)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "貸方コード(F2)"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(17, 18)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(199, 19)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.WordWrap = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(10, 48)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "借方コード(F1)"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 85)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "仕訳テキストの取込み(&I)"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.DataGridView1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.StatusStrip2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.DataGridView2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.StatusStrip3)
        Me.SplitContainer2.Size = New System.Drawing.Size(1029, 435)
        Me.SplitContainer2.SplitterDistance = 975
        Me.SplitContainer2.TabIndex = 4
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(1000, 413)
        Me.WebBrowser1.TabIndex = 4
        Me.WebBrowser1.Url = New System.Uri("http://support.example/?page_id=654", System.UriKind.Absolute)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeight = 30
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(1000, 413)
        Me.DataGridView1.TabIndex = 3
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.選択範囲をコピーするToolStripMenuItem, Me.背景色を初期化するToolStripMenuItem, Me.C1のみ表示ToolStripMenuItem, Me.C2のみ表示ToolStripMenuItem, Me.ショートカットキーの表示ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(188, 114)
        '
        '選択範囲をコピーするToolStripMenuItem
        '
        Me.選択範囲をコピーするToolStripMenuItem.Name = "選択範囲をコピーするToolStripMenuItem"
        Me.選択範囲をコピーするToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.選択範囲をコピーするToolStripMenuItem.Text = "選択範囲をコピー"
        '
        '背景色を初期化するToolStripMenuItem
        '
        Me.背景色を初期化するToolStripMenuItem.Name = "背景色を初期化するToolStripMenuItem"
        Me.背景色を初期化するToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.背景色を初期化するToolStripMenuItem.Text = "表示データのチェックを初期化"
        '
        'C1のみ表示ToolStripMenuItem
        '
        Me.C1のみ表示ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.C1のみ表示ToolStripMenuItem1, Me.C2のみ表示ToolStripMenuItem1, Me.C3のみ表示ToolStripMenuItem1, Me.すべてのチェックを表示ToolStripMenuItem, Me.チェックのみToolStripMenuItem})
        Me.C1のみ表示ToolStripMenuItem.Name = "C1のみ表示ToolStripMenuItem"
        Me.C1のみ表示ToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.C1のみ表示ToolStripMenuItem.Text = "表示項目"
        '
        'C1のみ表示ToolStripMenuItem1
        '
        Me.C1のみ表示ToolStripMenuItem1.BackColor = System.Drawing.Color.Aquamarine
        Me.C1のみ表示ToolStripMenuItem1.Name = "C1のみ表示ToolStripMenuItem1"
        Me.C1のみ表示ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.C1のみ表示ToolStripMenuItem1.Size = New System.Drawing.Size(258, 22)
        Me.C1のみ表示ToolStripMenuItem1.Text = "C1のみ表示"
        '
        'C2のみ表示ToolStripMenuItem1
        '
        Me.C2のみ表示ToolStripMenuItem1.BackColor = System.Drawing.Color.Gold
        Me.C2のみ表示ToolStripMenuItem1.Name = "C2のみ表示ToolStripMenuItem1"
        Me.C2のみ表示ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.C2のみ表示ToolStripMenuItem1.Size = New System.Drawing.Size(258, 22)
        Me.C2のみ表示ToolStripMenuItem1.Text = "C2のみ表示"
        '
        'C3のみ表示ToolStripMenuItem1
        '
        Me.C3のみ表示ToolStripMenuItem1.BackColor = System.Drawing.Color.Plum
        Me.C3のみ表示ToolStripMenuItem1.Name = "C3のみ表示ToolStripMenuItem1"
        Me.C3のみ表示ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.C3のみ表示ToolStripMenuItem1.Size = New System.Drawing.Size(258, 22)
        Me.C3のみ表示ToolStripMenuItem1.Text = "C3のみ表示"
        '
        'すべてのチェックを表示ToolStripMenuItem
        '
        Me.すべてのチェックを表示ToolStripMenuItem.Name = "すべてのチェックを表示ToolStripMenuItem"
        Me.すべてのチェックを表示ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.すべてのチェックを表示ToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.すべてのチェックを表示ToolStripMenuItem.Text = "すべてのチェックを表示"
        '
        'チェックのみToolStripMenuItem
        '
        Me.チェックのみToolStripMenuItem.Name = "チェックのみToolStripMenuItem"
        Me.チェックのみToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.チェックのみToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.チェックのみToolStripMenuItem.Text = "現在の表示をチェックで絞込み"
        '
        'C2のみ表示ToolStripMenuItem
        '
        Me.C2のみ表示ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.有効ToolStripMenuItem, Me.無効ToolStripMenuItem})
        Me.C2のみ表示ToolStripMenuItem.Name = "C2のみ表示ToolStripMenuItem"
        Me.C2のみ表示ToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.C2のみ表示ToolStripMenuItem.Text = "奇数行のカラー表示"
        '
        '有効ToolStripMenuItem
        '
        Me.有効ToolStripMenuItem.Name = "有効ToolStripMenuItem"
        Me.有効ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.有効ToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.有効ToolStripMenuItem.Text = "有効"
        '
        '無効ToolStripMenuItem
        '
        Me.無効ToolStripMenuItem.Name = "無効ToolStripMenuItem"
        Me.無効ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.無効ToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.無効ToolStripMenuItem.Text = "無効"
        '
        'ショートカットキーの表示ToolStripMenuItem
        '
        Me.ショートカットキーの表示ToolStripMenuItem.Name = "ショートカットキーの表示ToolStripMenuItem"
        Me.ショートカットキーの表示ToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ショートカットキーの表示ToolStripMenuItem.Text = "ショートカットキーの表示"
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 413)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip2.TabIndex = 0
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView2.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView2.ColumnHeadersHeight = 30
        Me.DataGridView2.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.DataGridView2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView2.RowTemplate.Height = 21
        Me.DataGridView2.Size = New System.Drawing.Size(25, 413)
        Me.DataGridView2.TabIndex = 3
        '
        'StatusStrip3
        '
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 413)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(25, 22)
        Me.StatusStrip3.TabIndex = 0
        Me.StatusStrip3.Text = "StatusStrip3"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripDropDownButton1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 435)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(1029, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.ToolStripMenuItem5, Me.ToolStripMenuItem4, Me.ToolStripMenuItem3, Me.ToolStripMenuItem2})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Margin = New System.Windows.Forms.Padding(10, 2, 0, 0)
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(81, 20)
        Me.ToolStripDropDownButton1.Text = "フォントサイズ"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem6.Text = "8"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem5.Text = "9"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem4.Text = "10"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem3.Text = "11"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem2.Text = "12"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.借方科目ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(970, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        '借方科目ToolStripMenuItem
        '
        Me.借方科目ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.借方科目ToolStripMenuItem1, Me.貸方科目ToolStripMenuItem, Me.両科目ToolStripMenuItem, Me.金額ToolStripMenuItem, Me.摘要ToolStripMenuItem, Me.仕訳番号ToolStripMenuItem, Me.補助科目ToolStripMenuItem, Me.部門ToolStripMenuItem, Me.消費税ToolStripMenuItem, Me.ショートカットキーToolStripMenuItem})
        Me.借方科目ToolStripMenuItem.Name = "借方科目ToolStripMenuItem"
        Me.借方科目ToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.借方科目ToolStripMenuItem.Text = "ショートカットメニュー"
        '
        '借方科目ToolStripMenuItem1
        '
        Me.借方科目ToolStripMenuItem1.Name = "借方科目ToolStripMenuItem1"
        Me.借方科目ToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.借方科目ToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.借方科目ToolStripMenuItem1.Text = "借方科目"
        '
        '貸方科目ToolStripMenuItem
        '
        Me.貸方科目ToolStripMenuItem.Name = "貸方科目ToolStripMenuItem"
        Me.貸方科目ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.貸方科目ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.貸方科目ToolStripMenuItem.Text = "貸方科目"
        '
        '両科目ToolStripMenuItem
        '
        Me.両科目ToolStripMenuItem.Name = "両科目ToolStripMenuItem"
        Me.両科目ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.両科目ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.両科目ToolStripMenuItem.Text = "両科目"
        '
        '金額ToolStripMenuItem
        '
        Me.金額ToolStripMenuItem.Name = "金額ToolStripMenuItem"
        Me.金額ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.金額ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.金額ToolStripMenuItem.Text = "金額"
        '
        '摘要ToolStripMenuItem
        '
        Me.摘要ToolStripMenuItem.Name = "摘要ToolStripMenuItem"
        Me.摘要ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.摘要ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.摘要ToolStripMenuItem.Text = "摘要"
        '
        '仕訳番号ToolStripMenuItem
        '
        Me.仕訳番号ToolStripMenuItem.Name = "仕訳番号ToolStripMenuItem"
        Me.仕訳番号ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.仕訳番号ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.仕訳番号ToolStripMenuItem.Text = "仕訳番号"
        '
        '補助科目ToolStripMenuItem
        '
        Me.補助科目ToolStripMenuItem.Name = "補助科目ToolStripMenuItem"
        Me.補助科目ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.補助科目ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.補助科目ToolStripMenuItem.Text = "補助科目"
        '
        '部門ToolStripMenuItem
        '
        Me.部門ToolStripMenuItem.Name = "部門ToolStripMenuItem"
        Me.部門ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.部門ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.部門ToolStripMenuItem.Text = "部門"
        '
        '消費税ToolStripMenuItem
        '
        Me.消費税ToolStripMenuItem.Name = "消費税ToolStripMenuItem"
        Me.消費税ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.消費税ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.消費税ToolStripMenuItem.Text = "消費税"
        '
        'ショートカットキーToolStripMenuItem
        '
        Me.ショートカットキーToolStripMenuItem.Name = "ショートカットキーToolStripMenuItem"
        Me.ショートカットキーToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.ショートカットキーToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ショートカットキーToolStripMenuItem.Text = "ショートカットキー"
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "ショートカットキー"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "sck"
        Me.SaveFileDialog1.Filter = "仕訳チェッカーファイル (*.sck)|*.sck"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.DefaultExt = "sck"
        Me.OpenFileDialog2.Filter = "仕訳チェッカーファイル (*.sck)|*.sck"
        '
        'Form1
        '
        Me.AcceptButton = Me.Button4
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1029, 561)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "仕訳チェッカー for EPSON"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents Button1 As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents Button4 As Button
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 背景色を初期化するToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 選択範囲をコピーするToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents 借方科目ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 貸方科目ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 両科目ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 金額ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 摘要ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents C1のみ表示ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents C2のみ表示ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents C1のみ表示ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents C2のみ表示ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents C3のみ表示ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents 有効ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 無効ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 仕訳番号ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 補助科目ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 部門ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 消費税ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents チェックのみToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents すべてのチェックを表示ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ショートカットキーの表示ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 借方科目ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ショートカットキーToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BindingSource1 As BindingSource
    Friend WithEvents Button3 As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Button5 As Button
    Friend WithEvents OpenFileDialog2 As OpenFileDialog
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents StatusStrip2 As StatusStrip
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents StatusStrip3 As StatusStrip
    Friend WithEvents Button2 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents WebBrowser1 As WebBrowser
End Class
