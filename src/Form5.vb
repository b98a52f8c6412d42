''' <summary>
''' Searches every month file of Form1.TYear for rows whose 費目, 内訳 or 備考 contains the typed or
''' picked text, and lists them with a total. The combo box is filled with Form1's 費目 list when the
''' form loads, but free text works as well.
''' </summary>
Public Class Form5

    'ローディング　費目リストを Form1 から
    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Form1.TYear + "年の検索"
        ComboBox3.Items.Clear()
        ' Form1's list is read from index 1 to HimokuSu, so index 0 is not used.
        For i = 1 To Form1.HimokuSu
            ComboBox3.Items.Add(Form1.HimokuKomoku(i))
        Next
    End Sub

    '検索　表示年の各月のデータファイルから、費目・内訳・備考に語句を含む行（前月繰越を除く）
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Goku As String = ComboBox3.Text.Trim
        If Goku = "" Then
            MessageBox.Show("費目を選ぶか" & vbCr & "語句を入れて下さい", "  ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        DataGridView1.Rows.Clear()
        Dim Goukei As Integer = 0
        For m = 1 To 12
            Dim Rows As String()() = MonthRows(m)
            If Rows IsNot Nothing Then
                For Each ListData As String() In Rows
                    ' Contains does a substring match, so "本屋" finds the 備考 "本屋へ".
                    If ListData(2) <> "前月繰越" And (ListData(2).Contains(Goku) Or ListData(3).Contains(Goku) Or ListData(6).Contains(Goku)) Then
                        DataGridView1.Rows.Add(m, ListData(0), ListData(1), ListData(2), ListData(3), CInt(ListData(5)), ListData(6))
                        ' The amounts are added as stored, whatever their sign column says.
                        Goukei = Goukei + CInt(ListData(5))
                    End If
                Next
            End If
        Next
        ' The total goes in the amount column of a last row that has no month.
        DataGridView1.Rows.Add("", "", "", "合計", "", Goukei, "")
    End Sub

    '閉じる
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
