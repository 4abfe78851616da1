''' <summary>
''' The jobs of the near-copies of Hverfaskra (a number and a name kept in IBFIL/&lt;file&gt; through a
''' grid and the Breyta / Ný / Eyða menu), driven through the form; each screen's tests call these.
''' </summary>
Public Module GridRegister

    ''' <summary>A fresh store holding numbers 10, 1, 2 and the form shown on it.</summary>
    Public Function OpenRegister(Of T As Form)(f As Func(Of T), file As String, num As String, name As String) As T
        NewStore()
        WriteData("IBFIL", file, file & "1", num & "=10|" & name & "=Vestur", num & "=1|" & name & "=Austur", num & "=2|" & name & "=Mið")
        Return Shown(f())
    End Function

    Public Sub ListsAndPositions(f As Form)
        Dim grid = Member(Of DataGridView)(f, "dataGridView")
        Assert.Equal({"1|Austur", "2|Mið", "10|Vestur"}, GridRows(grid))
        Member(Of TextBox)(f, "tbxNumer").Text = "2"
        Assert.Equal({"2|Mið", "10|Vestur"}, GridRows(grid))
        Member(Of TextBox)(f, "tbxNumer").Text = "2a"
        Assert.Equal({"2|Mið", "10|Vestur"}, GridRows(grid))
        Member(Of TextBox)(f, "tbxNumer").Text = "99"
        Assert.Empty(GridRows(grid))
        Member(Of ToolStripMenuItem)(f, "toolStripMnuBreyta").PerformClick()
    End Sub

    Public Sub AddsAndRefusesAnExistingNumber(f As Form, file As String, num As String, name As String)
        Using d As New Dialogs()
            For Each pair In {({"4", "Norður"}), ({"1", "Annað"})}
                Member(Of ToolStripMenuItem)(f, "toolStripMnuNy").PerformClick()
                Member(Of TextBox)(f, "txtwNumer").Text = pair(0)
                Member(Of TextBox)(f, "txtwLysing").Text = pair(1)
                Member(Of Button)(f, "btnAdd").PerformClick()
            Next
            Assert.Equal({"1|Austur", "10|Vestur", "2|Mið", "4|Norður"}, ReadData("IBFIL", file, num, name).Select(Function(s) s.Replace(num & "=", "").Replace(name & "=", "")).OrderBy(Function(s) s))
            Assert.Equal({"4|Norður"}, GridRows(Member(Of DataGridView)(f, "dataGridView")).Where(Function(s) s.StartsWith("4")))
            Assert.Single(d.Texts)
            Assert.Contains("Færslu ekki bætt við!", d.AllText())
        End Using
    End Sub

    ''' <summary>Changes the name of number 2 through Breyta (the grid then starts there), then deletes number 10 through Eyða.</summary>
    Public Sub ChangesAndDeletes(f As Form, file As String, num As String, name As String)
        SelectRow(f, "dataGridView", 1)
        Member(Of ToolStripMenuItem)(f, "toolStripMnuBreyta").PerformClick()
        Assert.Equal("2", Member(Of TextBox)(f, "txtwNumer").Text.Trim())
        Member(Of TextBox)(f, "txtwLysing").Text = "Miðbær"
        Member(Of Button)(f, "btnChange").PerformClick()
        Assert.Equal({"2|Miðbær", "10|Vestur"}, GridRows(Member(Of DataGridView)(f, "dataGridView")))
        SelectRow(f, "dataGridView", 1)
        Member(Of ToolStripMenuItem)(f, "toolStripMnyEyda").PerformClick()
        Member(Of Button)(f, "btnDelete").PerformClick()
        Assert.Equal({num & "=1|" & name & "=Austur", num & "=2|" & name & "=Miðbær"}, ReadData("IBFIL", file, num, name).OrderBy(Function(s) s))
    End Sub

    Public Sub SelectRow(f As Form, gridName As String, index As Integer)
        Dim grid = Member(Of DataGridView)(f, gridName)
        grid.CurrentCell = grid.Rows(index).Cells(0)
        grid.Rows(index).Selected = True
    End Sub

End Module
