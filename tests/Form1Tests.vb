Public Class Form1Tests

    ' Shows Form1, chooses conductor Index, fills the four boxes and clicks the button.
    Private Function Calc(ByVal Index As Integer, ByVal ParamArray Boxes() As String) As String
        Using F As New Form1
            F.Show()
            F.ComboBox1.SelectedIndex = Index
            F.TextBox1.Text = Boxes(0) : F.TextBox2.Text = Boxes(1)
            F.TextBox3.Text = Boxes(2) : F.TextBox4.Text = Boxes(3)
            F.Button1.PerformClick()
            Return F.Label5.Text
        End Using
    End Function

    <Fact>
    Public Sub ListsEveryConductorOfTheDataFile()
        Dim Rows() As String = IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SetDt.txt"))
        Using F As New Form1
            F.Show()
            Assert.Equal(Rows.Select(Function(R) R.Split(","c)(0)), F.ComboBox1.Items.Cast(Of String)())
        End Using
    End Sub

    ' ACSR 95, span 250 m at 30 ℃, reference -5 ℃ and 10 ℃; worked out by bisection of the state equation in doubles.
    <Fact>
    Public Sub ShowsTheThreeTensions()
        Assert.Equal("甲種 402.3 kgf" & vbCrLf & "丙種 796.2 kgf" & vbCrLf & "乙種 406.2 kgf", Calc(2, "250", "30", "-5", "10"))
    End Sub

    ' Empty boxes read as 0: no span and no temperature change leave the allowed tension 11.45 / 2.5 kN = 467.3 kgf.
    <Fact>
    Public Sub EmptyBoxesReadAsZero()
        Assert.Equal("甲種 467.3 kgf" & vbCrLf & "丙種 467.3 kgf" & vbCrLf & "乙種 467.3 kgf", Calc(0, "", "", "", ""))
    End Sub

    <Theory>
    <InlineData(100.0F, 0.0F)>
    <InlineData(10000.0F, 5.0F)>
    Public Sub F2SolvesTheCubic(ByVal M As Single, ByVal K_atE As Single)
        Dim K As Double = f2(M, K_atE)
        Assert.InRange(K ^ 2 * (K - K_atE) - M, -0.001, 0.001)
    End Sub

    <Fact>
    Public Sub TeigenWeighsOnTypeAOnly()
        SetDt = {New SetDtTp With {.Gyuryo = 0.234, .Hipari = 20.6, .Anzen = 2.5, .Yang = 79.4, .Boutyou = 19.1, .Gaikei = 10.5, .Teigen = 1, .Danmenseki = 67.35}}
        Siz = 0 : Span = 200 : Temp = 0 : Ltmp(0) = 0 : Ltmp(1) = 0
        Dim A As Single = Kosyu(0), C As Single = Kosyu(1)
        SetDt(0).Teigen = 0.5
        Assert.NotEqual(A, Kosyu(0))
        Assert.Equal(C, Kosyu(1))
    End Sub
End Class
