Imports PelsaTix

''' <summary>The districts register, IBFIL/IH0000P, through its screen.</summary>
Public Class HverfaskraTests

    Private Shared Function Open() As Hverfaskra
        NewStore()
        ' Numbers are seeded as 10, 1, 2 so the grid's numeric ordering shows.
        WriteData("IBFIL", "IH0000P", "IH0000P1", "IHHVER=10|IHHVEH=Vestur", "IHHVER=1|IHHVEH=Austur", "IHHVER=2|IHHVEH=Mið")
        Return Shown(New Hverfaskra())
    End Function

    ''' <summary>
    ''' Index counts grid rows in display order, so 0 is number 1, 1 is number 2 and 2 is number 10.
    ''' </summary>
    Private Shared Sub SelectRow(f As Hverfaskra, index As Integer)
        Dim grid = Member(Of DataGridView)(f, "dataGridView")
        grid.CurrentCell = grid.Rows(index).Cells(0)
        grid.Rows(index).Selected = True
    End Sub

    <Fact>
    Public Sub ListsInNumberOrderAndTypedNumberPositions()
        Using f = Open()
            Dim grid = Member(Of DataGridView)(f, "dataGridView")
            ' The numbers sort by value, putting 10 after 2; as text it would come before 2.
            Assert.Equal({"1|Austur", "2|Mið", "10|Vestur"}, GridRows(grid))
            ' Typing 2 lists from 2 onward, 2a lists the same rows, and 99 is above every number,
            ' so the grid is left empty.
            Member(Of TextBox)(f, "tbxNumer").Text = "2"
            Assert.Equal({"2|Mið", "10|Vestur"}, GridRows(grid))
            Member(Of TextBox)(f, "tbxNumer").Text = "2a"
            Assert.Equal({"2|Mið", "10|Vestur"}, GridRows(grid))
            Member(Of TextBox)(f, "tbxNumer").Text = "99"
            Assert.Empty(GridRows(grid))
            ' Breyta is pressed on an empty grid only to check that it does not throw.
            Member(Of ToolStripMenuItem)(f, "toolStripMnuBreyta").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub AddsAndRefusesAnExistingNumber()
        Using f = Open(), d As New Dialogs()
            Member(Of ToolStripMenuItem)(f, "toolStripMnuNy").PerformClick()
            Member(Of TextBox)(f, "txtwNumer").Text = "4"
            Member(Of TextBox)(f, "txtwLysing").Text = "Norður"
            Member(Of Button)(f, "btnAdd").PerformClick()
            Assert.Contains("IHHVER=4|IHHVEH=Norður", ReadData("IBFIL", "IH0000P", "IHHVER", "IHHVEH"))
            ' A new number is written without any dialog.
            Assert.Empty(d.Texts)

            Member(Of ToolStripMenuItem)(f, "toolStripMnuNy").PerformClick()
            Member(Of TextBox)(f, "txtwNumer").Text = "1"
            Member(Of TextBox)(f, "txtwLysing").Text = "Annað"
            Member(Of Button)(f, "btnAdd").PerformClick()
            ' Adding the existing number 1 is refused, and the stored name stays Austur.
            Assert.Contains("Færslu ekki bætt við!", d.AllText())
            Assert.Contains("IHHVER=1|IHHVEH=Austur", ReadData("IBFIL", "IH0000P", "IHHVER", "IHHVEH"))
        End Using
    End Sub

    <Fact>
    Public Sub ChangesTheSelectedName()
        Using f = Open()
            SelectRow(f, 1)
            Member(Of ToolStripMenuItem)(f, "toolStripMnuBreyta").PerformClick()
            Assert.Equal("2", Member(Of TextBox)(f, "txtwNumer").Text.Trim())
            Member(Of TextBox)(f, "txtwLysing").Text = "Miðbær"
            Member(Of Button)(f, "btnChange").PerformClick()
            ' The rows are compared sorted as text, so 10 comes before 2.
            Assert.Equal({"IHHVER=1|IHHVEH=Austur", "IHHVER=10|IHHVEH=Vestur", "IHHVER=2|IHHVEH=Miðbær"},
                         ReadData("IBFIL", "IH0000P", "IHHVER", "IHHVEH").OrderBy(Function(s) s))
        End Using
    End Sub

    <Fact>
    Public Sub DeletesTheSelectedDistrict()
        Using f = Open()
            ' Index 2 is number 10, and only 1 and 2 remain after the delete.
            SelectRow(f, 2)
            Member(Of ToolStripMenuItem)(f, "toolStripMnyEyda").PerformClick()
            Member(Of Button)(f, "btnDelete").PerformClick()
            Assert.Equal({"IHHVER=1", "IHHVER=2"}, ReadData("IBFIL", "IH0000P", "IHHVER").OrderBy(Function(s) s))
        End Using
    End Sub

End Class
