''' <summary>
''' Builds a yearly summary for Form1.TYear. For each month that has a data file, it totals the
''' carried-over balance, income and spending, and adds one list line per month plus a grand total.
''' Each line is tab-separated text. Kaku draws both the list rows and the heading row in the label
''' with the same fixed right-aligned column grid, which keeps the figures under their headings.
''' </summary>
Public Class Form3

    'ローディング　表示年の各月のデータファイルを集計
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SyunyuKei As Double = 0
        Dim ShishutuKei As Double = 0
        Label1.Text = Form1.TYear + "年"
        ' The rows are drawn by ListBox1_DrawItem, so the item height is matched to one line of
        ' the list font.
        ListBox1.ItemHeight = ListBox1.Font.Height
        ListBox1.Items.Clear()
        For m = 1 To 12
            Dim Rows As String()() = MonthRows(m)
            If Rows IsNot Nothing Then
                Dim Kurikosi As Double = 0
                Dim Syunyu As Double = 0
                Dim Shishutu As Double = 0
                For Each ListData As String() In Rows
                    ' The 前月繰越 row is counted only as carry and never as income. Other rows are
                    ' classified by the sign in column 4, and rows with any other sign are
                    ' ignored.
                    If ListData(2) = "前月繰越" Then
                        Kurikosi = Kurikosi + CDbl(ListData(5))
                    ElseIf ListData(4) = "+" Then
                        Syunyu = Syunyu + CDbl(ListData(5))
                    ElseIf ListData(4) = "-" Then
                        Shishutu = Shishutu + CDbl(ListData(5))
                    End If
                Next
                ' Kingaku puts a tab before each amount, so the month label, carry, income,
                ' spending and balance become five columns. For example, carry 1000, income 0 and
                ' spending 350 give a balance of 650円.
                ListBox1.Items.Add(m.ToString + "月" + Kingaku(Kurikosi) + Kingaku(Syunyu) + Kingaku(Shishutu) + Kingaku(Kurikosi + Syunyu - Shishutu))
                SyunyuKei = SyunyuKei + Syunyu
                ShishutuKei = ShishutuKei + Shishutu
            End If
        Next
        ' The extra tab leaves the carry column empty, so the yearly income and spending land
        ' under 収入 and 支出. Months without a file add nothing.
        ListBox1.Items.Add("合計" + vbTab + Kingaku(SyunyuKei) + Kingaku(ShishutuKei))
    End Sub

    'タブで区切った金額の列
    Private Function Kingaku(ByVal Gaku As Double) As String
        ' The format adds thousands separators and the yen sign, so 2000 becomes "2,000円".
        Return vbTab + Gaku.ToString("#,##0円")
    End Function

    'タブ区切りの各列を右詰めで描く（見出しと同じ位置）
    Private Sub Kaku(ByVal g As Graphics, ByVal Gyo As String, ByVal Moji As Font, ByVal Iro As Color, ByVal x As Integer, ByVal y As Integer)
        Dim Migi As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim Retu() As String = Gyo.Split(vbTab)
        For i = 0 To Retu.Length - 1
            ' Column i is a box 120 pixels wide starting at x + 120*i - 60, and its text is
            ' right-aligned. With x = 2, column 0 ends at 62 and column 1 ends at 182.
            g.DrawString(Retu(i), Moji, New SolidBrush(Iro), New RectangleF(x + 120 * i - 60, y, 120, Moji.Height), Migi)
        Next
    End Sub

    Private Sub ListBox1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ListBox1.DrawItem
        e.DrawBackground()
        ' Index is -1 when the list has nothing to draw, so only the background is painted.
        If e.Index >= 0 Then Kaku(e.Graphics, ListBox1.Items(e.Index), e.Font, e.ForeColor, e.Bounds.X, e.Bounds.Y)
    End Sub

    '見出しの列名
    Private Sub Label1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label1.Paint
        ' The heading is drawn along the bottom edge of the label, using the same x offset of 2 as
        ' list rows, so its columns line up with the figures below.
        Kaku(e.Graphics, "月" + vbTab + "前月繰越" + vbTab + "収入" + vbTab + "支出" + vbTab + "残高", Label1.Font, Label1.ForeColor, 2, Label1.Height - Label1.Font.Height - 4)
    End Sub

    '閉じる
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
