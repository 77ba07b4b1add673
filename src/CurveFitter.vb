''' <summary>
''' Fits curves to sampled points: a four-parameter logistic model, natural cubic splines and
''' least-squares polynomials, plus the real roots of a cubic. The logistic fit in sicanshu starts
''' from EstimateInitialParameters, which turns the model into a straight line with logarithms and
''' fits it through Iapcir. It then repeats scanshuxh, whose Gauss-Newton step is tried at several
''' sizes and scored with ComputeRSquared. santy and duoyuanfangchengzu build augmented matrices for
''' fangchengzu, which needs a square array whose last column holds the right-hand sides and whose
''' last row is free for row swaps.
''' </summary>
Module CurveFitter

    ''' <summary>
    ''' Least-squares polynomial with m coefficients, built from orthogonal polynomials in the
    ''' centred variable u = X - r, where r is the mean of X. m is capped at the point count and at
    ''' 20, the size of the work arrays. Returns coef of length k+1: entries 0 to m-1 are
    ''' coefficients of ascending powers of u, and the rest are zero. Example: X={1,2,3}, Y={2,4,6},
    ''' m=2 gives r=2, coef(0)=4 and coef(1)=2, so the fit is 4+2(X-2)=2X.
    ''' </summary>
    Public Function Iapcir(ByVal X() As Double, ByVal Y() As Double, ByVal m As Integer)
        Dim j%, k%, n#, d#, l#, s#, h#, g#, i%, coef#(), r#, result#()
        Dim v%, w%
        Dim dta(19) As Double
        Dim rr(19) As Double
        Dim t(19) As Double
        Dim jljg(2) As Double
        jljg(0) = 0
        jljg(1) = 0
        jljg(2) = 0
        result = jljg
        k = X.Length
        ReDim coef(k)
        For i = 0 To m - 1
            coef(i) = 0
        Next
        If m > k Then m = k
        If m > 20 Then m = 20
        r = 0
        For i = 0 To k - 1
            r = r + X(i) / k
        Next i
        t(0) = 1
        s = k
        h = 0
        g = 0
        For i = 0 To k - 1
            h = h + (X(i) - r)
            g = g + Y(i)
        Next i
        g = g / s
        h = h / s
        coef(0) = g * t(0)
        If m > 1 Then
            rr(1) = 1
            rr(0) = -1 * h
            l = 0
            g = 0
            d = 0
            For i = 0 To k - 1
                n = X(i) - r - h
                l = l + n * n
                g = g + Y(i) * n
                d = d + (X(i) - r) * n * n
            Next i
            ' g projects Y on the current orthogonal polynomial P as sum Y·P divided by sum P². h
            ' and n become the recurrence constants for the next polynomial, and s keeps sum P²
            ' for the next ratio.
            g = g / l
            h = d / l
            n = l / s
            s = l
            coef(1) = g * rr(1)
            coef(0) = g * rr(0) + coef(0)
        End If

        ' Each pass builds P_j = (u - h)·P_{j-1} - n·P_{j-2} in dta. rr holds P_{j-1} and t holds
        ' P_{j-2}, both as coefficients in powers of u.
        For j = 2 To m - 1
            dta(j) = rr(j - 1)
            dta(j - 1) = -1 * h * rr(j - 1) + rr(j - 2)
            If j >= 3 Then
                For v = j - 2 To 1 Step -1
                    dta(v) = -1 * h * rr(v) + rr(v - 1) - n * t(v)
                Next v
            End If
            dta(0) = -1 * h * rr(0) - n * t(0)
            l = 0
            g = 0
            d = 0
            For i = 0 To k - 1
                n = dta(j)
                For w = j - 1 To 0 Step -1
                    n = n * (X(i) - r) + dta(w)
                Next w
                l = l + n * n
                g = g + Y(i) * n
                d = d + (X(i) - r) * n * n
            Next i
            g = g / l
            h = d / l
            n = l / s
            s = l
            coef(j) = g * dta(j)
            rr(j) = dta(j)
            ' Adds g·P_j into the result, then shifts the polynomials back one step so rr and t
            ' are ready for the next j.
            For w = j - 1 To 0 Step -1
                coef(w) = g * dta(w) + coef(w)
                t(w) = rr(w)
                rr(w) = dta(w)
            Next w
        Next
        result(0) = 0
        result(1) = 0
        result(2) = 0

        For j = 0 To k - 1
            n = coef(m - 1)
            For v = m - 2 To 0 Step -1
                n = coef(v) + n * (X(j) - r)
            Next v
            h = n - Y(j)
            If Math.Abs(h) > result(2) Then result(2) = Math.Abs(h)
            result(0) = result(0) + h * h
            result(1) = result(1) + Math.Abs(h)
        Next
        Return coef
    End Function
    ''' <summary>
    ''' Natural cubic spline through XY, with x in row 0, y in row 1 and knots in column order.
    ''' Segment i owns columns 4i to 4i+3, ordered x³, x², x, 1. Rows 2i and 2i+1 make it pass
    ''' through knots i and i+1; rows 2e+2i-2 and 2e+2i-1 match the first and second derivatives of
    ''' segments i-1 and i at knot i. Example: 3 knots give e=2 and a 9x9 array, with rows 0–3 for
    ''' interpolation, 4–5 for continuity, 6–7 for end conditions, row 8 spare and column 8 the
    ''' right-hand side.
    ''' </summary>
    Public Function santy(ByVal XY(,) As Double)
        On Error Resume Next
        Dim i%, e%, a#(), j%, s%, w#, b#(,) '三次样条函数
        Dim wfcz%, c#(,)
        e = XY.GetLength(1) - 1
        ReDim b(4 * e, 4 * e)
        For j = 0 To (4 * e)
            For s = 0 To (4 * e)
                b(j, s) = 0
            Next s
        Next j
        For i = 0 To e - 1
            For s = 1 To 4
                b(2 * i, 4 * i + s - 1) = XY(0, i) ^ (4 - s)
                b(2 * i + 1, 4 * i + s - 1) = XY(0, i + 1) ^ (4 - s)
                b(2 * i, 4 * e) = XY(1, i)
                b(2 * i + 1, 4 * e) = XY(1, i + 1)
                If i <> 0 And s < 4 Then
                    b(2 * e + 2 * i - 1 - 1, 4 * i + s - 1 - 4) = (4 - s) * XY(0, i) ^ (4 - s - 1)
                    b(2 * e + 2 * i - 1 - 1, 4 * i + s - 1) = -(4 - s) * XY(0, i) ^ (4 - s - 1)
                    If s < 3 Then
                        b(2 * e + 2 * i - 1, 4 * i + s - 1 - 4) = (4 - s) * (4 - s - 1) * XY(0, i) ^ (4 - s - 2)
                        b(2 * e + 2 * i - 1, 4 * i + s - 1) = -(4 - s) * (4 - s - 1) * XY(0, i) ^ (4 - s - 2)
                    End If
                End If
            Next s
        Next i
        ' The last two rows set the second derivative to zero at both end knots, which gives a
        ' natural spline. Only the x³ and x² columns have a second derivative.
        For s = 0 To 1
            b(4 * e - 2, s) = (3 - s) * (3 - s - 1) * XY(0, 0) ^ (1 - s)
            b(4 * e - 1, 4 * e - 4 + s) = (3 - s) * (3 - s - 1) * XY(0, e) ^ (1 - s)
        Next s
        b(4 * e - 2, 4 * e) = 0
        b(4 * e - 1, 4 * e) = 0
        a = fangchengzu(b)
        wfcz = a.Length
        ' fangchengzu returns 4e+1 values, so wfcz/4 - 1 is e - 0.75. Both the conversion to
        ' Integer and the Double loop bound stop at e-1, giving one column per segment. Example:
        ' e=3 gives 2.25, so columns 0 to 2.
        ReDim c(3, wfcz / 4 - 1)
        For w = 0 To wfcz / 4 - 1
            For j = 0 To 3
                c(j, w) = a(4 * w + j)
            Next j
        Next w
        Return c
    End Function

    ''' <summary>
    ''' Gaussian elimination on a (k1+1)x(k1+1) array. Rows 0 to k1-1 hold k1 equations with their
    ''' right-hand sides in column k1, and row k1 is overwritten as swap space. The caller's array
    ''' is changed in place. Returns k1+1 values, of which the first k1 are the solution.
    ''' </summary>
    Public Function fangchengzu(ByVal fcz(,) As Double) '解标准方程组
        Dim a#(), k1%, k%, p#, n%, s%, h#, t%
        k1 = Math.Pow(fcz.Length, 0.5) - 1
        For k = 0 To k1 - 1
            p = fcz(k, k)
            ' On a zero pivot, the first lower row with a nonzero entry in this column is swapped
            ' in, and k steps back so the same column is retried. If no such row exists, the
            ' column is passed over.
            If fcz(k, k) = 0 Then
                For s = k + 1 To k1 - 1
                    If fcz(s, k) <> 0 Then
                        For n = 0 To k1
                            fcz(k1, n) = fcz(k, n)
                            fcz(k, n) = fcz(s, n)
                            fcz(s, n) = fcz(k1, n)
                        Next n
                        k = k - 1
                        Exit For
                    End If
                Next s
            Else
                For s = 0 To k1
                    fcz(k, s) = fcz(k, s) / p
                Next s
                ' Each lower row becomes row k minus itself divided by its column-k entry. This
                ' clears column k (1 - 1 = 0) and still leaves an equation valid for the system.
                For s = k + 1 To k1 - 1
                    h = fcz(s, k)
                    If fcz(s, k) <> 0 Then
                        For n = k To k1
                            fcz(s, n) = fcz(s, n) / h
                            fcz(s, n) = fcz(k, n) - fcz(s, n)
                        Next n
                    End If
                Next s
            End If
        Next k
        ' Back substitution. After normalising, every diagonal entry is 1, and h includes the
        ' diagonal entry times the row's own right-hand side. So 2·rhs - h is rhs minus the terms
        ' of the unknowns already solved below, and that value replaces column k1.
        For s = k1 - 1 To 0 Step -1
            h = 0
            For n = s To k1 - 1
                h = h + fcz(s, n) * fcz(n, k1)
            Next n
            fcz(s, k1) = 2 * fcz(s, k1) - h
        Next s
        ReDim a(k1)
        For t = 0 To k1 - 1
            a(t) = fcz(t, k1)
        Next t
        fcz = Nothing
        fangchengzu = a
    End Function
    ''' <summary>
    ''' Real roots of x(3)·z³ + x(2)·z² + x(1)·z + x(0) with x(3) nonzero, found from the quantities
    ''' k, c and t and the discriminant dlt. The result always has three slots, and any slot a case
    ''' does not fill stays 0.
    ''' </summary>
    Public Function shengjin(ByVal x#()) As Double()
        Dim jl#(), k#, c#
        k = x(2) ^ 2 - 3 * x(3) * x(1)
        c = x(1) * x(2) - 9 * x(0) * x(3)
        Dim t#, dlt#
        t = x(1) ^ 2 - 3 * x(2) * x(0)
        dlt = c ^ 2 - 4 * k * t
        Dim Y1#, Y2#, TK#, th#
        Y1 = k * x(2) + 3 * x(3) * (-c + dlt ^ 0.5) / 2
        Y2 = k * x(2) + 3 * x(3) * (-c - dlt ^ 0.5) / 2
        ReDim jl(2)
        ' k and c both zero means a triple root at -x(2)/(3·x(3)).
        If k = 0 And c = 0 Then
            jl(0) = -x(2) / (3 * x(3))
        Else
            If dlt > 0 Then
                ' One real root, formed from the cube roots of Y1 and Y2. Raising a negative
                ' number to 1/3 gives NaN, so each branch takes the cube root of the absolute
                ' value and sets the sign by hand.
                If Y1 >= 0 And Y2 >= 0 Then
                    jl(0) = (-x(2) - Y1 ^ (1 / 3) - Y2 ^ (1 / 3)) / (3 * x(3))
                ElseIf Y1 < 0 And Y2 > 0 Then
                    jl(0) = (-x(2) + (-Y1) ^ (1 / 3) - Y2 ^ (1 / 3)) / (3 * x(3))
                ElseIf Y1 > 0 And Y2 < 0 Then
                    jl(0) = (-x(2) - Y1 ^ (1 / 3) + (-Y2) ^ (1 / 3)) / (3 * x(3))
                Else
                    jl(0) = (-x(2) + (-Y1) ^ (1 / 3) + (-Y2) ^ (1 / 3)) / (3 * x(3))
                End If
            ElseIf dlt = 0 Then
                jl(0) = (-x(2) / x(3)) + c / k
                jl(1) = -0.5 * c / k
            ElseIf dlt < 0 Then
                th = 0.5 * (2 * k * x(2) - 3 * x(3) * c) / (k ^ 1.5)
                TK = Math.Acos(th)
                jl(0) = (-x(2) - 2 * k ^ 0.5 * Math.Cos(TK / 3)) / (3 * x(3))
                jl(1) = (-x(2) + k ^ 0.5 * (Math.Cos(TK / 3) + 3 ^ 0.5 * Math.Sin(TK / 3))) / (3 * x(3))
                jl(2) = (-x(2) + k ^ 0.5 * (Math.Cos(TK / 3) - 3 ^ 0.5 * Math.Sin(TK / 3))) / (3 * x(3))
            End If
        End If
        shengjin = jl
    End Function
    ''' <summary>
    ''' Fits y = (A - D)/(1 + (x/C)^B) + D to xy, with x in row 0 and y in row 1. Returns the best
    ''' R² in index 0, then A, D, C and B in indices 1 to 4.
    ''' </summary>
    Public Function sicanshu(ByVal xy(,) As Double) '四参数回归方程求最小二乘法对应的参数
        Dim pb#()
        Dim n%, i%, j%
        Dim rpmc#
        n = xy.GetLength(1) - 1
        Dim xh#(n), yh#(n)
        For j = 0 To n
            xh(j) = xy(0, j)
            yh(j) = xy(1, j)
        Next j
        Dim sjg#(4)
        pb = maxmin(yh)
        ' The starting asymptotes sit outside the data so the logarithm in
        ' EstimateInitialParameters gets a positive ratio. D is min-0.05, or 0.0001 when min lies
        ' between 0.0001 and 0.1. Example: min 0.3 gives 0.25, and min 0.08 gives 0.0001.
        sjg(1) = pb(0) + 0.05
        If pb(2) < 0.1 And pb(2) > 0.0001 Then
            sjg(2) = 0.0001
        Else
            sjg(2) = pb(2) - 0.05
        End If
        sjg = EstimateInitialParameters(xh, yh, sjg)
        Dim gs#(n), qsjg#()
        rpmc = 0
        ' Iteration stops at the first pass whose R² does not beat the best so far, and keeps
        ' the parameters of the best pass.
        For j = 0 To 1000
            ' scanshuxh returns a new array, so qsjg still holds the previous parameters when a
            ' pass is rolled back.
            qsjg = sjg
            sjg = scanshuxh(xh, yh, sjg)
            For i = 0 To n
                If sjg(4) >= 0 Then
                    gs(i) = (sjg(1) - sjg(2)) / (1 + (xh(i) / sjg(3)) ^ (sjg(4))) + sjg(2)
                Else
                    gs(i) = (sjg(1) - sjg(2)) / (1 + 1 / (xh(i) / sjg(3)) ^ (-sjg(4))) + sjg(2)
                End If
            Next i
            If rpmc < ComputeRSquared(yh, gs) Then
                rpmc = ComputeRSquared(yh, gs)
            Else
                sjg = qsjg
                Exit For
            End If
        Next j
        ' If the first pass does not reach an R² above 0, the initial estimate is returned with
        ' index 0 set to 0.
        sjg(0) = rpmc
        sicanshu = sjg
    End Function
    ''' <summary>
    ''' Derives C and B from A = sjg(1) and D = sjg(2) using ln((y-D)/(A-y)) = -B·ln x + B·ln C.
    ''' Fitting a line against ln x gives a slope of -B, and the point where the line crosses zero
    ''' gives ln C. Changes x and sjg in place and returns sjg.
    ''' </summary>
    Public Function EstimateInitialParameters(ByVal x#(), ByVal y#(), ByVal sjg#()) '算初值
        Dim zx#, n%, y1#(), m%, xydj#(), x1#()
        n = x.Length - 1
        ReDim y1(n)
        ReDim x1(n)
        zx = 0
        For m = 0 To n
            ' Zero x values become 1e-6 so the logarithm is finite. The array belongs to the
            ' caller, so the replacement persists for later model evaluations.
            If x(m) = 0 Then x(m) = 10 ^ -6
            y1(m) = Math.Log((y(m) - sjg(2)) / (sjg(1) - y(m)))
            x1(m) = Math.Log(x(m))
            zx = zx + x1(m)
        Next m
        zx = zx / (n + 1)
        xydj = Iapcir(x1, y1, 2)
        sjg(4) = -xydj(1)
        ' Iapcir's line is a0 + a1(ln x - zx), centred on the mean log. It crosses zero at ln x =
        ' (a0 - a1·zx)/(-a1), which is ln C.
        sjg(3) = Math.Exp((xydj(0) - xydj(1) * zx) / (-xydj(1)))
        EstimateInitialParameters = sjg
    End Function
    ''' <summary>
    ''' One refinement pass. It builds the derivatives of the model by A, D, C and B in rows 0 to 3
    ''' of xy and the residuals in row 4, then solves the normal equations. It then tries step sizes
    ''' on A and D only, refitting C and B for each. Returns the best-scoring candidate, or all
    ''' zeros if no candidate qualifies with an R² above 0.
    ''' </summary>
    Public Function scanshuxh(ByVal x#(), ByVal y#(), ByVal sjg#()) '迭代修正参数
        Dim xx%, n%, m%, i%, s%, r%, jcfwzt#(), axfwzt#(), axx#()
        Dim pdjc#()
        n = x.Length - 1
        Dim xy#(4, n), Js#(n), Y1#()
        For m = 0 To n
            If sjg(4) > 0 Then
                Js(m) = (x(m) / sjg(3)) ^ sjg(4)
            Else
                Js(m) = (sjg(3) / x(m)) ^ (-sjg(4))
            End If
            xy(4, m) = y(m) - ((sjg(1) - sjg(2)) / (1 + Js(m)) + sjg(2))
            xy(0, m) = 1 / (1 + Js(m))
            xy(1, m) = 1 - xy(0, m)
            xy(2, m) = sjg(4) / (sjg(3)) * ((sjg(1) - sjg(2)) / (1 + Js(m)) ^ 2) * Js(m)
            xy(3, m) = -(Js(m)) * Math.Log(x(m) / sjg(3)) * ((sjg(1) - sjg(2)) / (1 + Js(m)) ^ 2)
        Next m
        ' Columns 0 to 3 of xyz take JᵀJ and column 4 takes Jᵀr. Row 4 stays zero for
        ' fangchengzu's swaps.
        Dim xyz#(4, 4)
        For i = 0 To 3
            For s = 0 To 4
                For m = 0 To n
                    If s < 4 Then
                        xyz(i, s) = xyz(i, s) + xy(i, m) * xy(s, m)
                    Else
                        xyz(i, s) = xyz(i, s) + xy(i, m) * xy(4, m)
                    End If
                Next m
            Next s
        Next i
        Dim wzx1#(), Y1xh%
        wzx1 = fangchengzu(xyz)
        xyz = Nothing
        ReDim axx(4)
        ReDim axfwzt(1)
        ReDim Y1(n)
        jcfwzt = maxmin(y)
        ReDim pdjc(4)
        axfwzt(0) = 0
        ' xx = -1 doubles the correction; after that, xx = 0, 1, 2 and so on scale it by 1, 1/2,
        ' 1/4 and onward.
        For xx = -1 To 100
            For Y1xh = 1 To 2
                If xx = -1 Then
                    axx(Y1xh) = wzx1(Y1xh - 1) * 2 + sjg(Y1xh)
                Else
                    axx(Y1xh) = wzx1(Y1xh - 1) / (2 ^ xx) + sjg(Y1xh)
                End If
            Next Y1xh
            ' A candidate counts only if A stays at or above the data maximum, D stays at or below
            ' the data minimum, and the refitted C is positive.
            If axx(1) >= jcfwzt(0) And axx(2) <= jcfwzt(2) Then
                axx = EstimateInitialParameters(x, y, axx)
                If axx(3) > 0 Then
                    For m = 0 To n
                        If axx(4) >= 0 Then
                            Y1(m) = (axx(1) - axx(2)) / (1 + (x(m) / axx(3)) ^ (axx(4))) + axx(2)
                        Else
                            Y1(m) = (axx(1) - axx(2)) / (1 + 1 / (x(m) / axx(3)) ^ (-axx(4))) + axx(2)
                        End If
                    Next m
                    If axfwzt(0) < ComputeRSquared(y, Y1) Then
                        axfwzt(0) = ComputeRSquared(y, Y1)
                        axfwzt(1) = xx
                        For r = 0 To 4
                            pdjc(r) = axx(r)
                        Next r
                    End If
                End If
            End If
        Next xx
        scanshuxh = pdjc
    End Function
    ''' <summary>
    ''' Returns {max, index of max, min, index of min}. Because the comparisons are strict, ties
    ''' keep the first index.
    ''' </summary>
    Public Function maxmin(ByVal a#())
        Dim b#(3)
        Dim n%
        n = a.Length
        b(0) = a(0)
        b(2) = a(0)
        Dim ii As Integer
        For ii = 0 To n - 1
            If b(0) < a(ii) Then
                b(0) = a(ii)
                b(1) = ii
            End If
            If b(2) > a(ii) Then
                b(2) = a(ii)
                b(3) = ii
            End If
        Next ii
        maxmin = b
    End Function
    ''' <summary>
    ''' Computes R² = 1 - SSres/SStot. If all y values are equal, the result is 1 whatever ys holds.
    ''' Example: y={1,2,3} and ys={1,2,4} give SSres 1, SStot 2 and R² 0.5.
    ''' </summary>
    Public Function ComputeRSquared(ByVal y#(), ByVal ys#())
        Dim n%, s#, s1#, i%
        Dim Y_gjz As Double, rr As Double
        n = y.Length - 1
        For i = 0 To n
            Y_gjz = Y_gjz + y(i)
        Next i
        Y_gjz = Y_gjz / (n + 1)
        For i = 0 To n
            s = s + ((Math.Abs(y(i) - ys(i))) ^ 2)
            s1 = s1 + ((Math.Abs(y(i) - Y_gjz)) ^ 2)
        Next i
        If s1 <> 0 Then
            rr = 1 - s / s1
        Else
            rr = 1
        End If
        Return rr
    End Function

    ''' <summary>
    ''' Least-squares polynomial with n coefficients, solved through the normal equations and
    ''' returned in ascending powers followed by one extra value. Example: the points (0,1) and
    ''' (1,3) with n=2 give 2c0+c1=4 and c0+c1=3, so c0=1 and c1=2.
    ''' </summary>
    Public Function duoyuanfangchengzu(ByVal XY(,) As Double, ByVal n As Byte) ' 标准多元线性回归方程
        Dim j%, m%, wfcz%, hh%, pzlc#(,)
        wfcz = XY.GetLength(1) - 1
        ReDim pzlc(n, wfcz)
        For hh = 0 To wfcz
            For j = 0 To n
                If j < n Then
                    pzlc(j, hh) = XY(0, hh) ^ j
                Else
                    pzlc(j, hh) = XY(1, hh)
                End If
            Next j
        Next hh
        Dim plc As Integer, plr As Integer
        Dim a#(,), Hst1#()
        Dim i1%, p1%
        plc = n
        plr = wfcz
        ' Rows 0 to n-1 of a hold Σx^m·x^p, with Σx^m·y in column n. Row n stays zero for
        ' fangchengzu's swaps.
        ReDim a(plc, plc)
        For m = 0 To plc - 1
            For p1 = 0 To plc
                For i1 = 0 To plr
                    If p1 < n Then
                        a(m, p1) = a(m, p1) + pzlc(m, i1) * pzlc(p1, i1)
                    Else
                        a(m, p1) = a(m, p1) + pzlc(m, i1) * pzlc(n, i1)
                    End If
                Next i1
            Next p1
        Next m
        Hst1 = fangchengzu(a)
        a = Nothing
        pzlc = Nothing
        Return Hst1
    End Function
End Module
