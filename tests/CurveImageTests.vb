''' <summary>文件 → 保存曲线图 and 编辑 → 复制曲线图.</summary>
Public Class CurveImageTests
    Private Shared Function FittedPlate() As Global.mELISA.Result
        Dim r = Ui.Fresh()
        r.TextBox1.Text = "IgG"
        r.TextBox2.Text = "L01"
        For j = 0 To 3
            r.info(0, j) = "std 0" & j + 1 & vbLf & (j + 1)
            r.DataGridView4(j, 0).Value = CStr(0.1 + 0.2 * (j + 1))
        Next
        r.刷新ToolStripMenuItem.PerformClick()
        Return r
    End Function

    <Fact>
    Public Sub SaveCurve_WritesThePngWithChartAndCaption()
        Ui.Run(Sub()
                   Dim r = FittedPlate()
                   Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "curve-" & Guid.NewGuid().ToString("N") & ".png")
                   Ui.Answering(Sub() r.保存曲线图ToolStripMenuItem.PerformClick(), Sub(d) Ui.Choose(r.SaveFileDialog1, file))
                   Using saved As New Bitmap(file)
                       Assert.Equal(Imaging.ImageFormat.Png, saved.RawFormat)
                       Assert.Equal(New Size(907, 440), saved.Size)
                       Dim chart = CType(r.PictureBox1.Image, Bitmap)
                       Dim drawn = Enumerable.Range(0, 380).Where(Function(y) chart.GetPixel(440, y).A = 255).ToList()
                       Assert.NotEmpty(drawn)
                       Assert.All(drawn, Sub(y) Assert.Equal(chart.GetPixel(440, y), saved.GetPixel(440, y)))
                       ' Below the chart: the name, lot, date, fit and 相关系数 lines are drawn in black.
                       Dim inked = From x In Enumerable.Range(40, 600) From y In Enumerable.Range(382, 30) Where saved.GetPixel(x, y).GetBrightness() < 0.5
                       Assert.True(inked.Count() > 100)
                   End Using
                   IO.File.Delete(file)
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyCurve_PutsAnImageOnTheClipboard()
        Ui.Run(Sub()
                   Dim r = FittedPlate()
                   Clipboard.SetText("none")
                   Assert.False(Clipboard.ContainsImage())
                   r.复制图像ToolStripMenuItem.PerformClick()
                   Assert.True(Clipboard.ContainsImage())
               End Sub)
    End Sub
End Class
