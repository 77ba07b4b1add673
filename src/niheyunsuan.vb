' Turns the measured signals of an 8-row by 12-column plate into concentrations by inverting a
' fitted calibration curve, with one Sub per curve form: line, line through the origin, quadratic,
' semi-log, log-log, four-parameter logistic, cubic, piecewise cubic, point-to-point and two logit
' forms. Each Sub walks rows 0–7 and columns 0–11 and skips cells whose Result.info entry is
' Nothing. For the rest it reads the signal from Result.DataGridView4 and writes a number or a
' text marker into Result.nongdu at the same row and column. Result.bangding is called only once
' the whole plate is done. The cubic forms subtract the signal from the constant term, get
' candidate roots from CurveFitter.shengjin and let XSHENGJIN pick one, steered by FindClosestX or
' by a segment's range. Option Strict Off lets Object grid values, Doubles and marker strings mix
' without explicit conversions.
Option Strict Off
Imports System.Math

Module niheyunsuan
    '代入求浓度
    '---------------------------------------------------------------------------------------------------------
    '4PL
    '拟合曲线：y=[(a-d)/(1+(x/c)^b)]+d

    'Linear
    ' 拟合曲线：y=ax+b

    '线性 应用于Log-Linear
    '非线性 应用Logit-Log，Log-Logit，4PL

    '二次方程:y=a*x^2+b*x+c

    Public Sub linecal(ByVal xishu() As Double)
        Dim x As Double
        ' info and nongdu are indexed (row, column), but DataGridView4 takes (column, row) as the
        ' DataGridView indexer does, so hang and lie swap places on every read in this module.
        For hang = 0 To 7 'S1 到 S8的浓度
            For lie = 0 To 11
                If Not IsNothing(Result.info(hang, lie)) Then  '在反算
                    ' xishu(0) acts as the intercept and xishu(1) as the slope, whatever the
                    ' trailing comment's letters say; e.g. xishu = {0.5, 2} and a signal of 4.5
                    ' give (4.5 − 0.5) / 2 = 2.
                    x = (Result.DataGridView4(lie, hang).Value - xishu(0)) / xishu(1)  '反算  y=ax+b  x=(y-b)/a
                    Result.nongdu(hang, lie) = x
                End If
            Next
        Next
        Result.bangding()
    End Sub

    Public Sub dingxing(ByVal xishu(,) As Double)
        Dim x As Double
        For hang = 0 To 7 'S1 到 S8的浓度
            For lie = 0 To 11
                If Not IsNothing(Result.info(hang, lie)) Then  '在反算
                    ' Only element (1, 0) of the 2-D array is read, as the slope of a line through
                    ' the origin; e.g. a slope of 0.5 turns a signal of 3 into 6.
                    x = Result.DataGridView4(lie, hang).Value / xishu(1, 0)  '反算  y=ax   x=y/a
                    Result.nongdu(hang, lie) = x
                End If
            Next
        Next
        Result.bangding()
    End Sub

    Public Sub quadratic(ByVal xishu() As Double, shuz(,) As Double)  '二次方程:y=a*x^2+b*x+c
        Dim b2 As Double
        Dim x1, x2 As Double
        For hang = 0 To 7 'S1 到 S8的浓度
            For lie = 0 To 11
                If Not IsNothing(Result.info(hang, lie)) Then  '在反算
                    ' Coefficients run constant, linear, quadratic, so the curve is xishu(2)·x² +
                    ' xishu(1)·x + xishu(0); subtracting the signal from the constant term makes
                    ' this the discriminant of the equation whose roots are the concentrations.
                    b2 = xishu(1) ^ 2 - 4 * xishu(2) * (xishu(0) - Result.DataGridView4(lie, hang).Value)
                    If b2 < 0 Then
                        ' With no real root the cell gets a text marker instead of a number.
                        Result.nongdu(hang, lie) = "-+0.000"
                        Continue For
                    End If
                    x1 = (-xishu(1) - b2 ^ 0.5) / (2 * xishu(2))
                    x2 = (-xishu(1) + b2 ^ 0.5) / (2 * xishu(2))

                    ' The root nearer the concentration of the standard whose signal is closest to
                    ' this one is kept, with ties going to x1. E.g. coefficients {0, 0, 1} and a
                    ' signal of 4 give x1 = −2 and x2 = 2; with the nearest standard at 3, x2 wins
                    ' and is stored as the text "2.000", whereas x1 would be stored unrounded.
                    If Abs(x1 - FindClosestX(shuz, Result.DataGridView4(lie, hang).Value)) > Abs(x2 - FindClosestX(shuz, Result.DataGridView4(lie, hang).Value)) Then
                        Result.nongdu(hang, lie) = Format(x2, "0.000")
                    Else
                        Result.nongdu(hang, lie) = x1
                    End If
                End If
            Next
        Next
        Result.bangding()
    End Sub


    Public Sub SemiLogCalibrate(ByVal xishu() As Double)
        Dim x As Double
        For hang = 0 To 7 'S1 到 S8的浓度
            For lie = 0 To 11
                If Not IsNothing(Result.info(hang, lie)) Then  '在反算
                    ' E.g. xishu = {1, 2} and a signal of 5 give (5 − 1) / 2 = 2, so x = 10² =
                    ' 100.
                    x = 10 ^ ((Result.DataGridView4(lie, hang).Value - xishu(0)) / xishu(1))  '反算  y=a*lg x+b  x=10 ^((y-b)/a)
                    Result.nongdu(hang, lie) = x
                End If
            Next
        Next
        Result.bangding()
    End Sub

    Public Sub duishu(ByVal xishu() As Double)
        Dim x As Double
        For hang = 0 To 7 'S1 到 S8的浓度
            For lie = 0 To 11
                If Not IsNothing(Result.info(hang, lie)) Then  '在反算
                    ' A zero or negative signal makes Log10 return −∞ or NaN, which flows into the
                    ' result instead of raising; e.g. xishu = {0, 1} and a signal of 1000 give 10³
                    ' = 1000.
                    x = 10 ^ ((Log10(Result.DataGridView4(lie, hang).Value) - xishu(0)) / xishu(1))  '反算  lg y=a*lg x+b  x=10 ^((lg y-b)/a)
                    Result.nongdu(hang, lie) = x
                End If
            Next
        Next
        Result.bangding()
    End Sub

    Public Sub sican(ByVal xishu() As Double)
        ' xishu(0) is only displayed, as the correlation coefficient; indices 1 to 4 hold A, D, C
        ' and B of y = (A − D)/(1 + (x/C)^B) + D, which is inverted below as x = C·((A − y)/(y −
        ' D))^(1/B).
        Result.Label2.Text = "相关系数： " & xishu(0)
        Dim x As Double
        For hang = 0 To 7 'S1 到 S8的浓度
            For lie = 0 To 11
                If Not IsNothing(Result.info(hang, lie)) Then  '在反算
                    ' The branch follows which asymptote is larger, and signals outside the span
                    ' between them get +/− text markers, so the base of the power stays
                    ' non-negative. When A > D a signal equal to A is still computed (base 0),
                    ' while in the other branch it is marked.
                    If xishu(1) > xishu(2) Then

                        If Result.DataGridView4(lie, hang).Value <= xishu(2) Then    '筛选
                            Result.nongdu(hang, lie) = "-0.000"
                        ElseIf Result.DataGridView4(lie, hang).Value > xishu(1) Then
                            Result.nongdu(hang, lie) = "+0.000"
                        Else
                            ' E.g. A = 2, D = 0, C = 10, B = 1 and a signal of 1 give ((2 − 1)/(1
                            ' − 0))^1 · 10 = 10.
                            x = (((xishu(1) - Result.DataGridView4(lie, hang).Value) / (Result.DataGridView4(lie, hang).Value - xishu(2))) ^ (1 / xishu(4))) * xishu(3)
                            Result.nongdu(hang, lie) = x
                        End If
                    Else

                        If Result.DataGridView4(lie, hang).Value >= xishu(2) Then    '筛选
                            Result.nongdu(hang, lie) = "+0.000"
                        ElseIf Result.DataGridView4(lie, hang).Value <= xishu(1) Then
                            Result.nongdu(hang, lie) = "-0.000"
                        Else
                            x = (((xishu(1) - Result.DataGridView4(lie, hang).Value) / (Result.DataGridView4(lie, hang).Value - xishu(2))) ^ (1 / xishu(4))) * xishu(3)
                            Result.nongdu(hang, lie) = x
                        End If
                    End If

                End If
            Next
        Next
        Result.bangding()

    End Sub

    Public Sub sanci(ByVal xishu() As Double, shuz(,) As Double)
        Dim x As Double
        Dim qiuzhengshu As Double
        Dim zhuangtai As Boolean
        For hang = 0 To 7 'S1 到 S8的浓度
            For lie = 0 To 11
                If Not IsNothing(Result.info(hang, lie)) Then  '在反算
                    ' Arrays are references, so even passed ByVal these elements are the caller's;
                    ' the signal is subtracted here to form p(x) − y = 0 for shengjin and added
                    ' back after the result is stored, so the next cell starts from the original
                    ' curve.
                    xishu(0) = xishu(0) - Result.DataGridView4(lie, hang).Value        '幂不能为负数 所有的y值-平均y，再去求正数开N次方
                    ' A constant term of exactly zero makes 0 a true root, so XSHENGJIN is told
                    ' not to skip zero entries.
                    If xishu(0) = 0 Then                                               ' 例：计算 y=0.27  a1 y=0.28  a2 y=0.256 平均y=0.2686667  y不带入方程   a-0.2686667=-0.0086667  a2 -0.2686667=0.0113333 a3-0.2686667=-0.0126667  一个负数，一个 0，一次正数是 a2 = 0.0113333 ， 负数有-0.0086667 和 -0.0126667
                        zhuangtai = False
                    Else
                        zhuangtai = True
                    End If
                    ' The concentration of the standard whose signal is nearest the sample's is
                    ' the target that the root choice steers toward.
                    qiuzhengshu = FindClosestX(shuz, Result.DataGridView4(lie, hang).Value)
                    x = XSHENGJIN(CurveFitter.shengjin(xishu), qiuzhengshu, zhuangtai)
                    Result.nongdu(hang, lie) = x
                    xishu(0) = xishu(0) + Result.DataGridView4(lie, hang).Value
                End If

            Next
        Next
        Result.bangding()
    End Sub


    ''' <summary>
    ''' Returns one of XISHU(0..2) as the concentration, steering toward n. xmin(0) and xmin(2) are
    ''' used as values and xmin(1) and xmin(3) as indices; when those two indices are distinct among
    ''' 0, 1, 2, then 3 − xmin(1) − xmin(3) is the remaining index, since 0 + 1 + 2 = 3.
    ''' </summary>
    Public Function XSHENGJIN(ByVal XISHU() As Double, ByVal n As Double, ByVal z As Boolean) As Object
        Dim zh As Double
        Dim xmin() As Double = CurveFitter.maxmin(XISHU)
        Dim bs As Byte = 0
        Dim s As Integer
        If z = True Then
            ' With z set, entries equal to zero are passed over, because 0 cannot be a root when
            ' the constant term is non-zero. Each zero at index s adds s² + 1 (1, 2 or 5), so
            ' every set of zeros gives its own bs: 1 {0}, 2 {1}, 3 {0,1}, 5 {2}, 6 {0,2}, 7 {1,2},
            ' 8 all.
            For s = 0 To 2
                If XISHU(s) = 0 Then
                    bs = bs + (s ^ 2) + 1
                End If
            Next

            If bs = 0 Then
                If Abs(xmin(2) - n) < Abs(XISHU(3 - xmin(1) - xmin(3)) - n) Then
                    zh = xmin(2)
                ElseIf Abs(xmin(0) - n) < Abs(XISHU(3 - xmin(1) - xmin(3)) - n) Then
                    zh = xmin(0)
                Else
                    zh = XISHU(3 - xmin(1) - xmin(3))
                End If
            ElseIf bs = 1 Then
                ' One zero entry leaves two candidates; the one nearer n wins, and a tie keeps the
                ' lower index.
                If Abs(XISHU(1) - n) > Abs(XISHU(2) - n) Then
                    zh = XISHU(2)
                Else
                    zh = XISHU(1)
                End If
            ElseIf bs = 2 Then
                If Abs(XISHU(0) - n) > Abs(XISHU(2) - n) Then
                    zh = XISHU(2)
                Else
                    zh = XISHU(0)
                End If
            ElseIf bs = 3 Then
                ' Two zero entries leave just the one non-zero entry.
                zh = XISHU(2)
            ElseIf bs = 5 Then
                If Abs(XISHU(0) - n) > Abs(XISHU(1) - n) Then
                    zh = XISHU(1)
                Else
                    zh = XISHU(0)
                End If
            ElseIf bs = 6 Then                                '3个中2个;0
                zh = XISHU(1)
            ElseIf bs = 7 Then                                '3个中2个 0;0
                zh = XISHU(0)
            End If
        Else
            ' xmin(2) is returned whenever it is nearer n than the middle entry, before xmin(0) is
            ' even considered. E.g. xmin(0) = 9, xmin(2) = 1, middle 4, n = 5: |1 − 5| = 4 is not
            ' below |4 − 5| = 1, nor is |9 − 5| = 4, so 4 is returned.
            If Abs(xmin(2) - n) < Abs(XISHU(3 - xmin(1) - xmin(3)) - n) Then
                zh = xmin(2)
            ElseIf Abs(xmin(0) - n) < Abs(XISHU(3 - xmin(1) - xmin(3)) - n) Then
                zh = xmin(0)
            Else
                zh = XISHU(3 - xmin(1) - xmin(3))
            End If
        End If
        ' When all three entries are zero (bs = 8), no branch sets zh, so 0 is returned.
        Return zh
    End Function

    Public Function FindClosestX(ByVal shuz(,) As Double, ByVal s As Double) As Object
        ' Row 1 of shuz is compared with s and row 0 of the winning column is returned. Only a
        ' strictly smaller distance replaces the best, so ties keep the earliest column, and an
        ' array with no columns fails on this first read.
        Dim zz As Double = Abs(shuz(1, 0) - s)
        Dim idx As Integer = 0
        For i As Integer = 1 To shuz.GetLength(1) - 1
            If zz > Abs(shuz(1, i) - s) Then
                zz = Abs(shuz(1, i) - s)
                idx = i
            End If
        Next
        Return shuz(0, idx)
    End Function

    Public Sub InterpolateSegments(ByVal xishu(,) As Double, ByVal stdd(,) As Double)
        Dim x As Double
        Dim max As Double
        Dim min As Double
        Dim aa(3) As Double
        Dim xishu1() As Double
        Dim panduan As Boolean = False
        Dim zhuangtai As Boolean
        For hang = 0 To 7 'S1 到 S8的浓度
            For lie = 0 To 11
                If Not IsNothing(Result.info(hang, lie)) Then  '在反算
                    panduan = False
                    ' stdd holds one standard per column, with row 0 compared with roots and row 1
                    ' with signals; xishu column N − 1 holds the cubic for the span between
                    ' standards N − 1 and N. If a span brackets the signal but none of its roots
                    ' lands in its range, the search goes on to later spans.
                    For N = 1 To stdd.GetLength(1) - 1   '三次方程 BIG SMALL
                        If stdd(1, N) >= stdd(1, N - 1) Then
                            max = stdd(1, N)
                            min = stdd(1, N - 1)
                        Else
                            max = stdd(1, N - 1)
                            min = stdd(1, N)
                        End If
                        If Result.DataGridView4(lie, hang).Value >= min And Result.DataGridView4(lie, hang).Value <= max Then
                            For i = 0 To 3
                                ' Reversing into aa puts xishu(3, …) at aa(0), the entry treated
                                ' as the constant term when the signal is subtracted next.
                                aa(i) = xishu(3 - i, N - 1)
                            Next
                            aa(0) = aa(0) - Result.DataGridView4(lie, hang).Value
                            xishu1 = CurveFitter.shengjin(aa)
                            For I = 0 To 2
                                ' A root is kept when, rounded to the four decimals the tables
                                ' show, it lies within this segment's concentration range. Only
                                ' the inner loop exits here; panduan then ends the segment loop.
                                If Format(xishu1(I), "0.0000") >= stdd(0, N - 1) And Format(xishu1(I), "0.0000") <= stdd(0, N) Then
                                    x = xishu1(I)  '遍历选择符合数
                                    panduan = True
                                    Exit For         '退出多个循环
                                End If
                            Next

                        End If
                        If panduan Then
                            Exit For
                        End If
                    Next
                    ' When no span yields a root, the first span's cubic is used if the signal is
                    ' nearer the first standard's signal, otherwise the last span's (column count
                    ' − 2) on ties too, steered toward that end's concentration; this needs at
                    ' least two standards.
                    If Not panduan Then       '未找到三次方程（超出范围）用首段或末段三次方程计算
                        If Abs(Result.DataGridView4(lie, hang).Value - stdd(1, 0)) < Abs(Result.DataGridView4(lie, hang).Value - stdd(1, stdd.GetLength(1) - 1)) Then
                            For i = 0 To 3
                                aa(i) = xishu(3 - i, 0)  '用开始的一组y值求三次方程
                            Next
                            aa(0) = aa(0) - Result.DataGridView4(lie, hang).Value
                            If aa(0) = 0 Then
                                zhuangtai = False
                            Else
                                zhuangtai = True
                            End If
                            x = XSHENGJIN(CurveFitter.shengjin(aa), stdd(0, 0), zhuangtai)
                        Else
                            For i = 0 To 3
                                aa(i) = xishu(3 - i, stdd.GetLength(1) - 2)
                            Next
                            aa(0) = aa(0) - Result.DataGridView4(lie, hang).Value
                            If aa(0) = 0 Then
                                zhuangtai = False
                            Else
                                zhuangtai = True
                            End If
                            x = XSHENGJIN(CurveFitter.shengjin(aa), stdd(0, stdd.GetLength(1) - 1), zhuangtai)
                        End If
                    End If

                    Result.nongdu(hang, lie) = x
                End If
            Next
        Next
        Result.bangding()
    End Sub

    Public Sub InterpolatePointToPoint(ByVal stdd(,) As Double)
        Dim x As Double
        Dim max As Double
        Dim min As Double
        Dim xishu() As Double = {0, 0, 0, 0}
        Dim xishu1() As Double
        Dim panduan As Boolean = False
        For hang = 0 To 7 'S1 到 S8的浓度
            For lie = 0 To 11
                If Not IsNothing(Result.info(hang, lie)) Then  '在反算
                    panduan = False
                    ' The first adjacent pair whose signals bracket the sample is used, so a
                    ' signal equal to a shared standard takes the earlier pair.
                    For N = 1 To stdd.GetLength(1) - 1   '线段 直线方程
                        If stdd(1, N) >= stdd(1, N - 1) Then
                            max = stdd(1, N)
                            min = stdd(1, N - 1)
                        Else
                            max = stdd(1, N - 1)
                            min = stdd(1, N)
                        End If
                        If Result.DataGridView4(lie, hang).Value >= min And Result.DataGridView4(lie, hang).Value <= max Then   '遍历寻找每个RLU所处的范围选择直线方程计算
                            ' E.g. standards (0, 100) and (10, 600) with a signal of 350 give (350
                            ' − 100)·(10 − 0)/(600 − 100) + 0 = 5.
                            x = ((Result.DataGridView4(lie, hang).Value - stdd(1, N - 1)) * (stdd(0, N) - stdd(0, N - 1)) / (stdd(1, N) - stdd(1, N - 1))) + stdd(0, N - 1)
                            panduan = True
                            Exit For
                        End If
                    Next
                    If Not panduan Then       '未找到直线方程（超出范围）用一次方程计算
                        xishu1 = CurveFitter.duoyuanfangchengzu(stdd, 2)
                        ' Outside every pair only the sign of element 1 of the duoyuanfangchengzu
                        ' result matters: when it is non-negative, a signal below the first
                        ' standard's extends the first segment and anything else the last; a
                        ' negative sign swaps the two ends.
                        If xishu1(1) >= 0 Then             '斜率大于0 用开始的直接求
                            If Result.DataGridView4(lie, hang).Value < stdd(1, 0) Then
                                x = ((Result.DataGridView4(lie, hang).Value - stdd(1, 0)) * (stdd(0, 1) - stdd(0, 0)) / (stdd(1, 1) - stdd(1, 0))) + stdd(0, 0)
                            Else
                                x = ((Result.DataGridView4(lie, hang).Value - stdd(1, stdd.GetLength(1) - 2)) * (stdd(0, stdd.GetLength(1) - 1) - stdd(0, stdd.GetLength(1) - 2)) / (stdd(1, stdd.GetLength(1) - 1) - stdd(1, stdd.GetLength(1) - 2))) + stdd(0, stdd.GetLength(1) - 2)
                            End If
                        Else
                            If Result.DataGridView4(lie, hang).Value < stdd(1, 0) Then
                                x = ((Result.DataGridView4(lie, hang).Value - stdd(1, stdd.GetLength(1) - 2)) * (stdd(0, stdd.GetLength(1) - 1) - stdd(0, stdd.GetLength(1) - 2)) / (stdd(1, stdd.GetLength(1) - 1) - stdd(1, stdd.GetLength(1) - 2))) + stdd(0, stdd.GetLength(1) - 2)
                            Else
                                x = ((Result.DataGridView4(lie, hang).Value - stdd(1, 0)) * (stdd(0, 1) - stdd(0, 0)) / (stdd(1, 1) - stdd(1, 0))) + stdd(0, 0)
                            End If
                        End If
                    End If
                    Result.nongdu(hang, lie) = x
                End If
            Next
        Next
        Result.bangding()
    End Sub

    Public Sub logitlog(ByVal xishu() As Double, blk As Double)
        Dim x As String
        Dim y As Double
        For hang = 0 To 7 'S1 到 S8的浓度
            For lie = 0 To 11
                If Not IsNothing(Result.info(hang, lie)) Then  '在反算
                    y = Result.DataGridView4(lie, hang).Value
                    ' At or above blk, y/(blk - y) is infinite or negative and has no logarithm,
                    ' so a marker is stored.
                    If y >= blk Then
                        x = "+-0.000"
                    Else
                        ' The natural log of y/(blk − y) is taken and the fit undone with base 10;
                        ' e.g. blk = 2, y = 1 and xishu = {−2, 1} give ln 1 = 0, so x = 10² = 100.
                        ' Because x is a String, the number is stored as text.
                        x = 10 ^ ((Log(y / (blk - y)) - xishu(0)) / xishu(1))
                    End If
                    Result.nongdu(hang, lie) = x
                End If
            Next
        Next
        Result.bangding()
    End Sub

    Public Sub loglogit(ByVal xishu() As Double, blk As Double)
        Dim x As String
        Dim y As Double
        For hang = 0 To 7 'S1 到 S8的浓度
            For lie = 0 To 11
                If Not IsNothing(Result.info(hang, lie)) Then  '在反算
                    y = Result.DataGridView4(lie, hang).Value
                    If y >= blk Then
                        x = "+-0.000"
                    Else
                        ' Same as logitlog with the bases swapped: a base-10 log of the ratio,
                        ' undone with e. E.g. blk = 2, y = 1 and xishu = {−1, 1} give x = e¹ ≈
                        ' 2.718, and signals at or above blk get the same marker.
                        x = Exp((Log10(y / (blk - y)) - xishu(0)) / xishu(1))
                    End If
                    Result.nongdu(hang, lie) = x
                End If
            Next
        Next
        Result.bangding()
    End Sub
End Module
