Imports System.Reflection

' テストの道具：作業フォルダと月ファイル、プログラムの開き方、ダイアログへの応答、クリック
Friend Module Ui

    ' Form1 と同じ作り方の月ファイル名（今月からの月数で）
    Function MonthFile(ByVal Offset As Integer) As String
        ' The offset counts months from today, so -1 in January names December of the previous
        ' year.
        Return "Data\" + Date.Now.AddMonths(Offset).ToString("yyyy-MM") + ".csv"
    End Function

    Sub Put(ByVal Offset As Integer, ByVal ParamArray Lines() As String)
        File.WriteAllLines(MonthFile(Offset), Lines)
    End Sub

    Function Lines(ByVal Offset As Integer) As String()
        Return File.ReadAllLines(MonthFile(Offset))
    End Function

    ' 新しい作業フォルダに費目・内訳・備考・画面設定・背景画像を置いてそこへ移る
    Sub NewFolder()
        ' A GUID name gives each test its own empty folder.
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "kodukai-" + Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        ' The background image is copied from the test's output folder, because Kodukai.ini names
        ' it.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Haikei.bmp"), Path.Combine(Dir, "Haikei.bmp"))
        Directory.SetCurrentDirectory(Dir)
        File.WriteAllLines("Himoku.csv", {"食費,-", "交通費,-", "小遣い,+"})
        File.WriteAllLines("Uchiwake.csv", {"食費,昼食,500", "食費,夕食,0", "小遣い,月額,30000"})
        File.WriteAllLines("Biko.csv", {"食費,外食", "交通費,通勤"})
        ' The five settings lines are in the order Form2 reads them: heading colour, input colour,
        ' font, size, image.
        File.WriteAllLines("Kodukai.ini", {"-5247250", "-2031617", "MS UI Gothic", "11", "Haikei.bmp"})
    End Sub

    ' プログラムの既定のインスタンス（My.Forms）
    ReadOnly Property Forms As Global.Kodukai.My.MyProject.MyForms
        Get
            Return Global.Kodukai.My.MyProject.Forms
        End Get
    End Property

    ' プログラムと同じく既定のインスタンスの Form1 を開く
    Function Open() As Form1
        ' Opening must raise no dialog at all.
        Assert.Empty(Dialogs(Sub() Forms.Form1.Show()))
        Return Forms.Form1
    End Function

    ' 開いているフォームを閉じて既定のインスタンスを捨てる
    Sub CloseAll()
        ' The m_Form1 field is read rather than Forms.Form1, because reading the My.Forms property
        ' would create a new instance just to close it.
        If Forms.m_Form1 IsNot Nothing AndAlso Not Forms.m_Form1.IsDisposed Then
            ' Closing runs inside Dialogs so that any prompt raised on exit is dismissed.
            Dialogs(Sub() Forms.m_Form1.Close())
        End If
        ' Clearing the default instances means the next test gets new forms.
        Forms.Form1 = Nothing
        Forms.Form2 = Nothing
        Forms.Form3 = Nothing
        Forms.Form5 = Nothing
    End Sub

    ' Action の間に開くダイアログに順に Answers で応える（無ければ閉じる）。各ダイアログの本文を返す
    Function Dialogs(ByVal Action As Action, ByVal ParamArray Answers() As Action(Of Form)) As List(Of String)
        Dim Seen As New List(Of String)
        Dim Open As New HashSet(Of Form)
        ' A WinForms Timer ticks on the UI thread, including inside the modal loops that Action
        ' starts, so it can see each dialog while Action is blocked.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' Dialogs that have been hidden are forgotten, so if the same form
                               ' is shown again it counts as a new dialog.
                               Open.RemoveWhere(Function(f) Not f.Visible)
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal AndAlso f.Visible AndAlso Open.Add(f) Then
                                       Dim Msg As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       ' Forms that carry a private msgbox_text field report that
                                       ' text; any other form reports its title.
                                       Seen.Add(If(Msg Is Nothing, f.Text, Msg.GetValue(f)))
                                       ' タイマーの外で応える（応答中に開くダイアログにも、このタイマーが応えられるように）
                                       Dim Answer As Action(Of Form) = If(Seen.Count <= Answers.Length, Answers(Seen.Count - 1), Sub(x) x.Close())
                                       f.BeginInvoke(Answer, f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            Action()
        Finally
            ' The timer is disposed even when Action throws, so it cannot answer dialogs in a
            ' later test.
            t.Dispose()
        End Try
        Return Seen
    End Function

    ''' <summary>
    ''' Setting DialogResult on a modal form ends its modal loop with that result.
    ''' </summary>
    Public ReadOnly Ok As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK
    Public ReadOnly Cancel As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Cancel

    ' InputBox に打ち込んで OK
    Function Typing(ByVal Text As String) As Action(Of Form)
        Return Sub(f)
                   ' The input box's first TextBox takes the text, and its accept button confirms
                   ' it.
                   f.Controls.OfType(Of TextBox).First().Text = Text
                   CType(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ' ユーザーが操作したようにコントロールのイベントを起こす
    Sub Raise(ByVal c As Control, ByVal OnName As String, ByVal e As EventArgs)
        ' Only a non-public instance method whose single parameter has exactly e's type is found,
        ' for example OnClick(EventArgs).
        c.GetType().GetMethod(OnName, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Sub ClickRow(ByVal Grid As DataGridView, ByVal Row As Integer)
        ' The current cell is set first, so the click handler sees the same row as current that it
        ' is told was clicked.
        Grid.CurrentCell = Grid(0, Row)
        Raise(Grid, "OnCellClick", New DataGridViewCellEventArgs(0, Row))
    End Sub

    ' カレンダーの日付や ◀ ▶ のラベル
    Function Calendar(ByVal f As Form1, ByVal Text As String) As Label
        ' The first label whose text matches is returned. First throws if none matches.
        Return f.Controls.OfType(Of Label).First(Function(l) l.Text = Text)
    End Function

End Module

' 各テストは新しい作業フォルダで始め、開いたフォームを閉じて終わる
Public MustInherit Class FormTest
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new test object for each test and disposes it afterwards, so every test
    ''' starts in a fresh folder and ends with all forms closed.
    ''' </summary>
    Protected Sub New()
        NewFolder()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

End Class
