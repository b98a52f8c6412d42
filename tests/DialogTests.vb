' Form1 から開く画面：設定（Form2）、月別集計（Form3）、検索（Form5）
Public Class DialogTests
    Inherits FormTest

    ' 今年の、今月とは別の月（今月との差）
    Private ReadOnly Other As Integer = If(Now.Month = 1, 11, 1 - Now.Month)

    <Fact>
    Public Sub SettingsAddAHimokuWithItsUchiwake()
        Put(0, ",,前月繰越,,+,1000,")
        Dim f = Open()
        ' The first action opens Form2 modally, and the second runs while it is open, so the grid
        ' edits and saves happen inside the dialog.
        Dialogs(Sub() f.設定.PerformClick(), Sub(d)
                                                 Dim g = CType(d, Form2)
                                                 g.DataGridView1.Rows.Add("書籍", "-")
                                                 g.DataGridView2.Rows.Add("書籍", "雑誌", "600")
                                                 g.Button1.PerformClick()
                                                 g.Button3.PerformClick()
                                             End Sub)
        ' The new 費目 follows the three that NewFolder wrote, and Form1 lists it with a leading
        ' space.
        Assert.Equal(" 書籍", f.ListBox8.Items(3))
        f.ListBox8.SelectedIndex = 3
        f.ListBox9.SelectedIndex = 0
        ' Selecting the new 内訳 fills 費目, 内訳 and the default amount of 600 from the reloaded list.
        Assert.Equal({" 書籍", " 雑誌", "600"}, {f.TextBox3.Text, f.TextBox5.Text, f.TextBox6.Text})
        Assert.Equal("書籍,-", File.ReadAllLines("Himoku.csv").Last())
        Assert.Equal("書籍,雑誌,600", File.ReadAllLines("Uchiwake.csv").Last())
    End Sub

    <Fact>
    Public Sub SettingsChangeTheFontSizeAndInputColour()
        Put(0, ",,前月繰越,,+,1000,")
        Dim f = Open()
        Dialogs(Sub() f.設定.PerformClick(), Sub(d)
                                                 Dim g = CType(d, Form2)
                                                 ' The settings controls are on the second tab.
                                                 g.TabControl1.SelectedIndex = 1
                                                 g.TextBox3.Text = "14"
                                                 g.TextBox2.Text = Color.Yellow.ToArgb.ToString
                                                 g.Button2.PerformClick()
                                                 g.Button3.PerformClick()
                                             End Sub)
        Assert.Equal(14, f.DataGridView1.Font.Size)
        Assert.Equal(Color.Yellow.ToArgb, f.TextBox6.BackColor.ToArgb)
        ' The lines that were not edited keep the values NewFolder wrote, which shows that the
        ' whole file is rewritten from the boxes.
        Assert.Equal({"-5247250", Color.Yellow.ToArgb.ToString, "MS UI Gothic", "14", "Haikei.bmp"}, File.ReadAllLines("Kodukai.ini"))
    End Sub

    <Fact>
    Public Sub SettingsRefuseWhatForm1CouldNotReadBack()
        Put(0, ",,前月繰越,,+,1000,")
        Dim f = Open()
        Dim Names = {"Himoku.csv", "Uchiwake.csv", "Biko.csv", "Kodukai.ini"}
        ' The texts are captured before the loop, so every case is compared against the original
        ' files.
        Dim Before = Names.Select(AddressOf File.ReadAllText).ToList()
        ' 各画面の 保存 を押す：拒まれた方は書かず、もう一方は同じ内容を書き直す
        For Each c In {(New Action(Of Form2)(Sub(g) g.DataGridView1(1, 0).Value = "x"), "収支には"),
                       (New Action(Of Form2)(Sub(g) g.DataGridView3(0, 1).Value = ""), "費目名が空白です"),
                       (New Action(Of Form2)(Sub(g) g.DataGridView2(2, 0).Value = "abc"), "金額に"),
                       (New Action(Of Form2)(Sub(g) g.TextBox3.Text = "大"), "フォントサイズに"),
                       (New Action(Of Form2)(Sub(g) g.TextBox1.Text = "red"), "色に")}
            Dim Seen = Dialogs(Sub() f.設定.PerformClick(), Sub(d)
                                                                c.Item1(d)
                                                                CType(d, Form2).Button1.PerformClick()
                                                                CType(d, Form2).TabControl1.SelectedIndex = 1
                                                                CType(d, Form2).Button2.PerformClick()
                                                                d.Close()
                                                            End Sub, Ok)
            ' Seen(0) is Form2 itself, and Seen(1) is the single refusal. The valid save shows no
            ' message.
            Assert.Equal(2, Seen.Count)
            Assert.StartsWith(c.Item2, Seen(1))
            Assert.Equal(Before, Names.Select(AddressOf File.ReadAllText))
        Next
    End Sub

    <Fact>
    Public Sub SummaryShowsEachMonthOfTheYearWithTheLatestEdit()
        Put(0, ",,前月繰越,,+,1000,", "17,水,食費,,-,300,")
        ' Other is the offset to a month in the same year. In March it is -2 (January); in January
        ' it is 11 (December).
        Put(Other, ",,前月繰越,,+,500,", " 2,月,小遣い,月額,+,2000,", " 5,木,食費,,-,400,")
        Dim f = Open()
        ' Row 1 is the 17th's 300 expense. It is changed to 350 and saved before the summary
        ' opens, because Form3 reads the files.
        ClickRow(f.DataGridView1, 1)
        f.TextBox6.Text = "350"
        f.Button2.PerformClick()
        Dim Shown As String() = Nothing
        Dialogs(Sub() f.Button5.PerformClick(), Sub(d)
                                                    Shown = CType(d, Form3).ListBox1.Items.Cast(Of String).ToArray()
                                                    d.Close()
                                                End Sub)
        ' For the other month: 500 + 2000 - 400 = 2,100円.
        Dim Months = {(Now.Month, Now.Month.ToString + "月" + vbTab + "1,000円" + vbTab + "0円" + vbTab + "350円" + vbTab + "650円"),
                      (Now.Month + Other, (Now.Month + Other).ToString + "月" + vbTab + "500円" + vbTab + "2,000円" + vbTab + "400円" + vbTab + "2,100円")}
        ' The months are sorted because the other month may come before or after this one. The
        ' total row gives income 2000 and spending 350 + 400 = 750.
        Assert.Equal(Months.OrderBy(Function(m) m.Item1).Select(Function(m) m.Item2).Concat({"合計" + vbTab + vbTab + "2,000円" + vbTab + "750円"}), Shown)
    End Sub

    <Fact>
    Public Sub SearchFindsAHimokuOrAWordInTheYearsMonths()
        Put(0, ",,前月繰越,,+,1000,", "17,水,食費,昼食,-,300,", "18,木,交通費,電車,-,200,本屋へ")
        Put(Other, ",,前月繰越,,+,500,", " 2,月,食費,夕食,-,400,外食")
        Dim f = Open()
        Dim Found As New List(Of String())
        Dim Seen = Dialogs(Sub() f.Button7.PerformClick(), Sub(d)
                                                                Dim g = CType(d, Form5)
                                                                ' The empty query comes last and is refused, so it
                                                                ' leaves the 本屋 results in the grid.
                                                                For Each Goku In {"食費", "本屋", ""}
                                                                    g.ComboBox3.Text = Goku
                                                                    g.Button1.PerformClick()
                                                                    ' Each grid row is flattened to comma-joined cell
                                                                    ' values, and that includes the total row.
                                                                    Found.Add(g.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray())
                                                                Next
                                                                d.Close()
                                                            End Sub, Ok)
        Dim Rows = {(Now.Month, Now.Month.ToString + ",17,水,食費,昼食,300,"), (Now.Month + Other, (Now.Month + Other).ToString + ", 2,月,食費,夕食,400,外食")}
        ' 食費 matches in both months, and 300 + 400 = 700.
        Assert.Equal(Rows.OrderBy(Function(r) r.Item1).Select(Function(r) r.Item2).Concat({",,,合計,,700,"}), Found(0))
        ' 本屋 appears only in the 18th's 備考.
        Assert.Equal({Now.Month.ToString + ",18,木,交通費,電車,200,本屋へ", ",,,合計,,200,"}, Found(1))
        Assert.Equal(Found(1), Found(2))
        ' Seen(0) is Form5, and Seen(1) is the refusal of the empty query.
        Assert.StartsWith("費目を選ぶか", Seen(1))
    End Sub

End Class
