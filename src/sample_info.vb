''' <summary>
''' Lets the user label each cell of an 8-row by 12-column grid (rows headed A to H) as a standard,
''' control, blank or sample, then copies the grid back into Result. On load the grid is filled from
''' Result.info and the text box from Result.Unit. ComboBox1 picks the label kind and shows the
''' matching inputs. sign() then writes labels of the form "std NN" plus a line break and a value,
''' "ctr" plus a line break and a value, "blk", or "smp " plus text into every selected cell.
''' Selecting a labelled cell loads its kind and values back into the inputs. Button1 stores the
''' grid in Result.info and colours Result.DataGridView4 by each cell's three-letter prefix, while
''' Button2 closes without storing, so the next load shows Result.info unchanged.
''' </summary>
Public Class sample_info

    Public Sub New()
        KeyPreview = True
        InitializeComponent()
    End Sub

    Private Sub sample_info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rows are only built while the grid is empty, so reopening the same form instance does
        ' not add a second set of eight rows.
        If DataGridView1.RowCount = 0 Then
            Dim i As Integer
            For i = 1 To 8
                DataGridView1.Rows.Add()
                DataGridView1.Rows.Item(i - 1).Height = 35
            Next
            DataGridView1.Rows.Item(0).HeaderCell.Value = "A"
            DataGridView1.Rows.Item(1).HeaderCell.Value = "B"
            DataGridView1.Rows.Item(2).HeaderCell.Value = "C"
            DataGridView1.Rows.Item(3).HeaderCell.Value = "D"
            DataGridView1.Rows.Item(4).HeaderCell.Value = "E"
            DataGridView1.Rows.Item(5).HeaderCell.Value = "F"
            DataGridView1.Rows.Item(6).HeaderCell.Value = "G"
            DataGridView1.Rows.Item(7).HeaderCell.Value = "H"
            ' Setting the index raises ComboBox1_SelectedIndexChanged, which sets up the inputs
            ' for the "std" mode.
            ComboBox1.SelectedIndex = 0
        End If
        Dim l As Integer
        Dim m As Integer
        ' The loop reads columns 0 to 11, so the designer grid must have at least twelve columns.
        For l = 0 To 7
            For m = 0 To 11
                DataGridView1.Item(m, l).Value = Result.info(l, m)
            Next
        Next
        TextBox3.Text = Result.Unit
    End Sub


    Private Sub sample_info_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub


    Private Sub sample_info_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.SelectedIndex
            Case 0
                TextBox1.Text = "00"
                TextBox1.Enabled = True
                TextBox1.Visible = True
                Label1.Visible = True
                TextBox2.Visible = True
                TextBox2.Text = "1"
                Label2.Visible = True
                TextBox2.Select()
                CheckBox1.Visible = False
            Case 1
                TextBox1.Text = "Ctr"
                TextBox1.Visible = False
                Label1.Visible = False
                TextBox2.Visible = True
                TextBox2.Text = "1"
                TextBox2.Select()
                Label2.Visible = True
                CheckBox1.Visible = False
            Case 2
                TextBox1.Text = "BLK"
                TextBox1.Enabled = False
                TextBox1.Visible = False
                Label1.Visible = False
                TextBox2.Visible = False
                TextBox2.Text = "1"
                Label2.Visible = False
                CheckBox1.Visible = False
            Case 3
                TextBox1.Text = "1"
                TextBox1.Enabled = True
                Label1.Visible = True
                TextBox1.Visible = True
                TextBox2.Visible = False
                Label2.Visible = False
                TextBox1.Select()
                CheckBox1.Visible = True
        End Select
        ' Focus goes back to the grid so that Enter and Delete reach DataGridView1_KeyDown.
        DataGridView1.Focus()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim a As Integer
            ' Clears every selected cell; Button4 does the same thing.
            For a = 0 To DataGridView1.SelectedCells.Count - 1
                DataGridView1.SelectedCells(a).Value = Nothing
            Next
        ElseIf e.KeyCode = Keys.Enter Then
            sign()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 7
            For j = 0 To 11
                Result.info(i, j) = DataGridView1.Item(j, i).Value
                Result.Unit = TextBox3.Text
                ' An empty cell holds Nothing, which compares equal to "", so it takes the White
                ' branch. Text with none of the four prefixes leaves that cell's colour in
                ' DataGridView4 unchanged.
                If DataGridView1.Item(j, i).Value <> "" Then
                    If Mid(DataGridView1.Item(j, i).Value, 1, 3) = "std" Then
                        Result.DataGridView4.Item(j, i).Style.BackColor = Color.Green
                    ElseIf Mid(DataGridView1.Item(j, i).Value, 1, 3) = "ctr" Then
                        Result.DataGridView4.Item(j, i).Style.BackColor = Color.YellowGreen
                    ElseIf Mid(DataGridView1.Item(j, i).Value, 1, 3) = "smp" Then
                        Result.DataGridView4.Item(j, i).Style.BackColor = Color.LightSkyBlue
                    ElseIf Mid(DataGridView1.Item(j, i).Value, 1, 3) = "blk" Then
                        Result.DataGridView4.Item(j, i).Style.BackColor = Color.Gray
                    End If
                Else
                    Result.DataGridView4.Item(j, i).Style.BackColor = Color.White
                End If
            Next
        Next
        Me.Close()
    End Sub

    Public Sub sign()
        Select Case ComboBox1.SelectedIndex
            Case 0
                ' A non-numeric or negative value leaves the cells untouched and puts the cursor
                ' back in TextBox2.
                If Not IsNumeric(TextBox2.Text) Then
                    TextBox2.Select()
                    Exit Sub
                End If
                If TextBox2.Text < 0 Then
                    TextBox2.Select()
                    Exit Sub
                End If
                ' If the call on the standard number returns "", the number restarts at 0, which
                ' gives the label "std 00".
                If ExtractByPattern(TextBox1.Text, 7) = "" Then TextBox1.Text = 0
                Dim c As Integer
                For c = 0 To DataGridView1.SelectedCells.Count - 1
                    DataGridView1.SelectedCells(c).Value = "std " & Format(Int(TextBox1.Text), "00") & vbLf & TextBox2.Text
                Next
                Dim d As Integer
                Dim e As Integer
                ' Every existing cell whose first six characters match the current "std NN" label
                ' is rewritten with the new value, so all cells for one standard number keep the
                ' same second line.
                For d = 0 To 7
                    For e = 0 To 11
                        If DataGridView1.Item(e, d).Value <> "" Then
                            If Mid(DataGridView1.Item(e, d).Value, 1, 3) = "std" Then
                                If Mid(DataGridView1.Item(e, d).Value, 1, 6) = "std " & Format(Int(TextBox1.Text), "00") Then
                                    DataGridView1.Item(e, d).Value = "std " & Format(Int(TextBox1.Text), "00") & vbLf & TextBox2.Text
                                End If
                            End If
                        End If
                    Next
                Next
                ' With the string "00", += 1 adds numerically and gives "1", which Format turns
                ' into "01" on the next call. TextBox2 doubles at the same time, so repeated
                ' presses give std 00/1, std 01/2, std 02/4.
                TextBox1.Text += 1
                TextBox2.Text *= 2
            Case 1
                If Not IsNumeric(TextBox2.Text) Then
                    TextBox2.Select()
                    Exit Sub
                End If
                If TextBox2.Text < 0 Then
                    TextBox2.Select()
                    Exit Sub
                End If
                Dim f As Integer
                For f = 0 To DataGridView1.SelectedCells.Count - 1
                    DataGridView1.SelectedCells(f).Value = "ctr" & vbLf & TextBox2.Text
                Next
            Case 2
                Dim g As Integer
                For g = 0 To DataGridView1.SelectedCells.Count - 1
                    DataGridView1.SelectedCells(g).Value = "blk"
                Next
            Case 3
                ' Removes "*", "%" and "-" from the sample text before it is written into any
                ' cell.
                TextBox1.Text = Replace(TextBox1.Text, "*", "")
                TextBox1.Text = Replace(TextBox1.Text, "%", "")
                TextBox1.Text = Replace(TextBox1.Text, "-", "")
                If CheckBox1.Checked = False Then
                    Dim h As Integer
                    For h = 0 To DataGridView1.SelectedCells.Count - 1
                        DataGridView1.SelectedCells(h).Value = "smp " & TextBox1.Text
                    Next
                Else
                    If ExtractByPattern(TextBox1.Text, 6) = "" Then
                        Dim n As Integer = 0
                        Dim i As Integer
                        For i = 0 To DataGridView1.SelectedCells.Count - 1
                            ' Subtraction binds tighter than &, so the count is worked out first.
                            ' With text "A" and three selected cells, i = 0, 1, 2 gives "smp A3",
                            ' "smp A2", "smp A1", and TextBox1 then becomes "A4".
                            DataGridView1.SelectedCells(i).Value = "smp " & TextBox1.Text & DataGridView1.SelectedCells.Count - i
                            n += 1
                        Next
                        TextBox1.Text = TextBox1.Text & n + 1
                    Else
                        Dim n As Integer = 0
                        ' str keeps the front of the text, shortened by the length of what
                        ' ExtractByPattern(..., 6) returned.
                        Dim str = Mid(TextBox1.Text, 1, Len(TextBox1.Text) - Len(ExtractByPattern(TextBox1.Text, 6)))
                        Dim i As Integer
                        For i = 0 To DataGridView1.SelectedCells.Count - 1
                            DataGridView1.SelectedCells(i).Value = "smp " & str & DataGridView1.SelectedCells.Count - i + ExtractByPattern(TextBox1.Text, 6) - 1
                            n += 1
                        Next
                        TextBox1.Text = str & ExtractByPattern(TextBox1.Text, 6) + n
                    End If

                End If
        End Select
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        sign()
    End Sub


    ''' <summary>
    ''' Enter in any of the three text boxes applies the current label, then returns selection to
    ''' the grid.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            sign()
            DataGridView1.Select()
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            sign()
            DataGridView1.Select()
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            sign()
            DataGridView1.Select()
        End If
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        ' Only the first selected cell is read. Its kind and values are copied into the inputs so
        ' that pressing Enter writes them again.
        If DataGridView1.SelectedCells.Count = 0 Then Exit Sub
        Dim str As String = DataGridView1.SelectedCells(0).Value
        If str <> "" Then
            If Mid(str, 1, 3) = "std" Then

                ' The index is set before the text boxes are filled, because a change of index
                ' runs ComboBox1_SelectedIndexChanged, which writes its own defaults into TextBox1
                ' and TextBox2.
                ComboBox1.SelectedIndex = 0
                ' Characters 5 and 6 are the two-digit number that follows "std ".
                TextBox1.Text = Mid(str, 5, 2)
                TextBox2.Text = ExtractByPattern(str, 0)
            ElseIf Mid(str, 1, 3) = "ctr" Then

                ComboBox1.SelectedIndex = 1
                TextBox2.Text = ExtractByPattern(str, 0)
            ElseIf Mid(str, 1, 3) = "smp" Then

                ComboBox1.SelectedIndex = 3
                ' Everything after "smp " goes into TextBox1.
                TextBox1.Text = Mid(str, 5, Len(str) - 4)
            ElseIf Mid(str, 1, 3) = "blk" Then

                ComboBox1.SelectedIndex = 2
            End If
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Moves the cursor to TextBox1 so the sample text can be edited right after numbering is
        ' turned on or off.
        TextBox1.Focus()
    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i As Integer
        For i = 0 To DataGridView1.SelectedCells.Count - 1
            DataGridView1.SelectedCells(i).Value = Nothing
        Next
    End Sub
End Class
