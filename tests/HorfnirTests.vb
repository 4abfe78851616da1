Imports PelsaTix

''' <summary>The deceased of the municipality in a year, AMFIL/AM0022L over AM0020P, through its screen.</summary>
Public Class HorfnirTests

    <Fact>
    Public Sub ListsTheDeadOfTheYearExportsAndCopies()
        NewStore()
        ' Each row differs from Jón's in one way and so drops out: Anna died the year before,
        ' Gísli is FLUT rather than LÉST, and Páll is in municipality 1000.
        Dim y As Integer = Date.Today.Year - 1
        WriteData("AMFIL", "AM0020P", "AM0020P1",
                  "ATSVFE=1300|ATKENN=1203401239|ATNAFN=Jón Jónsson|ATHEIM=Gata 1|ATAFDR=LÉST|ATDAGSA=0503" & y & "|ATMAKI=1504402349",
                  "ATSVFE=1300|ATKENN=1203402229|ATNAFN=Anna Jónsdóttir|ATHEIM=Gata 2|ATAFDR=LÉST|ATDAGSA=0503" & (y - 1) & "|ATMAKI=0",
                  "ATSVFE=1300|ATKENN=1203403219|ATNAFN=Gísli Gíslason|ATHEIM=Gata 3|ATAFDR=FLUT|ATDAGSA=0503" & y & "|ATMAKI=0",
                  "ATSVFE=1000|ATKENN=1203404209|ATNAFN=Páll Pálsson|ATHEIM=Gata 4|ATAFDR=LÉST|ATDAGSA=0503" & y & "|ATMAKI=0")
        ' The search filters on this municipality number, so Páll's 1000 row is not listed.
        Globals.xglbsvnr = "1300"
        Using f = Shown(New Horfnir()), d As New Dialogs()
            Member(Of Button)(f, "btnLeita").PerformClick()
            Dim grid = Member(Of DataGridView)(f, "dataGridView")
            ' IDs show as six digits, a hyphen and four digits, and ATDAGSA 0503 plus the year
            ' shows as 05.03.year. The spouse ATMAKI 1504402349 becomes 150440-2349.
            Assert.Equal({"120340-1239|Jón Jónsson|Gata 1|05.03." & y & "|150440-2349"}, GridRows(grid))

            ' The export writes its title into cell (1,1) and its data from row 6, with the name
            ' in column 2.
            Member(Of Button)(f, "btnExcel1").PerformClick()
            Dim ws = Sheet()
            Assert.Equal("Íbúasýn - Horfnir/Látnir aðilar árið " & y, ws.CellText(1, 1))
            Assert.Equal("Jón Jónsson", ws.CellText(6, 2).Trim())
            Assert.Contains("Yfirfærslu í Excel lauk eðlilega", d.AllText())

            grid.SelectAll()
            Member(Of Button)(f, "btnClip").PerformClick()
            Assert.Contains("Jón Jónsson", Clipboard.GetText())
            ' With nothing selected, pressing Clip must still run through without an exception.
            ' The clipboard is not checked here.
            grid.ClearSelection()
            Member(Of Button)(f, "btnClip").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub SaysWhenTheRegisterIsEmptyAndPutsBackAllt()
        NewStore()
        ' With an empty store and ALLT, the search reports an empty register and leaves xglbsvnr
        ' at ALLT. The grid gets one row with the text in column two.
        Globals.xglbsvnr = "ALLT"
        Using f = Shown(New Horfnir()), d As New Dialogs()
            Member(Of Button)(f, "btnLeita").PerformClick()
            Assert.Contains("Horfinnaskráin er tóm", d.AllText())
            Assert.Equal("ALLT", Globals.xglbsvnr)
            Assert.Equal({"|Engar færslur fundust!|||"}, GridRows(Member(Of DataGridView)(f, "dataGridView")))
        End Using
    End Sub

End Class
