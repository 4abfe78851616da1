Imports PelsaTix

''' <summary>The non-residents of the municipality, AMFIL/AM0045L over AM0040P, through its screen.</summary>
Public Class UtangardsIbuarTests

    <Fact>
    Public Sub ListsTheNonResidentsExportsAndCopies()
        NewStore()
        ' Only the first record has ATSVSK equal to the municipality set below, so the second
        ' record, with 1000, must be filtered out.
        WriteData("AMFIL", "AM0040P", "AM0040P1",
                  "ATSVSK=1300|ATKENN=1203404209|ATNAFN=Ole Hansen|ATUMBM=1203401239|ATPONR=220",
                  "ATSVSK=1000|ATKENN=1203403219|ATNAFN=Annað sveitarfélag|ATUMBM=0|ATPONR=101")
        Globals.xglbsvnr = "1300"
        Using f = Shown(New UtangardsIbuar()), d As New Dialogs()
            Member(Of Button)(f, "btnLeita").PerformClick()
            Dim grid = Member(Of DataGridView)(f, "dataGridView")
            ' The two kennitala fields come back with a hyphen after six digits, so 1203404209
            ' becomes 120340-4209, and the columns run ATKENN, name, ATPONR, ATSVSK, ATUMBM.
            Assert.Equal({"120340-4209|Ole Hansen|220|1300|120340-1239"}, GridRows(grid))

            Member(Of Button)(f, "btnExcel1").PerformClick()
            Dim ws = Sheet()
            Assert.Equal("Íbúasýn - Utangarðs í sveitarfélaginu", ws.CellText(1, 1))
            Assert.Equal("Ole Hansen", ws.CellText(6, 2).Trim())

            grid.SelectAll()
            Member(Of Button)(f, "btnClip").PerformClick()
            Assert.Contains("Ole Hansen", Clipboard.GetText())
            ' With no rows selected, the second copy makes no assertion; the test only needs the
            ' click to finish without throwing.
            grid.ClearSelection()
            Member(Of Button)(f, "btnClip").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub SaysWhenTheRegisterIsEmptyAndPutsBackAllt()
        NewStore()
        ' ALLT is set here so the final assertion can check that the search leaves this value in
        ' place even when the register has no records.
        Globals.xglbsvnr = "ALLT"
        Using f = Shown(New UtangardsIbuar()), d As New Dialogs()
            Member(Of Button)(f, "btnLeita").PerformClick()
            Assert.Contains("Utangarðsskráin er tóm", d.AllText())
            Assert.Equal("ALLT", Globals.xglbsvnr)
        End Using
    End Sub

End Class
