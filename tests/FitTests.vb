''' <summary>The 曲线拟合图 tab: ComboBox1's fits, the chart and 相关系数, and 编辑 → 刷新.</summary>
Public Class FitTests
    Private Shared ReadOnly Concentrations As Double() = {1, 2, 4, 8, 16}

    ''' <summary>
    ''' Lays out one well a standard in row A with the OD that model gives its concentration, and the
    ''' samples in row D (S1, S2, ...) with the ODs given.
    ''' </summary>
    Private Shared Function Plate(ByVal model As Func(Of Double, Double), ByVal concs As Double(), ParamArray ByVal samples As Double()) As Global.mELISA.Result
        Dim r = Ui.Fresh()
        For j = 0 To concs.Length - 1
            r.info(0, j) = "std " & (j + 1).ToString("00") & vbLf & concs(j)
            r.DataGridView4(j, 0).Value = CStr(model(concs(j)))
        Next
        For j = 0 To samples.Length - 1
            r.info(3, j) = "smp S" & (j + 1)
            r.DataGridView4(j, 3).Value = CStr(samples(j))
        Next
        Return r
    End Function

    ''' <summary>Chooses a fit in ComboBox1 (刷新 where it is chosen already) and returns the messages shown.</summary>
    Private Shared Function Fit(ByVal r As Global.mELISA.Result, ByVal choice As Integer) As List(Of String)
        Return Ui.Answering(Sub()
                                If r.ComboBox1.SelectedIndex = choice Then r.刷新ToolStripMenuItem.PerformClick() Else r.ComboBox1.SelectedIndex = choice
                            End Sub)
    End Function

    ''' <summary>Whether the chart has a red pixel within two pixels of (x, y).</summary>
    Private Shared Function RedNear(ByVal r As Global.mELISA.Result, ByVal x As Integer, ByVal y As Integer) As Boolean
        Dim chart = CType(r.PictureBox1.Image, Bitmap)
        For dx = -2 To 2
            For dy = -2 To 2
                Dim c = chart.GetPixel(x + dx, y + dy)
                If c.R > 200 AndAlso c.G < 100 AndAlso c.B < 100 Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Public Sub StraightLine_DrawsPointsAndCurve_BackCalculatesSamples()
        Ui.Run(Sub()
                   Dim r = Plate(Function(c) 0.1 + 0.2 * c, {1, 2, 4, 8}, 0.7)
                   Assert.Empty(Fit(r, 0))
                   Assert.Equal("相关系数： 1", r.Label2.Text)
                   Assert.Equal(3, CDbl(r.nongdu(3, 0)), 6)
                   ' 850 pixels span 8 units and 350 pixels 1.7 OD, from (40, 360): the standard at
                   ' (4, 0.9) is a circle of radius 5 round (465, 175), the line at pixel 400 is at y 184.
                   Assert.True(RedNear(r, 470, 175))
                   Assert.True(RedNear(r, 440, 184))
                   Assert.False(RedNear(r, 440, 300))
               End Sub)
    End Sub

    <Fact>
    Public Sub EachFit_FindsASampleOnTheCurveItsStandardsFollow()
        Dim lg = Function(c As Double) Math.Log10(c)
        Dim logistic = Function(c As Double) 2 * Math.Exp(1 - 2 * lg(c)) / (1 + Math.Exp(1 - 2 * lg(c)))
        Dim cases = {
            New With {.Choice = 1, .Model = CType(Function(c As Double) 0.1 + 0.1 * c + 0.01 * c ^ 2, Func(Of Double, Double)), .Within = 0.000001},
            New With {.Choice = 2, .Model = CType(Function(c As Double) 0.1 + 0.2 * c + 0.01 * c ^ 2 + 0.001 * c ^ 3, Func(Of Double, Double)), .Within = 0.000001},
            New With {.Choice = 3, .Model = CType(Function(c As Double) 0.2 + 0.5 * lg(c), Func(Of Double, Double)), .Within = 0.000001},
            New With {.Choice = 4, .Model = CType(Function(c As Double) 0.1 * c ^ 0.8, Func(Of Double, Double)), .Within = 0.000001},
            New With {.Choice = 5, .Model = CType(logistic, Func(Of Double, Double)), .Within = 0.000001},
            New With {.Choice = 7, .Model = CType(Function(c As Double) (0.05 - 2) / (1 + (c / 5)) + 2, Func(Of Double, Double)), .Within = 0.03},
            New With {.Choice = 8, .Model = CType(Function(c As Double) 0.2 + 0.5 * lg(c), Func(Of Double, Double)), .Within = 0.05},
            New With {.Choice = 9, .Model = CType(Function(c As Double) If(c <= 4, 0.1 + 0.2 * c, 0.5 + 0.1 * c), Func(Of Double, Double)), .Within = 0.000001}}
        For Each fitCase In cases
            Dim f = fitCase
            Ui.Run(Sub()
                       Dim r = Plate(f.Model, Concentrations, f.Model(3))
                       r.info(7, 11) = "blk"
                       r.DataGridView4(11, 7).Value = "2"
                       Assert.Empty(Fit(r, f.Choice))
                       Assert.True(Math.Abs(CDbl(r.nongdu(3, 0)) - 3) < 3 * f.Within, "fit " & f.Choice & " gave " & r.nongdu(3, 0))
                   End Sub)
        Next
        Ui.Run(Sub()
                   ' 四参数方程 with a standard whose OD is 0.
                   Dim r = Plate(Function(c) 2 * c / (c + 5), {0, 1, 2, 4, 8, 16}, 0.75)
                   Assert.Empty(Fit(r, 7))
                   Assert.InRange(CDbl(r.nongdu(3, 0)), 2.9, 3.1)
                   ' Standards that a 四参数方程 pass fails on: the fit of the best pass stays.
                   Dim ods = {0.163, 0.632, 0.729, 1.211, 1.481}
                   r = Plate(Function(c) ods(Array.IndexOf(Concentrations, c)), Concentrations, 0.9)
                   Assert.Empty(Fit(r, 7))
                   Assert.StartsWith("相关系数： 0.97", r.Label2.Text)
                   Assert.InRange(CDbl(r.nongdu(3, 0)), 4, 8)
                   ' 三次样条插值 with standards at 0 and below 1: the OD lies between those at 0.1 and 0.2.
                   r = Plate(Function(c) 2 * c / (c + 0.05), {0, 0.1, 0.2, 0.4, 0.8}, 1.5)
                   Assert.Empty(Fit(r, 8))
                   Assert.InRange(CDbl(r.nongdu(3, 0)), 0.1, 0.2)
               End Sub)
    End Sub
    <Fact>
    Public Sub LogitLog_NeedsABlankWithTheHighestOD()
        Ui.Run(Sub()
                   Dim r = Plate(Function(c) 1.5 - 0.1 * c, {1, 2, 4}, 1.2)
                   Dim said = Fit(r, 5)
                   Assert.StartsWith("logit-log拟合要求至少有一个空白对照", Assert.Single(said))
                   Assert.Equal("", r.Label2.Text)
                   r.info(7, 11) = "blk"
                   r.DataGridView4(11, 7).Value = "1.0"
                   said = Ui.Answering(Sub() r.刷新ToolStripMenuItem.PerformClick())
                   Assert.StartsWith("logit-log拟合要求至少有一个空白对照", Assert.Single(said))
                   Assert.Null(r.nongdu(3, 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub OneStandard_GivesODOverStandardOD_TwoGiveALine()
        Ui.Run(Sub()
                   Dim r = Plate(Function(c) 0.4, {5}, 0.6)
                   Assert.Empty(Fit(r, 3))
                   Assert.Equal(1.5, CDbl(r.nongdu(3, 0)), 6)
                   Assert.Equal("", r.Label2.Text)
                   r = Plate(Function(c) 0.1 * c, {2, 6}, 0.4)
                   Assert.Empty(Fit(r, 4))
                   Assert.Equal(4, CDbl(r.nongdu(3, 0)), 6)
                   Assert.Equal("相关系数： 1", r.Label2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub NoCurve_WithoutAFitOrDistinctStandards()
        Ui.Run(Sub()
                   Dim r = Plate(Function(c) 0.1 * c, Concentrations, 0.5)
                   Assert.Empty(Fit(r, 6))
                   Assert.Null(r.nongdu(3, 0))
                   r = Plate(Function(c) 0.1 * c, {2, 2, 2}, 0.5)
                   Assert.Empty(Fit(r, 0))
                   Assert.Equal("", r.Label2.Text)
                   Assert.Null(r.nongdu(3, 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub SamplesOffTheCurve_GetMarkers()
        Ui.Run(Sub()
                   Dim fourPL = Function(c As Double) (0.05 - 2) / (1 + (c / 5)) + 2
                   Dim r = Plate(fourPL, Concentrations, 2.5, 0.01)
                   Assert.Empty(Fit(r, 7))
                   Assert.Equal({"+0.000", "-0.000"}, {r.nongdu(3, 0), r.nongdu(3, 1)})
                   r = Plate(Function(c) 1 - 0.1 * c + 0.01 * c ^ 2, {1, 2, 4, 8}, 0.5)
                   Assert.Empty(Fit(r, 1))
                   Assert.Equal("-+0.000", r.nongdu(3, 0))
                   r = Plate(Function(c) 1.5 - 0.1 * c, {1, 2, 4}, 2.5)
                   r.info(7, 11) = "blk"
                   r.DataGridView4(11, 7).Value = "2"
                   Assert.Empty(Fit(r, 5))
                   Assert.Equal("+-0.000", r.nongdu(3, 0))
                   ' Log-Logit back-calculation of a well at the blank's OD.
                   r.DataGridView4(0, 3).Value = "2"
                   niheyunsuan.loglogit({0, 1}, 2)
                   Assert.Equal("+-0.000", r.nongdu(3, 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub LogLog_WithAZeroStandard_SaysTheFitDoesNotSuit()
        Ui.Run(Sub()
                   Dim r = Plate(Function(c) 0.1 + 0.1 * c, {0, 1, 2, 4}, 0.3)
                   Assert.Equal({"发生错误。" & vbCrLf & "可能所选择的拟合方式不适合,或者输入的数据有误。"}, Fit(r, 4))
               End Sub)
    End Sub

    <Fact>
    Public Sub Refresh_RecomputesAfterAnODChanges()
        Ui.Run(Sub()
                   Dim r = Plate(Function(c) 0.1 + 0.2 * c, {1, 2, 4, 8}, 0.7)
                   Fit(r, 0)
                   r.DataGridView4(0, 3).Value = "1.1"
                   r.刷新ToolStripMenuItem.PerformClick()
                   Assert.Equal(5, CDbl(r.nongdu(3, 0)), 6)
               End Sub)
    End Sub
End Class
