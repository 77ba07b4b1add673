Imports System.IO

''' <summary>文件 → 保存 and 文件 → 打开: the saved plate file, its MD5 line, and reading it back.</summary>
Public Class PlateFileTests
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "mELISA-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(folder)
    End Sub

    ''' <summary>A plate with three standards, a control, a blank and a sample, saved through 文件 → 保存.</summary>
    Private Function SavedPlate() As String
        Dim file = Path.Combine(folder, "plate1.txt")
        Dim r = Ui.Fresh()
        r.TextBox1.Text = "IgG"
        r.TextBox2.Text = "L01"
        r.TextBox3.Text = "2026/12/15"
        r.Unit = "ng/ml"
        Dim layout = {"std 01" & vbLf & "1", "std 02" & vbLf & "2", "std 03" & vbLf & "4", "ctr" & vbLf & "2", "blk", "smp S1"}
        Dim ods = {"0.3", "0.5", "0.9", "0.52", "0.05", "0.7"}
        For j = 0 To 5
            r.info(0, j) = layout(j)
            r.DataGridView4(j, 0).Value = ods(j)
        Next
        r.DataGridView4(11, 7).Value = "1.234"
        r.ComboBox1.SelectedIndex = 3
        Ui.Answering(Sub() r.保存布局ToolStripMenuItem.PerformClick(), Sub(d) Ui.Choose(r.SaveFileDialog1, file))
        Return file
    End Function

    <Fact>
    Public Sub Save_WritesThePlateWithAnMd5Line()
        Ui.Run(Sub()
                   Dim text = File.ReadAllText(SavedPlate())
                   Dim lines = text.Split({vbCrLf}, StringSplitOptions.None)
                   Assert.Equal({"Name:IgG", "Lot:L01", "LabDate:2026/12/15", "Union:ng/ml"}, lines.Skip(1).Take(4))
                   Assert.Equal("[OD Value]", lines(7))
                   Assert.Equal(vbTab & "0.3" & vbTab & "0.5" & vbTab & "0.9" & vbTab & "0.52" & vbTab & "0.05" & vbTab & "0.7" & New String(CChar(vbTab), 6), lines(8))
                   Assert.EndsWith(vbTab & "1.234", lines(15))
                   Assert.Equal("[Layout]", lines(16))
                   Assert.StartsWith(vbTab & "std 01-1" & vbTab & "std 02-2" & vbTab & "std 03-4" & vbTab & "ctr-2" & vbTab & "blk" & vbTab & "smp S1", lines(17))
                   Assert.Equal({"Curve:3", "-END-"}, lines.Skip(26).Take(2))
                   Dim body = text.Substring(0, text.IndexOf("-END-" & vbCrLf) + 7)
                   Assert.Equal(Global.mELISA.Module1.Md5hash_String(body) & vbCrLf, text.Substring(body.Length))
               End Sub)
    End Sub

    <Fact>
    Public Sub Open_BringsBackWhatWasSavedAndRefits()
        Ui.Run(Sub()
                   Dim file = SavedPlate()
                   Dim r = Ui.Fresh()
                   Dim said = Ui.Answering(Sub() r.打开ToolStripMenuItem.PerformClick(), Sub(d) Ui.Choose(r.OpenFileDialog1, file))
                   Assert.Empty(said)
                   Assert.Equal({"IgG", "L01", "2026/12/15", "ng/ml"}, {r.TextBox1.Text, r.TextBox2.Text, r.TextBox3.Text, r.Unit})
                   Assert.Equal(3, r.ComboBox1.SelectedIndex)
                   Assert.Equal("std 03" & vbLf & "4", r.info(0, 2))
                   Assert.Equal("smp S1", r.info(0, 5))
                   Assert.Null(r.info(1, 0))
                   Assert.Equal("0.52", r.DataGridView4(3, 0).Value)
                   Assert.Equal("1.234", r.DataGridView4(11, 7).Value)
                   Assert.Equal({Color.Green, Color.YellowGreen, Color.Gray, Color.LightSkyBlue, Color.White},
                                {r.DataGridView4(0, 0).Style.BackColor, r.DataGridView4(3, 0).Style.BackColor, r.DataGridView4(4, 0).Style.BackColor, r.DataGridView4(5, 0).Style.BackColor, r.DataGridView4(0, 1).Style.BackColor})
                   ' Semi-log through (1, 0.3), (2, 0.5), (4, 0.9): OD = 0.2667 + 0.9966 lg c, so 0.52 gives 1.7956.
                   Assert.Equal(1.7956, CDbl(r.nongdu(0, 3)), 4)
                   Assert.StartsWith("相关系数： 0.9", r.Label2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Open_RefusesAFileChangedByHand()
        Ui.Run(Sub()
                   Dim file = SavedPlate()
                   IO.File.WriteAllText(file, IO.File.ReadAllText(file).Replace("Lot:L01", "Lot:L02"))
                   Dim r = Ui.Fresh()
                   Dim said = Ui.Answering(Sub() r.打开ToolStripMenuItem.PerformClick(), Sub(d) Ui.Choose(r.OpenFileDialog1, file))
                   Assert.Equal({"源文件已被修改！不可识别！"}, said)
                   Assert.Equal("", r.TextBox2.Text)
                   Assert.Null(r.info(0, 0))
               End Sub)
    End Sub
End Class
