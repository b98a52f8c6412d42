'月別集計（Form3）と検索（Form5）が読む、表示年の月のデータファイル
Module Tsukigoto

    'Form1.TYear 年 m 月のファイル（Form1 と同じ "Data\yyyy-MM.csv"）の各行をカンマで分けて返す。ファイルが無い月は Nothing
    Function MonthRows(ByVal m As Integer) As String()()
        ' MonthRows switches to the data folder so that the relative "Data\" path resolves. CInt
        ' means TYear must be numeric text. Month 3 gives "Data\<year>-03.csv".
        My.Computer.FileSystem.CurrentDirectory = Form1.dir1
        Dim MonthFile As String = "Data\" + New Date(CInt(Form1.TYear), m, 1).ToString("yyyy-MM") + ".csv"
        If My.Computer.FileSystem.FileExists(MonthFile) = False Then Return Nothing
        Return File.ReadAllLines(MonthFile, System.Text.Encoding.Default).Select(Function(Gyo) Gyo.Split(",")).ToArray()
    End Function

End Module
