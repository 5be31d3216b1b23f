''' <summary>
''' Loads conductor rows from SetDt.txt into the shared SetDt array and the combo box; each click
''' then copies the chosen index and four box values into shared fields and shows three computed
''' tensions in kgf.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        '電線データ（SetDtTp の順にカンマ区切り、1行1電線）を読み込む
        Dim Rows() As String = IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SetDt.txt"))
        N = Rows.Length
        ReDim SetDt(N - 1)
        For I As Integer = 0 To N - 1
            Dim F() As String = Rows(I).Split(","c)
            With SetDt(I)
                ' Each row needs at least nine fields, and Val reads an empty or unparsable field
                ' as 0.
                .Label = F(0) : .Gyuryo = Val(F(1)) : .Hipari = Val(F(2)) : .Anzen = Val(F(3)) : .Yang = Val(F(4))
                .Boutyou = Val(F(5)) : .Gaikei = Val(F(6)) : .Teigen = Val(F(7)) : .Danmenseki = Val(F(8))
            End With
            ComboBox1.Items.Add(SetDt(I).Label)
        Next
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' Items were added in SetDt order, so this index picks the same row.
        Siz = ComboBox1.SelectedIndex
        Span = Val(TextBox1.Text)
        Temp = Val(TextBox2.Text)
        Ltmp(0) = Val(TextBox3.Text)
        Ltmp(1) = Val(TextBox4.Text)
        ' These calls read the fields set just above, so those assignments must come first.
        Label5.Text = "甲種 " & Format(Kosyu(0), "0.0") & " kgf" & vbCrLf & _
            "丙種 " & Format(Kosyu(1), "0.0") & " kgf" & vbCrLf & _
            "乙種 " & Format(Otusyu(), "0.0") & " kgf"
    End Sub
End Class
