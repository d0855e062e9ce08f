' Imports journal entries from several accounting export formats and shows them in two grids. Each
' import rewrites every row as a shiwake element in a temporary Shift-JIS XML file with an inline
' schema, then loads that file into the current grid's DataSet. The grid that last took focus is
' current: TDGV, TDGV_NO and dview follow it, and imports, searches, saves and loads act on its
' DataSet (ds1 or ds2). Searches and menu items set a RowFilter on dview. Each row also carries a
' c value: keys 0–3 set it, RColor paints the row from it, and CCount counts it alongside the
' debit and credit totals. A checked table can be written as XML with its schema and read back
' later.
Imports System.ComponentModel

Public Class Form1
    Dim title As String = "仕訳チェッカー for EPSON R4 Ver2.00(令和３年版)" 'タイトルバーの文字列
    ''' <summary>
    ''' Set from ComboBox1.SelectedIndex; GetData picks the converter from it and Button1_Click
    ''' picks the open dialog's file-type filter.
    ''' </summary>
    Dim DataType As Byte '0:EPSON　1:EPSON100%　2:JDL 3:JDLB 4:会計王
    Public dset As DataSet = New DataSet ' メイン　データセットの定義
    ''' <summary>
    ''' Path of the export chosen in OpenFileDialog1; the converters read it, and it also supplies
    ''' the title-bar name and the default save name.
    ''' </summary>
    Dim TargetFilePath As String 'Firstデータファイルのパス
    Dim DataFolder As String 'テンポラリフォルダのパス
    ''' <summary>
    ''' Rows for DataGridView1 (TDGV_NO 1) and DataGridView2 (TDGV_NO 2). Each gets its shiwake
    ''' table from the first XML read into it, and a later Clear empties the rows but keeps that
    ''' table.
    ''' </summary>
    Dim ds1 As DataSet = New DataSet
    Dim ds2 As DataSet = New DataSet
    ''' <summary>
    ''' Holds the filter string that each search or menu builds just before assigning it to
    ''' dview.RowFilter.
    ''' </summary>
    Dim NowFilter As String 'フィルタ条件
    Dim BaseFilter As String 'フィルタ条件
    ''' <summary>
    ''' Set to the DefaultView of the current grid's table by GetXml, OpenFileDialog2_FileOk and the
    ''' grid GotFocus handlers; searches and menus filter through it.
    ''' </summary>
    Public dview As DataView = New DataView '' 抽出用ビュー
    ''' <summary>
    ''' Number in the temp file name zaimu&lt;x&gt;.xml. Each converter sets it to the lowest number
    ''' with no existing file, and GetXml, GetData and Form1_Disposed rebuild the same name from it.
    ''' </summary>
    Dim x As Byte = 0 ' 作成するxmlファイル保存カウンター
    ''' <summary>
    ''' Set to 1 once data has been imported or opened; Button4_Click does nothing while it is 0.
    ''' </summary>
    Dim dg As Byte = 0 'データグリッドを初期化している場合は１
    ''' <summary>
    ''' Grid that last took focus, starting as DataGridView1 in Form1_Load; column lookups,
    ''' colouring and counting all go through it.
    ''' </summary>
    Dim TDGV As DataGridView = New DataGridView 'カレントデータグリッド
    ''' <summary>
    ''' Names the same grid as TDGV, as 1 or 2, and so chooses between ds1 and ds2 wherever data is
    ''' read, written or cleared.
    ''' </summary>
    Dim TDGV_NO As Integer = 0
    'スキーマLOAD
    Dim Schema As String = "<xsd:schema xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><xsd:element name=""shiwake""><xsd:complexType>      <xsd:all><xsd:element name=""日付"" type=""xsd:string"" />	<xsd:element name=""No"" type=""xsd:integer"" />	<xsd:element name=""借方金額"" type=""xsd:long"" />	<xsd:element name=""借方コード"" type=""xsd:string"" />	<xsd:element name=""借方科目"" type=""xsd:string"" />	<xsd:element name=""借方補助コード"" type=""xsd:string"" />	<xsd:element name=""借方補助"" type=""xsd:string"" />	<xsd:element name=""借方部門コード"" type=""xsd:string"" />	<xsd:element name=""借方部門"" type=""xsd:string"" />	<xsd:element name=""借方消費税"" type=""xsd:string"" />	<xsd:element name=""貸方金額"" type=""xsd:long"" />	<xsd:element name=""貸方コード"" type=""xsd:string"" />	<xsd:element name=""貸方科目"" type=""xsd:string"" />	<xsd:element name=""貸方補助コード"" type=""xsd:string"" />	<xsd:element name=""貸方補助"" type=""xsd:string"" />	<xsd:element name=""貸方部門コード"" type=""xsd:string"" />	<xsd:element name=""貸方部門"" type=""xsd:string"" />	<xsd:element name=""貸方消費税"" type=""xsd:string"" />	<xsd:element name=""摘要"" type=""xsd:string"" /><xsd:element name=""c"" type=""xsd:byte"" /></xsd:all>    </xsd:complexType></xsd:element></xsd:schema>"
    ''' <summary>
    ''' Each converter writes XmlHead, then Schema, then the rows, then XmlFoot, so the root data
    ''' element holds the inline schema before the shiwake rows. ReadXml takes column names and
    ''' types from that schema: No is integer, both amounts are long, c is byte, and the rest are
    ''' strings.
    ''' </summary>
    Dim XmlHead As String = "<?xml version=""1.0"" encoding=""Shift-JIS"" ?><?xml-stylesheet type=""text/xsl"" ?><data>"
    Dim XmlFoot As String = "</data>"
    ''' <summary>
    ''' Only the file numbered by the current x is left to delete here: GetData deletes the file of
    ''' the previous import before it converts the next one.
    ''' </summary>
    Private Sub Form1_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        '終了時の処理
        '初期化時に削除されなかったテンポラリファイルxmlを削除する。
        System.IO.File.Delete(DataFolder & "zaimu" & x & ".xml")
    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TDGV = DataGridView1 'カレントデータグリッドを初期化
        TDGV_NO = 1
        Me.Text = title
        ' GetTempPath ends with a directory separator, so file names are appended to DataFolder
        ' directly.
        DataFolder = System.IO.Path.GetTempPath() 'テンポラリフォルダを指定する
        ComboBox1.SelectedIndex = 0 'データの種類を指定
        ComboBox1.SelectedIndex = 0
        Me.ActiveControl = TextBox1 '最初のフォーカスはテキストボックス（カレントデータグリッドはDataGridView1のまま）

        ''コンボボックスにデフォルト値を表示。’Indexに0を設定するとフォーカスを取れない
        '' 初回だけIndexが0になって、選択されたことにならない？ため、0を設定したあと、再度0を設定している。

    End Sub

    ''' <summary>
    ''' Converts an export whose first line is a header. Every later line passes through Mojiseiri,
    ''' is split on commas, and becomes one shiwake element. Fields used: 5 date, 6 No, 15 and 28
    ''' amounts, 11–14 and 24–27 account and sub-account codes and names, 9–10 and 22–23
    ''' departments, 18 and 31 tax, 35 description.
    ''' </summary>
    Private Sub EpsonR4()
        '' 元のテキストファイルのデータを作成するxmlファイルに書き込む処理
        Dim sreader As New System.IO.StreamReader(
           TargetFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))
        ' True only while the first line is being read; that line is the header and is dropped.
        Dim t As Boolean = True
        ' Probes zaimu0.xml, zaimu1.xml and so on, and keeps the first name with no file, so an
        ' existing file is not overwritten. Example: with zaimu0 and zaimu1 present, x ends at 2.
        x = 0
        Do While System.IO.File.Exists(DataFolder & "zaimu" & x & ".xml")
            '' 作成するxmlファイルの保存先指定の容量を作成するためのループ処理
            x = x + 1
        Loop
        ' False opens the file for overwrite; it is written in Shift-JIS to match the encoding
        ' that XmlHead declares.
        Dim swriter As New System.IO.StreamWriter(
       DataFolder & "zaimu" & x & ".xml", False,
       System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim s As String
        ' Rows are gathered in memory and written only after the read ends, because the head and
        ' schema must come before them in the file.
        Dim hsb As New System.Text.StringBuilder()
        Dim q As String = ""
        'ヘッダーを除外する処理
        While sreader.EndOfStream = False
            q = ""
            s = sreader.ReadLine()
            If t = True Then
                t = False
            Else
                '文字列の整理全体的に
                s = Mojiseiri(s)
                'csvファイルの読み取り
                Dim HairetsuData() As String = s.Split(",")
                ' An index beyond the end of the split array raises here. Val turns No and the
                ' amounts into numbers and gives 0 for text that does not start with a digit, so
                ' an empty amount becomes 0.
                Try
                    q = "<shiwake>" & "<日付>" & HairetsuData(5) & "</日付>" ' 年月日
                    q = q & "<No>" & Val(HairetsuData(6)) & "</No>" 'No
                    q = q & "<借方金額>" & Val(HairetsuData(15)) & "</借方金額>" ' 借方金額
                    q = q & "<借方コード>" & HairetsuData(11) & "</借方コード>" & "<借方科目>" & HairetsuData(12) & "</借方科目>" ' 借方コード、借方科目
                    q = q & "<借方補助コード>" & HairetsuData(13) & "</借方補助コード>" & "<借方補助>" & HairetsuData(14) & "</借方補助>" ' 借方補助科目コード
                    q = q & "<借方部門コード>" & HairetsuData(9) & "</借方部門コード>" & "<借方部門>" & HairetsuData(10) & "</借方部門>" '借方部門
                    q = q & "<借方消費税>" & HairetsuData(18) & "</借方消費税>" '借方消費税
                    q = q & "<貸方金額>" & Val(HairetsuData(28)) & "</貸方金額>" '貸方金額
                    q = q & "<貸方コード>" & HairetsuData(24) & "</貸方コード>" & "<貸方科目>" & HairetsuData(25) & "</貸方科目>" '貸方コード、貸方科目
                    q = q & "<貸方補助コード>" & HairetsuData(26) & "</貸方補助コード>" & "<貸方補助>" & HairetsuData(27) & "</貸方補助>" '貸方補助
                    q = q & "<貸方部門コード>" & HairetsuData(22) & "</貸方部門コード>" & "<貸方部門>" & HairetsuData(23) & "</貸方部門>" '貸方部門
                    q = q & "<貸方消費税>" & HairetsuData(31) & "</貸方消費税>" '貸方消費税
                    q = q & "<摘要>" & HairetsuData(35) & "</摘要><c>0</c></shiwake>" '摘要
                    hsb.AppendLine(q)
                Catch ex As Exception
                    ' A row with too few fields ends the whole read with a message. The rows
                    ' gathered so far are still written and shown.
                    MsgBox("エラーが発生しました")
                    Exit While
                    '処理時にエラーが発生していれば中断
                End Try
            End If
        End While
        sreader.Close()
        ' Head, schema, gathered rows, foot: GetXml's ReadXml needs the schema to appear before
        ' the data.
        swriter.WriteLine(XmlHead)
        swriter.WriteLine(Schema)
        swriter.WriteLine(hsb.ToString)
        swriter.WriteLine(XmlFoot)
        swriter.Close()
    End Sub


    ''' <summary>
    ''' Converts an export with no header line, so every line becomes a row. The date joins fields
    ''' 0, 1 and 2 with hyphens, e.g. 2021, 04, 01 gives 2021-04-01. Other fields: amounts 4 and 23,
    ''' accounts 5–6 and 14–15, sub-accounts 10–11 and 19–20, departments 12–13 and 21–22, tax 7 and
    ''' 16, description 24.
    ''' </summary>
    Private Sub Epson()
        '' 元のテキストファイルのデータを作成するxmlファイルに書き込む処理
        Dim sreader As New System.IO.StreamReader(
           TargetFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))
        x = 0
        Do While System.IO.File.Exists(DataFolder & "zaimu" & x & ".xml")
            '' 作成するxmlファイルの保存先指定の容量を作成するためのループ処理
            x = x + 1
        Loop
        Dim swriter As New System.IO.StreamWriter(
       DataFolder & "zaimu" & x & ".xml", False,
       System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim s As String
        Dim hsb As New System.Text.StringBuilder()
        Dim q As String = ""
        While sreader.EndOfStream = False
            q = ""
            ' With no header flag, the first line is converted like every other line.
            s = sreader.ReadLine()
            '文字列の整理全体的に
            s = Mojiseiri(s)
            'csvファイルの読み取り
            Dim HairetsuData() As String = s.Split(",")
            ' A line with too few fields ends the read with a message; rows converted before it
            ' are still written out below.
            Try
                q = "<shiwake>" & "<日付>" & HairetsuData(0) & "-" & HairetsuData(1) & "-" & HairetsuData(2) & "</日付>" ' 年月日
                q = q & "<No>" & Val(HairetsuData(3)) & "</No>" 'No
                q = q & "<借方金額>" & Val(HairetsuData(4)) & "</借方金額>" ' 借方金額
                q = q & "<借方コード>" & HairetsuData(5) & "</借方コード>" & "<借方科目>" & HairetsuData(6) & "</借方科目>" ' 借方コード、借方科目
                q = q & "<借方補助コード>" & HairetsuData(10) & "</借方補助コード>" & "<借方補助>" & HairetsuData(11) & "</借方補助>" ' 借方補助科目コード
                q = q & "<借方部門コード>" & HairetsuData(12) & "</借方部門コード>" & "<借方部門>" & HairetsuData(13) & "</借方部門>" '借方部門
                q = q & "<借方消費税>" & HairetsuData(7) & "</借方消費税>" '借方消費税
                q = q & "<貸方金額>" & Val(HairetsuData(23)) & "</貸方金額>" '貸方金額
                q = q & "<貸方コード>" & HairetsuData(14) & "</貸方コード>" & "<貸方科目>" & HairetsuData(15) & "</貸方科目>" '貸方コード、貸方科目
                q = q & "<貸方補助コード>" & HairetsuData(19) & "</貸方補助コード>" & "<貸方補助>" & HairetsuData(20) & "</貸方補助>" '貸方補助
                q = q & "<貸方部門コード>" & HairetsuData(21) & "</貸方部門コード>" & "<貸方部門>" & HairetsuData(22) & "</貸方部門>" '貸方部門
                q = q & "<貸方消費税>" & HairetsuData(16) & "</貸方消費税>" '貸方消費税
                q = q & "<摘要>" & HairetsuData(24) & "</摘要><c>0</c></shiwake>" '摘要
                hsb.AppendLine(q)
            Catch ex As Exception
                MsgBox("エラーが発生しました")
                Exit While
                '処理時にエラーが発生していれば中断
            End Try
        End While
        sreader.Close()
        swriter.WriteLine(XmlHead)
        swriter.WriteLine(Schema)
        swriter.WriteLine(hsb.ToString)
        swriter.WriteLine(XmlFoot)
        swriter.Close()
    End Sub
    ''' <summary>
    ''' Converts an export with one header line and skips empty lines after it. The line carries
    ''' account codes without names: a code whose Val is 0 becomes 999 諸口, and any other code keeps
    ''' its number with a blank name. Sub-account and department names are blank too, and the
    ''' description joins fields 20 and 21.
    ''' </summary>
    Private Sub Kaikeiou10()
        '' 元のテキストファイルのデータを作成するxmlファイルに書き込む処理
        Dim sreader As New System.IO.StreamReader(
           TargetFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))
        x = 0
        Do While System.IO.File.Exists(DataFolder & "zaimu" & x & ".xml")
            '' 作成するxmlファイルの保存先指定の容量を作成するためのループ処理
            x = x + 1
        Loop
        Dim swriter As New System.IO.StreamWriter(
       DataFolder & "zaimu" & x & ".xml", False,
       System.Text.Encoding.GetEncoding("Shift-JIS"))
        ' 0 until the header line is read; afterwards it counts data lines, but the code only
        ' tests whether it is nonzero.
        Dim xchck As Integer = 0
        Dim s As String
        Dim hsb As New System.Text.StringBuilder()
        Dim q As String = ""
        'ヘッダーを除外する処理
        While sreader.EndOfStream = False
            q = ""
            s = sreader.ReadLine()
            If xchck = 0 Then '０行目は除外
                xchck = 1
            Else
                ' ReadLine returns an empty string for a blank line, and VB string comparison
                ' treats that as equal to Nothing, so blank lines are skipped.
                If s = Nothing Then
                    Continue While
                End If
                xchck = xchck + 1
                '文字列の整理全体的に
                s = Mojiseiri(s)
                'csvファイルの読み取り
                Dim HairetsuData() As String = s.Split(",")
                Try
                    ' Fields 1, 2 and 3 are joined with commas and parsed by Date.Parse under the
                    ' current culture. .Date drops the time part, and the concatenation turns the
                    ' value into text in that culture. Parts that cannot be parsed raise and end
                    ' the read.
                    q = "<shiwake>" & "<日付>" & _
                         Date.Parse(HairetsuData(1) & "," & HairetsuData(2) & "," & HairetsuData(3)).Date & "</日付>"
                    q = q & "<No>" & Val(HairetsuData(0)) & "</No>" 'No
                    q = q & "<借方金額>" & Val(HairetsuData(15)) & "</借方金額>" ' 借方金額
                    ' Example: field 7 of "0" or an empty field gives Val 0, so the debit side
                    ' becomes code 999 with the name 諸口.
                    If Val(HairetsuData(7)) = 0 Then
                        q = q & "<借方コード>" & "999" & "</借方コード>" & "<借方科目>" & "諸口" & "</借方科目>" '借方コード、借方科目
                    Else
                        'コード０以外は科目欠落
                        q = q & "<借方コード>" & HairetsuData(7) & "</借方コード>" & "<借方科目>" & " " & "</借方科目>" '借方コード、借方科目
                    End If
                    ' Only codes are taken from the line; sub-account and department names are
                    ' written as a single space.
                    q = q & "<借方補助コード>" & HairetsuData(8) & "</借方補助コード>" & "<借方補助>" & " " & "</借方補助>" ' 借方補助科目コード
                    q = q & "<借方部門コード>" & HairetsuData(9) & "</借方部門コード>" & "<借方部門>" & " " & "</借方部門>" '借方部門
                    q = q & "<借方消費税>" & HairetsuData(10) & "</借方消費税>" '借方消費税
                    q = q & "<貸方金額>" & Val(HairetsuData(17)) & "</貸方金額>" '貸方金額
                    If Val(HairetsuData(11)) = 0 Then
                        q = q & "<貸方コード>" & "999" & "</貸方コード>" & "<貸方科目>" & "諸口" & "</貸方科目>" '貸方コード、貸方科目
                    Else
                        'コード０以外は科目欠落
                        q = q & "<貸方コード>" & HairetsuData(11) & "</貸方コード>" & "<貸方科目>" & " " & "</貸方科目>" '貸方コード、貸方科目
                    End If
                    q = q & "<貸方補助コード>" & HairetsuData(12) & "</貸方補助コード>" & "<貸方補助>" & " " & "</貸方補助>" '貸方補助
                    q = q & "<貸方部門コード>" & HairetsuData(13) & "</貸方部門コード>" & "<貸方部門>" & " " & "</貸方部門>" '貸方部門
                    q = q & "<貸方消費税>" & HairetsuData(14) & "</貸方消費税>" '貸方消費税
                    ' Both description parts are trimmed, converted by StrConv to full-width
                    ' characters, and joined with two spaces.
                    q = q & "<摘要>" & StrConv(Trim(HairetsuData(20)), VbStrConv.Wide, 0) & "  " & StrConv(Trim(HairetsuData(21)), VbStrConv.Wide, 0) & "</摘要><c>0</c></shiwake>" '摘要
                    hsb.AppendLine(q)
                Catch ex As Exception
                    MsgBox("エラーが発生しました")
                    Exit While
                    '処理時にエラーが発生していれば中断
                End Try
            End If
        End While
        sreader.Close()
        swriter.WriteLine(XmlHead)
        swriter.WriteLine(Schema)
        swriter.WriteLine(hsb.ToString)
        swriter.WriteLine(XmlFoot)
        swriter.Close()
    End Sub
    Private Sub Kaikeiou5()
        '' 元のテキストファイルのデータを作成するxmlファイルに書き込む処理
        Dim sreader As New System.IO.StreamReader(
           TargetFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))
        x = 0
        Do While System.IO.File.Exists(DataFolder & "zaimu" & x & ".xml")
            '' 作成するxmlファイルの保存先指定の容量を作成するためのループ処理
            x = x + 1
        Loop
        Dim swriter As New System.IO.StreamWriter(
       DataFolder & "zaimu" & x & ".xml", False,
       System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim xchck As Byte = 0
        Dim s As String
        Dim datechk() As String
        Dim hsb As New System.Text.StringBuilder()
        Dim q As String = ""
        'ヘッダーを除外する処理
        While sreader.EndOfStream = False
            q = ""
            s = sreader.ReadLine()
            If xchck = 0 Then '０行目は除外
                xchck = 1
            Else
                If s = Nothing Then
                    Continue While
                End If
                '文字列の整理全体的に
                s = Mojiseiri(s)
                'csvファイルの読み取り
                Dim HairetsuData() As String = s.Split(",")
                '/区切りの日付の修正
                Try
                    datechk = HairetsuData(1).Split("/")
                    Dim DayData As String = datechk(0) & "-" _
                                            & datechk(1).PadLeft(2, "0") & "-" _
                                            & datechk(2).PadLeft(2, "0")
                    q = "<shiwake>" & "<日付>" & DayData & "</日付>"
                    q = q & "<No>" & Val(HairetsuData(0)) & "</No>" 'No
                    q = q & "<借方金額>" & Val(HairetsuData(15)) & "</借方金額>" ' 借方金額
                    If Val(HairetsuData(9)) = 0 Then
                        q = q & "<借方コード>" & "999" & "</借方コード>" & "<借方科目>" & "諸口" & "</借方科目>" '借方コード、借方科目
                    Else
                        'コード０以外はコードと科目あり。
                        q = q & "<借方コード>" & HairetsuData(9) & "</借方コード>" & "<借方科目>" & HairetsuData(10) & "</借方科目>" '借方コード、借方科目
                    End If
                    q = q & "<借方補助コード>" & HairetsuData(11) & "</借方補助コード>" & "<借方補助>" & HairetsuData(12) & "</借方補助>" ' 借方補助科目コード
                    q = q & "<借方部門コード>" & HairetsuData(13) & "</借方部門コード>" & "<借方部門>" & HairetsuData(14) & "</借方部門>" '借方部門
                    q = q & "<借方消費税>" & HairetsuData(7) & "</借方消費税>" '借方消費税
                    q = q & "<貸方金額>" & Val(HairetsuData(25)) & "</貸方金額>" '貸方金額
                    If Val(HairetsuData(19)) = 0 Then
                        q = q & "<貸方コード>" & "999" & "</貸方コード>" & "<貸方科目>" & "諸口" & "</貸方科目>" '貸方コード、貸方科目
                    Else
                        'コード０以外はコードと科目あり。
                        q = q & "<貸方コード>" & HairetsuData(19) & "</貸方コード>" & "<貸方科目>" & HairetsuData(20) & "</貸方科目>" '貸方コード、貸方科目
                    End If
                    q = q & "<貸方補助コード>" & HairetsuData(21) & "</貸方補助コード>" & "<貸方補助>" & HairetsuData(22) & "</貸方補助>" '貸方補助
                    q = q & "<貸方部門コード>" & HairetsuData(23) & "</貸方部門コード>" & "<貸方部門>" & HairetsuData(24) & "</貸方部門>" '貸方部門
                    q = q & "<貸方消費税>" & HairetsuData(17) & "</貸方消費税>" '貸方消費税
                    q = q & "<摘要>" & StrConv(Trim(HairetsuData(29)), VbStrConv.Wide, 0) & "  " & StrConv(Trim(HairetsuData(31)), VbStrConv.Wide, 0) & "</摘要><c>0</c></shiwake>" '摘要
                    hsb.AppendLine(q)
                Catch ex As Exception
                    MsgBox("エラーが発生しました")
                    Exit While
                    '処理時にエラーが発生していれば中断
                End Try
            End If
        End While
        sreader.Close()
        swriter.WriteLine(XmlHead)
        swriter.WriteLine(Schema)
        swriter.WriteLine(hsb.ToString)
        swriter.WriteLine(XmlFoot)
        swriter.Close()
    End Sub
    ''' <summary>
    ''' Converts an export that may have lines before its header. Lines are dropped until one has 番号
    ''' at the first or second character, and every line after it is converted. The single amount
    ''' field 10 fills both sides and no department fields are read. The single tax field 12 goes to
    ''' the debit side when below 30 and to the credit side otherwise.
    ''' </summary>
    Private Sub JDL()
        '' 元のテキストファイルのデータを作成するxmlファイルに書き込む処理
        Dim sreader As New System.IO.StreamReader(
           TargetFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))
        x = 0
        Do While System.IO.File.Exists(DataFolder & "zaimu" & x & ".xml")
            '' 作成するxmlファイルの保存先指定の容量を作成するためのループ処理
            x = x + 1
        Loop
        Dim swriter As New System.IO.StreamWriter(
       DataFolder & "zaimu" & x & ".xml", False,
       System.Text.Encoding.GetEncoding("Shift-JIS"))
        ' 0 while searching for the header line, 1 from the line after it onward.
        Dim xchck As Byte = 0
        Dim s As String
        Dim hsb As New System.Text.StringBuilder()
        Dim q As String = ""
        'ヘッダーを除外する処理
        While sreader.EndOfStream = False
            q = ""
            s = sreader.ReadLine()
            If xchck = 0 Then '０行目は除外
                ' Lines before the header, empty or not, are discarded, so a file with no header
                ' line yields no rows.
                If s = Nothing Then
                    '０行目はデータがないか
                ElseIf Mid(s, 1, 2) = "番号" Then
                    xchck = 1 '番号で始まる場合はCSVの見出し
                ElseIf Mid(s, 2, 2) = "番号" Then
                    xchck = 1 ' /で始まる場合もあり
                End If
            ElseIf xchck = 1 Then
                '文字列の整理全体的に
                s = Mojiseiri(s)
                'csvファイルの読み取り
                Dim HairetsuData() As String = s.Split(",")
                Try
                    ' Field 1 holds a six-character date, and its first two digits plus 1988 give
                    ' the year. Example: 310415 gives 1988 + 31 = 2019, then 04 and 15, so
                    ' 2019-04-15. A blank line after the header splits into one field, so index 1
                    ' raises and the read ends.
                    q = "<shiwake>" & "<日付>" & (1988 + Val(HairetsuData(1).Substring(0, 2))) & "-" & HairetsuData(1).Substring(2, 2) & "-" & HairetsuData(1).Substring(4, 2) & "</日付>"   ' 年月日
                    q = q & "<No>" & Val(HairetsuData(0)) & "</No>" 'No
                    ' The same amount is written on both sides below, so each converted row has
                    ' equal debit and credit amounts.
                    q = q & "<借方金額>" & Val(HairetsuData(10)) & "</借方金額>" ' 借方金額
                    q = q & "<借方コード>" & HairetsuData(2) & "</借方コード>" & "<借方科目>" & Trim(HairetsuData(3)) & "</借方科目>" '借方コード、借方科目
                    q = q & "<借方補助コード>" & HairetsuData(4) & "</借方補助コード>" & "<借方補助>" & HairetsuData(5) & "</借方補助>" ' 借方補助科目コード
                    q = q & "<借方部門コード></借方部門コード>" & "<借方部門></借方部門>" '借方部門
                    ' Example: a tax field of 12 gives debit tax 12 and an empty credit tax; 31
                    ' gives an empty debit tax and credit tax 31. Val of an empty field is 0, so
                    ' it lands on the debit side.
                    If Val(HairetsuData(12)) < 30 Then
                        q = q & "<借方消費税>" & HairetsuData(12) & "</借方消費税>" '借方消費税
                    Else
                        q = q & "<借方消費税></借方消費税>" '借方消費税
                    End If
                    q = q & "<貸方金額>" & Val(HairetsuData(10)) & "</貸方金額>" '貸方金額
                    q = q & "<貸方コード>" & HairetsuData(6) & "</貸方コード>" & "<貸方科目>" & Trim(HairetsuData(7)) & "</貸方科目>" '貸方コード、貸方科目
                    q = q & "<貸方補助コード>" & HairetsuData(8) & "</貸方補助コード>" & "<貸方補助>" & HairetsuData(9) & "</貸方補助>" '貸方補助
                    q = q & "<貸方部門コード></貸方部門コード>" & "<貸方部門></貸方部門>" '貸方部門
                    ' Mirrors the debit test, so exactly one side receives the tax field.
                    If Val(HairetsuData(12)) >= 30 Then
                        q = q & "<貸方消費税>" & HairetsuData(12) & "</貸方消費税>" '貸方消費税
                    Else
                        q = q & "<貸方消費税></貸方消費税>" '貸方消費税
                    End If
                    q = q & "<摘要>" & Trim(HairetsuData(11)) & "</摘要><c>0</c></shiwake>" '摘要
                    hsb.AppendLine(q)
                Catch ex As Exception
                    MsgBox("エラーが発生しました")
                    Exit While
                    '処理時にエラーが発生していれば中断
                End Try
            End If
        End While
        sreader.Close()
        swriter.WriteLine(XmlHead)
        swriter.WriteLine(Schema)
        swriter.WriteLine(hsb.ToString)
        swriter.WriteLine(XmlFoot)
        swriter.Close()
    End Sub
    ''' <summary>
    ''' Uses the same header search and tax split as JDL, with the fields shifted. Date is field 3,
    ''' amount 12 fills both sides, the debit department comes from fields 1 and 2, tax is 14 and
    ''' description is 13; the credit department stays empty.
    ''' </summary>
    Private Sub JDLB()
        '' 元のテキストファイルのデータを作成するxmlファイルに書き込む処理
        Dim sreader As New System.IO.StreamReader(
           TargetFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))
        x = 0
        Do While System.IO.File.Exists(DataFolder & "zaimu" & x & ".xml")
            '' 作成するxmlファイルの保存先指定の容量を作成するためのループ処理
            x = x + 1
        Loop
        Dim swriter As New System.IO.StreamWriter(
       DataFolder & "zaimu" & x & ".xml", False,
       System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim xchck As Byte = 0
        Dim s As String
        Dim hsb As New System.Text.StringBuilder()
        Dim q As String = ""
        'ヘッダーを除外する処理
        While sreader.EndOfStream = False
            q = ""
            s = sreader.ReadLine()
            If xchck = 0 Then '０行目は除外
                If s = Nothing Then
                    '０行目はデータがないか、番号
                ElseIf Mid(s, 1, 2) = "番号" Then
                    xchck = 1 '番号で始まる場合はCSVの見出し
                ElseIf Mid(s, 2, 2) = "番号" Then
                    xchck = 1 ' /で始まる場合もあり
                End If
            ElseIf xchck = 1 Then
                '文字列の整理全体的に
                s = Mojiseiri(s)
                'csvファイルの読み取り
                Dim HairetsuData() As String = s.Split(",")
                Try
                    ' Same year arithmetic as JDL, applied to field 3: the first two digits plus
                    ' 1988, then month and day.
                    q = "<shiwake>" & "<日付>" & (1988 + Val(HairetsuData(3).Substring(0, 2))) & "-" & HairetsuData(3).Substring(2, 2) & "-" & HairetsuData(3).Substring(4, 2) & "</日付>"   ' 年月日
                    q = q & "<No>" & Val(HairetsuData(0)) & "</No>" 'No
                    q = q & "<借方金額>" & Val(HairetsuData(12)) & "</借方金額>" ' 借方金額
                    q = q & "<借方コード>" & HairetsuData(4) & "</借方コード>" & "<借方科目>" & Trim(HairetsuData(5)) & "</借方科目>" '借方コード、借方科目
                    q = q & "<借方補助コード>" & HairetsuData(6) & "</借方補助コード>" & "<借方補助>" & HairetsuData(7) & "</借方補助>" ' 借方補助科目コード
                    q = q & "<借方部門コード>" & HairetsuData(1) & " </借方部門コード>" & "<借方部門>" & HairetsuData(2) & "</借方部門>" '借方部門コード、借方部門
                    If Val(HairetsuData(14)) < 30 Then
                        q = q & "<借方消費税>" & HairetsuData(14) & "</借方消費税>" '借方消費税
                    Else
                        q = q & "<借方消費税></借方消費税>" '借方消費税
                    End If
                    q = q & "<貸方金額>" & Val(HairetsuData(12)) & "</貸方金額>" '貸方金額
                    q = q & "<貸方コード>" & HairetsuData(8) & "</貸方コード>" & "<貸方科目>" & Trim(HairetsuData(9)) & "</貸方科目>" '貸方コード、貸方科目
                    q = q & "<貸方補助コード>" & HairetsuData(10) & "</貸方補助コード>" & "<貸方補助>" & HairetsuData(11) & "</貸方補助>" '貸方補助
                    q = q & "<貸方部門コード></貸方部門コード>" & "<貸方部門></貸方部門>" '貸方部門
                    If Val(HairetsuData(14)) >= 30 Then
                        q = q & "<貸方消費税>" & HairetsuData(14) & "</貸方消費税>" '貸方消費税
                    Else
                        q = q & "<貸方消費税></貸方消費税>" '貸方消費税
                    End If
                    q = q & "<摘要>" & Trim(HairetsuData(13)) & "</摘要><c>0</c></shiwake>" '摘要
                    hsb.AppendLine(q)
                Catch ex As Exception
                    MsgBox("エラーが発生しました")
                    Exit While
                    '処理時にエラーが発生していれば中断
                End Try
            End If
        End While
        sreader.Close()
        swriter.WriteLine(XmlHead)
        swriter.WriteLine(Schema)
        swriter.WriteLine(hsb.ToString)
        swriter.WriteLine(XmlFoot)
        swriter.Close()
    End Sub
    ''' <summary>
    ''' Empties the current grid's DataSet and deletes the temp file of the previous import. It then
    ''' runs the converter chosen by DataType, which writes a new zaimu&lt;x&gt;.xml and leaves x
    ''' pointing at it for GetXml.
    ''' </summary>
    Private Sub GetData()
        ''まず変数を初期化し、取込元ファイルエンコードの違いにより取り込み条件分岐
        If TDGV_NO = 1 Then ds1.Clear() Else ds2.Clear()
        '変数初期化
        System.IO.File.Delete(DataFolder & "zaimu" & x & ".xml") '前回の取込みのテンポラリファイルを削除する
        If DataType = 0 Then
            EpsonR4()
        ElseIf DataType = 1 Then
            Epson()
        ElseIf DataType = 2 Then
            JDL()
        ElseIf DataType = 3 Then
            JDLB()
        ElseIf DataType = 4 Then
            Kaikeiou10()
        End If

    End Sub
    ''' <summary>
    ''' Runs only when the user confirms a file. The order matters: the converter writes the XML,
    ''' GetXml binds it and lays out the columns, ChkBox reapplies the check boxes over GetXml's
    ''' hidden defaults, and setting dg then enables searching.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        'Firstデータのファイル名を取得し、xmlファイルを作成する。つづいてそのファイルをDatagridに読み込む
        TargetFilePath = OpenFileDialog1.FileName 'ファイルのパスをTargetFileに戻す
        GetData()
        GetXml() 'XmlをDGVに表示
        ChkBox()
        dg = 1
    End Sub

    ''' <summary>
    ''' ReadXml adds the rows to the DataSet. On the first read the inline schema creates the
    ''' shiwake table; after the Clear in GetData, the same table is refilled.
    ''' </summary>
    Private Sub GetXml()
        'まずデータセット（あらかじめtable(0)で作成）に取り込む
        If TDGV_NO = 1 Then
            ds1.ReadXml(DataFolder & "zaimu" & x & ".xml")
            ' dview and BindingSource1 are repointed at the table just loaded, so later filters
            ' act on this grid's data.
            dview = ds1.Tables(0).DefaultView
            BindingSource1.DataSource = ds1.Tables(0)
        Else
            ds2.ReadXml(DataFolder & "zaimu" & x & ".xml")
            dview = ds2.Tables(0).DefaultView
            BindingSource1.DataSource = ds2.Tables(0)
        End If
        dview.RowFilter = "" '前のデータの抽出条件を外し、取り込んだ全行を表示する
        TDGV.DataSource = dview

        '列幅の調整計算

        TDGV.Columns("日付").Width = 80
        TDGV.Columns("No").Width = 50
        TDGV.Columns("借方コード").Width = 55
        TDGV.Columns("貸方コード").Width = 55
        TDGV.Columns("借方部門コード").Width = 25
        TDGV.Columns("貸方部門コード").Width = 25
        TDGV.Columns("借方補助コード").Width = 25
        TDGV.Columns("貸方補助コード").Width = 25
        TDGV.Columns("借方補助").Width = 55
        TDGV.Columns("貸方補助").Width = 55
        TDGV.Columns("借方部門").Width = 55
        TDGV.Columns("貸方部門").Width = 55
        TDGV.Columns("借方消費税").Width = 25
        TDGV.Columns("貸方消費税").Width = 25
        TDGV.Columns("摘要").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        '表示するカラムごとのプロパティを設定します。
        TDGV.Columns("No").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' "#,#" shows thousands separators, e.g. 1234567 as 1,234,567, and a zero amount as empty
        ' text.
        TDGV.Columns("借方金額").DefaultCellStyle.Format = "#,#"
        TDGV.Columns("借方金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        TDGV.Columns("借方科目").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        TDGV.Columns("借方コード").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        TDGV.Columns("貸方金額").DefaultCellStyle.Format = "#,#"
        TDGV.Columns("貸方金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        TDGV.Columns("貸方科目").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        TDGV.Columns("貸方コード").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Only date, amounts, codes, account names and description stay visible here; ChkBox, run
        ' next, shows the groups its check boxes select. c is never shown; keys 0–3 and the reset
        ' menu change it.
        TDGV.Columns("No").Visible = False
        TDGV.Columns("借方部門コード").Visible = False
        TDGV.Columns("借方部門").Visible = False
        TDGV.Columns("借方補助コード").Visible = False
        TDGV.Columns("借方補助").Visible = False
        TDGV.Columns("借方消費税").Visible = False
        TDGV.Columns("貸方部門コード").Visible = False
        TDGV.Columns("貸方部門").Visible = False
        TDGV.Columns("貸方補助コード").Visible = False
        TDGV.Columns("貸方補助").Visible = False
        TDGV.Columns("貸方消費税").Visible = False
        TDGV.Columns("c").Visible = False
        TDGV.Columns("借方科目").DefaultCellStyle.BackColor = Color.Gainsboro
        TDGV.Columns("借方コード").DefaultCellStyle.BackColor = Color.Gainsboro
        TDGV.Columns("貸方科目").DefaultCellStyle.BackColor = Color.Gainsboro
        TDGV.Columns("貸方コード").DefaultCellStyle.BackColor = Color.Gainsboro
    End Sub

    ''' <summary>
    ''' Sets the file-type filter for the chosen format and shows the dialog. The import itself runs
    ''' in OpenFileDialog1_FileOk while ShowDialog is still open.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        WebBrowser1.Visible = False
        If DataType = 0 Or DataType = 1 Then
            OpenFileDialog1.Filter = "テキストファイル (*.txt)|*.txt|All files (*.*)|*.*"
        ElseIf DataType = 2 Then
            OpenFileDialog1.Filter = "CSVファイル (*.csv)|*.csv|All files (*.*)|*.*"
        ElseIf DataType = 3 Then
            OpenFileDialog1.Filter = "CSVファイル (*.csv)|*.csv|All files (*.*)|*.*"
        ElseIf DataType = 4 Then
            OpenFileDialog1.Filter = "テキストファイル (*.txt)|*.txt|All files (*.*)|*.*"
        End If

        OpenFileDialog1.ShowDialog()
        ' If the dialog was cancelled, TargetFilePath keeps the previous file, so the title shows
        ' the earlier name.
        Me.Text = title & " 〔 " & System.IO.Path.GetFileNameWithoutExtension(TargetFilePath) & " 〕" 'タイトルバーにファイル名表示
        CCount()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Filters the current view by the text in TextBox1 according to the selected radio button.
    ''' Code and amount searches need numeric text; the description search is a LIKE with wildcards
    ''' on both sides. Examples: RadioButton1 with 101 gives 借方コード='101', RadioButton4 gives
    ''' 借方コード='101'or 貸方コード='101', and an empty box removes the filter.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Nothing has been loaded yet, so there is no table to filter.
        If dg = 0 Then
            Exit Sub
        End If
        Dim SearchText As String = TextBox1.Text
        ' Holding any of Shift, Ctrl or Alt skips filtering, but the column, colour and count
        ' refresh below still runs.
        If (System.Windows.Forms.Control.ModifierKeys And (Keys.KeyCode Or Keys.Modifiers)) <> 0 Then
            '修飾キーが押されている場合は抽出しない
        Else
            If SearchText = "" Then
                dview.RowFilter = "" '全行抽出
            Else
                If RadioButton1.Checked Then
                    If Not IsNumeric(SearchText) Then
                        MsgBox("適切な科目コードを入力してください。", MsgBoxStyle.Exclamation)
                        TextBox1.Focus()
                        Exit Sub
                    Else
                        With dview
                            NowFilter = "借方コード='" & SearchText & "'" 'フィルタ条件を保存
                            BaseFilter = NowFilter
                            .RowFilter = NowFilter 'フィルタ
                        End With
                    End If
                ElseIf RadioButton2.Checked Then
                    If Not IsNumeric(SearchText) Then
                        MsgBox("適切な科目コードを入力してください。", MsgBoxStyle.Exclamation)
                        TextBox1.Focus()
                        Exit Sub
                    Else
                        NowFilter = "貸方コード='" & SearchText & "'" 'フィルタ条件を保存
                        BaseFilter = NowFilter 'ベースフィルタを保存
                        dview.RowFilter = NowFilter
                    End If
                ElseIf RadioButton3.Checked Then
                    ' Quotes in the text are doubled so the RowFilter literal stays closed, e.g.
                    ' A'B becomes '*A''B*'. Stored descriptions hold plain quotes because ReadXml
                    ' decoded Mojiseiri's &apos;.
                    NowFilter = "摘要 like '*" & SearchText.Replace("'", "''") & "*'" 'フィルタ条件を保存
                    dview.RowFilter = NowFilter
                ElseIf RadioButton4.Checked Then
                    If Not IsNumeric(SearchText) Then
                        MsgBox("適切な科目コードを入力してください。", MsgBoxStyle.Exclamation)
                        TextBox1.Focus()
                        Exit Sub
                    Else
                        With dview
                            NowFilter = "借方コード='" & SearchText & "'or 貸方コード='" & SearchText & "'" 'フィルタ条件を保存
                            BaseFilter = NowFilter

                            dview.RowFilter = NowFilter
                        End With
                    End If
                ElseIf RadioButton5.Checked Then
                    If Not IsNumeric(SearchText) Then
                        MsgBox("金額を入力してください。", MsgBoxStyle.Exclamation)
                        TextBox1.Focus()
                        Exit Sub
                    Else
                        NowFilter = "借方金額='" & SearchText & "'or 貸方金額='" & SearchText & "'" 'フィルタ条件を保存
                        BaseFilter = NowFilter
                        dview.RowFilter = NowFilter
                    End If
                End If

            End If
            TDGV.DataSource = dview
        End If
        ChkBox()
        ' CCount, which runs after RColor, overwrites both labels with fuller counts and the
        ' amount totals.
        ToolStripStatusLabel1.Text = "データ数 " & TDGV.Rows.Count
        ToolStripStatusLabel2.Text = ""
        RColor()
        CCount()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Shows or hides column groups on both sides from the four check boxes: 1 for No, 2 for
    ''' sub-accounts, 3 for departments, 4 for tax.
    ''' </summary>
    Private Sub ChkBox()
        ' Before any data is bound the grid has none of these columns, so the lookups by name
        ' would fail.
        If TDGV.DataSource Is Nothing Then
            Exit Sub
        End If
        If CheckBox1.Checked Then
            TDGV.Columns("No").Visible = True
        Else
            TDGV.Columns("No").Visible = False
        End If
        If CheckBox2.Checked Then
            TDGV.Columns("借方補助コード").Visible = True
            TDGV.Columns("借方補助").Visible = True
            TDGV.Columns("貸方補助コード").Visible = True
            TDGV.Columns("貸方補助").Visible = True
        Else
            TDGV.Columns("借方補助コード").Visible = False
            TDGV.Columns("借方補助").Visible = False
            TDGV.Columns("貸方補助コード").Visible = False
            TDGV.Columns("貸方補助").Visible = False
        End If
        If CheckBox3.Checked Then
            TDGV.Columns("借方部門コード").Visible = True
            TDGV.Columns("借方部門").Visible = True
            TDGV.Columns("貸方部門コード").Visible = True
            TDGV.Columns("貸方部門").Visible = True
        Else
            TDGV.Columns("借方部門コード").Visible = False
            TDGV.Columns("借方部門").Visible = False
            TDGV.Columns("貸方部門コード").Visible = False
            TDGV.Columns("貸方部門").Visible = False
        End If
        If CheckBox4.Checked Then
            TDGV.Columns("借方消費税").Visible = True
            TDGV.Columns("貸方消費税").Visible = True
        Else
            TDGV.Columns("借方消費税").Visible = False
            TDGV.Columns("貸方消費税").Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Returns the left panel to 100 pixels after every resize.
    ''' </summary>
    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        'ｽﾌﾟﾘｯﾀｰのサイズを固定
        SplitContainer1.SplitterDistance = 100
    End Sub

    ''' <summary>
    ''' Code searches are numeric, so the IME is turned off; SelectAll lets the next typing replace
    ''' the old term.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        TextBox1.ImeMode = Windows.Forms.ImeMode.Disable
        TextBox1.Focus()
        TextBox1.SelectAll()
    End Sub
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        TextBox1.ImeMode = Windows.Forms.ImeMode.Disable
        TextBox1.Focus()
        TextBox1.SelectAll()
    End Sub
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        ' The description search accepts Japanese text, so the IME starts in hiragana.
        TextBox1.ImeMode = Windows.Forms.ImeMode.Hiragana
        TextBox1.Focus()
        TextBox1.SelectAll()
    End Sub
    ''' <summary>
    ''' Prepares one raw line for the converters. It removes double quotes and escapes the XML
    ''' markup characters so the text can go straight between tags. Parenthesised 株 and 有, in any
    ''' mix of half- and full-width brackets, become the single characters ㈱ and ㈲. Example:
    ''' A&amp;B(株） becomes A&amp;amp;B㈱.
    ''' </summary>
    Public Function Mojiseiri(Str As String)
        '文字列の整理全体的に
        Mojiseiri = Str
        ' Quotes are removed before the caller splits on commas, so a quoted field yields its bare
        ' text.
        Mojiseiri = Replace(Mojiseiri, Chr(34), "")
        ' The ampersand must be escaped before the angle brackets and the apostrophe. Otherwise
        ' the "&" inside "&lt;" would be escaped a second time into "&amp;lt;".
        Mojiseiri = Replace(Mojiseiri, "&", "&amp;")
        Mojiseiri = Replace(Mojiseiri, "<", "&lt;")
        Mojiseiri = Replace(Mojiseiri, ">", "&gt;")
        Mojiseiri = Replace(Mojiseiri, "'", "&apos;")
        '株式会社の表記の整理
        Mojiseiri = System.Text.RegularExpressions.Regex.Replace(Mojiseiri, "\(株\)", "㈱", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Mojiseiri = System.Text.RegularExpressions.Regex.Replace(Mojiseiri, "（株）", "㈱", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Mojiseiri = System.Text.RegularExpressions.Regex.Replace(Mojiseiri, "\(株）", "㈱", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Mojiseiri = System.Text.RegularExpressions.Regex.Replace(Mojiseiri, "（株\)", "㈱", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        '有限会社の内力ッコ
        Mojiseiri = System.Text.RegularExpressions.Regex.Replace(Mojiseiri, "\(有\)", "㈲", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Mojiseiri = System.Text.RegularExpressions.Regex.Replace(Mojiseiri, "（有）", "㈲", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Mojiseiri = System.Text.RegularExpressions.Regex.Replace(Mojiseiri, "\(有）", "㈲", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Mojiseiri = System.Text.RegularExpressions.Regex.Replace(Mojiseiri, "（有\)", "㈲", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Index 0–4 selects, in GetData, EpsonR4, Epson, JDL, JDLB and Kaikeiou10.
        DataType = ComboBox1.SelectedIndex
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        ' Selecting all the text on focus lets a new search term replace the old one.
        TextBox1.Select(0, TextBox1.TextLength)
    End Sub

    ''' <summary>
    ''' Focusing the debit-code option keeps only text that parses as an integer, rewritten in plain
    ''' form: 0101 becomes 101, and abc or 12.5 becomes empty.
    ''' </summary>
    Private Sub RadioButton1_GotFocus(sender As Object, e As EventArgs) Handles RadioButton1.GotFocus
        Dim ix As Integer
        If Integer.TryParse(TextBox1.Text, ix) Then
            TextBox1.Text = ix
        Else
            TextBox1.Text = ""
        End If
    End Sub

    Private Sub RadioButton2_GotFocus(sender As Object, e As EventArgs) Handles RadioButton2.GotFocus
        Dim ix As Integer
        If Integer.TryParse(TextBox1.Text, ix) Then
            TextBox1.Text = ix
        Else
            TextBox1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The same integer cleanup as the code options, run here whenever the both-sides option's
    ''' checked state changes.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        Dim ix As Integer
        If Integer.TryParse(TextBox1.Text, ix) Then
            TextBox1.Text = ix
        Else
            TextBox1.Text = ""
        End If
        TextBox1.ImeMode = Windows.Forms.ImeMode.Disable
    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        ' Text with a separator such as 1,000 fails Integer.TryParse and is cleared.
        Dim ix As Integer
        If Integer.TryParse(TextBox1.Text, ix) Then
            TextBox1.Text = ix
        Else
            TextBox1.Text = ""
        End If
        TextBox1.ImeMode = Windows.Forms.ImeMode.Disable
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Paints every displayed row from its c value at index 19, the twentieth column in schema
    ''' order: 1 aquamarine, 2 gold, 3 plum, anything else no colour. Row styles stay with grid
    ''' rows, so this runs after sorts and filters to match colours to the rows now shown.
    ''' </summary>
    Private Sub RColor()
        Dim x As Integer = 0
        Dim i As Integer = TDGV.RowCount
        While x < i
            '色塗り更新自動
            If TDGV.Item(19, x).Value = 1 Then
                TDGV.Rows(x).DefaultCellStyle.BackColor = Color.Aquamarine
            ElseIf TDGV.Item(19, x).Value = 2 Then
                TDGV.Rows(x).DefaultCellStyle.BackColor = Color.Gold
            ElseIf TDGV.Item(19, x).Value = 3 Then
                TDGV.Rows(x).DefaultCellStyle.BackColor = Color.Plum
            Else
                TDGV.Rows(x).DefaultCellStyle.BackColor = Nothing
            End If
            x += 1
        End While
        CCount()
    End Sub
    ''' <summary>
    ''' Walks only the displayed rows, so counts and totals follow the current filter. Column 2 is
    ''' the debit amount and 10 the credit amount in schema order. Example: rows with c values 1, 1,
    ''' 3 and 0 give check 1 = 2, check 2 = 0, check 3 = 1.
    ''' </summary>
    Private Sub CCount()
        Dim x As Integer = 0
        Dim c1 As Integer = 0
        Dim c2 As Integer = 0
        Dim c3 As Integer = 0
        Dim DebitTotal As Long = 0
        Dim CreditTotal As Long
        '件数のカウント
        Dim i As Integer = TDGV.RowCount
        While x < i
            If TDGV.Item(19, x).Value = 1 Then
                c1 += 1
            ElseIf TDGV.Item(19, x).Value = 2 Then
                c2 += 1
            ElseIf TDGV.Item(19, x).Value = 3 Then
                c3 += 1
            End If
            DebitTotal += TDGV.Item(2, x).Value
            CreditTotal += TDGV.Item(10, x).Value
            x += 1
        End While
        ToolStripStatusLabel1.Text = "●データ数 " & i & "  チェック1の数 " & c1 & "  チェック2の数 " & c2 & "  チェック3の数 " & c3
        ' Format with "#,#" prints a zero total as an empty string.
        ToolStripStatusLabel2.Text = " ●借方金額合計" & Format(DebitTotal, "#,#") & "  貸方金額合計 " & Format(CreditTotal, "#,#")
    End Sub

    ''' <summary>
    ''' Handles both grids but reads TDGV. It adds up the selected cells in the debit (2) and credit
    ''' (10) columns only and shows their difference. Example: selecting 5,000 on the debit side and
    ''' 3,000 on the credit side shows 差額 2,000.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp, DataGridView2.CellMouseUp
        Dim x As Integer
        Dim DebitTotal As Long = 0
        Dim CreditTotal As Long = 0
        Dim i As Integer = TDGV.RowCount
        For x = 0 To i - 1
            If TDGV.Item(2, x).Selected Then DebitTotal += TDGV.Item(2, x).Value
            If TDGV.Item(10, x).Selected Then CreditTotal += TDGV.Item(10, x).Value
        Next

        ' Both sums are zero, e.g. when no amount cell is selected, so the label is cleared.
        If DebitTotal = 0 And CreditTotal = 0 Then
            ToolStripStatusLabel3.Text = ""
        Else
            ToolStripStatusLabel3.Text = " ●選択金額：借方 " & Format(DebitTotal, "#,#") & " 貸方 " & Format(CreditTotal, "#,#") & " 差額 " & Format(DebitTotal - CreditTotal, "#,#")
        End If
    End Sub

    ''' <summary>
    ''' Keys 0–3 set c on the row of every selected cell and repaint that row at once. Other keys
    ''' change nothing but still refresh the counts. A row with several selected cells is simply set
    ''' to the same value more than once.
    ''' </summary>
    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView1.KeyPress, DataGridView2.KeyPress
        '選択されているすべてのセルにアクセス

        For Each Cell As DataGridViewCell In TDGV.SelectedCells
            Dim ii As Integer = Cell.RowIndex
            '変更時色塗りする
            If e.KeyChar = "0" Then
                TDGV.Item(19, ii).Value = 0
                TDGV.Rows(ii).DefaultCellStyle.BackColor = Nothing
            ElseIf e.KeyChar = "1" Then
                TDGV.Item(19, ii).Value = 1
                TDGV.Rows(ii).DefaultCellStyle.BackColor = Color.Aquamarine
            ElseIf e.KeyChar = "2" Then
                TDGV.Item(19, ii).Value = 2
                TDGV.Rows(ii).DefaultCellStyle.BackColor = Color.Gold
            ElseIf e.KeyChar = "3" Then
                TDGV.Item(19, ii).Value = 3
                TDGV.Rows(ii).DefaultCellStyle.BackColor = Color.Plum
            End If
        Next
        If TDGV.DataSource IsNot Nothing Then TDGV.BindingContext(TDGV.DataSource).EndCurrentEdit() '現在行のチェックもデータに確定する（取込み前のグリッドにはデータがない）
        CCount()
    End Sub
    ''' <summary>
    ''' Sorting moves the data under the per-row colours, so the rows are repainted from c.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, ByVal e As EventArgs) Handles DataGridView1.Sorted, DataGridView2.Sorted
        RColor()
    End Sub

    Private Sub 背景色を初期化するToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 背景色を初期化するToolStripMenuItem.Click
        Dim i As Integer = TDGV.RowCount
        Dim k As Integer
        ' Resets only the rows currently displayed. Rows hidden by a filter keep their checks.
        ' Walks from the last row up and clears the colour first, because a reset row leaves a view filtered on c.
        For k = i - 1 To 0 Step -1
            TDGV.Rows(k).DefaultCellStyle.BackColor = Nothing
            TDGV.Item(19, k).Value = 0
        Next
    End Sub
    Private Sub 選択範囲をコピーするToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 選択範囲をコピーするToolStripMenuItem.Click
        ' Header text is included, so the pasted block starts with the column names.
        TDGV.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        System.Windows.Forms.Clipboard.SetDataObject(TDGV.GetClipboardContent())
    End Sub

    Private Sub 借方科目ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 借方科目ToolStripMenuItem.Click
        ' Only focuses RadioButton1; its GotFocus handler then cleans the search text.
        RadioButton1.Focus()
    End Sub

    Private Sub 貸方科目ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 貸方科目ToolStripMenuItem.Click
        ' Focus runs the GotFocus cleanup; then Checked selects the credit-code search and,
        ' through CheckedChanged, moves focus to the text box.
        RadioButton2.Focus()
        RadioButton2.Checked = True
    End Sub

    Private Sub 両科目ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 両科目ToolStripMenuItem.Click
        ' Checked fires RadioButton4_CheckedChanged, which cleans the text to an integer and turns
        ' off the IME.
        RadioButton4.Focus()
        RadioButton4.Checked = True
    End Sub

    Private Sub 金額ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 金額ToolStripMenuItem.Click
        RadioButton5.Focus()
        RadioButton5.Checked = True
    End Sub

    Private Sub 摘要ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 摘要ToolStripMenuItem.Click
        ' Checked fires RadioButton3_CheckedChanged, which switches the IME to hiragana and moves
        ' focus to the search box.
        RadioButton3.Focus()
        RadioButton3.Checked = True
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' Each check box change redraws the column groups through ChkBox.
        ChkBox()
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        ChkBox()
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        ChkBox()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ChkBox()
    End Sub
    ''' <summary>
    ''' Reapplies the column groups when CheckBox1 loses focus as well.
    ''' </summary>
    Private Sub CheckBox1_LostFocus(sender As Object, e As EventArgs) Handles CheckBox1.LostFocus
        ChkBox()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' Each size item only sets the font; DataGridView1_FontChanged then carries it to cells,
        ' headers and row heights.
        TDGV.Font = New Font(Me.Font.FontFamily, 12)
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        TDGV.Font = New Font(Me.Font.FontFamily, 11)
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        TDGV.Font = New Font(Me.Font.FontFamily, 10)
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        TDGV.Font = New Font(Me.Font.FontFamily, 9)
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        TDGV.Font = New Font(Me.Font.FontFamily, 8)

    End Sub

    ''' <summary>
    ''' Acts on the grid that raised the event, which may differ from TDGV. RowTemplate shapes only
    ''' rows created later, so existing rows are resized one by one.
    ''' </summary>
    Private Sub DataGridView1_FontChanged(sender As Object, e As EventArgs) Handles DataGridView1.FontChanged, DataGridView2.FontChanged
        'フォントサイズをセルと見出しに反映し、行の高さを文字が収まる高さにする
        Dim grid As DataGridView = sender
        grid.DefaultCellStyle.Font = grid.Font
        grid.ColumnHeadersDefaultCellStyle.Font = grid.Font
        grid.RowHeadersDefaultCellStyle.Font = grid.Font
        grid.RowTemplate.Height = grid.Font.Height + 5 'Monoは行に収まらない文字を描かない
        For Each row As DataGridViewRow In grid.Rows
            row.Height = grid.RowTemplate.Height
        Next
    End Sub

    Private Sub C1のみ表示ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles C1のみ表示ToolStripMenuItem1.Click
        ' Replaces any earlier filter, whether from a search or a menu, with the rows whose c is
        ' 1, then repaints.
        NowFilter = "c='1'" 'フィルタ条件を保存
        dview.RowFilter = NowFilter
        RColor()
    End Sub

    Private Sub C2のみ表示ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles C2のみ表示ToolStripMenuItem1.Click
        NowFilter = "c='2'" 'フィルタ条件を保存
        dview.RowFilter = NowFilter
        RColor()
    End Sub

    Private Sub C3のみ表示ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles C3のみ表示ToolStripMenuItem1.Click
        NowFilter = "c='3'" 'フィルタ条件を保存
        dview.RowFilter = NowFilter
        RColor()
    End Sub

    Private Sub 有効ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 有効ToolStripMenuItem.Click
        ' Tints every second row. RColor's row colours take precedence over this tint, and rows it
        ' clears show the tint again.
        TDGV.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(192, 192, 255)
    End Sub

    Private Sub 無効ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 無効ToolStripMenuItem.Click
        '奇数行の色を無効にして全部白に
        TDGV.AlternatingRowsDefaultCellStyle = New DataGridViewCellStyle
    End Sub

    Private Sub 借方科目ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 借方科目ToolStripMenuItem1.Click
        RadioButton1.Focus()
        RadioButton1.Checked = True
    End Sub

    Private Sub 仕訳番号ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 仕訳番号ToolStripMenuItem.Click
        ' Toggles CheckBox1; its CheckedChanged handler then runs ChkBox.
        With CheckBox1
            If .Checked = False Then
                .Checked = True
            Else
                .Checked = False
            End If
        End With
    End Sub

    Private Sub 補助科目ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 補助科目ToolStripMenuItem.Click
        With CheckBox2
            If .Checked = False Then
                .Checked = True
            Else
                .Checked = False
            End If
        End With
    End Sub
    Private Sub 部門ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 部門ToolStripMenuItem.Click
        With CheckBox3
            If .Checked = False Then
                .Checked = True
            Else
                .Checked = False
            End If
        End With
    End Sub
    Private Sub 消費税ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 消費税ToolStripMenuItem.Click
        With CheckBox4
            If .Checked = False Then
                .Checked = True
            Else
                .Checked = False
            End If
        End With
    End Sub

    Private Sub チェックのみToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles チェックのみToolStripMenuItem.Click
        ' Narrows the filter of the current view by AND. The parentheses keep the OR conditions of
        ' both sides grouped, and each use adds the clause again. A view with no filter takes the
        ' clause alone.
        If dview.RowFilter = "" Then
            NowFilter = "(c='1' or c='2' or c='3')" 'フィルタ条件を保存
        Else
            ' Example: 借方コード='101' becomes (借方コード='101') and (c='1' or c='2' or c='3').
            NowFilter = "(" & dview.RowFilter & ") and (c='1' or c='2' or c='3')" 'フィルタ条件を保存
        End If
        dview.RowFilter = NowFilter
        RColor()
    End Sub

    Private Sub すべてのチェックを表示ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles すべてのチェックを表示ToolStripMenuItem.Click
        ' Unlike チェックのみ, this drops the search filter and shows the checked rows of the whole
        ' table.
        NowFilter = "c='1' or c='2' or c='3'" 'フィルタ条件を保存
        dview.RowFilter = NowFilter
        RColor()
    End Sub

    Private Sub ショートカットキーの表示ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ショートカットキーの表示ToolStripMenuItem.Click, ショートカットキーToolStripMenuItem.Click
        sc.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Suggests the import's base name; the write itself happens in SaveFileDialog1_FileOk.
        SaveFileDialog1.FileName = System.IO.Path.GetFileNameWithoutExtension(TargetFilePath)
        SaveFileDialog1.ShowDialog()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Writes every row of the current grid's DataSet, whatever the filter and including c. The
    ''' schema is written inline so OpenFileDialog2_FileOk can read the columns back with their
    ''' types.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles SaveFileDialog1.FileOk
        '変数の初期化
        Dim infile As String = SaveFileDialog1.FileName
        'fileが選択されたのでファイルを書き込む
        If TDGV_NO = 1 Then
            ds1.WriteXml(infile, XmlWriteMode.WriteSchema)
        Else
            ds2.WriteXml(infile, XmlWriteMode.WriteSchema)
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        WebBrowser1.Visible = False
        OpenFileDialog2.ShowDialog()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Loads a saved file into the current grid's DataSet and gives it the same column layout as
    ''' GetXml. It then clears the filter and repaints the colours from the saved c values.
    ''' </summary>
    Private Sub OpenFileDialog2_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog2.FileOk
        '変数の初期化
        Dim infile As String = OpenFileDialog2.FileName
        Me.Text = title & " 〔 " & System.IO.Path.GetFileNameWithoutExtension(infile) & " 〕" 'タイトルバーにファイル名表示
        'fileが選択されたのでファイルを読み込む
        If TDGV_NO = 1 Then
            ds1.Clear()
            dg = 1 'データグリッドを初期化している場合は１
            ' XmlReadMode.Auto uses the inline schema; after Clear, the existing table, if any,
            ' receives the rows.
            ds1.ReadXml(infile, XmlReadMode.Auto)
            dview = ds1.Tables(0).DefaultView
            BindingSource1.DataSource = ds1.Tables(0)

        Else
            ds2.Clear()
            dg = 1 'データグリッドを初期化している場合は１
            ds2.ReadXml(infile, XmlReadMode.Auto)
            dview = ds2.Tables(0).DefaultView
            BindingSource1.DataSource = ds2.Tables(0)
        End If
        TDGV.DataSource = dview

        TDGV.Columns("日付").Width = 80
        TDGV.Columns("No").Width = 50
        TDGV.Columns("借方コード").Width = 55
        TDGV.Columns("貸方コード").Width = 55
        TDGV.Columns("借方部門コード").Width = 25
        TDGV.Columns("貸方部門コード").Width = 25
        TDGV.Columns("借方補助コード").Width = 25
        TDGV.Columns("貸方補助コード").Width = 25
        TDGV.Columns("借方補助").Width = 55
        TDGV.Columns("貸方補助").Width = 55
        TDGV.Columns("借方部門").Width = 55
        TDGV.Columns("貸方部門").Width = 55
        TDGV.Columns("借方消費税").Width = 25
        TDGV.Columns("貸方消費税").Width = 25
        TDGV.Columns("摘要").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        '表示するカラムごとのプロパティを設定します。
        TDGV.Columns("No").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        TDGV.Columns("借方金額").DefaultCellStyle.Format = "#,#"
        TDGV.Columns("借方金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        TDGV.Columns("借方科目").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        TDGV.Columns("借方コード").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        TDGV.Columns("貸方金額").DefaultCellStyle.Format = "#,#"
        TDGV.Columns("貸方金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        TDGV.Columns("貸方科目").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        TDGV.Columns("貸方コード").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Made visible here, then set from CheckBox1 by the ChkBox call below.
        TDGV.Columns("No").Visible = True
        TDGV.Columns("借方部門コード").Visible = False
        TDGV.Columns("借方部門").Visible = False
        TDGV.Columns("借方補助コード").Visible = False
        TDGV.Columns("借方補助").Visible = False
        TDGV.Columns("借方消費税").Visible = False
        TDGV.Columns("貸方部門コード").Visible = False
        TDGV.Columns("貸方部門").Visible = False
        TDGV.Columns("貸方補助コード").Visible = False
        TDGV.Columns("貸方補助").Visible = False
        TDGV.Columns("貸方消費税").Visible = False
        TDGV.Columns("c").Visible = False
        TDGV.Columns("借方科目").DefaultCellStyle.BackColor = Color.Gainsboro
        TDGV.Columns("借方コード").DefaultCellStyle.BackColor = Color.Gainsboro
        TDGV.Columns("貸方科目").DefaultCellStyle.BackColor = Color.Gainsboro
        TDGV.Columns("貸方コード").DefaultCellStyle.BackColor = Color.Gainsboro

        ' The table kept after Clear also keeps its view's old RowFilter, so the filter is cleared
        ' to show every loaded row.
        NowFilter = "" 'フィルタ条件を保存
        dview.RowFilter = NowFilter

        ChkBox()
        ToolStripStatusLabel1.Text = "データ数 " & TDGV.Rows.Count
        ToolStripStatusLabel2.Text = ""
        RColor()
        CCount()
        TextBox1.Focus()
    End Sub

    Private Sub DataGridView1_GotFocus(sender As Object, e As EventArgs) Handles DataGridView1.GotFocus
        ' Makes grid 1 current, so searches, saves and imports now go to ds1. The table check
        ' leaves dview unchanged until ds1 has been loaded.
        TDGV = DataGridView1
        TDGV_NO = 1
        If ds1.Tables.Count > 0 Then dview = ds1.Tables(0).DefaultView 'このグリッドのデータを抽出の対象にする
    End Sub

    Private Sub DataGridView2_GotFocus(sender As Object, e As EventArgs) Handles DataGridView2.GotFocus
        ' Makes grid 2 current in the same way, switching dview once ds2 holds a table.
        TDGV = DataGridView2
        TDGV_NO = 2
        If ds2.Tables.Count > 0 Then dview = ds2.Tables(0).DefaultView 'このグリッドのデータを抽出の対象にする
    End Sub

    Private Sub datagridview1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Stacks the two grids and splits the height evenly. h / 2 is converted back to Integer
        ' with banker's rounding, so a height of 301 gives 150.
        Dim h As Integer = SplitContainer2.Height
        SplitContainer2.Orientation = Orientation.Horizontal
        SplitContainer2.SplitterDistance = h / 2
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Places the grids side by side, each with half the width, rounded the same way.
        Dim i As Integer = SplitContainer2.Width
        SplitContainer2.Orientation = Orientation.Vertical
        SplitContainer2.SplitterDistance = i / 2
    End Sub
End Class
