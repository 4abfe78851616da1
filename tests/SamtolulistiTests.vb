Imports PelsaTix

''' <summary>Births and deaths per month of the current year, AMFIL/AM0105L and AM0107L over AM0001P, through its screen.</summary>
Public Class SamtolulistiTests

    ''' <summary>
    ''' Builds data around today's year and checks the monthly totals, then the drill-down grid that
    ''' a click on a month or on the total row fills, then the Excel export. The data has 100
    ''' residents born in March, one death in February, and one resident born in April but marked UG
    ''' in ATHEIT. The data is written before Shown, so it is in place when the form loads and lists
    ''' the totals.
    ''' </summary>
    <Fact>
    Public Sub CountsPerMonthListsOnClickAndExports()
        NewStore()
        ' Two-digit year as it appears in a kennitala and in ATDAGS, zero padded, so a year ending
        ' in 5 gives "05".
        Dim y As Integer = Date.Today.Year, yy As String = (y Mod 100).ToString("00")
        ' Each ATKENN is 0103, then yy, then 1001 to 1100, so every child is born in March of this
        ' year and every number stays ten digits long.
        Dim births = Enumerable.Range(1, 100).Select(Function(i) "ATKENN=0103" & yy & (1000 + i).ToString() & "|ATNAFN=Barn " & i & "|ATHEIM=Gata 1|ATFART=" & y & "|ATAFDR=|ATHEIT=")
        WriteData("AMFIL", "AM0001P", "AM0001P1", births.Concat({
                  "ATKENN=1203401239|ATNAFN=Jón Jónsson|ATHEIM=Gata 2|ATFART=1940|ATAFDR=LÉST|ATHEIT=|ATDAGS=1502" & yy,
                  "ATKENN=0104" & yy & "2000|ATNAFN=Utangarðs|ATHEIM=Gata 3|ATFART=" & y & "|ATAFDR=|ATHEIT=UG"}).ToArray())
        Using f = Shown(New Samtolulisti()), d As New Dialogs()
            Dim grid = Member(Of DataGridView)(f, "dataGridView")
            Dim rows = GridRows(grid)
            ' rows(0) is January, so rows(1) is February and rows(12) is the total row. The total
            ' of 100 shows that the UG resident is not counted.
            Assert.Equal({"2 / Febrúar|0|1", "3 / Mars|100|0", "Alls samtals:|100|1"}, {rows(1), rows(2), rows(12)})
            grid.CurrentCell = grid.Rows(1).Cells(0)
            ' The click handler is private and works from CurrentCell, so the test sets the cell
            ' first and then calls the handler directly.
            CallPrivate(f, "dataGridView_Click", grid, EventArgs.Empty)
            Assert.Equal({"|Börn sem fæðast í febrúar|", "ATH !|Enginn nýburi í febrúar|", "|Aðilar sem létust í febrúar|", "120340-1239|Jón Jónsson|Gata 2"},
                         GridRows(Member(Of DataGridView)(f, "dataGridView2")))
            grid.CurrentCell = grid.Rows(12).Cells(0)
            CallPrivate(f, "dataGridView_Click", grid, EventArgs.Empty)
            Assert.Equal({"|Börn sem fæðast á árinu:|", "010326-1001|Barn 1|Gata 1".Replace("26", yy)}, GridRows(Member(Of DataGridView)(f, "dataGridView2")).Take(2))
            Member(Of Button)(f, "btnExcel").PerformClick()
            Dim ws = Sheet()
            Assert.Equal("Íbúasýn - Samtölulisti sveitarfélags - Tímabil: Allt árið", ws.CellText(1, 1).Trim())
            ' The title cell and the name in row 7 show that the export wrote both the heading and
            ' the listed residents.
            Assert.Equal("Barn 1", ws.CellText(7, 2).Trim())
            Assert.Contains("Yfirfærslu í Excel lauk eðlilega", d.AllText())
        End Using
    End Sub

End Class
