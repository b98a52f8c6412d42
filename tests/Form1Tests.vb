' 小遣い帳の画面（Form1）の仕事：起動、選択、追加・修正・削除、カレンダー、終了、電卓、入力の案内
Public Class Form1Tests
    Inherits FormTest

    ' 曜日入りの一行（日は Form1 と同じく２桁右寄せ）
    Private Function Gyo(ByVal Day As Integer, ByVal Rest As String) As String
        ' Gyo(3, "食費,,-,500,") gives " 3,<weekday>,食費,,-,500,", with the weekday taken from the
        ' current culture.
        Return Day.ToString.PadLeft(2) + "," + New Date(Now.Year, Now.Month, Day).ToString("ddd") + "," + Rest
    End Function

    Private Sub Enter(ByVal f As Form1, ByVal Day As String, ByVal Himoku As Integer, ByVal Gaku As String)
        ' Clicking the calendar day sets the date. Another index is selected first so that
        ' selecting Himoku always fires a change, even when it is already selected. The Mod keeps
        ' that first index valid.
        Raise(Calendar(f, Day), "OnClick", EventArgs.Empty)
        f.ListBox8.SelectedIndex = (Himoku + 1) Mod f.ListBox8.Items.Count
        f.ListBox8.SelectedIndex = Himoku
        f.TextBox6.Text = Gaku
    End Sub

    <Fact>
    Public Sub FirstStartAsksForTheCarryUntilItIsANumber()
        ' The answers go in dialog order: "x" is rejected, Ok dismisses the error, "1x" is
        ' rejected, Ok again, "-500" is accepted, and the negative warning is closed by default.
        Dim Seen = Dialogs(Sub() Forms.Form1.Show(), Typing("x"), Ok, Typing("1x"), Ok, Typing("-500"))
        Assert.Equal({"繰越額入力", "数字を入れて下さい。", "繰越額入力", "数字を入れて下さい。", "繰越額入力"}, Seen.Take(5))
        Assert.StartsWith("繰越額がマイナスです", Seen(5))
        Assert.Equal({",,前月繰越,,+,-500,"}, Lines(0))
        Assert.Equal("-500円", Forms.Form1.TextBox13.Text)
        Assert.Equal("-500円", Forms.Form1.TextBox10.Text)
    End Sub

    <Fact>
    Public Sub StartLeavesAMonthFileItCannotReadAsItIs()
        Put(0, ",,前月繰越,,+,1000,", Gyo(3, "食費,,-,五百,"))
        ' OnLoad is called through reflection, so the FormatException that "五百" causes arrives
        ' wrapped.
        Dim Thrown = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Dialogs(Sub() Raise(Forms.Form1, "OnLoad", EventArgs.Empty)))
        Assert.IsType(Of FormatException)(Thrown.InnerException)
        Assert.Equal({",,前月繰越,,+,1000,", Gyo(3, "食費,,-,五百,")}, Lines(0))
        File.OpenWrite(MonthFile(0)).Close()
    End Sub

    <Fact>
    Public Sub FirstStartTakesAnEmptyCarryAsZero()
        ' An empty answer raises only the input box itself and gives no error.
        Assert.Single(Dialogs(Sub() Forms.Form1.Show(), Typing("")))
        Assert.Equal({",,前月繰越,,+,0,"}, Lines(0))
    End Sub

    <Fact>
    Public Sub NewMonthCarriesLastMonthsBalance()
        Put(-1, ",,前月繰越,,+,10000,", " 3,火,食費,昼食,-,3000,", "10,金,小遣い,月額,+,500,")
        Dim f = Open()
        ' A new month file is created holding only the carry: 10000 - 3000 + 500 = 7500.
        Assert.Equal({",,前月繰越,,+,7500,"}, Lines(0))
        Assert.Equal("7,500円", f.TextBox13.Text)
        Assert.Equal("0円", f.TextBox8.Text)
    End Sub

    <Fact>
    Public Sub PickingHimokuUchiwakeAndBikoFillsTheInputBoxes()
        Put(0, ",,前月繰越,,+,1000,")
        Dim f = Open()
        f.ListBox8.SelectedIndex = 2
        ' Index 2 is 小遣い, a "+" 費目, and it shows dark blue. 食費 ("-") shows black.
        Assert.Equal(Color.DarkBlue, f.TextBox3.ForeColor)
        f.ListBox9.SelectedIndex = 0
        Assert.Equal({" 小遣い", " 月額", "30000"}, {f.TextBox3.Text, f.TextBox5.Text, f.TextBox6.Text})
        f.ListBox8.SelectedIndex = 0
        Assert.Equal(Color.Black, f.TextBox3.ForeColor)
        Assert.Equal({" 昼食", " 夕食"}, f.ListBox9.Items.Cast(Of String))
        f.ListBox9.SelectedIndex = 1
        ' 夕食 has a default amount of 0, which leaves the amount box empty.
        Assert.Equal("", f.TextBox6.Text)
        f.ListBox10.SelectedIndex = 0
        Assert.Equal({" 食費", "外食"}, {f.TextBox3.Text, f.TextBox7.Text})
    End Sub

    <Fact>
    Public Sub AddingKeepsTheCarryFirstAndCarriesIntoLaterMonths()
        Put(0, ",,前月繰越,,+,10000,")
        Put(1, ",,前月繰越,,+,0,", " 5,月,食費,,-,100,")
        Put(2, " 1,水,食費,,-,50,")
        Dim f = Open()
        Enter(f, "17", 0, "500")
        f.Button1.PerformClick()
        Enter(f, "3", 0, "200")
        f.TextBox5.Text = "パン,牛乳"
        f.TextBox7.Text = "駅前,朝"
        f.Button1.PerformClick()
        Enter(f, "17", 2, "1000")
        f.Button1.PerformClick()
        ' The carry row stays first, and the other rows are sorted by day: " 3", "17", "17".
        Assert.Equal({"前月繰越", " 3", "17", "17"}, Enumerable.Range(0, 4).Select(Function(i) CStr(f.DataGridView1(If(i = 0, 2, 0), i).Value)))
        ' Spending is 500 + 200 = 700, income is 1000, and the balance is 10000 + 1000 - 700 =
        ' 10300. The 17th's spending total is 500.
        Assert.Equal({"700円", "1,000円", "10,000円", "10,300円", "500円"}, {f.TextBox8.Text, f.TextBox9.Text, f.TextBox13.Text, f.TextBox10.Text, f.TextBox12.Text})
        Dim Saved = Lines(0)
        Assert.Equal(4, Saved.Length)
        Assert.Equal(",,前月繰越,,+,10000,", Saved(0))
        ' Half-width commas typed into 内訳 and 備考 are stored as "，", so the line still splits into
        ' seven fields.
        Assert.Equal(Gyo(3, "食費,パン，牛乳,-,200,駅前，朝"), Saved(1))
        ' Each later month's carry is rewritten in turn: 10300 - 100 = 10200. A month file without
        ' a carry line gets one inserted at the top.
        Assert.Equal({",,前月繰越,,+,10300,", " 5,月,食費,,-,100,"}, Lines(1))
        Assert.Equal({",,前月繰越,,+,10200,", " 1,水,食費,,-,50,"}, Lines(2))
    End Sub

    <Fact>
    Public Sub AddingWhileTheMonthFileIsInUseSaysSoAndSavesLater()
        Put(0, ",,前月繰越,,+,1000,")
        Put(1, ",,前月繰越,,+,0,", " 5,月,食費,,-,100,")
        Dim f = Open()
        Enter(f, "17", 0, "300")
        ' FileShare.None makes Form1's write fail while the screen still updates. Closing the form
        ' later saves both the month file and the next month's carry.
        Using InUse As New FileStream(MonthFile(0), FileMode.Open, FileAccess.Read, FileShare.None)
            Assert.StartsWith("ファイルが他のソフトで使用中", Dialogs(Sub() f.Button1.PerformClick()).Single())
        End Using
        Assert.Equal("700円", f.TextBox10.Text)
        f.Close()
        Assert.Equal({",,前月繰越,,+,1000,", Gyo(17, "食費,,-,300,")}, Lines(0))
        Assert.Equal(",,前月繰越,,+,700,", Lines(1)(0))
    End Sub

    <Fact>
    Public Sub MovingMonthsWhileTheMonthFileIsInUseWritesNoOtherMonth()
        Put(0, ",,前月繰越,,+,1000,")
        Put(1, ",,前月繰越,,+,0,", " 5,月,食費,,-,100,")
        Dim f = Open()
        ' The flag marks the month as unsaved, so moving to another month attempts a save. The
        ' locked file makes that save fail, and no file is created for the previous month.
        f.HozonF1 = 1
        Using InUse As New FileStream(MonthFile(0), FileMode.Open, FileAccess.Read, FileShare.None)
            Assert.StartsWith("ファイルが他のソフトで使用中", Dialogs(Sub() Raise(Calendar(f, "◀"), "OnClick", EventArgs.Empty)).Single())
        End Using
        Assert.False(File.Exists(MonthFile(-1)))
    End Sub

    <Fact>
    Public Sub AddingRefusesWhatItCannotRecord()
        Put(0, ",,前月繰越,,+,1000,")
        Dim f = Open()
        ' Each case sets 費目, day and amount. It expects exactly one message, with the grid and the
        ' file left unchanged.
        For Each c In {({"", "17", "1"}, "費目名を選択して下さい"),
                       ({"書籍", "17", "1"}, "リストにない費目名です"),
                       ({" 食費", "", "1"}, "日付が空白です。"),
                       ({" 食費", "17", "abc"}, "金額に")}
            f.TextBox3.Text = c.Item1(0)
            f.TextBox1.Text = c.Item1(1)
            f.TextBox6.Text = c.Item1(2)
            Assert.StartsWith(c.Item2, Dialogs(Sub() f.Button1.PerformClick()).Single())
            Assert.Equal(2, f.DataGridView1.Rows.Count)
            Assert.Equal({",,前月繰越,,+,1000,"}, Lines(0))
        Next
    End Sub

    <Fact>
    Public Sub EditingChangesTheClickedRowAndTheCarryRow()
        Put(0, ",,前月繰越,,+,10000,", Gyo(3, "食費,昼食,-,500,"), Gyo(17, "食費,夕食,-,700,"))
        Dim f = Open()
        ClickRow(f.DataGridView1, 1)
        Assert.Equal("500", f.TextBox6.Text)
        f.TextBox6.Text = "800"
        f.Button2.PerformClick()
        ' The edited row plus the 17th give 800 + 700 = 1500.
        Assert.Equal("1,500円", f.TextBox8.Text)
        Assert.Equal(Gyo(3, "食費,昼食,-,800,"), Lines(0)(1))
        ClickRow(f.DataGridView1, 0)
        f.TextBox6.Text = "20000"
        f.Button2.PerformClick()
        ' Editing the carry row changes the balance to 20000 - 1500 = 18500 without adding a line.
        Assert.Equal({"20,000円", "18,500円"}, {f.TextBox13.Text, f.TextBox10.Text})
        Assert.EndsWith(",前月繰越,,+,20000,", Lines(0)(0))
        Assert.Equal(3, Lines(0).Length)
    End Sub

    <Fact>
    Public Sub DeletingAsksFirstAndCancelKeepsTheRow()
        Put(0, ",,前月繰越,,+,10000,", Gyo(3, "食費,昼食,-,500,"), Gyo(17, "食費,夕食,-,700,"))
        Dim f = Open()
        ClickRow(f.DataGridView1, 1)
        Assert.StartsWith("削除して", Dialogs(Sub() f.Button3.PerformClick(), Cancel).Single())
        Assert.Equal(3, Lines(0).Length)
        Assert.Equal("1,200円", f.TextBox8.Text)
        Dialogs(Sub() f.Button3.PerformClick(), Ok)
        Assert.Equal({",,前月繰越,,+,10000,", Gyo(17, "食費,夕食,-,700,")}, Lines(0))
        ' After the delete, spending is 700 and the balance is 10000 - 700 = 9300.
        Assert.Equal({"700円", "9,300円"}, {f.TextBox8.Text, f.TextBox10.Text})
        ClickRow(f.DataGridView1, 0)
        ' Deleting the carry row asks nothing and removes nothing.
        Assert.Empty(Dialogs(Sub() f.Button3.PerformClick(), Ok))
        Assert.Equal({",,前月繰越,,+,10000,", Gyo(17, "食費,夕食,-,700,")}, Lines(0))
    End Sub

    <Fact>
    Public Sub CalendarPicksTheDayAndMovesBetweenMonths()
        Put(0, ",,前月繰越,,+,1000,", Gyo(17, "食費,,-,300,"))
        Dim f = Open()
        Raise(Calendar(f, "17"), "OnClick", EventArgs.Empty)
        Assert.Equal({"17", New Date(Now.Year, Now.Month, 17).ToString("ddd"), "300円"}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox12.Text})
        Raise(Calendar(f, "◀"), "OnClick", EventArgs.Empty)
        Assert.Equal(Now.AddMonths(-1).ToString("yyyy年" + vbCrLf + "MMMM"), f.TextBox18.Text)
        ' The previous month has no file, yet it shows this month's carry with no spending, and no
        ' file is written for it.
        Assert.Equal({"1,000円", "0円"}, {f.TextBox13.Text, f.TextBox8.Text})
        Raise(Calendar(f, "▶"), "OnClick", EventArgs.Empty)
        Assert.Equal({"1,000円", "300円", "700円"}, {f.TextBox13.Text, f.TextBox8.Text, f.TextBox10.Text})
        Raise(Calendar(f, "▶"), "OnClick", EventArgs.Empty)
        ' The next month carries 1000 - 300 = 700.
        Assert.Equal({"700円", "0円"}, {f.TextBox13.Text, f.TextBox8.Text})
        Assert.False(File.Exists(MonthFile(-1)) Or File.Exists(MonthFile(1)))
    End Sub

    <Fact>
    Public Sub ExitSavesUnsavedChangesCarriesThemAndKeepsThePlace()
        Put(0, ",,前月繰越,,+,1000,", Gyo(17, "食費,,-,300,"))
        Put(1, ",,前月繰越,,+,0,", " 1,水,食費,,-,100,")
        Dim f = Open()
        ' The file is deleted and the month is flagged as unsaved, so exiting must write it again
        ' from the grid and carry the balance into the next month's file.
        File.Delete(MonthFile(0))
        f.HozonF1 = 1
        f.Location = New Point(123, 45)
        Assert.Empty(Dialogs(Sub() f.ButtonEnd.PerformClick()))
        Assert.True(f.IsDisposed)
        Assert.Equal({",,前月繰越,,+,1000,", Gyo(17, "食費,,-,300,")}, Lines(0))
        Assert.Equal(",,前月繰越,,+,700,", Lines(1)(0))
        Assert.Equal(New Point(123, 45), Global.Kodukai.My.MySettings.Default.MyLocation)
    End Sub

    <Fact>
    Public Sub CalculatorStartsFromThePathAndExitClosesIt()
        Put(0, ",,前月繰越,,+,1000,")
        ' The fake calculator is a shell script that writes its process id and sleeps. The PATH
        ' uses ":" so it is found first.
        File.WriteAllText("calc.exe", "#!/bin/sh" & vbLf & "echo $$ > calc.pid" & vbLf & "exec sleep 60" & vbLf)
        Diagnostics.Process.Start("chmod", "+x calc.exe").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Directory.GetCurrentDirectory() + ":" + Environment.GetEnvironmentVariable("PATH"))
        Dim f = Open()
        f.Button6.PerformClick()
        Dim Waited = Diagnostics.Stopwatch.StartNew()
        ' The loop waits up to 10 seconds for the id line to end in a newline, so a partly written
        ' file is never parsed.
        Do Until File.Exists("calc.pid") AndAlso File.ReadAllText("calc.pid").EndsWith(vbLf) Or Waited.ElapsedMilliseconds > 10000
            Threading.Thread.Sleep(50)
        Loop
        Dim Calc = Diagnostics.Process.GetProcessById(CInt(File.ReadAllText("calc.pid")))
        Assert.False(Calc.HasExited)
        f.Close()
        ' Closing Form1 must end the calculator it started within 5 seconds.
        Assert.True(Calc.WaitForExit(5000))
    End Sub

    <Fact>
    Public Sub ClickingTheDateWeekdayOrHimokuBoxTellsWhereToPick()
        Put(0, ",,前月繰越,,+,1000,")
        Dim f = Open()
        For Each c In {(f.TextBox1, "カレンダーの日付をクリック"), (f.TextBox2, "カレンダーの日付をクリック"), (f.TextBox3, "費目選択欄の項目をクリック")}
            ' A left single click at (5, 5) on each box must give exactly one hint message.
            Assert.StartsWith(c.Item2, Dialogs(Sub() Raise(c.Item1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))).Single())
        Next
    End Sub

End Class
