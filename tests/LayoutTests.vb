''' <summary>编辑 → 布局设计...: the layout dialog sample_info and what it hands back to Result.</summary>
Public Class LayoutTests
    ''' <summary>Selects the wells (such as "A01 B01") and marks them as kind with sign(), as 标记 does.</summary>
    Private Shared Sub Mark(ByVal d As Global.mELISA.sample_info, ByVal kind As Integer, ByVal wells As String, Optional ByVal name As String = Nothing, Optional ByVal conc As String = Nothing)
        Pick(d, wells)
        d.ComboBox1.SelectedIndex = kind
        If name IsNot Nothing Then d.TextBox1.Text = name
        If conc IsNot Nothing Then d.TextBox2.Text = conc
        d.sign()
    End Sub

    ''' <summary>Selects the wells as a click on the first and a ctrl-click on each other one would.</summary>
    Private Shared Sub Pick(ByVal d As Global.mELISA.sample_info, ByVal wells As String)
        Dim cells = wells.Split(" "c).Select(Function(w) d.DataGridView1(CInt(w.Substring(1)) - 1, Asc(w(0)) - Asc("A"))).ToList()
        d.DataGridView1.ClearSelection()
        d.DataGridView1.CurrentCell = cells(0)
        cells.ForEach(Sub(c) c.Selected = True)
    End Sub

    ''' <summary>Opens the dialog from the menu and lets design work in it while it is shown.</summary>
    Private Shared Sub Design(ByVal r As Global.mELISA.Result, ByVal design As Action(Of Global.mELISA.sample_info))
        Ui.Answering(Sub() r.布局设计ToolStripMenuItem.PerformClick(), Sub(f) design(CType(f, Global.mELISA.sample_info)))
    End Sub

    <Fact>
    Public Sub Layout_MarksWellsAndOkWritesThemToResult()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   Design(r, Sub(d)
                                 Assert.Equal("IU/ml", d.TextBox3.Text)
                                 Mark(d, 0, "A01 B01", "01", "1")
                                 Mark(d, 0, "A02 B02")
                                 Mark(d, 1, "C01", conc:="4")
                                 Mark(d, 2, "C02")
                                 Mark(d, 3, "D01", "P1")
                                 d.TextBox3.Text = "ng/ml"
                                 d.Button1.PerformClick()
                             End Sub)
                   Assert.Equal({"std 01" & vbLf & "1", "std 02" & vbLf & "2", "ctr" & vbLf & "4", "blk", "smp P1"},
                                {r.info(0, 0), r.info(1, 1), r.info(2, 0), r.info(2, 1), r.info(3, 0)})
                   Assert.Null(r.info(0, 2))
                   Assert.Equal("ng/ml", r.Unit)
                   Assert.Equal({Color.Green, Color.YellowGreen, Color.Gray, Color.LightSkyBlue},
                                {r.DataGridView4(0, 1).Style.BackColor, r.DataGridView4(0, 2).Style.BackColor, r.DataGridView4(1, 2).Style.BackColor, r.DataGridView4(0, 3).Style.BackColor})
               End Sub)
    End Sub

    <Fact>
    Public Sub Cancel_LeavesResultAsItWas()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   Design(r, Sub(d)
                                 Mark(d, 2, "A01")
                                 d.TextBox3.Text = "ng/ml"
                                 d.Button2.PerformClick()
                             End Sub)
                   Assert.Null(r.info(0, 0))
                   Assert.Equal("IU/ml", r.Unit)
                   Design(r, Sub(d)
                                 Assert.Null(d.DataGridView1(0, 0).Value)
                                 d.Button2.PerformClick()
                             End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub Standards_NumberAndConcentrationMoveOn_ReplicatesTakeTheNewConcentration()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   Design(r, Sub(d)
                                 Mark(d, 0, "A01", "3", "0.5")
                                 Assert.Equal({"4", "1"}, {d.TextBox1.Text, d.TextBox2.Text})
                                 Mark(d, 0, "A02", "03", "7")
                                 Assert.Equal("std 03" & vbLf & "7", d.DataGridView1(0, 0).Value)
                                 Mark(d, 0, "A03", "x", "1")
                                 Assert.Equal("std 00" & vbLf & "1", d.DataGridView1(2, 0).Value)
                                 Mark(d, 0, "A04", "5", "-1")
                                 Mark(d, 1, "A05", conc:="abc")
                                 Assert.Null(d.DataGridView1(3, 0).Value)
                                 Assert.Null(d.DataGridView1(4, 0).Value)
                                 d.Button2.PerformClick()
                             End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub Samples_RunNumbering()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   Design(r, Sub(d)
                                 d.CheckBox1.Checked = True
                                 Mark(d, 3, "E01 E02 E03", "S5")
                                 Assert.Equal("S8", d.TextBox1.Text)
                                 Mark(d, 3, "F01 F02", "Q")
                                 Assert.Equal("Q3", d.TextBox1.Text)
                                 Dim names = Enumerable.Range(0, 3).Select(Function(j) CStr(d.DataGridView1(j, 4).Value)).Concat(
                                             Enumerable.Range(0, 2).Select(Function(j) CStr(d.DataGridView1(j, 5).Value)))
                                 Assert.Equal({"smp Q1", "smp Q2", "smp S5", "smp S6", "smp S7"}, names.OrderBy(Function(n) n))
                                 d.CheckBox1.Checked = False
                                 Mark(d, 3, "G01 G02", "a*b%-c")
                                 Assert.Equal({"smp abc", "smp abc"}, {d.DataGridView1(0, 6).Value, d.DataGridView1(1, 6).Value})
                                 d.Button2.PerformClick()
                             End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectingAMarkedWell_LoadsIt_ClearAndDeleteEmpty()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   r.info(0, 0) = "std 07" & vbLf & "2.5"
                   r.info(0, 1) = "ctr" & vbLf & "8"
                   r.info(0, 2) = "smp P9"
                   r.info(0, 3) = "blk"
                   Design(r, Sub(d)
                                 Pick(d, "A01")
                                 Assert.Equal({"0", "07", "2.5"}, {CStr(d.ComboBox1.SelectedIndex), d.TextBox1.Text, d.TextBox2.Text})
                                 Pick(d, "A02")
                                 Assert.Equal({"1", "8"}, {CStr(d.ComboBox1.SelectedIndex), d.TextBox2.Text})
                                 Pick(d, "A03")
                                 Assert.Equal({"3", "P9"}, {CStr(d.ComboBox1.SelectedIndex), d.TextBox1.Text})
                                 Pick(d, "A04")
                                 Assert.Equal(2, d.ComboBox1.SelectedIndex)
                                 Pick(d, "A01 A02")
                                 d.Button4.PerformClick()
                                 Pick(d, "A03")
                                 Ui.Raise(d.DataGridView1, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                                 d.Button1.PerformClick()
                             End Sub)
                   Assert.Equal({Nothing, Nothing, Nothing, "blk"}, {r.info(0, 0), r.info(0, 1), r.info(0, 2), r.info(0, 3)})
                   Assert.Equal(Color.White, r.DataGridView4(0, 0).Style.BackColor)
               End Sub)
    End Sub
End Class
