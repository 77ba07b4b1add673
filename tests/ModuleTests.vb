''' <summary>Rules of the modules that the fits and the plate file rest on.</summary>
Public Class ModuleTests
    <Fact>
    Public Sub Md5Line_DropsLeadingZerosOfEachByte()
        ' MD5("") is d4 1d 8c d9 8f 00 b2 04 e9 80 09 98 ec f8 42 7e; saved files hold it this way.
        Assert.Equal("d41d8cd98f0b24e980998ecf8427e", Module1.Md5hash_String(""))
    End Sub

    <Fact>
    Public Sub CubicRoots_AllThreeFound_TheOneNearestTheStandardTaken()
        ' (x - 1)(x - 2)(x - 6) = -12 + 20x - 9x² + x³, coefficients from the constant term up.
        Dim roots = CurveFitter.shengjin({-12, 20, -9, 1})
        Assert.Equal({1.0, 2.0, 6.0}, roots.Select(Function(x) Math.Round(x, 9)).OrderBy(Function(x) x))
        Assert.Equal(2.0, CDbl(niheyunsuan.XSHENGJIN(roots, 2.4, True)), 9)
        Assert.Equal(6.0, CDbl(niheyunsuan.XSHENGJIN(roots, 5, True)), 9)
        ' A zero entry counts as a root only when the constant term was not zero: then the other two compete.
        Assert.Equal(7.0, CDbl(niheyunsuan.XSHENGJIN({0, 2, 7}, 6, True)))
        Assert.Equal(2.0, CDbl(niheyunsuan.XSHENGJIN({0, 2, 7}, 0.5, True)))
        ' x³ + 1 has the one real root -1.
        Assert.Equal(-1.0, CurveFitter.shengjin({1, 0, 0, 1})(0), 9)
    End Sub

    <Fact>
    Public Sub Spline_OneCubicPerIntervalBetweenItsStandards()
        ' Four standards make three intervals.
        Assert.Equal(3, CurveFitter.santy({{1, 2, 4, 8}, {0.1, 0.3, 0.5, 0.9}}).GetLength(1))
    End Sub

    <Fact>
    Public Sub Sort_NumbersByValue_OtherwiseAsText()
        Assert.Equal({"2", "9", "10", "A", "B10", "B9"}, Module1.BubbleSort({"B9", "10", "A", "9", "B10", "2"}))
    End Sub
End Class
