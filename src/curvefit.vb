' Draws a scatter plot with a fitted line onto a 907×380 bitmap and shows it in
' Result.PictureBox1, disposing the image it replaces. curve maps data pairs from a 2×n array into
' an 850×350 plot area whose origin is pixel (40,360). It picks gridline spacing from the data
' span, labels every second gridline, and draws the line either from the caller's points or from
' coefficients in bds. ns chooses how each axis is shifted and how labels are transformed back
' (powers of ten, exp, or a logistic form). bizhi returns per-pixel scales with the same 850 and
' 350 divisors.
Imports System.Drawing.Drawing2D
Module curvefit
    '''绘制标准曲线
    Public Sub curve(ByVal xy(,) As Double, ByVal p() As Point, ByVal ns As Byte, ByVal bds() As Double)
        Dim maxmin(3), maxmin1(3) As Double
        Dim edge, edge1, edgegrid, edgegrid1, grid, grid1, v, v1 As Single
        Dim mx2, my2, hc, bi As Integer
        Dim yy, xx As Single
        Dim xy1(,) As Single
        Dim n As Byte
        n = xy.GetLength(1)
        Dim xx1(n - 1), yy1(n - 1) As Double
        Dim i As Integer
        For i = 0 To n - 1
            xx1(i) = xy(0, i)
            yy1(i) = xy(1, i)
        Next
        ' Element 0 of each result is used as the upper end of the span and element 2 as the lower
        ' end. A lower end below zero becomes the offset edge or edge1, and a non-negative one
        ' gives an offset of zero.
        maxmin = CurveFitter.maxmin(xx1)
        maxmin1 = CurveFitter.maxmin(yy1)
        If maxmin(2) >= 0 Then
            edge = 0
        Else
            edge = maxmin(2)
        End If
        If maxmin1(2) >= 0 Then
            edge1 = 0
        Else
            edge1 = maxmin1(2)
        End If
        edgegrid = maxmin(0) - edge
        edgegrid1 = maxmin1(0) - edge1
        v = edgegrid / 850 '坐标系2每个像素对应的坐标系1中实际值
        v1 = edgegrid1 / 350
        ' Worked x example: for a span of 0..200, v = 200/850 ≈ 0.235 and mx2 = 2. hc = 200/100 =
        ' 2 snaps to 1, so grid = 10/0.235 ≈ 42.5 pixels, which puts a gridline every 10 units.
        mx2 = Int(Math.Log10(edgegrid))
        my2 = Int(Math.Log10(edgegrid1))
        xx = Math.Pow(10, mx2)
        hc = edgegrid / xx
        yy = Math.Pow(10, my2)
        bi = edgegrid1 / yy
        ' The leading figure of the span is snapped to 1, 5 or 10, and grid spacing is a tenth of
        ' that value times the decade.
        If hc <= 2 Then
            hc = 1
        ElseIf hc > 2 And hc < 8 Then
            hc = 5
        Else
            hc = 10
        End If
        grid = hc * 10 ^ (mx2 - 1) / v
        If bi <= 2 Then
            bi = 1
        ElseIf bi > 2 And bi < 8 Then
            bi = 5
        Else
            bi = 10
        End If
        grid1 = bi * 10 ^ (my2 - 1) / v1
        ReDim xy1(1, n - 1)
        '将坐标系1中的坐标值转换为坐标系2中的像素值
        With Result
            .PictureBox1.Refresh()
            Dim ts As New Bitmap(907, 380)
            Dim dr As Graphics = Graphics.FromImage(ts)
            Dim c As New Pen(Brushes.Red, 2)
            Dim c1 As New Pen(Brushes.CadetBlue)
            Dim f1 As Font = New Font("宋体", 10)
            Dim bkg As Single
            Dim power As Single
            Dim mantissa As Single
            Dim exponent As Integer
            Dim h As Byte
            ' Cases 1–3 subtract the offsets so negative values land inside the area. The 10×10
            ' ellipse starts 5 pixels left and up, which centres it on (x+40, 360-y).
            For i = 0 To n - 1
                Select Case ns
                    Case 0
                        xy1(0, i) = xy(0, i) / v
                        xy1(1, i) = xy(1, i) / v1
                    Case 1
                        xy1(0, i) = (xy(0, i) - edge) / v
                        xy1(1, i) = xy(1, i) / v1
                    Case 2
                        xy1(0, i) = (xy(0, i) - edge) / v
                        xy1(1, i) = (xy(1, i) - edge1) / v1
                    Case 3
                        xy1(0, i) = (xy(0, i) - edge) / v
                        xy1(1, i) = (xy(1, i) - edge1) / v1
                End Select
                dr.DrawEllipse(c, xy1(0, i) + 35, 360 - xy1(1, i) - 5, 10, 10)

            Next
            c1.DashStyle = Drawing2D.DashStyle.Dash
            h = 0
            ' Vertical dashed lines are drawn until the 850-pixel width is passed, and only
            ' even-numbered lines get a label.
            Do Until grid * h > 850

                dr.DrawLine(c1, grid * h + 40, 0, grid * h + 40, 360)
                If h Mod 2 = 0 Then
                    If ns = 0 Then
                        bkg = hc * 10 ^ (mx2 - 1) * h
                    ElseIf ns = 1 Or ns = 2 Then
                        ' In these modes the x data is treated as a logarithm, so the label shows
                        ' 10 raised to the gridline's data value. Mode 4 uses e instead.
                        bkg = 10 ^ (grid * h * v + edge)
                    ElseIf ns = 3 Then
                        bkg = 10 ^ (grid * h * v + edge)
                    ElseIf ns = 4 Then
                        bkg = Math.Exp(grid * h * v + edge)
                    End If
                    ' Zero is printed directly because its logarithm cannot give an exponent.
                    If bkg = 0 Then
                        dr.DrawString(bkg, f1, Brushes.Black, grid * h + 30, 365)
                    Else

                        ' Labels keep three significant digits: 1234 gives exponent 3, mantissa
                        ' 1.23 and the text 1230. Exponents outside -2..3 print in the form 1.23E4.
                        exponent = Int(Math.Log10(bkg))
                        power = 10 ^ exponent
                        mantissa = Format(bkg / power, "0.00")
                        If exponent > -3 And exponent <= 3 Then
                            dr.DrawString(mantissa * power, f1, Brushes.Black, grid * h + 30, 365)
                        Else
                            dr.DrawString(mantissa & "E" & exponent, f1, Brushes.Black, grid * h + 30, 365)
                        End If
                    End If
                End If

                h += 1
            Loop
            h = 0
            ' Horizontal lines use the same rules and label format as the vertical ones, over the
            ' 350-pixel height.
            Do Until grid1 * h > 350
                dr.DrawLine(c1, 40, 360 - grid1 * h, 890, 360 - grid1 * h)
                If h Mod 2 = 0 Then
                    If ns = 2 Then
                        bkg = 10 ^ (grid1 * h * v1 + edge1)
                    ElseIf ns = 3 Then
                        ' Logistic back-transform scaled by bds(2). For a gridline value t, the
                        ' label is bds(2)·e^t/(1+e^t), so t = 0 gives bds(2)/2.
                        bkg = (Math.Exp(grid1 * h * v1 + edge1) * bds(2) / (1 + Math.Exp(grid1 * h * v1 + edge1)))
                    Else
                        bkg = bi * 10 ^ (my2 - 1) * h
                    End If
                    If bkg = 0 Then
                        dr.DrawString(bkg, f1, Brushes.Black, 0, 355 - grid1 * h)
                    Else
                        exponent = Int(Math.Log10(bkg))
                        power = 10 ^ exponent
                        mantissa = Format((bkg / power), "0.00")
                        If exponent > -3 And exponent <= 3 Then

                            dr.DrawString(mantissa * power, f1, Brushes.Black, 0, 355 - grid1 * h)
                        Else
                            dr.DrawString(mantissa & "E" & exponent, f1, Brushes.Black, 0, 355 - grid1 * h)
                        End If
                    End If
                End If

                h += 1
            Loop
            Dim table As New Rectangle(40, 0, 860, 360)
            dr.DrawRectangle(Pens.Black, table)
            dr.DrawString("吸光度(OD)", f1, Brushes.Red, 40, 10)
            dr.DrawString("浓度(" & .Unit & ")", f1, Brushes.Red, 780, 340)
            ' Mode 0 draws the caller's points unchanged. Modes 1–3 overwrite p(0..859) with the
            ' line bds(0)+x·bds(1), where x = i·v+edge is the data value at pixel column i, so p
            ' needs at least 860 elements. The y shift by edge1 matches the shift used for the
            ' points.
            If ns = 0 Then
                dr.DrawLines(Pens.Red, p)
            ElseIf ns = 1 Then
                For i = 1 To 860
                    p(i - 1).X = i + 40
                    p(i - 1).Y = 360 - ((bds(0) + (i * v + edge) * bds(1)) / v1)
                Next
                dr.DrawLines(Pens.Red, p)
            ElseIf ns = 2 Then
                For i = 1 To 860
                    p(i - 1).X = i + 40
                    p(i - 1).Y = 360 - ((bds(0) + (i * v + edge) * bds(1) - edge1) / v1)
                Next
                dr.DrawLines(Pens.Red, p)
            ElseIf ns = 3 Then
                For i = 1 To 860
                    p(i - 1).X = i + 40
                    p(i - 1).Y = 360 - ((bds(0) + (i * v + edge) * bds(1) - edge1) / v1)
                Next
                dr.DrawLines(Pens.Red, p)
            End If
            dr.Dispose()
            c.Dispose()
            c1.Dispose()
            f1.Dispose()
            ' The previous bitmap is disposed before the new one is assigned, so each call
            ' releases the image it replaces.
            If .PictureBox1.Image IsNot Nothing Then .PictureBox1.Image.Dispose()
            .PictureBox1.Image = ts
        End With
    End Sub
    ''' <summary>
    ''' Returns {x span/850, y span/350} from element 0 of each axis's result. These equal curve's v
    ''' and v1 whenever both offsets are zero.
    ''' </summary>
    Public Function bizhi(ByVal xy(,) As Double) As Object
        Dim XX(), YY() As Double
        Dim maxmin(3), maxmin1(3) As Double
        Dim i As Integer
        Dim n As Byte
        n = xy.GetLength(1)
        ReDim XX(n - 1), YY(n - 1)
        For i = 0 To n - 1
            XX(i) = xy(0, i)
            YY(i) = xy(1, i)
        Next
        maxmin = CurveFitter.maxmin(XX)
        maxmin1 = CurveFitter.maxmin(YY)
        Dim v(1) As Double
        v(0) = maxmin(0) / 850

        v(1) = maxmin1(0) / 350
        Return v
    End Function

End Module
