''' <summary>The 标准品, 质控品 and 临床样本 tabs.</summary>
Public Class TableTests
    ''' <summary>
    ''' Standards 1, 2, 4, 8 in duplicate (rows A and B, B's OD 0.02 higher) on OD = 0.1 + 0.2 c, so the
    ''' straight line through the means is OD = 0.11 + 0.2 c; a control of 4 in C01 and C02; samples
    ''' 9 (twice), 10 and A in row D.
    ''' </summary>
    Private Shared Function Plate() As Global.mELISA.Result
        Dim r = Ui.Fresh()
        Dim concs = {1, 2, 4, 8}
        For j = 0 To 3
            r.info(0, j) = "std 0" & j + 1 & vbLf & concs(j)
            r.info(1, j) = r.info(0, j)
            r.DataGridView4(j, 0).Value = CStr(0.1 + 0.2 * concs(j))
            r.DataGridView4(j, 1).Value = CStr(0.12 + 0.2 * concs(j))
        Next
        r.info(2, 0) = "ctr" & vbLf & "4" : r.DataGridView4(0, 2).Value = "0.9"
        r.info(2, 1) = "ctr" & vbLf & "4" : r.DataGridView4(1, 2).Value = "0.95"
        Dim samples = {"smp 10", "smp 9", "smp A", "smp 9"}
        Dim ods = {"1.11", "0.51", "0.31", "0.71"}
        For j = 0 To 3
            r.info(3, j) = samples(j)
            r.DataGridView4(j, 3).Value = ods(j)
        Next
        Return r
    End Function

    Private Shared Function Rows(ByVal grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(row) Not row.IsNewRow).Select(
            Function(row) String.Join(" | ", row.Cells.Cast(Of DataGridViewCell).Select(Function(c) Replace(CStr(c.Value), vbLf, "/")))).ToArray()
    End Function

    <Fact>
    Public Sub Standards_PerStandardWellsODsAndSpread()
        Ui.Run(Sub()
                   Dim r = Plate()
                   r.TabControl1.SelectedIndex = 2
                   Assert.Equal({"01 | 1 | A01/B01 | 0.9500/1.0500 | 0.3/0.32 | 0.310 | 0.014 | 4.562",
                                 "02 | 2 | A02/B02 | 1.9500/2.0500 | 0.5/0.52 | 0.510 | 0.014 | 2.773",
                                 "03 | 4 | A03/B03 | 3.9500/4.0500 | 0.9/0.92 | 0.910 | 0.014 | 1.554",
                                 "04 | 8 | A04/B04 | 7.9500/8.0500 | 1.7/1.72 | 1.710 | 0.014 | 0.827"}, Rows(r.DataGridView1))
               End Sub)
    End Sub

    <Fact>
    Public Sub Controls_FoundConcentrationAndRecovery()
        Ui.Run(Sub()
                   Dim r = Plate()
                   r.TabControl1.SelectedIndex = 3
                   Assert.Equal({"质控品 | 4 | C01/C02 | 0.9/0.95 | 0.925 | 3.9500/4.2000 | 98.750/105.000"}, Rows(r.DataGridView2))
               End Sub)
    End Sub

    <Fact>
    Public Sub Samples_InNameOrderWithMeanAndSpread()
        Ui.Run(Sub()
                   Dim r = Plate()
                   r.TabControl1.SelectedIndex = 4
                   Assert.Equal({"9 | D02/D04 | 0.51/0.71 | 2.0000/3.0000 | 2.5000 | 0.707 | 28.284",
                                 "10 | D01 | 1.11 | 5.0000 | 5.0000 | 0.000 | 0.000",
                                 "A | D03 | 0.31 | 1.0000 | 1.0000 | 0.000 | 0.000"}, Rows(r.DataGridView3))
               End Sub)
    End Sub

    <Fact>
    Public Sub SamplesColumnSort_ComparesNumbersByValue()
        Ui.Run(Sub()
                   Dim r = Plate()
                   Dim compare = Function(a As String, b As String)
                                     Dim e As New DataGridViewSortCompareEventArgs(r.DataGridView3.Columns(4), a, b, 0, 1)
                                     Ui.Raise(r.DataGridView3, "OnSortCompare", e)
                                     Return If(e.Handled, e.SortResult, CType(Nothing, Integer?))
                                 End Function
                   Assert.Equal({1, -1, 0}, {compare("10.5000", "9.2500"), compare("2", "10"), compare("3.0", "3")})
                   Assert.Null(compare("A", "9"))
               End Sub)
    End Sub
End Class
