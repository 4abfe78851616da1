Imports PelsaTix

''' <summary>The listing screen: shows the IV member that Urvinnslur writes.</summary>
Public Class UrvinnslurFRHTests

    ''' <summary>
    ''' Writes member U1 of IV0000P for the listing screen to read, with two districts in IH0000P to
    ''' give the names. It then sets the Globals that choose the member, the listing kind and the
    ''' heading. Listing runs before each form is created, and the tests check the grid, the window
    ''' title and the Excel export.
    ''' </summary>
    Private Shared Sub Listing()
        NewStore()
        WriteData("IBFIL", "IH0000P", "IH0000P1", "IHHVER=1|IHHVEH=Austur", "IHHVER=2|IHHVEH=Vestur")
        WriteData("IBFIL", "IV0000P.U1", "IV0000P1", "IVADG=H3 |IVHVER=1|IVFART=1990|IVFJOL=2", "IVADG=H3 |IVHVER=2|IVFART=2001|IVFJOL=1")
        WriteData("IBFIL", "IV0001P.U1", "IV0001P1")
        Globals.xglbMember = "U1" : Globals.xglUtlistun = "3" : Globals.xglbFyrirsogn = "Hverfi"
    End Sub

    <Fact>
    Public Sub ShowsTheMemberWithDistrictNames()
        Listing()
        Using f = Shown(New UrvinnslurFRH())
            ' District numbers 1 and 2 in IVHVER are shown as the names from IH0000P.
            Assert.Equal({"Austur|1990|2", "Vestur|2001|1"}, GridRows(Member(Of DataGridView)(f, "dataGridView")))
            Assert.Equal("Íbúasýn - Úrvinnslur - Aldursskipting pr. hverfi", f.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExportsTheReportToExcel()
        Listing()
        Using f = Shown(New UrvinnslurFRH()), d As New Dialogs()
            Member(Of Button)(f, "btnExcel1").PerformClick()
            Assert.Contains("Yfirfærslu í Excel lauk eðlilega", d.AllText())
            ' In the sheet the two listed rows start at row 7.
            Assert.Equal({"Austur|1990|2", "Vestur|2001|1"},
                         {7, 8}.Select(Function(r) String.Join("|", {1, 2, 3}.Select(Function(c) Sheet().CellText(r, c).Trim()))))
            CloseExcel()
        End Using
    End Sub

End Class
