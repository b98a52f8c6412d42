Option Explicit On
Imports System
Imports System.Diagnostics
Imports System.IO
Imports System.Text

Public Class Form1

    ''' <summary>
    ''' Category names and their +/- property, kept as parallel arrays indexed from 1 to HimokuSu;
    ''' index 0 is left unused.
    ''' </summary>
    Public HimokuKomoku() As String
    Public HimokuZokusei() As String
    Public HimokuSu As Integer
    ''' <summary>
    ''' Sub-items per category with a default amount, parallel arrays indexed from 1 to UchiwakeSu.
    ''' </summary>
    Public UchiwakeHimoku() As String
    Public UchiwakeKomoku() As String
    Public UchiwakeAtai() As String
    Public UchiwakeSu As Integer
    ''' <summary>
    ''' Note presets per category, parallel arrays indexed from 1 to BikoSu.
    ''' </summary>
    Public BikoHimoku() As String
    Public BikoKomoku() As String
    Public BikoSu As Integer
    Public KurikosiYM() As String
    Public KurikosiGaku() As String
    Public KurikosiGakuSu As Integer
    ''' <summary>
    ''' Number of data rows in the grid, the 前月繰越 row included; Hozon writes, and Keisan and Nikkei
    ''' scan, only rows 0 to ListSu - 1.
    ''' </summary>
    Dim ListSu As Integer = 0
    ''' <summary>
    ''' Date at startup; the initial MonthFile and the date boxes reset after a delete come from it,
    ''' not from the calendar.
    ''' </summary>
    Dim MyDate As Date = Date.Now
    ''' <summary>
    ''' Month being left when the calendar or the form changes; Calendar1_Changed and FormClosed
    ''' save into its file.
    ''' </summary>
    Dim OldDate As Date = Date.Now
    Dim OldYear As String = MyDate.Year.ToString
    Dim OldMonth As String = MyDate.Month.ToString
    ''' <summary>
    ''' Date picked on the calendar; its year and month choose the month file shown, its day fills
    ''' new entries.
    ''' </summary>
    Dim TDate As Date = Date.Now
    Public TYear As String = TDate.Year.ToString
    Public TMonth As String = TDate.Month.ToString
    ''' <summary>
    ''' Row index of the last grid click, read by MoveText, Button2 and Button3.
    ''' </summary>
    Dim i1 As Integer
    Dim ListData() As String
    ''' <summary>
    ''' Relative path; the file routines set CurrentDirectory back to dir1 before opening it.
    ''' </summary>
    Dim MonthFile As String = "Data\" + MyDate.ToString("yyyy-MM") + ".csv"
    ''' <summary>
    ''' 1 while the grid holds changes not yet written; Hozon resets it to 0 only when the write
    ''' succeeds.
    ''' </summary>
    Public HozonF1 As Integer = 0
    Public HozonF2 As Integer = 0
    Public HozonF22 As Integer = 0
    ''' <summary>
    ''' Totals from the last Keisan; Zandaka includes the carry and is what gets carried into the
    ''' next month.
    ''' </summary>
    Dim Shishutu As Double = 0
    Dim Syunyu As Double = 0
    Dim Zandaka As Double = 0

    Public MyBack As String
    ''' <summary>
    ''' Folder at startup; every file routine sets CurrentDirectory back to it because all file
    ''' names are relative.
    ''' </summary>
    Public dir1 As String

    'カレンダー1
    'カレンダーコントロールの定義（Label）
    Private lblDays(42) As Label    '42個の日付表示用Label
    Private lblYearMonth As Label    '年月表示用Label

    ''' <summary>
    ''' Index into lblDays of the day label currently drawn with a border.
    ''' </summary>
    Private curPosCalendar As Integer    '現在の日付ラベル位置
    Dim currentYear As Integer
    Dim currentMonth As Integer
    Dim currentDay As Integer


    ''' <summary>
    ''' Index of today's label, set by UpdateCalendar only while today's month is shown.
    ''' </summary>
    Dim Day_masu As Integer

    ''' <summary>
    ''' Kept as a field so FormClosed can stop the calculator started by Button6.
    ''' </summary>
    Private proc As New Process()     '電卓起動の呪文

    '終了時
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        OldDate = TDate
        ' With unsaved changes, the same save and carry chain as in Keisan runs. Here HozonF1 is
        ' checked before each later month is loaded, so once a save fails the remaining months are
        ' left untouched.
        If HozonF1 = 1 Then
            MonthFile = "Data\" + OldDate.ToString("yyyy-MM") + ".csv"
            Hozon()
            Dim d As Date = OldDate.AddMonths(1)
            MonthFile = "Data\" + d.ToString("yyyy-MM") + ".csv"
            ' Closing balance of the month just saved, converted to Integer, becomes the next
            ' month's carry.
            Dim ki As Integer = Zandaka
            Do
                If HozonF1 = 0 AndAlso My.Computer.FileSystem.FileExists(MonthFile) Then
                    Yomidasi()
                    ' A month that already has a carry row only gets its amount replaced;
                    ' otherwise a carry row is added and sorted to the top, because its empty day
                    ' sorts first under HiJun.
                    If DataGridView1(2, 0).Value = "前月繰越" Then
                        DataGridView1.Item(5, 0).Value = ki
                        Keisan()
                        Hozon()
                        ki = Zandaka
                    Else
                        DataGridView1.Rows.Add("", "", "前月繰越", "", "+", ki, "")
                        ListSu = ListSu + 1
                        DataGridView1.Sort(New HiJun)
                        Keisan()
                        Hozon()
                        ki = Zandaka
                    End If
                End If
                d = d.AddMonths(1)
                MonthFile = "Data\" + d.ToString("yyyy-MM") + ".csv"
            Loop While My.Computer.FileSystem.FileExists(MonthFile)
        End If

        '電卓を閉じる
        Try
            ' Kill throws if the calculator was never started or has already exited; that is
            ' ignored.
            proc.Kill()
        Catch ex As Exception
        End Try

    End Sub

    'ローディング
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dir1 = My.Computer.FileSystem.CurrentDirectory
        ' Pick lists must exist before any month is loaded, since entry colours and lookups read
        ' the Himoku arrays.
        ShokiKa()
        ' Days are padded to two characters so that HiJun's text ordering matches numeric order.
        TextBox1.Text = MyDate.Day.ToString.PadLeft(2, " "c)
        TextBox2.Text = MyDate.ToString("ddd")
        TextBox18.Text = MyDate.ToString("yyyy") + "年" + vbCrLf + MyDate.ToString("MMMM")

        Try
            Yomidasi()
            DataGridView1.CurrentCell = DataGridView1(0, ListSu)        'なくても動く（各所に類似の記述あり）
        Catch ex As Exception When Not My.Computer.FileSystem.FileExists(MonthFile)  'Yomidasiでエラーの場合
            ' The current month has no file (one that exists but cannot be read is left as it is).
            ' The previous month's closing balance becomes this month's 前月繰越 when that file
            ' exists; otherwise the user types it in.
            Dim d As Date = TDate.AddMonths(-1)
            ' Looks for the month before the current one to take its closing balance as the
            ' opening carry.
            MonthFile = "Data\" + d.ToString("yyyy-MM") + ".csv"
            If My.Computer.FileSystem.FileExists(MonthFile) Then    '【１】前月にデータファイルあり
                Yomidasi()
                ' Yomidasi ran Keisan, so Zandaka now holds the previous month's closing balance.
                Dim ki As Integer = Zandaka
                DataGridView1.Rows.Clear()
                DataGridView1.Rows.Add("", "", "前月繰越", "", "+", ki, "")
                MonthFile = "Data\" + MyDate.ToString("yyyy-MM") + ".csv"
                ListSu = 1
                Keisan()
                ' The flag is set after Keisan so that nothing is written yet; the Keisan at the
                ' end of Load then sees it, creates this month's file and reloads it.
                HozonF1 = 1
            Else                                                    '【２】前月にデータファイルナシ
                ' The Data folder is only created on this path, the first run with no previous
                ' month.
                If My.Computer.FileSystem.DirectoryExists("Data") = False Then      'DATAフォルダがない場合は作成
                    My.Computer.FileSystem.CreateDirectory("Data")
                End If
                Dim strCr As String
                Dim iCr As Integer
' Cancelling or leaving the box blank gives an empty string, which is taken as a carry of 0; any
' text that does not parse brings the box back.
Re2:            strCr = InputBox("繰越額を入れて下さい。" & vbCr & "（後で修正も出来ます。）", "繰越額入力")
                If strCr = "" Then strCr = "0"
                ' The whole input must be a whole number; a negative carry is allowed.
                If Integer.TryParse(strCr, iCr) = False Then
                    MessageBox.Show("数字を入れて下さい。", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    GoTo Re2
                End If
                ' A negative carry is accepted, with only a notice.
                If iCr < 0 Then MessageBox.Show("繰越額がマイナスです" & vbCr & "必要なら次の画面で訂正して下さい。 ", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DataGridView1.Rows.Add("", "", "前月繰越", "", "+", iCr, "")
                DataGridView1.Item(4, 0).Style.ForeColor = Color.Blue
                DataGridView1.Item(5, 0).Style.ForeColor = Color.Blue
                DataGridView1.Item(2, 0).Style.ForeColor = Color.Blue
                DataGridView1.Item(3, 0).Style.ForeColor = Color.Blue
                MonthFile = "Data\" + MyDate.ToString("yyyy-MM") + ".csv"
                ListSu = 1      '修正時list1に＋１して削除する為
                ' The one-row month is written at once, so the file exists before any entry is
                ' added.
                Hozon()
            End If

        End Try

        ' Until a grid row is clicked, only adding is allowed.
        Button1.Enabled = True
        Button2.Enabled = False
        Button3.Enabled = False
        'カレンダー初期処理
        AddCalendarControls()       'カレンダー作成
        ' The calendar opens on today whatever month MonthFile holds.
        currentYear = DateTime.Now.Year     '今日の「年」を取得（西暦）
        currentMonth = DateTime.Now.Month   '今日の「月」を取得
        currentDay = DateTime.Now.Day       '今日の「日」を取得
        UpdateCalendar()        'カレンダー更新
        GamenSettei()
        ' Final Keisan fills the totals; after the 【１】 path it also writes the new month's file
        ' because HozonF1 is 1.
        Keisan()

    End Sub

    '設定
    Private Sub 設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定.Click
        ' After the settings dialog, a value of 1 in HozonF2 reloads the pick lists and a value of
        ' 1 in HozonF22 reapplies Kodukai.ini; both flags are cleared here.
        Form2.ShowDialog()
        If HozonF2 = 1 Then
            ShokiKa()
            HozonF2 = 0
        End If
        If HozonF22 = 1 Then
            GamenSettei()
            HozonF22 = 0
        End If

    End Sub

    '終了
    Private Sub ButtonEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnd.Click
        Me.Close()
    End Sub

    '費目リスト選択時
    Private Sub ListBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox8.SelectedIndexChanged
        Try
            ' List items carry a leading space, so later comparisons use Trim.
            TextBox3.Text = ListBox8.SelectedItem
        Catch ex As Exception
        End Try
        '増を黒に減を赤に
        Dim i As Integer
        ' Income categories ("+") turn the input boxes dark blue; every other property turns them
        ' black.
        For i = 1 To HimokuSu
            If HimokuKomoku(i) = TextBox3.Text.Trim Then
                If HimokuZokusei(i) = "+" Then
                    TextBox3.ForeColor = Color.DarkBlue
                    TextBox5.ForeColor = Color.DarkBlue
                    TextBox6.ForeColor = Color.DarkBlue
                    TextBox7.ForeColor = Color.DarkBlue
                Else
                    TextBox3.ForeColor = Color.Black
                    TextBox5.ForeColor = Color.Black
                    TextBox6.ForeColor = Color.Black
                    TextBox7.ForeColor = Color.Black
                End If
            End If
        Next i
        ListBox9.Items.Clear()
        ListBox11.Items.Clear()
        TextBox5.Text = ""
        TextBox6.Text = ""
        ' ListBox9 and ListBox11 are filled in lockstep, so the same index gives a sub-item and
        ' its default amount.
        For i = 1 To UchiwakeSu
            If UchiwakeHimoku(i) = ListBox8.SelectedItem.trim Then
                ListBox9.Items.Add(" " & UchiwakeKomoku(i))
                ListBox11.Items.Add(UchiwakeAtai(i))
            End If
        Next i
        ListBox10.Items.Clear()
        TextBox7.Text = ""
        ' Notes are filtered by the same trimmed category name.
        For i = 1 To BikoSu
            If BikoHimoku(i) = ListBox8.SelectedItem.trim Then ListBox10.Items.Add(" " & BikoKomoku(i))
        Next i

    End Sub

    '内訳リスト選択時
    Private Sub ListBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox9.SelectedIndexChanged
        Try
            ' Uses the sub-item's index to read the default amount from ListBox11.
            Dim ListBoxNo As Integer = ListBox9.SelectedIndex
            TextBox3.Text = ListBox8.SelectedItem
            TextBox5.Text = ListBox9.SelectedItem
            ' A default above zero, e.g. 500, fills the amount box; a default of 0 leaves it blank
            ' for typing.
            If ListBox11.Items(ListBoxNo) > 0 Then
                TextBox6.Text = ListBox11.Items(ListBoxNo)
            Else
                TextBox6.Text = ""
            End If
        Catch ex As Exception
        End Try

    End Sub

    '備考リスト選択時
    Private Sub ListBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox10.SelectedIndexChanged
        Try
            ' Notes are stored with a leading space and trimmed here.
            TextBox7.Text = ListBox10.SelectedItem.trim
            TextBox3.Text = ListBox8.SelectedItem
        Catch ex As Exception
        End Try
    End Sub

    '追加ボタン
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Gakusu As Integer
        Dim Zokusei As String
        Dim i As Integer
        If TextBox3.Text = "" Then              '各種チェック　費目
            MessageBox.Show("費目名を選択して下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' When no name matches, the loop ends with i = HimokuSu + 1, which the next check catches;
        ' a match leaves Zokusei set.
        For i = 1 To HimokuSu
            If HimokuKomoku(i) = TextBox3.Text.Trim Then
                Zokusei = HimokuZokusei(i)
                Exit For
            End If
        Next i
        If i > HimokuSu Then
            MessageBox.Show("リストにない費目名です" & vbCr & "選択し直して下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim strS As String
        ' Only the carry row may have no day.
        If TextBox3.Text.Trim <> "前月繰越" And TextBox1.Text = "" Then        '各種チェック　日付
            MessageBox.Show("日付が空白です。" & vbCr & "カレンダーをクリックして下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            strS = TextBox6.Text
            ' CLng is used only to test that the amount is numeric.
            Dim l1 As Long = CLng(strS)
        Catch ex As Exception
            MessageBox.Show("金額に" & vbCr & "数字を入れて下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try

        Gakusu = CInt(TextBox6.Text)
        ' The +/- property comes from the category list, not from user input.
        DataGridView1.Rows.Add(TextBox1.Text.PadLeft(2, " "c), TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox5.Text.Trim, Zokusei.Trim, Gakusu, TextBox7.Text.Trim)
        ' Re-sorting keeps rows in day order and the carry row at index 0, which Keisan relies on.
        DataGridView1.Sort(New HiJun)
        ListSu = ListSu + 1
        TextBox3.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        HozonF1 = 1
        ' With HozonF1 set, Keisan writes the month, updates the carry in later months and reloads
        ' this month.
        Keisan()
        ' Selects the last data row.
        DataGridView1.CurrentCell = DataGridView1(0, ListSu - 1)
        Button1.Enabled = True
        Button2.Enabled = False
        Button3.Enabled = False

    End Sub

    '修正ボタン
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Gakusu As Integer
        Dim Zokusei As String
        Dim i As Integer
        ' The carry row is always "+" and skips the category lookup.
        If TextBox3.Text.Trim = "前月繰越" Then
            Zokusei = "+"
        Else                                                'データチェック
            If TextBox3.Text = "" Or TextBox6.Text = "" Then
                MessageBox.Show("リストから修正するラインを" & vbCr & "選択して下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            For i = 1 To HimokuSu
                If HimokuKomoku(i) = TextBox3.Text.Trim Then
                    Zokusei = HimokuZokusei(i)
                    Exit For
                End If
            Next i
            If i > HimokuSu Then
                MessageBox.Show("リストにない費目名です" & vbCr & "選択し直して下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If
        If TextBox3.Text.Trim <> "前月繰越" And TextBox1.Text = "  " Then
            MessageBox.Show("日付が空白です。" & vbCr & "カレンダーをクリックして下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim strS As String = TextBox6.Text
        Try
            Dim l1 As Long = CLng(strS)
        Catch ex As Exception
            MessageBox.Show("金額に" & vbCr & "数字を入れて下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try

        Gakusu = CInt(TextBox6.Text)
        ' Overwrites the row from the last grid click, i1, with the edited fields.
        DataGridView1.Item(0, i1).Value = TextBox1.Text.PadLeft(2, " "c)
        DataGridView1.Item(1, i1).Value = TextBox2.Text.Trim
        DataGridView1.Item(2, i1).Value = TextBox3.Text.Trim
        DataGridView1.Item(3, i1).Value = TextBox5.Text.Trim
        DataGridView1.Item(4, i1).Value = Zokusei.Trim
        DataGridView1.Item(5, i1).Value = Gakusu
        DataGridView1.Item(6, i1).Value = TextBox7.Text.Trim
        ' A changed day can move the row, so the grid is sorted again.
        DataGridView1.Sort(New HiJun)
        TextBox3.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""

        HozonF1 = 1
        ' Saves and carries forward as in Button1.
        Keisan()
        Button1.Enabled = True
        Button2.Enabled = False
        Button3.Enabled = False

    End Sub
    'グリッド選択時テキストボックスへ移動
    Private Sub MoveText()
        Try
            ' Copies the clicked row into the input boxes; an error, such as an unusable row
            ' index, leaves the boxes and buttons as they were.
            TextBox1.Text = DataGridView1(0, i1).Value
            TextBox2.Text = DataGridView1(1, i1).Value
            TextBox3.Text = DataGridView1(2, i1).Value
            TextBox5.Text = DataGridView1(3, i1).Value
            TextBox6.Text = DataGridView1(5, i1).Value
            TextBox7.Text = DataGridView1(6, i1).Value
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
        Catch ex As Exception
        End Try
        ' An empty row offers only Add.
        If TextBox1.Text = "" And TextBox2.Text = "" And TextBox3.Text = "" And TextBox5.Text = "" And TextBox6.Text = "" And TextBox7.Text = "" Then
            Button1.Enabled = True
            Button2.Enabled = False
            Button3.Enabled = False
        End If
        ' The carry row can only be modified; it cannot be deleted, and no second one can be added
        ' from it.
        If TextBox3.Text.Trim = "前月繰越" Then
            Button1.Enabled = False
            Button2.Enabled = True
            Button3.Enabled = False
        End If
    End Sub

    '削除ボタン
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If TextBox3.Text = "" Or TextBox6.Text = "" Then
            MessageBox.Show("リストから削除するラインを" & vbCr & "選択して下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim result As DialogResult = MessageBox.Show("削除して" & vbCr & "よろしいですか？", "  ", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        Select Case result
            Case vbOK
                ' Removes the row from the last grid click, i1.
                DataGridView1.Rows.RemoveAt(i1)
                ListSu = ListSu - 1
                HozonF1 = 1
                TextBox3.Text = ""
                TextBox5.Text = ""
                TextBox6.Text = ""
                TextBox7.Text = ""
                ' Day boxes go back to the startup date, MyDate, not to the calendar selection.
                TextBox1.Text = MyDate.Day.ToString.PadLeft(2, " "c)
                TextBox2.Text = MyDate.ToString("ddd")
            Case vbCancel : Exit Sub
        End Select
        ' Keisan sees HozonF1 = 1 and saves the shortened month.
        Keisan()
        Button1.Enabled = True
        Button2.Enabled = False
        Button3.Enabled = False

    End Sub

    '途中保存
    Private Sub Hozon()
        ' Rewrites MonthFile from grid rows 0 to ListSu - 1 as seven comma-joined fields in the
        ' system default encoding.
        My.Computer.FileSystem.CurrentDirectory = dir1
        Dim ListData(7) As String
        Dim testline As StreamWriter
        Try
            ' False overwrites the file rather than appending, so each save holds the full month.
            testline = New StreamWriter(MonthFile, False, System.Text.Encoding.Default)
            For i = 0 To ListSu - 1
                ListData(1) = DataGridView1(0, i).Value
                ListData(2) = DataGridView1(1, i).Value
                ListData(3) = DataGridView1(2, i).Value
                ListData(4) = Replace(DataGridView1(3, i).Value, ",", "，")
                ListData(5) = DataGridView1(4, i).Value
                ListData(6) = DataGridView1(5, i).Value
                ListData(7) = Replace(DataGridView1(6, i).Value, ",", "，")
                ' Fields are joined without quoting, so a comma in a sub-item or note is written as
                ' a full-width comma and the line keeps its seven columns.
                testline.WriteLine(ListData(1) + "," + ListData(2) + "," + ListData(3) + "," + ListData(4) _
                                    + "," + ListData(5) + "," + ListData(6) + "," + ListData(7))
            Next
            ' Cleared only after every line is written; Keisan and the carry chains test this to
            ' see whether the save worked.
            HozonF1 = 0
        Catch ex As Exception
            ' Any failure, including one when opening the file, shows this message and leaves
            ' HozonF1 set.
            MessageBox.Show("ファイルが他のソフトで使用中で書き込めません。" & vbCr & "やり直して下さい。", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' The writer is Nothing when opening failed, hence the null-conditional close.
        testline?.Close()

    End Sub

    '費目ファイルを読み取り費目リストボックスへ
    Private Sub ShokiKa()
        ' Reloads the three pick-list files; a file that is missing or fails to read only skips
        ' its own block.
        My.Computer.FileSystem.CurrentDirectory = dir1
        Dim ListData() As String
        Dim ListData2() As String
        Dim ListData3() As String
        Dim i As Integer

        '費目読み取り
        ListBox8.Items.Clear()
        ListBox9.Items.Clear()
        ListBox10.Items.Clear()
        ListBox11.Items.Clear()
        Try
            Using testline As StreamReader = New StreamReader("Himoku.csv", System.Text.Encoding.Default)
                ' Each line of Himoku.csv is "name,property"; the arrays grow by one per line and
                ' keep 50 spare slots.
                HimokuSu = 0
                Do Until testline.EndOfStream
                    HimokuSu = HimokuSu + 1
                    ReDim Preserve HimokuKomoku(HimokuSu + 50)
                    ReDim Preserve HimokuZokusei(HimokuSu + 50)
                    Dim stNewLine1 = testline.ReadLine()        '１行読み込んでListData1にセット
                    ListData = stNewLine1.Split(",")        'ListDataにカンマ区切りでセット
                    HimokuKomoku(HimokuSu) = ListData(0)
                    HimokuZokusei(HimokuSu) = ListData(1)
                    ListBox8.Items.Add(" " & HimokuKomoku(HimokuSu))
                Loop
                ' Selecting the first category raises ListBox8_SelectedIndexChanged; on the first
                ' call UchiwakeSu and BikoSu are still 0, so the sub-item and note lists are
                ' filled again below.
                ListBox8.SelectedIndex = 0
                TextBox3.Text = ListBox8.SelectedItem
            End Using
        Catch
            ' If reading fails, the arrays are resized to indexes 0 to 100, keeping whatever was
            ' read.
            ReDim Preserve HimokuKomoku(100)
            ReDim Preserve HimokuZokusei(100)
        End Try

        '内訳読み取り
        Try
            ' Each line of Uchiwake.csv is "category,sub-item,default amount".
            Dim testline2 As StreamReader = New StreamReader("Uchiwake.csv", System.Text.Encoding.Default)
            UchiwakeSu = 0
            ' With UchiwakeSu at 0, the arrays hold indexes 0 to 100 and entries use 1 upward.
            ReDim Preserve UchiwakeHimoku(UchiwakeSu + 100)
            ReDim Preserve UchiwakeKomoku(UchiwakeSu + 100)
            ReDim Preserve UchiwakeAtai(UchiwakeSu + 100)
            Do Until testline2.EndOfStream
                UchiwakeSu = UchiwakeSu + 1
                Dim stNewLine1 = testline2.ReadLine()
                ListData2 = stNewLine1.Split(",")
                UchiwakeHimoku(UchiwakeSu) = ListData2(0)
                UchiwakeKomoku(UchiwakeSu) = ListData2(1)
                UchiwakeAtai(UchiwakeSu) = ListData2(2)
            Loop

            testline2.Close()
            ListBox9.Items.Clear()
            ListBox11.Items.Clear()
            TextBox5.Text = ""
            TextBox6.Text = ""
            ' Lists the sub-items of the category selected above.
            For i = 1 To UchiwakeSu
                If UchiwakeHimoku(i) = ListBox8.SelectedItem.trim Then
                    ListBox9.Items.Add(" " & UchiwakeKomoku(i))
                    ListBox11.Items.Add(UchiwakeAtai(i))
                End If
            Next i
        Catch
            ReDim Preserve UchiwakeHimoku(200)
            ReDim Preserve UchiwakeKomoku(200)
            ReDim Preserve UchiwakeAtai(200)
        End Try

        '備考読み取り
        Try
            ' Each line of Biko.csv is "category,note".
            Dim testline3 As StreamReader = New StreamReader("Biko.csv", System.Text.Encoding.Default)
            BikoSu = 0
            ReDim Preserve BikoHimoku(BikoSu + 100)
            ReDim Preserve BikoKomoku(BikoSu + 100)
            Do Until testline3.EndOfStream
                BikoSu = BikoSu + 1
                Dim stNewLine2 = testline3.ReadLine()
                ListData3 = stNewLine2.Split(",")
                BikoHimoku(BikoSu) = ListData3(0)
                BikoKomoku(BikoSu) = ListData3(1)
            Loop
            testline3.Close()
            ListBox10.Items.Clear()
            TextBox7.Text = ""
            For i = 1 To BikoSu
                If BikoHimoku(i) = ListBox8.SelectedItem.trim Then ListBox10.Items.Add(" " & BikoKomoku(i))
            Next i
        Catch
            ReDim Preserve BikoHimoku(200)
            ReDim Preserve BikoKomoku(200)
        End Try

    End Sub

    'グリッドクリック時
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Remembers the clicked row for Modify and Delete.
        i1 = DataGridView1.CurrentCell.RowIndex
        MoveText()
    End Sub

    '支出、収入の計算
    Private Sub Keisan()
        ' Recomputes the totals from the grid and colours the rows; when HozonF1 is set it also
        ' runs the save and carry chain. Yomidasi calls this routine, and this routine calls
        ' Yomidasi, so the flag must be clear before each nested load.
        Shishutu = 0
        Syunyu = 0
        Zandaka = 0
        Dim Kurikosi As Integer
        Dim i4 As Integer
        For i4 = 0 To ListSu - 1
            ' Rows whose property is neither "-" nor "+" count in neither total.
            If DataGridView1.Item(4, i4).Value = "-" Then
                Shishutu = Shishutu + DataGridView1.Item(5, i4).Value
            Else
                If DataGridView1.Item(4, i4).Value = "+" Then
                    Syunyu = Syunyu + DataGridView1.Item(5, i4).Value
                    DataGridView1.Item(4, i4).Style.ForeColor = Color.Blue
                    DataGridView1.Item(5, i4).Style.ForeColor = Color.Blue
                    DataGridView1.Item(2, i4).Style.ForeColor = Color.Blue
                    DataGridView1.Item(3, i4).Style.ForeColor = Color.Blue
                End If
            End If
            ' Colouring matches the weekday text written by ToString("ddd"), so only 土 and 日
            ' values get blue and crimson.
            If DataGridView1.Item(1, i4).Value = "土" Then
                DataGridView1.Item(0, i4).Style.ForeColor = Color.Blue
                DataGridView1.Item(1, i4).Style.ForeColor = Color.Blue
            Else
                If DataGridView1.Item(1, i4).Value = "日" Then
                    DataGridView1.Item(0, i4).Style.ForeColor = Color.Crimson
                    DataGridView1.Item(1, i4).Style.ForeColor = Color.Crimson
                End If
            End If
        Next
        ' The extra increment plus Next makes the step 2, shading rows 1, 3, 5 and so on up to
        ' ListSu - 2. With ListSu = 6, rows 1 and 3 are shaded.
        For i2 = 1 To ListSu - 2
            DataGridView1.Item(0, i2).Style.BackColor = Color.OldLace
            DataGridView1.Item(1, i2).Style.BackColor = Color.OldLace
            DataGridView1.Item(2, i2).Style.BackColor = Color.OldLace
            DataGridView1.Item(3, i2).Style.BackColor = Color.OldLace
            DataGridView1.Item(4, i2).Style.BackColor = Color.OldLace
            DataGridView1.Item(5, i2).Style.BackColor = Color.OldLace
            DataGridView1.Item(6, i2).Style.BackColor = Color.OldLace
            i2 = i2 + 1
        Next
        ' The carry counts as income here. For example, a carry of 10,000, income of 5,000 and
        ' spending of 3,000 give Syunyu = 15,000 and Zandaka = 12,000.
        Zandaka = Syunyu - Shishutu
        TextBox8.Text = Shishutu.ToString("#,##0円")
        ' The income shown leaves out row 0, the carry, so the example above shows 5,000.
        Syunyu = Syunyu - DataGridView1.Item(5, 0).Value
        TextBox9.Text = Syunyu.ToString("#,##0円")
        Kurikosi = DataGridView1.Item(5, 0).Value
        TextBox13.Text = Kurikosi.ToString("#,##0円")
        If Zandaka < 0 Then
            TextBox10.ForeColor = Color.Red
        Else
            TextBox10.ForeColor = Color.Black
        End If
        TextBox10.Text = Zandaka.ToString("#,##0円")
        Nikkei()
        ' The save targets the month being displayed.
        OldDate = TDate

        If HozonF1 = 1 Then
            MonthFile = "Data\" + OldDate.ToString("yyyy-MM") + ".csv"
            ' Hozon clears HozonF1 on success before the loop starts. The Yomidasi calls below
            ' re-enter Keisan, and a cleared flag is what keeps that nested Keisan from starting
            ' this chain again. After a failed save the flag stays set, and the grid keeps the
            ' unsaved month for the user to try again.
            Hozon()
            If HozonF1 = 1 Then Exit Sub
            Dim d As Date = OldDate.AddMonths(1)
            MonthFile = "Data\" + d.ToString("yyyy-MM") + ".csv"
            ' The shown month's closing balance becomes the carry into the next existing month
            ' file; the loop stops at the first month with no file.
            Dim ki As Integer = Zandaka
            Do
                If My.Computer.FileSystem.FileExists(MonthFile) Then
                    Yomidasi()
                    ' Same carry-row handling as in FormClosed: replace the amount if the row
                    ' exists, otherwise add it and sort it to the top.
                    If DataGridView1(2, 0).Value = "前月繰越" Then
                        DataGridView1.Item(5, 0).Value = ki
                        Keisan()
                        Hozon()
                        ki = Zandaka
                    Else
                        DataGridView1.Rows.Add("", "", "前月繰越", "", "+", ki, "")
                        ListSu = ListSu + 1
                        DataGridView1.Sort(New HiJun)
                        Keisan()
                        Hozon()
                        ki = Zandaka
                    End If
                End If
                d = d.AddMonths(1)
                MonthFile = "Data\" + d.ToString("yyyy-MM") + ".csv"
            Loop While My.Computer.FileSystem.FileExists(MonthFile)
            ' The chain leaves a later month in the grid, so the displayed month is read back.
            MonthFile = "Data\" + TDate.ToString("yyyy-MM") + ".csv"
            If My.Computer.FileSystem.FileExists(MonthFile) Then
                Yomidasi()
                DataGridView1.CurrentCell = DataGridView1(0, ListSu)
            End If
        End If
    End Sub

    'データーファイルを読込
    Private Sub Yomidasi()
        ' Replaces the grid with MonthFile's lines. A missing file throws, and Form1_Load relies
        ' on that.
        My.Computer.FileSystem.CurrentDirectory = dir1
        DataGridView1.Rows.Clear()            'グリッドのクリア

        'データー読込
        Dim ListData(6) As String
        Dim Data1 As String

        Using testline As StreamReader = New StreamReader(MonthFile, System.Text.Encoding.Default)
            ' Counts lines as they are read, so ListSu equals the number of rows added.
            ListSu = 0
            Do Until testline.EndOfStream
                ListSu = ListSu + 1
                Data1 = testline.ReadLine()
                ' Only half-width commas separate fields, so full-width commas written by Hozon
                ' stay inside their field.
                ListData = Data1.Split(",")
                ' The amount must parse as a whole Int32; anything else throws and ends the load.
                Dim ListData1 As Integer = Int32.Parse(ListData(5))
                DataGridView1.Rows.Add(ListData(0), ListData(1), ListData(2), ListData(3), ListData(4), ListData1, ListData(6))
            Loop
        End Using
        ' Totals and colours are rebuilt for the loaded month.
        Keisan()
    End Sub

    '画面設定
    Private Sub GamenSettei()
        My.Computer.FileSystem.CurrentDirectory = dir1
        Dim ListData(10) As String, i As Integer
        i = 0
        ' Kodukai.ini, one value per line: 1 panel colour and 2 input box colour as ARGB integers,
        ' 3 font name, 4 font size, 5 background image path.
        Dim testline20 As StreamReader = New StreamReader("Kodukai.ini", System.Text.Encoding.Default)
        Do Until testline20.EndOfStream
            i = i + 1
            ' Lines are stored from index 1; the array has room for 10 lines.
            ListData(i) = testline20.ReadLine()
        Loop
        testline20.Close()
        Dim StrHaiKei As String = ListData(1)
        Dim StrHaiKei2 As String = ListData(2)
        Dim MoFont As String = ListData(3)
        Dim MoFontSz As Integer = ListData(4)
        MyBack = ListData(5)
        ' The same font is pushed onto the grids and lists of Form2, Form3 and Form5.
        DataGridView1.Font = New Font(MoFont, MoFontSz)
        ListBox8.Font = New Font(MoFont, 11)
        ListBox9.Font = New Font(MoFont, 11)
        ListBox10.Font = New Font(MoFont, 11)
        Form2.DataGridView1.Font = New Font(MoFont, 10)
        Form2.DataGridView2.Font = New Font(MoFont, 10)
        Form2.DataGridView3.Font = New Font(MoFont, 10)
        Form3.ListBox1.Font = New Font(MoFont, MoFontSz)
        Form5.DataGridView1.Font = New Font(MoFont, MoFontSz)
        Try
            ' A missing image only shows a notice; the colours below are still applied.
            Me.BackgroundImage = Image.FromFile(MyBack)
            Form2.TabPage1.BackgroundImage = Image.FromFile(MyBack)
            Form2.TabPage2.BackgroundImage = Image.FromFile(MyBack)
            Form5.BackgroundImage = Image.FromFile(MyBack)
        Catch ex As Exception
            MessageBox.Show("指定の背景画像ファイルが見つかりません", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        TextBox1.BackColor = Color.FromArgb(StrHaiKei2)
        TextBox2.BackColor = Color.FromArgb(StrHaiKei2)
        TextBox3.BackColor = Color.FromArgb(StrHaiKei2)
        TextBox5.BackColor = Color.FromArgb(StrHaiKei2)
        TextBox6.BackColor = Color.FromArgb(StrHaiKei2)
        TextBox7.BackColor = Color.FromArgb(StrHaiKei2)
        TextBox12.BackColor = Color.FromArgb(StrHaiKei2)
        TextBox8.BackColor = Color.FromArgb(StrHaiKei2)
        TextBox9.BackColor = Color.FromArgb(StrHaiKei2)
        TextBox13.BackColor = Color.FromArgb(StrHaiKei2)
        TextBox10.BackColor = Color.FromArgb(StrHaiKei2)
        Form2.TextBox1.BackColor = Color.FromArgb(StrHaiKei2)
        Form2.TextBox2.BackColor = Color.FromArgb(StrHaiKei2)
        Form2.TextBox3.BackColor = Color.FromArgb(StrHaiKei2)
        Form2.TextBox4.BackColor = Color.FromArgb(StrHaiKei2)
        Form2.ComboBox1.BackColor = Color.FromArgb(StrHaiKei2)
        Form5.ComboBox3.BackColor = Color.FromArgb(StrHaiKei2)

        TextBox18.BackColor = Color.FromArgb(StrHaiKei)
        TextBox11.BackColor = Color.FromArgb(StrHaiKei)
        TextBox14.BackColor = Color.FromArgb(StrHaiKei)
        TextBox15.BackColor = Color.FromArgb(StrHaiKei)
        TextBox4.BackColor = Color.FromArgb(StrHaiKei)
        TextBox16.BackColor = Color.FromArgb(StrHaiKei)
        Label1.BackColor = Color.FromArgb(StrHaiKei)
        Label2.BackColor = Color.FromArgb(StrHaiKei)
        Label3.BackColor = Color.FromArgb(StrHaiKei)
        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(StrHaiKei)
        Form3.Label1.BackColor = Color.FromArgb(StrHaiKei)

    End Sub

    '月別集計ボタン
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Unsaved changes are written first, so the current month's file matches the grid before
        ' Form3 opens; the public TYear and TMonth are refreshed from TDate.
        If HozonF1 = 1 Then
            TYear = TDate.Year.ToString
            TMonth = TDate.Month.ToString
            MonthFile = "Data\" + TDate.ToString("yyyy-MM") + ".csv"
            Hozon()
        End If
        Form3.ShowDialog()
    End Sub

    '電卓
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        '電卓起動
        proc.StartInfo.FileName = "calc.exe"
        ' The process is kept in proc so FormClosed can stop it.
        proc.Start()
    End Sub

    '支出計算
    Private Sub Nikkei()
        ' Totals spending ("-" rows) for the day shown in TextBox1.
        TextBox11.Clear()
        TextBox12.Clear()
        Dim ShishutuGaku As Integer = 0
        Dim DTmp As String
        '選択日の支出を合計
        For i4 = 0 To ListSu - 1
            ' Day cells are padded, so both sides are trimmed before comparing.
            DTmp = DataGridView1.Item(0, i4).Value
            If DTmp.Trim = TextBox1.Text.Trim And DataGridView1.Item(4, i4).Value = "-" Then
                ShishutuGaku = ShishutuGaku + DataGridView1.Item(5, i4).Value
            End If
        Next
        ' The format string becomes the month number, 月, the selected day and 日; the day digits
        ' are copied literally.
        TextBox11.Text = TDate.ToString("M月" + TextBox1.Text.Trim + "日") + vbCrLf + _
                "の支出"
        TextBox12.Text = ShishutuGaku.ToString("#,##0円")
    End Sub

    '検索ボタン
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Saves as Button5 does before opening Form5.
        If HozonF1 = 1 Then
            TYear = TDate.Year.ToString
            TMonth = TDate.Month.ToString
            MonthFile = "Data\" + TDate.ToString("yyyy-MM") + ".csv"
            Hozon()
        End If
        Form5.ShowDialog()

    End Sub

    '表示変更
    Private Sub lblPrevMonth_Click( _
         ByVal sender As System.Object, _
         ByVal e As System.EventArgs _
     )
        ' OldDate keeps the month being left so Calendar1_Changed can save it.
        Dim d As New DateTime(currentYear, currentMonth, currentDay)
        OldYear = d.Year
        OldMonth = d.Month
        OldDate = d
        ' AddMonths clamps the day: a day of 31 moving into a 30-day month becomes 30.
        d = d.AddMonths(-1)
        currentYear = d.Year
        currentMonth = d.Month
        currentDay = d.Day
        TDate = d
        UpdateCalendar()        'カレンダー更新
        Calendar1_Changed()
    End Sub

    '表示変更
    Private Sub lblNextMonth_Click( _
         ByVal sender As System.Object, _
         ByVal e As System.EventArgs _
     )
        ' Mirrors lblPrevMonth_Click one month forward, with the same day clamping.
        Dim d As New DateTime(currentYear, currentMonth, currentDay)
        OldYear = d.Year
        OldMonth = d.Month
        OldDate = d
        d = d.AddMonths(1)
        currentYear = d.Year
        currentMonth = d.Month
        currentDay = d.Day
        TDate = d
        UpdateCalendar()        'カレンダー更新
        Calendar1_Changed()
    End Sub

    'カレンダークリック
    Private Sub lblDays_Click( _
         ByVal sender As System.Object, _
         ByVal e As System.EventArgs _
     )
        With DirectCast(sender, Label)
            ' Labels outside the month have empty text and ignore clicks.
            If .Text = "" Then
            Else
                currentDay = CInt(.Text)
                lblDays(curPosCalendar).BorderStyle = BorderStyle.None
                .BorderStyle = BorderStyle.FixedSingle
                ' The Tag holds the label's index, so the next click can clear this border.
                curPosCalendar = CInt(.Tag)
                Dim d As New DateTime(currentYear, currentMonth, currentDay)
                ' Only the day changes; the month and its file stay as they are.
                TDate = d
                TextBox1.Text = TDate.Day.ToString.PadLeft(2, " "c)
                TextBox2.Text = TDate.ToString("ddd")
                Nikkei()
            End If
        End With
    End Sub
    'クリック反応
    Private Sub lblDays_MouseEnter( _
         ByVal sender As System.Object, _
         ByVal e As System.EventArgs _
     )
        ' Highlights the label under the mouse.
        DirectCast(sender, Label).ForeColor = Color.Green
    End Sub

    Private Sub lblDays_MouseLeave( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    )
        ' Resets all 42 labels to black, then shows today's label in dark green again if today's
        ' month is displayed.
        Dim Dtoday As DateTime = DateTime.Today
        For i As Integer = 0 To 41
            With lblDays(i)
                .ForeColor = Color.Black
                If i = Day_masu And _
                    currentYear = Dtoday.Year And _
                    currentMonth = Dtoday.Month Then
                    .ForeColor = Color.DarkGreen
                End If
            End With
        Next
    End Sub

    'painting
    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        '枠囲み
        Dim grap As Graphics = CreateGraphics()
        ' Frames the calendar: the labels span 7 × 26 = 182 by 8 × 20 = 160 pixels from (34, 403),
        ' and this 184 × 162 box starting at (32, 402) surrounds them.
        grap.DrawRectangle(Pens.Gray, 32, 402, 184, 162)
        grap.Dispose()
    End Sub

    ''' <summary>
    ''' Runs after a month arrow: saves and carries forward the month being left if it has changes,
    ''' then shows the new month.
    ''' </summary>
    Private Sub Calendar1_Changed()
        TYear = TDate.Year.ToString
        TMonth = TDate.Month.ToString
        If HozonF1 = 1 Then
            MonthFile = "Data\" + OldDate.ToString("yyyy-MM") + ".csv"
            Hozon()
            Dim d As Date = OldDate.AddMonths(1)
            MonthFile = "Data\" + d.ToString("yyyy-MM") + ".csv"
            Dim ki As Integer = Zandaka
            Do
                ' As in FormClosed, a failed save stops the later months from being loaded.
                If HozonF1 = 0 AndAlso My.Computer.FileSystem.FileExists(MonthFile) Then
                    Yomidasi()
                    If DataGridView1(2, 0).Value = "前月繰越" Then
                        DataGridView1.Item(5, 0).Value = ki
                        Keisan()
                        Hozon()
                        ki = Zandaka
                    Else
                        DataGridView1.Rows.Add("", "", "前月繰越", "", "+", ki, "")
                        ListSu = ListSu + 1
                        DataGridView1.Sort(New HiJun)
                        Keisan()
                        Hozon()
                        ki = Zandaka
                    End If
                End If
                d = d.AddMonths(1)
                MonthFile = "Data\" + d.ToString("yyyy-MM") + ".csv"
            Loop While My.Computer.FileSystem.FileExists(MonthFile)
        End If
        MonthFile = "Data\" + TDate.ToString("yyyy-MM") + ".csv"
        If My.Computer.FileSystem.FileExists(MonthFile) Then    '当月のデータあり
            Yomidasi()
            ' Row index ListSu is one past the last loaded row.
            DataGridView1.CurrentCell = DataGridView1(0, ListSu)        'なくても動く（各所に類似の記述あり）
        Else
            If TYear <> OldYear Or TMonth <> OldYear Then
                ' When moving to an earlier month, the carry offered is row 0's amount in the grid
                ' as it stands; moving forward uses Zandaka, the closing balance from the latest
                ' Keisan.
                If TYear < OldYear Then
                    Zandaka = DataGridView1(5, 0).Value
                Else
                    If TYear = OldYear And CInt(TMonth) < CInt(OldMonth) Then
                        Zandaka = DataGridView1(5, 0).Value
                    End If
                End If
                ' Starts a grid with only the carry row. Nothing is written here; the month's file
                ' appears when a later change sets HozonF1 and Keisan saves.
                DataGridView1.Rows.Clear()            'グリッドのクリア
                ListSu = 1
                Shishutu = 0
                Syunyu = 0
                DataGridView1.Rows.Add("", "", "前月繰越", "", "+", Zandaka, "")
                DataGridView1.Item(4, 0).Style.ForeColor = Color.Blue
                DataGridView1.Item(5, 0).Style.ForeColor = Color.Blue
                DataGridView1.Item(2, 0).Style.ForeColor = Color.Blue
                DataGridView1.Item(3, 0).Style.ForeColor = Color.Blue
                TextBox8.Text = Shishutu.ToString("#,##0円")
                TextBox9.Text = Syunyu.ToString("#,##0円")
                TextBox13.Text = Zandaka.ToString("#,##0円")
                TextBox10.Text = Zandaka.ToString("#,##0円")
            End If
        End If
        ' Header text, then the inputs are cleared and the day boxes set to TDate.
        TextBox18.Text = TDate.ToString("yyyy") + "年" + vbCrLf + TDate.ToString("MMMM")
        TextBox3.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox1.Text = TDate.Day.ToString.PadLeft(2, " "c)
        TextBox2.Text = TDate.ToString("ddd")
        Nikkei()

    End Sub
    'カレンダーコントロールを追加
    Private Sub AddCalendarControls()
        ' Label layout: a header row with the ◀ label, the year-month label and the ▶ label, then
        ' a weekday row, then six rows of seven day cells, each cell 26 × 20 pixels.
        Dim cX As Integer = 34      'カレンダーの表示左上座標（Ｘ座標）
        Dim cY As Integer = 403     'カレンダーの表示左上座標（Ｙ座標）
        Dim cWid As Integer = 26    '日付ラベルの幅
        Dim cHgt As Integer = 20    '日付ラベルの高さ
        Dim cHdr As Integer = 135    '年月ラベルの幅
        Dim fnt1 As Font = New Font("MS UI Gothic", 14)     '前月・次月ボタンのフォント
        Dim fnt2 As Font = New Font("MS UI Gothic", 10)      '年月ラベルのフォント
        Dim fnt3 As Font = New Font("MS 明朝", 8)       '曜日と日付ラベルのフォント
        Dim fnt4 As Font = New Font("Arial", 9)     '日ラベルのフォント
        Dim clr1 As Color = Color.Black      '文字の色
        Dim clr2 As Color = Color.White      '背景色
        Dim cX1 As Integer
        Dim cY1 As Integer
        Dim ctrlPrevMonth As Label
        Dim ctrlNextMonth As Label
        ' Sunday comes first, matching DayOfWeek = 0 in UpdateCalendar.
        Dim wDayStr() = New String() {"日", "月", "火", "水", "木", "金", "土"}

        '追加
        lblYearMonth = New Label
        With lblYearMonth
            .Font = fnt2
            .ForeColor = clr1
            .BackColor = Color.White
            .Width = cHdr
            .Height = cHgt
            .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            ' The year-month label sits between the arrows, 135 pixels wide.
            .Location = New Point(cX + cWid, cY)
        End With
        Me.Controls.Add(lblYearMonth)
        '前月ボタン
        ctrlPrevMonth = New Label
        With ctrlPrevMonth
            .Text = "◀"
            .Font = fnt1
            .ForeColor = clr1
            .BackColor = Color.White
            .Width = cWid
            .Height = cHgt
            .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            .Location = New Point(cX, cY)
        End With
        Me.Controls.Add(ctrlPrevMonth)
        'コントロールがクリックされたときのイベントハンドラを追加する
        AddHandler ctrlPrevMonth.Click, AddressOf lblPrevMonth_Click

        '次月ボタン
        ctrlNextMonth = New Label
        With ctrlNextMonth
            .Text = "▶"
            .Font = fnt1
            .ForeColor = clr1
            .BackColor = Color.White
            .Width = cWid
            .Height = cHgt
            .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            ' The ▶ label's left edge is 34 + 26 × 6 = 190, in the Saturday column.
            .Location = New Point(cX + cWid * 6, cY)
        End With
        Me.Controls.Add(ctrlNextMonth)
        AddHandler ctrlNextMonth.Click, AddressOf lblNextMonth_Click

        '曜日コントロール
        Dim CntrlDay(7) As Label
        For i As Integer = 0 To 6
            CntrlDay(i) = New Label
            With CntrlDay(i)
                .Text = wDayStr(i)
                .Font = fnt3
                .ForeColor = clr1
                .BackColor = Color.White
                .Width = cWid
                .Height = cHgt
                .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                .Location = New Point(cX + cWid * i, cY + cHgt)
            End With
            Me.Controls.Add(CntrlDay(i))
        Next
        '日付コントロール
        For i As Integer = 0 To 41
            lblDays(i) = New Label
            With lblDays(i)
                .Font = fnt4
                .ForeColor = clr1
                .BackColor = Color.White
                .Width = cWid
                .Height = cHgt
                ' Cell i goes to column i Mod 7 and week row i \ 7, below the two header rows. For
                ' example, i = 9 lands at x = 34 + 52 = 86 and y = 403 + 20 × 1 + 40 = 463.
                cX1 = cWid * (i Mod 7) + cX
                cY1 = cHgt * (i \ 7) + cY + cHgt * 2
                .Location = New Point(cX1, cY1)
                .BackColor = Color.White
                ' lblDays_Click reads this index back.
                .Tag = i.ToString
                .Cursor = Cursors.Hand
            End With
            Me.Controls.Add(lblDays(i))
            'クリックイベントの追加
            AddHandler lblDays(i).Click, AddressOf lblDays_Click

            '文字色
            AddHandler lblDays(i).MouseEnter, AddressOf lblDays_MouseEnter

            ' Leaving any label repaints every label's text colour.
            AddHandler lblDays(i).MouseLeave, AddressOf lblDays_MouseLeave
        Next
    End Sub
    '月表示更新
    Private Sub UpdateCalendar()
        Dim DtToday As DateTime = DateTime.Today    '当日を取得
        Dim Dt As New DateTime(currentYear, currentMonth, 1)
        ' Sunday is 0, so the 1st lands in the column of its weekday.
        Dim wek As Integer = CInt(Dt.DayOfWeek)            '月の最初の曜日
        Dim enddy As Integer = DateTime.DaysInMonth(currentYear, currentMonth)    '月の末日
        Dim todayTXT As Color = Color.DarkGreen
        Dim txtcolor As Color = Color.Black
        Dim Bkcolor As Color = Color.White
        Dim D_cnt As Integer = 0
        Dim bkccolor0 As Color = Color.MistyRose
        Dim bkccolor6 As Color = Color.LightCyan
        '表示年月の更新
        lblYearMonth.Text = currentYear.ToString & "年" & currentMonth.ToString & "月"
        '日付の更新
        For i As Integer = 0 To 41
            With lblDays(i)
                ' Numbers cells from wek to wek + enddy - 1. For example, with wek = 3 and 30
                ' days, cells 3 to 32 show 1 to 30, and cell 33 stops because D_cnt has reached
                ' 30.
                If i >= wek And _
                    D_cnt < enddy Then
                    D_cnt = i - wek + 1       '現在日数
                    .Text = D_cnt.ToString
                    .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                    .ForeColor = txtcolor
                    If D_cnt = DtToday.Day And _
                        currentYear = DtToday.Year And _
                        currentMonth = DtToday.Month Then
                        .ForeColor = todayTXT
                        ' Recorded for lblDays_MouseLeave to restore today's colour.
                        Day_masu = i
                    End If
                    .BorderStyle = BorderStyle.None
                    .Visible = True
                    ' Columns 0 and 6, Sunday and Saturday, get their tint; cells outside the
                    ' month are reset to white below.
                    If i Mod 7 = 0 Then
                        .BackColor = bkccolor0            '日曜日
                    End If
                    If i Mod 7 = 6 Then
                        .BackColor = bkccolor6
                    End If


                Else
                    ' Empty text marks a cell that lblDays_Click ignores.
                    .BackColor = Color.White
                    .Text = ""
                    .BorderStyle = BorderStyle.None
                End If
            End With
        Next

        '現在の日付ラベル位置を更新
        curPosCalendar = (currentDay) + wek - 1    '現在の日付ラベル位置
        ' For example, day 15 with wek = 3 gives index 17.
        lblDays(curPosCalendar).BorderStyle = BorderStyle.FixedSingle

    End Sub

    ''' <summary>
    ''' The day boxes are filled only from the calendar; clicking them only shows a hint.
    ''' </summary>
    Private Sub TextBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseClick
        MessageBox.Show("カレンダーの日付をクリック" & vbCr & "して、入力して下さい。", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub TextBox2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseClick
        MessageBox.Show("カレンダーの日付をクリック" & vbCr & "して、入力して下さい。", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The category box is filled from the list; clicking it only shows a hint.
    ''' </summary>
    Private Sub TextBox3_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseClick
        MessageBox.Show("費目選択欄の項目をクリック" & vbCr & "して、入力して下さい。", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Orders grid rows by the text of their 日 cell, ordinal, so the 前月繰越 row with its empty
    ''' day comes first.
    ''' </summary>
    Private Class HiJun
        Implements IComparer
        ''' <summary>
        ''' Days are space-padded to two characters, and a space sorts before digits, so " 5" comes
        ''' before "12" and the empty carry day before both.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Return String.CompareOrdinal(x.Cells(0).Value, y.Cells(0).Value)
        End Function
    End Class

End Class
