''' <summary>
''' Lets the user edit the 費目, 内訳 and 備考 lists as grids backed by CSV files, and the display
''' settings kept in the five-line Kodukai.ini. Every file is read from Form1.dir1 when the form
''' loads, so closing without saving drops the edits. The two save buttons validate first and write
''' only if validation passes. They then set a flag on Form1, which reloads the lists or reapplies
''' the settings after this form closes. The colour buttons pass signed ARGB integers back and forth
''' between the text boxes and ColorDialog1.
''' </summary>
Public Class Form2

    'ローディング　開くたびにファイルから読み直すので、保存せずに閉じた変更は残らない
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The file names below are relative, so the current directory must be switched before any
        ' of them is read.
        My.Computer.FileSystem.CurrentDirectory = Form1.dir1
        Yomikomi(DataGridView1, "Himoku.csv")
        Yomikomi(DataGridView2, "Uchiwake.csv")
        Yomikomi(DataGridView3, "Biko.csv")

        '画面設定　Kodukai.ini の５行（見出し色、入力欄色、フォント名、フォントサイズ、背景画像）
        Dim ListData() As String = File.ReadAllLines("Kodukai.ini", System.Text.Encoding.Default)
        ' The installed font families are listed first, and ComboBox1.Text is set afterwards, so a
        ' saved font name that is not installed still shows as typed.
        ComboBox1.Items.Clear()
        For Each ff As FontFamily In FontFamily.Families
            ComboBox1.Items.Add(ff.Name)
        Next
        TextBox1.Text = ListData(0)
        TextBox2.Text = ListData(1)
        ComboBox1.Text = ListData(2)
        TextBox3.Text = ListData(3)
        TextBox4.Text = ListData(4)
        TabControl1.SelectedIndex = 0
    End Sub

    'カンマ区切りのファイルをグリッドへ
    Private Sub Yomikomi(ByVal Grid As DataGridView, ByVal FileName As String)
        Grid.Rows.Clear()
        ' Each line is split on commas with no quoting, so "食費,昼食,500" fills three cells. A value
        ' that contains a comma would come back split across cells.
        For Each Gyo As String In File.ReadAllLines(FileName, System.Text.Encoding.Default)
            Grid.Rows.Add(Gyo.Split(","))
        Next
    End Sub

    'グリッドの各行をカンマ区切りでファイルへ（新規行は除く）
    Private Sub Kakikomi(ByVal Grid As DataGridView, ByVal FileName As String)
        ' Passing False overwrites the whole file. The grid's blank new-entry row is skipped so
        ' that it is never saved as an empty record.
        Using testline As StreamWriter = New StreamWriter(FileName, False, System.Text.Encoding.Default)
            For Each Gyo As DataGridViewRow In Grid.Rows
                If Not Gyo.IsNewRow Then
                    ' Every column is written, with empty cells as "", so each line has
                    ' ColumnCount fields and Yomikomi can read it back.
                    Dim ListData(Grid.ColumnCount - 1) As String
                    For i = 0 To Grid.ColumnCount - 1
                        ListData(i) = Atai(Gyo, i)
                    Next
                    testline.WriteLine(String.Join(",", ListData))
                End If
            Next
        End Using
    End Sub

    'セルの文字（空欄は ""）
    Private Function Atai(ByVal Gyo As DataGridViewRow, ByVal Retu As Integer) As String
        ' Concatenating "" turns a cell that was never filled (Nothing) into "" before Trim, so
        ' blank cells do not throw.
        Return (Gyo.Cells(Retu).Value & "").Trim
    End Function

    '読み戻せない値があればメッセージを出して False
    Private Function Check(ByVal Grid As DataGridView) As Boolean
        For Each Gyo As DataGridViewRow In Grid.Rows
            If Not Gyo.IsNewRow Then
                ' This check applies to every grid: column 0 must not be blank. The first
                ' offending row stops the check with one message.
                If Atai(Gyo, 0) = "" Then
                    MessageBox.Show("費目名が空白です", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
                ' Only the 費目 grid has a 収支 column, and it must be exactly "+" or "-" after
                ' trimming.
                If Grid Is DataGridView1 AndAlso (Atai(Gyo, 1) <> "+" And Atai(Gyo, 1) <> "-") Then
                    MessageBox.Show("収支には" & vbCr & "+ か - を入れて下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
                ' Only the 内訳 grid is checked here, and its third column (the amount) must be
                ' numeric.
                If Grid Is DataGridView2 AndAlso IsNumeric(Atai(Gyo, 2)) = False Then
                    MessageBox.Show("金額に" & vbCr & "数字を入れて下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    '費目・内訳・備考の保存
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' OrElse stops at the first grid that fails, so the user sees at most one message, and no
        ' file is written unless all three grids pass.
        If Check(DataGridView1) = False OrElse Check(DataGridView2) = False OrElse Check(DataGridView3) = False Then Exit Sub
        My.Computer.FileSystem.CurrentDirectory = Form1.dir1
        Kakikomi(DataGridView1, "Himoku.csv")
        Kakikomi(DataGridView2, "Uchiwake.csv")
        Kakikomi(DataGridView3, "Biko.csv")
        Form1.HozonF2 = 1        '閉じた後、Form1 が費目リストを読み直す
    End Sub

    '画面設定の保存
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Iro As Integer
        ' Both colours must parse as Int32 ARGB values, for example "-5247250". An opaque colour
        ' has the alpha byte FF, so its value is negative. Iro is used only as the TryParse
        ' output.
        If Integer.TryParse(TextBox1.Text, Iro) = False OrElse Integer.TryParse(TextBox2.Text, Iro) = False Then
            MessageBox.Show("色に" & vbCr & "数字を入れて下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' IsNumeric is used here rather than Integer.TryParse, so a fractional size such as "10.5"
        ' is accepted.
        If IsNumeric(TextBox3.Text) = False Then
            MessageBox.Show("フォントサイズに" & vbCr & "数字を入れて下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        My.Computer.FileSystem.CurrentDirectory = Form1.dir1
        ' The five lines are written in the same order that Form2_Load reads them back by index.
        File.WriteAllLines("Kodukai.ini", New String() {TextBox1.Text.Trim, TextBox2.Text.Trim, ComboBox1.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim}, System.Text.Encoding.Default)
        Form1.HozonF22 = 1       '閉じた後、Form1 が画面設定をやり直す
    End Sub

    '色の選択（見出し色・入力欄色）
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click, Button5.Click
        ' One handler serves both buttons, and the sender decides which colour box it edits.
        Dim Box As TextBox = If(sender Is Button4, TextBox1, TextBox2)
        Dim Iro As Integer
        ' The dialog opens on the box's current colour only when the text parses; otherwise it
        ' keeps whatever colour it last held.
        If Integer.TryParse(Box.Text, Iro) Then ColorDialog1.Color = Color.FromArgb(Iro)
        If ColorDialog1.ShowDialog() = DialogResult.OK Then Box.Text = ColorDialog1.Color.ToArgb.ToString
    End Sub

    '背景画像の選択
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The full path the user picks is stored as typed into the settings line.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then TextBox4.Text = OpenFileDialog1.FileName
    End Sub

    '閉じる
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

End Class
