''' <summary>The 酶标板 tab: typing, deleting and pasting OD values, and the experiment date.</summary>
Public Class PlateGridTests
    Private Shared Function Row(ByVal r As Global.mELISA.Result, ByVal index As Integer) As String
        Return String.Join(",", Enumerable.Range(0, 12).Select(Function(j) CStr(r.DataGridView4(j, index).Value)))
    End Function

    <Fact>
    Public Sub TypedValuesStay_DeleteEmptiesTheSelectedWells()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   For Each j In {0, 1, 2}
                       r.DataGridView4.CurrentCell = r.DataGridView4(j, 0)
                       r.DataGridView4.BeginEdit(True)
                       r.DataGridView4.EditingControl.Text = "0." & j + 1
                       r.DataGridView4.EndEdit()
                   Next
                   Assert.Equal("0.1,0.2,0.3,,,,,,,,,", Row(r, 0))
                   r.DataGridView4.ClearSelection()
                   r.DataGridView4(0, 0).Selected = True
                   r.DataGridView4(2, 0).Selected = True
                   Ui.Raise(r.DataGridView4, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                   Assert.Equal(",0.2,,,,,,,,,,", Row(r, 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub Paste_FillsFromTheCurrentCell_ClippedToThePlate()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   Clipboard.SetText("1" & vbTab & "2" & vbTab & "3" & vbCrLf & "4" & vbTab & "5" & vbTab & "6" & vbCrLf & "7" & vbTab & "8" & vbTab & "9" & vbCrLf)
                   r.DataGridView4.CurrentCell = r.DataGridView4(10, 6)
                   r.粘贴ToolStripMenuItem.PerformClick()
                   Assert.Equal(",,,,,,,,,,1,2", Row(r, 6))
                   Assert.Equal(",,,,,,,,,,4,5", Row(r, 7))
                   Assert.Equal(",,,,,,,,,,,", Row(r, 5))
               End Sub)
    End Sub

    <Fact>
    Public Sub CtrlV_PastesTextWithoutAFinalLineBreak()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   Clipboard.SetText("0.5" & vbTab & "0.6" & vbLf & "0.7")
                   r.DataGridView4.CurrentCell = r.DataGridView4(0, 0)
                   Ui.Raise(r.DataGridView4, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.V))
                   Assert.Equal("0.5,0.6,,,,,,,,,,", Row(r, 0))
                   Assert.Equal("0.7,,,,,,,,,,,", Row(r, 1))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExperimentDate_PickedOnTheCalendar()
        Ui.Run(Sub()
                   Dim r = Ui.Fresh()
                   Ui.Raise(r.TextBox3, "OnClick", EventArgs.Empty)
                   Ui.Raise(r.TextBox3, "OnClick", EventArgs.Empty)
                   Assert.False(r.MonthCalendar1.Visible)
                   Ui.Raise(r.TextBox3, "OnClick", EventArgs.Empty)
                   Assert.True(r.MonthCalendar1.Visible)
                   Dim day = #12/15/2026#
                   r.MonthCalendar1.SetDate(day)
                   Ui.Raise(r.MonthCalendar1, "OnDateSelected", New DateRangeEventArgs(day, day))
                   Assert.Equal(CStr(day), r.TextBox3.Text)
                   Assert.False(r.MonthCalendar1.Visible)
               End Sub)
    End Sub
End Class
