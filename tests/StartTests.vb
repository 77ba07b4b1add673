Imports System.Diagnostics

Public Class StartTests
    <Fact>
    Public Sub Start_OpensThePlateWindow()
        ' The program as the start command runs it: MyApplication creates Result and keeps it open.
        Dim exe = IO.Path.Combine(Ui.ProgramFolder, "mELISA.exe")
        Using program = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .RedirectStandardError = True})
            Dim exited = program.WaitForExit(5000)
            If Not exited Then program.Kill()
            Assert.False(exited, program.StandardError.ReadToEnd())
        End Using
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   Assert.Equal("酶标板", r.TabControl1.SelectedTab.Text)
                   Assert.Equal("ABCDEFGH", String.Concat(r.DataGridView4.Rows.Cast(Of DataGridViewRow).Select(Function(row) row.HeaderCell.Value)))
                   Assert.Equal(Enumerable.Range(1, 12).Select(Function(n) n.ToString("00")), r.DataGridView4.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
                   Assert.Equal({"实验时间：", "项目名称：", "批号："}, {r.Label3.Text, r.Label5.Text, r.Label4.Text})
               End Sub)
    End Sub
End Class
