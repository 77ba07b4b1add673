''' <summary>帮助 → 使用说明, 帮助 → 关于... and 文件 → 退出.</summary>
Public Class MenuTests
    <Fact>
    Public Sub UserGuide_ShipsBesideTheProgram()
        Dim guide = IO.Path.Combine(Ui.ProgramFolder, "MELISAHELP.doc")
        Assert.Contains("布局设计", IO.File.ReadAllText(guide))
    End Sub

    <Fact>
    Public Sub UserGuide_MissingBesideTheRunningProgram_SaysSo()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   Assert.False(IO.File.Exists(IO.Path.Combine(Application.StartupPath, "MELISAHELP.doc")))
                   Assert.Equal({"帮助文件不存在。"}, Ui.Answering(Sub() r.使用说明ToolStripMenuItem.PerformClick()))
               End Sub)
    End Sub

    <Fact>
    Public Sub About_ShowsNameAndVersion()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   Dim version = GetType(Global.mELISA.Result).Assembly.GetName().Version.ToString()
                   Assert.Equal({"mELISA" & vbCrLf & "版本：" & version}, Ui.Answering(Sub() r.关于ToolStripMenuItem.PerformClick()))
               End Sub)
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindow()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   r.退出ToolStripMenuItem.PerformClick()
                   Assert.True(r.IsDisposed)
               End Sub)
    End Sub
End Class
