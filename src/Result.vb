Public Class Result
    Public info(7, 11) As String
    Public nongdu(7, 11) As String
    Public Unit As String = "IU/ml"
    Private Sub Result_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        For i = 1 To 8
            DataGridView4.Rows.Add()
            DataGridView4.Rows(i - 1).Height = 35
        Next
        DataGridView4.Rows(0).HeaderCell.Value = "A"
        DataGridView4.Rows(1).HeaderCell.Value = "B"
        DataGridView4.Rows(2).HeaderCell.Value = "C"
        DataGridView4.Rows(3).HeaderCell.Value = "D"
        DataGridView4.Rows(4).HeaderCell.Value = "E"
        DataGridView4.Rows(5).HeaderCell.Value = "F"
        DataGridView4.Rows(6).HeaderCell.Value = "G"
        DataGridView4.Rows(7).HeaderCell.Value = "H"
        DataGridView4.Select()
        ComboBox1.SelectedIndex = 0
    End Sub
    Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。

        Me.KeyPreview = True
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex <> 0 Then
            results()
        End If
    End Sub
    Private Sub DataGridView4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView4.DoubleClick
        sample_info.ShowDialog()
    End Sub

    Private Sub DataGridView4_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView4.KeyDown
        If e.KeyCode = Keys.Delete Then
            For i = 0 To DataGridView4.SelectedCells.Count - 1
                DataGridView4.SelectedCells(i).Value = Nothing
            Next
        ElseIf e.KeyCode = Keys.V And e.Control Then
            粘贴ToolStripMenuItem_Click(sender, e)
        End If
    End Sub
    Sub results()
        Dim lot() As String, nd(1), ct(1, 0) As Double, n, cv, blkcnt As Byte
        Dim tong(), avg(), ck(), sta(), sum, cp(,) As Double
        Dim blk As Double
        Dim p2p() As Point
        p2p = New Point(859) {}
        While DataGridView1.RowCount >= 2
            DataGridView1.Rows.RemoveAt(0)
        End While
        While DataGridView2.RowCount >= 2
            DataGridView2.Rows.RemoveAt(0)
        End While
        While DataGridView3.RowCount >= 2
            DataGridView3.Rows.RemoveAt(0)
        End While
        n = 0
        For i = 0 To 7 '检测孔位扫描
            For j = 0 To 11 '检测孔位扫描

                If info(i, j) <> "" Then
                    '格式化数据
                    If IsNumeric(DataGridView4(j, i).Value) = 0 Then
                        DataGridView4(j, i).Value = 0
                    ElseIf DataGridView4(j, i).Value < 0 Then
                        DataGridView4(j, i).Value = Math.Abs(DataGridView4(j, i).Value)
                    End If
                End If

                If Mid(info(i, j), 1, 3) = "std" Then '提取标准品样本名到数组lot中
                    ReDim Preserve lot(n)
                    lot(n) = info(i, j) & DataGridView4.Rows(i).HeaderCell.Value & DataGridView4.Columns(j).HeaderCell.Value & "*" & DataGridView4(j, i).Value
                    n += 1
                End If
                If info(i, j) = "blk" Then
                    blk += DataGridView4(j, i).Value
                    blkcnt += 1
                End If
            Next
        Next
        '排序
        n = 0

        If Not IsNothing(lot) Then
            lot = BubbleSort(lot)
            For k = 0 To lot.Length - 1
                sum = 0
                cv = 0
                For j = k To lot.Length - 1
                    If Mid(lot(k), 1, 6) = Mid(lot(j), 1, 6) Then
                        sum = sum + ExtractByPattern(lot(j), 1)
                        cv += 1
                    Else
                        Exit For
                    End If
                Next
                sum = sum / cv
                ReDim Preserve cp(1, n), avg(n), sta(n)
                cp(0, n) = ExtractByPattern(lot(k), 0)
                cp(1, n) = sum
                sta(n) = ExtractByPattern(lot(k), 0)
                avg(n) = sum
                n += 1
                k = k + cv - 1
            Next
        Else
            ct(0, 0) = 100
            ct(1, 0) = 3 '曲线图y坐标上限
            curvefit.curve(ct, p2p, 0, Nothing)
            Exit Sub
        End If
        tong = maxmin(sta)
        ck = maxmin(avg)
        If sta.Length > 1 Then
            If tong(0) = tong(2) Or ck(0) = ck(2) Then
                ct(0, 0) = 100
                ct(1, 0) = 3 '曲线图y坐标上限
                curvefit.curve(ct, p2p, 0, Nothing)
                Label2.Text = ""
                Exit Sub
            End If
        End If
        If ComboBox1.SelectedIndex = 5 Then
            If blkcnt = 0 Then
                ct(0, 0) = 100
                ct(1, 0) = 3 '曲线图y坐标上限
                curvefit.curve(ct, p2p, 0, Nothing)
                Label2.Text = ""
                MsgBox("logit-log拟合要求至少有一个空白对照，并其OD值为极限最大值。" & vbCrLf & "适用于竞争法反应。")
                Exit Sub
            Else
                blk = blk / blkcnt
                If blk <= ck(0) Then
                    ct(0, 0) = 100
                    ct(1, 0) = 3 '曲线图y坐标上限
                    curvefit.curve(ct, p2p, 0, Nothing)
                    Label2.Text = ""
                    MsgBox("logit-log拟合要求至少有一个空白对照，并其OD值为极限最大值" & vbCrLf & "适用于竞争法反应。")
                    Exit Sub
                End If
            End If
        End If
        cp = BubbleSort2(cp)


        nd = bizhi(cp)

        ReDim tong(n - 1)

        Try


            If cp.GetLength(1) = 1 Then '当只有一个点时
                If cp(1, 0) > 0 Then
                    dingxing(cp)
                    Label2.Text = ""
                    curvefit.curve(cp, p2p, 0, Nothing)
                Else
                    Exit Sub
                End If
            ElseIf cp.GetLength(1) = 2 Then
                Dim y() As Double = duoyuanfangchengzu(cp, 2)

                linecal(y)
                For i = 0 To n - 1
                    tong(i) = y(0) + y(1) * cp(0, i)
                    avg(i) = cp(1, i)
                Next
                Label2.Text = "相关系数： " & ComputeRSquared(avg, tong)
                For i = 1 To 860 Step 1
                    p2p(i - 1).X = i + 40
                    p2p(i - 1).Y = 360 - (y(0) + i * nd(0) * y(1)) / nd(1)
                Next
                curvefit.curve(cp, p2p, 0, Nothing)
            Else
                Select Case ComboBox1.SelectedIndex
                    Case 0
                        Dim y() As Double = duoyuanfangchengzu(cp, 2)
                        linecal(y)
                        For i = 0 To n - 1
                            tong(i) = y(0) + y(1) * cp(0, i)
                            avg(i) = cp(1, i)
                        Next
                        Label2.Text = "相关系数： " & ComputeRSquared(avg, tong)
                        For i = 1 To 860 Step 1
                            p2p(i - 1).X = i + 40
                            p2p(i - 1).Y = 360 - (y(0) + i * nd(0) * y(1)) / nd(1)
                        Next
                        curvefit.curve(cp, p2p, 0, Nothing)
                    Case 1
                        Dim y() As Double = duoyuanfangchengzu(cp, 3)
                        quadratic(y, cp)
                        For i = 0 To n - 1
                            tong(i) = y(0) + y(1) * cp(0, i) + y(2) * cp(0, i) ^ 2
                            avg(i) = cp(1, i)
                        Next
                        Label2.Text = "相关系数： " & ComputeRSquared(avg, tong)
                        For i = 1 To 860 Step 1
                            p2p(i - 1).X = i + 40
                            p2p(i - 1).Y = 360 - (y(0) + i * nd(0) * y(1) + (i * nd(0)) ^ 2 * y(2)) / nd(1)
                        Next
                        curvefit.curve(cp, p2p, 0, Nothing)
                    Case 2
                        Dim y() As Double = duoyuanfangchengzu(cp, 4)
                        sanci(y, cp)
                        For i = 0 To n - 1
                            tong(i) = y(0) + y(1) * cp(0, i) + y(2) * cp(0, i) ^ 2 + y(3) * cp(0, i) ^ 3
                            avg(i) = cp(1, i)
                        Next
                        Label2.Text = "相关系数： " & ComputeRSquared(avg, tong)
                        For i = 1 To 860 Step 1
                            p2p(i - 1).X = i + 40
                            p2p(i - 1).Y = 360 - (y(0) + i * nd(0) * y(1) + (i * nd(0)) ^ 2 * y(2) + (i * nd(0)) ^ 3 * y(3)) / nd(1)
                        Next
                        curvefit.curve(cp, p2p, 0, Nothing)
                    Case 3
                        For i = 0 To cp.GetLength(1) - 1
                            cp(0, i) = Math.Log10(cp(0, i))

                        Next
                        Dim y() As Double = duoyuanfangchengzu(cp, 2)
                        SemiLogCalibrate(y)
                        For i = 0 To n - 1
                            tong(i) = y(0) + y(1) * cp(0, i)
                            avg(i) = cp(1, i)
                        Next

                        Label2.Text = "相关系数： " & ComputeRSquared(avg, tong)
                        curvefit.curve(cp, p2p, 1, y)
                    Case 4
                        For i = 0 To cp.GetLength(1) - 1
                            cp(0, i) = Math.Log10(cp(0, i))
                            cp(1, i) = Math.Log10(cp(1, i))
                        Next
                        Dim y() As Double = duoyuanfangchengzu(cp, 2)
                        duishu(y)
                        For i = 0 To n - 1
                            tong(i) = 10 ^ (y(0) + y(1) * cp(0, i))
                            avg(i) = 10 ^ cp(1, i)
                        Next
                        Label2.Text = "相关系数： " & ComputeRSquared(avg, tong)
                        curvefit.curve(cp, p2p, 2, y)
                    Case 5
                        For i = 0 To cp.GetLength(1) - 1
                            cp(1, i) = Math.Log(cp(1, i) / (blk - cp(1, i)))
                            cp(0, i) = Math.Log10(cp(0, i))
                        Next
                        Dim y() As Double = duoyuanfangchengzu(cp, 2)
                        ReDim Preserve y(2)
                        y(2) = blk
                        logitlog(y, blk)
                        For i = 0 To n - 1
                            tong(i) = Math.Exp(y(0) + y(1) * cp(0, i)) * blk / (1 + Math.Exp(y(0) + y(1) * cp(0, i)))
                            avg(i) = Math.Exp(cp(1, i)) * blk / (1 + Math.Exp(cp(1, i)))
                        Next
                        Label2.Text = "相关系数： " & ComputeRSquared(avg, tong)
                        curvefit.curve(cp, p2p, 3, y)
                    Case 6
                        ct(0, 0) = 100
                        ct(1, 0) = 3 '曲线图y坐标上限
                        curvefit.curve(ct, p2p, 0, Nothing)
                        Exit Sub
                    Case 7
                        Dim y() As Double = sicanshu(cp)
                        sican(y)
                        Dim dy As Single
                        For i = 1 To 860 Step 1
                            p2p(i - 1).X = i + 40
                            dy = (y(1) - y(2)) / (1 + (i * nd(0) / y(3)) ^ y(4)) + y(2)
                            p2p(i - 1).Y = 360 - (dy / nd(1))
                        Next

                        curvefit.curve(cp, p2p, 0, Nothing)
                    Case 8
                        Dim y(,) As Double = santy(cp)
                        InterpolateSegments(y, cp)
                        Label2.Text = ""

                        Dim xx As Double
                        Dim yy As Double
                        Dim pointer As Integer = 0
                        For i = 1 To 860
                            xx = i * nd(0)
                            If xx <= cp(0, 0) Then '小于第一个点
                                p2p(i - 1).X = i + 40
                                p2p(i - 1).Y = 360 - (y(3, 0) + xx * y(2, 0) + xx ^ 2 * y(1, 0) + xx ^ 3 * y(0, 0)) / nd(1)
                            Else

                                While xx > cp(0, pointer) And pointer <> cp.GetLength(1) - 1
                                    pointer += 1
                                End While

                                p2p(i - 1).X = i + 40
                                yy = y(3, pointer - 1) + xx * y(2, pointer - 1) + xx ^ 2 * y(1, pointer - 1) + xx ^ 3 * y(0, pointer - 1)
                                p2p(i - 1).Y = 360 - yy / nd(1)
                            End If
                        Next
                        curvefit.curve(cp, p2p, 0, Nothing)
                    Case 9
                        InterpolatePointToPoint(cp)
                        Label2.Text = ""
                        Dim p4(cp.GetLength(1) - 1) As Point
                        For i = 0 To cp.GetLength(1) - 1
                            p4(i).X = (cp(0, i) / nd(0)) + 40
                            p4(i).Y = 360 - (cp(1, i) / nd(1))
                        Next
                        curvefit.curve(cp, p4, 0, Nothing)
                End Select
            End If
        Catch ex As Exception
            MsgBox("发生错误。" & vbCrLf & "可能所选择的拟合方式不适合,或者输入的数据有误。")
        End Try
        n = 0

    End Sub
    Sub bangding()
        Dim lot() As String, n As Byte
        Dim a, c As Double
        Dim li, bh, lc, hb As Byte
        n = 0
        For i = 0 To 7 '检测孔位扫描
            For j = 0 To 11 '检测孔位扫描
                If Mid(info(i, j), 1, 3) = "std" Then '提取标准品样本名到数组lot中
                    ReDim Preserve lot(n)
                    lot(n) = info(i, j) & "*" & DataGridView4(j, i).Value & "%" & nongdu(i, j) & DataGridView4.Rows(i).HeaderCell.Value & DataGridView4.Columns(j).HeaderCell.Value
                    n += 1
                ElseIf Mid(info(i, j), 1, 3) = "ctr" Then
                    ReDim Preserve lot(n)
                    lot(n) = info(i, j) & "*" & DataGridView4(j, i).Value & "%" & nongdu(i, j) & DataGridView4.Rows(i).HeaderCell.Value & DataGridView4.Columns(j).HeaderCell.Value
                    n += 1
                ElseIf Mid(info(i, j), 1, 3) = "smp" Then
                    ReDim Preserve lot(n)
                    lot(n) = info(i, j) & "*" & DataGridView4(j, i).Value & "%" & nongdu(i, j) & DataGridView4.Rows(i).HeaderCell.Value & DataGridView4.Columns(j).HeaderCell.Value
                    n += 1
                End If
            Next
        Next
        lot = BubbleSort(lot)
        hb = 0
        bh = 0
        lc = 0
        For i = 0 To lot.Length - 1
            c = 0
            li = 0
            Dim duanxinxi, bhxinxi, avgxinxi, cvxinxi As String
            duanxinxi = Nothing
            bhxinxi = Nothing
            a = 0
            avgxinxi = Nothing
            cvxinxi = Nothing
            If TabControl1.SelectedIndex = 2 Then
                If Mid(lot(i), 1, 3) = "std" Then
                    For j = i To lot.Length - 1
                        If Mid(lot(i), 1, 6) = Mid(lot(j), 1, 6) Then
                            c += ExtractByPattern(lot(j), 1)
                            duanxinxi = duanxinxi & vbLf & ExtractByPattern(lot(j), 1)
                            bhxinxi = bhxinxi & vbLf & ExtractByPattern(lot(j), 2)
                            If IsNumeric(ExtractByPattern(lot(j), 3)) Then
                                avgxinxi = avgxinxi & vbLf & Format(Convert.ToDouble(ExtractByPattern(lot(j), 3)), "0.0000")
                            Else
                                avgxinxi = avgxinxi & vbLf & "+-0.000"
                            End If
                            li = li + 1
                        Else
                            Exit For
                        End If

                    Next
                    c = c / li
                    For j = i To i + li - 1
                        a += (ExtractByPattern(lot(j), 1) - c) ^ 2
                    Next
                    If li > 1 Then
                        a = (a / (li - 1)) ^ (1 / 2)
                    Else : a = 0
                    End If
                    n += 1
                    i = i + li - 1
                    duanxinxi = Replace(duanxinxi, vbLf, "", 1, 1)
                    bhxinxi = Replace(bhxinxi, vbLf, "", 1, 1)
                    avgxinxi = Replace(avgxinxi, vbLf, "", 1, 1)
                    If DataGridView1.RowCount <= bh + 1 Then
                        DataGridView1.Rows.Add()
                    End If

                    DataGridView1(0, bh).Value = Replace(Mid(lot(i), 1, 6), "std ", "", 1, 1)
                    If IsNumeric(ExtractByPattern(lot(i), 0)) Then
                        DataGridView1(1, bh).Value = CSng(ExtractByPattern(lot(i), 0))
                    Else
                        DataGridView1(1, bh).Value = ExtractByPattern(lot(i), 0)
                    End If
                    DataGridView1(2, bh).Value = bhxinxi
                    DataGridView1(3, bh).Value = avgxinxi
                    DataGridView1(4, bh).Value = duanxinxi
                    DataGridView1(5, bh).Value = Format(c, "0.000")
                    DataGridView1(6, bh).Value = Format(a, "0.000")
                    DataGridView1(7, bh).Value = Format(a * 100 / c, "0.000")
                    bh += 1
                End If
            ElseIf TabControl1.SelectedIndex = 3 Then
                If Mid(lot(i), 1, 3) = "ctr" Then
                    For j = i To lot.Length - 1
                        If ExtractByPattern(lot(i), 5) = ExtractByPattern(lot(j), 5) Then
                            c += ExtractByPattern(lot(j), 1)
                            duanxinxi = duanxinxi & vbLf & ExtractByPattern(lot(j), 1)
                            bhxinxi = bhxinxi & vbLf & ExtractByPattern(lot(j), 2)
                            If IsNumeric(ExtractByPattern(lot(j), 3)) Then
                                avgxinxi = avgxinxi & vbLf & Format(Convert.ToDouble(ExtractByPattern(lot(j), 3)), "0.0000")
                                cvxinxi = cvxinxi & vbLf & Format(Convert.ToDouble(ExtractByPattern(lot(j), 3)) * 100 / ExtractByPattern(lot(j), 0), "0.000")
                            Else
                                avgxinxi = avgxinxi & vbLf & "+-0.000"
                                cvxinxi = cvxinxi & vbLf & "+-0.000"
                            End If
                            li = li + 1
                        Else
                            Exit For
                        End If
                    Next
                    c = Format(c / li, "0.000")
                    n += 1
                    i = i + li - 1
                    duanxinxi = Replace(duanxinxi, vbLf, "", 1, 1)
                    bhxinxi = Replace(bhxinxi, vbLf, "", 1, 1)
                    avgxinxi = Replace(avgxinxi, vbLf, "", 1, 1)
                    cvxinxi = Replace(cvxinxi, vbLf, "", 1, 1)
                    If DataGridView2.RowCount <= lc + 1 Then
                        DataGridView2.Rows.Add()
                    End If

                    DataGridView2(0, lc).Value = "质控品"

                    If IsNumeric(ExtractByPattern(lot(i), 0)) Then
                        DataGridView2(1, lc).Value = CSng(ExtractByPattern(lot(i), 0))
                    Else
                        DataGridView2(1, lc).Value = ExtractByPattern(lot(i), 0)
                    End If
                    DataGridView2(2, lc).Value = bhxinxi
                    DataGridView2(3, lc).Value = duanxinxi
                    DataGridView2(4, lc).Value = c
                    DataGridView2(5, lc).Value = avgxinxi
                    DataGridView2(6, lc).Value = cvxinxi
                    lc += 1
                End If
            ElseIf TabControl1.SelectedIndex = 4 Then
                If Mid(lot(i), 1, 3) = "smp" Then
                    For j = i To lot.Length - 1
                        If ExtractByPattern(lot(i), 4) = ExtractByPattern(lot(j), 4) Then
                            If IsNumeric(ExtractByPattern(lot(j), 3)) Then c += ExtractByPattern(lot(j), 3)
                            duanxinxi = duanxinxi & vbLf & ExtractByPattern(lot(j), 1)
                            bhxinxi = bhxinxi & vbLf & ExtractByPattern(lot(j), 2)
                            If IsNumeric(ExtractByPattern(lot(j), 3)) Then
                                avgxinxi = avgxinxi & vbLf & Format(Convert.ToDouble(ExtractByPattern(lot(j), 3)), "0.0000")
                            Else
                                avgxinxi = avgxinxi & vbLf & "+-0.000"
                            End If
                            li = li + 1
                        Else
                            Exit For
                        End If

                    Next
                    c = c / li
                    For j = i To i + li - 1
                        If IsNumeric(ExtractByPattern(lot(j), 3)) Then a += (ExtractByPattern(lot(j), 3) - c) ^ 2
                    Next
                    If li > 1 Then
                        a = (a / (li - 1)) ^ (1 / 2)
                    Else : a = 0
                    End If

                    n += 1
                    i = i + li - 1
                    duanxinxi = Replace(duanxinxi, vbLf, "", 1, 1)
                    bhxinxi = Replace(bhxinxi, vbLf, "", 1, 1)
                    avgxinxi = Replace(avgxinxi, vbLf, "", 1, 1)
                    If DataGridView3.RowCount <= hb + 1 Then
                        DataGridView3.Rows.Add()
                    End If
                    DataGridView3(0, hb).Value = Replace(ExtractByPattern(lot(i), 4), "smp ", "", 1, 1)

                    DataGridView3(1, hb).Value = bhxinxi
                    DataGridView3(2, hb).Value = duanxinxi
                    DataGridView3(3, hb).Value = avgxinxi
                    DataGridView3(4, hb).Value = Format(c, "0.0000")
                    DataGridView3(5, hb).Value = Format(a, "0.000")
                    DataGridView3(6, hb).Value = Format(a * 100 / c, "0.000")
                    hb += 1
                End If
            End If
        Next
        Dim temp(6), codelot() As String
        If TabControl1.SelectedIndex = 4 And DataGridView3.RowCount > 2 Then
            ReDim codelot(DataGridView3.RowCount - 2)
            For i = 0 To DataGridView3.RowCount - 2
                codelot(i) = DataGridView3(0, i).Value
            Next
            codelot = BubbleSort(codelot)
            For i = 0 To DataGridView3.RowCount - 2
                For j = i To DataGridView3.RowCount - 2
                    If DataGridView3(0, j).Value = codelot(i) Then
                        For m = 0 To 6
                            temp(m) = DataGridView3(m, i).Value
                            DataGridView3(m, i).Value = DataGridView3(m, j).Value
                            DataGridView3(m, j).Value = temp(m)
                        Next
                        Exit For
                    End If
                Next
            Next
        End If
        hb = 0
        lc = 0
        n = 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        results()
    End Sub

    Private Sub TextBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Click
        If MonthCalendar1.Visible = False Then
            MonthCalendar1.Visible = True
            MonthCalendar1.Top = TextBox3.Bottom
            MonthCalendar1.Left = TextBox3.Left
        Else
            MonthCalendar1.Visible = False
        End If
    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        TextBox3.Text = MonthCalendar1.SelectionRange.Start
        MonthCalendar1.Visible = False
    End Sub
    Private Sub 打开ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开ToolStripMenuItem.Click
        Dim lines(), odRow(), str, th0, othstr As String, layoutRow(25) As String
        Dim sr As System.IO.TextReader
        On Error Resume Next
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "文本文件（*.txt)|*.txt"
        OpenFileDialog1.ShowDialog()
        If Len(OpenFileDialog1.FileName) = 0 Then Exit Sub ' empty string if user canceled  

        sr = System.IO.File.OpenText(OpenFileDialog1.FileName)
        str = sr.ReadToEnd()
        sr.Close()
        th0 = ExtractByPattern(str, 8)
        str = Replace(str, th0, "")
        othstr = Md5hash_String(str)
        If th0 <> othstr & vbNewLine Then
            MsgBox("源文件已被修改！不可识别！")
            Exit Sub
        End If
        lines = System.IO.File.ReadAllLines(OpenFileDialog1.FileName)
        TextBox1.Text = Replace(lines(1), "Name:", "")
        TextBox2.Text = Replace(lines(2), "Lot:", "")
        TextBox3.Text = Replace(lines(3), "LabDate:", "")
        Unit = Replace(lines(4), "Union:", "")
        ComboBox1.SelectedIndex = Replace(lines(26), "Curve:", "")
        For i As Byte = 0 To 7
            odRow = lines(i + 8).Split(vbTab)
            layoutRow = lines(i + 17).Split(vbTab)
            For j = 1 To 12
                info(i, j - 1) = Replace(layoutRow(j), "-", vbLf)
                DataGridView4(j - 1, i).Value = odRow(j)
            Next
        Next
        For i As Byte = 0 To 7
            For j As Byte = 0 To 11
                If info(i, j) <> "" Then
                    If Mid(info(i, j), 1, 3) = "std" Then
                        DataGridView4(j, i).Style.BackColor = Color.Green
                    ElseIf Mid(info(i, j), 1, 3) = "ctr" Then
                        DataGridView4(j, i).Style.BackColor = Color.YellowGreen
                    ElseIf Mid(info(i, j), 1, 3) = "smp" Then
                        DataGridView4(j, i).Style.BackColor = Color.LightSkyBlue
                    ElseIf Mid(info(i, j), 1, 3) = "blk" Then
                        DataGridView4(j, i).Style.BackColor = Color.Gray
                    End If
                Else
                    DataGridView4(j, i).Style.BackColor = Color.White
                End If
            Next
        Next
        results()

    End Sub


    Private Sub 保存布局ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存布局ToolStripMenuItem.Click
        Dim iff(27), value, ta As String
        value = Nothing
        ta = Nothing
        Dim iSw As System.IO.StreamWriter
        If IsNothing(info) Then
        Else
            iff(0) = "SaveTime:" & DateString() & " " & TimeString()
            iff(1) = "Name:" & TextBox1.Text
            iff(2) = "Lot:" & TextBox2.Text
            iff(3) = "LabDate:" & TextBox3.Text
            iff(4) = "Union:" & Unit
            iff(5) = "Notice:不要随意更改文本内容，否则将导致再次读取时发生错误。"
            iff(7) = "[OD Value]"
            iff(16) = "[Layout]"
            iff(26) = "Curve:" & ComboBox1.SelectedIndex
            iff(27) = "-END-"
            For i = 0 To 7
                ta = Nothing
                value = Nothing
                For j = 0 To 11
                    value = value & vbTab & info(i, j)
                    ta = ta & vbTab & DataGridView4(j, i).Value
                Next
                iff(i + 8) = ta
                value = Replace(value, vbLf, "-")
                iff(17 + i) = value
            Next
            SaveFileDialog1.Filter = "文本文件（*.txt)|*.txt"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            If (Len(SaveFileDialog1.FileName) = 0) Then Exit Sub
            Dim str, ketr As String
            str = SaveFileDialog1.FileName
            iSw = New System.IO.StreamWriter(str, False)
            iSw.NewLine = vbNewLine
            Dim k As Integer = 0

            While k <= 27
                iSw.WriteLine(iff(k))
                iSw.Flush()
                k += 1
            End While
            iSw.Close()
            iSw = Nothing
            Dim fileRead As System.IO.TextReader
            fileRead = System.IO.File.OpenText(str)
            ketr = Md5hash_String(fileRead.ReadToEnd)
            fileRead.Close()
            iSw = New System.IO.StreamWriter(str, True)
            iSw.NewLine = vbNewLine
            iSw.WriteLine(ketr)
            iSw.Flush()
            iSw.Close()
            iSw = Nothing
        End If
    End Sub

    Private Sub 布局设计ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 布局设计ToolStripMenuItem.Click
        sample_info.ShowDialog()
    End Sub

    Private Sub 粘贴ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 粘贴ToolStripMenuItem.Click
        Dim dgv As System.Windows.Forms.DataGridView = DataGridView4
        ' 去掉回车换行，以免分不清楚行  
        Dim s As String = System.Windows.Forms.Clipboard.GetText()
        If String.IsNullOrEmpty(s) Then
        Else
            s = s.Replace(vbCrLf, vbLf)
            s = s.Replace(vbCr, vbLf)
            s = s.TrimEnd(vbLf)

            Dim rows() As String = s.Split(vbLf)
            Dim cellArrs() As String
            Dim maxRowsCanPaste, maxColumnsCanPaste As Byte
            ' 取得能粘多少行  
            If rows.Length <= (8 - dgv.CurrentCell.RowIndex) Then
                maxRowsCanPaste = rows.Length
            Else
                maxRowsCanPaste = 8 - dgv.CurrentCell.RowIndex
            End If
            For i As Integer = 0 To maxRowsCanPaste - 1
                cellArrs = rows(i).Split(vbTab)
                ' 取得能粘多少单元格  
                If cellArrs.Length <= (12 - dgv.CurrentCell.ColumnIndex) Then
                    maxColumnsCanPaste = cellArrs.Length
                Else
                    maxColumnsCanPaste = 12 - dgv.CurrentCell.ColumnIndex
                End If
                For j As Integer = 0 To maxColumnsCanPaste - 1
                    dgv(dgv.CurrentCell.ColumnIndex + j, dgv.CurrentCell.RowIndex + i).Value = cellArrs(j)
                Next
            Next
        End If
    End Sub

    Private Sub 复制图像ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 复制图像ToolStripMenuItem.Click
        Dim yb As New Bitmap(907, 440)
        Dim g As Graphics = Graphics.FromImage(yb)
        g.FillRectangle(Brushes.White, 0, 0, 907, 440)
        g.DrawImage(PictureBox1.Image, 0, 0)
        Dim sf As New Font("宋体", 10) '设置载体
        Dim sf2 As New Font("calibri", 8) '设置载体
        g.DrawString("Name(Lot): " & TextBox1.Text & "(" & TextBox2.Text & ")", sf, Brushes.Black, 40, 380) '输入内容
        g.DrawString("Date: " & TextBox3.Text, sf, Brushes.Black, 40, 400)
        g.DrawString(ComboBox1.SelectedItem & "拟合", sf, Brushes.Black, 40 + 400, 380)
        g.DrawString(Label2.Text, sf, Brushes.Black, 40 + 400, 400)
        g.DrawString("support@mail.example " & DateString() & " " & TimeString(), sf2, Brushes.Black, 40 + 330, 0)
        '最后执行:
        My.Computer.Clipboard.SetImage(New Bitmap(yb))
    End Sub

    Private Sub 保存曲线图ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存曲线图ToolStripMenuItem.Click
        Dim iSw As System.IO.FileStream
        SaveFileDialog1.Filter = "PNG Image|*.png"
        SaveFileDialog1.Title = "保存"
        SaveFileDialog1.FileName = "曲线1"
        Dim saveResult As System.Windows.Forms.DialogResult = SaveFileDialog1.ShowDialog()
        Dim yb As New Bitmap(907, 440)
        Dim g As Graphics = Graphics.FromImage(yb)
        g.FillRectangle(Brushes.White, 0, 0, 907, 440)
        g.DrawImage(PictureBox1.Image, 0, 0)
        Dim sf As New Font("宋体", 10) '设置载体
        Dim sf2 As New Font("calibri", 8) '设置载体
        g.DrawString("Name(Lot): " & TextBox1.Text & "(" & TextBox2.Text & ")", sf, Brushes.Black, 40, 380) '输入内容
        g.DrawString("Date: " & TextBox3.Text, sf, Brushes.Black, 40, 400)
        g.DrawString(ComboBox1.SelectedItem & "拟合", sf, Brushes.Black, 40 + 400, 380)
        g.DrawString(Label2.Text, sf, Brushes.Black, 40 + 400, 400)
        g.DrawString("support@mail.example " & DateString() & " " & TimeString(), sf2, Brushes.Black, 40 + 330, 0)
        If saveResult = System.Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
            iSw = SaveFileDialog1.OpenFile()
            yb.Save(iSw, System.Drawing.Imaging.ImageFormat.Png)
            iSw.Close()
        End If
    End Sub
    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub 使用说明ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 使用说明ToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start(Application.StartupPath + "\MELISAHELP.doc")
        Catch ex As Exception
            MsgBox("帮助文件不存在。")
        End Try

    End Sub

    Private Sub 关于ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于ToolStripMenuItem.Click
        MsgBox("mELISA" & vbCrLf & "版本：" & GetType(Result).Assembly.GetName().Version.ToString())
    End Sub

    Private Sub 刷新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刷新ToolStripMenuItem.Click
        results()
    End Sub

    Private Sub DataGridView3_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DataGridView3.SortCompare
        If IsNumeric(e.CellValue1) And IsNumeric(e.CellValue2) Then
            e.Handled = True
            If Convert.ToDouble(e.CellValue1) - Convert.ToDouble(e.CellValue2) > 0 Then
                e.SortResult = 1
            ElseIf Convert.ToDouble(e.CellValue1) - Convert.ToDouble(e.CellValue2) < 0 Then
                e.SortResult = -1 '返回-1时排在前面
            Else
                e.SortResult = 0 '相等
            End If
        End If
    End Sub

End Class
