''' <summary>
''' Computes conductor tension for span Span at temperature Temp from the record SetDt(Siz). Kosyu
''' (wind) and Otusyu (wind plus 6 mm ice) start from a loaded condition where the stress is the
''' allowable value. Each passes the resulting cubic to f2, which solves it numerically. SetDt, Siz,
''' Span, Temp and Ltmp must be set before either call.
''' </summary>
Friend Module Module1
    Public Structure SetDtTp
        Public Label As String
        Public Gyuryo, Hipari, Anzen, Yang, Boutyou, Gaikei, Teigen, Danmenseki As Single
    End Structure
    Public SetDt() As SetDtTp
    Public N, Kyori, Takasa, Siz As Short
    Public Ltmp(1) As Short
    Public Const Pi As Single = 3.1415927F
    Public Span, Temp As Single
    Public Structure Line
        Public X1, X2, Y1, Y2 As Short
        Public Visible As Boolean
    End Structure
    Public Line_1(1) As Line
    Public Line_2(7) As Line
    Public Line_3(1) As Line
    Public Line_4(7) As Line


    ''' <summary>
    ''' Hei selects the wind pressure and the temperature Ltmp(Hei) at which the allowable stress is
    ''' taken to occur.
    ''' </summary>
    Public Function Kosyu(ByVal Hei As Short) As Single
        Dim W, W2, W3, Ta, Tb, Ey, Su, Kh, Tu, Tg As Single
        'TK          （ton/km *  kgf）→（N/m *  9.8） 鉄塔間の導体自重（N/m）
        'Ey          弾性係数 （kgf/mm2 * 1000)/9.8
        'Tu          許容引張荷重
        'Tf          外力(N)
        Dim TK As Single = SetDt(Siz).Gyuryo * 9.8
        Dim Tf As Single
        ' Wind load per metre is diameter in metres times pressure; a 20 mm conductor with Hei = 1
        ' gets 0.02 × 490 = 9.8 N/m.
        If Hei = 1 Then
            Tf = SetDt(Siz).Gaikei / 1000.0F * 490.0F
        Else
            Tf = SetDt(Siz).Gaikei / 1000.0F * 980.0F * SetDt(Siz).Teigen
        End If
        Tg = Math.Sqrt(TK ^ 2 + Tf ^ 2)
        ' Kh is the ratio of resultant load to own weight; weight and wind of 9.8 N/m each give Kh
        ' ≈ 1.41.
        Kh = Tg / TK
        Ey = SetDt(Siz).Yang * 1000.0F / 9.8
        Tu = SetDt(Siz).Hipari / SetDt(Siz).Anzen * 1000.0F / 9.8
        Su = Tu / SetDt(Siz).Danmenseki
        Dim Wa As Single = SetDt(Siz).Gyuryo / SetDt(Siz).Danmenseki
        ' W, W2 and W3 form the coefficients of K²(K − Tb) = W2, whose root is the stress at Temp
        ' under own weight alone.
        W = Su - (Kh * Wa) ^ 2 * Span ^ 2 * Ey / 24.0# / Su ^ 2
        W2 = Wa ^ 2 * Span ^ 2 * Ey / 24.0#
        W3 = SetDt(Siz).Boutyou / 1000000.0F * (-Ltmp(Hei) + Temp) * Ey
        Tb = W - W3
        Ta = CSng(f2(W2, Tb))
        Kosyu = Ta * SetDt(Siz).Danmenseki
    End Function

    Public Function Otusyu() As Single
        Dim W, W2, W3, Ta, Tb, Ey, Su, Kh, Tu, Tg As Single
        Dim TK As Single = SetDt(Siz).Gyuryo * 9.8
        Dim Tl As Single
        Dim Tf As Single = (SetDt(Siz).Gaikei + 12.0F) / 1000.0F * 490.0F
        ' 6 mm of ice at 0.9 g/cm3 weighs 0.9 × π × 6 × (Gaikei + 6) g/m.
        Tl = 5.4 * Pi * (SetDt(Siz).Gaikei + 6.0F) * 0.001 * 9.8
        Tg = Math.Sqrt((TK + Tl) ^ 2 + Tf ^ 2)
        Kh = Tg / TK
        Ey = SetDt(Siz).Yang * 1000.0F / 9.8
        Tu = SetDt(Siz).Hipari / SetDt(Siz).Anzen * 1000.0F / 9.8
        Su = Tu / SetDt(Siz).Danmenseki
        Dim Wa As Single = SetDt(Siz).Gyuryo / SetDt(Siz).Danmenseki
        W = Su - (Kh * Wa) ^ 2 * Span ^ 2 * Ey / 24.0# / Su ^ 2
        W2 = Wa ^ 2 * Span ^ 2 * Ey / 24.0#
        ' The ice condition always takes its temperature from Ltmp(1).
        W3 = SetDt(Siz).Boutyou / 1000000.0F * (-Ltmp(1) + Temp) * Ey
        Tb = W - W3
        Ta = CSng(f2(W2, Tb))
        Otusyu = Ta * SetDt(Siz).Danmenseki
    End Function

    ''' <summary>
    ''' Finds K with K²(K − K_atE) = M by doubling K from 10 until the left side exceeds M. It then
    ''' steps K by amounts halved each pass until the residual is under 0.001.
    ''' </summary>
    Public Function f2(ByVal M As Single, ByVal K_atE As Single) As Double
        'M K_atE Eは共に既知
        Dim K, K_tatE As Double
        Dim dM As Single
        K = 10.0#
        Do While ((K ^ 2) * (K - K_atE) <= M)  'K^2(K-K∂E)<=M
            K *= 2.0#
        Loop
        dM = K / 2.0#
        Do
            K_tatE = (K ^ 2) * (K - K_atE) - M
            If Math.Abs(K_tatE) < 0.001# Then Exit Do
            If K_tatE > 0# Then K -= dM Else K += dM
            dM /= 2.0F
        Loop While True

        f2 = K
    End Function
End Module
