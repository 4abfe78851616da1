Imports PelsaTix

''' <summary>The system-ID holders of the municipality, AMFIL/AM0545L over AM0540P, through its screen.</summary>
Public Class KerfiskenniTests

    <Fact>
    Public Sub ListsTheHoldersWithoutIdExportsAndCopies()
        NewStore()
        ' Only the first row is listed: the second has an ATKTALA, and the third belongs to
        ' municipality 1000.
        WriteData("AMFIL", "AM0540P", "AM0540P1",
                  "ATSVSK=1300|ATKERFI=8001011230|ATKTALA=|ATNAFN=Ole Hansen|ATKBEID=1203401239|ATPONR=220",
                  "ATSVSK=1300|ATKERFI=8001011310|ATKTALA=1203402229|ATNAFN=Hefur kennitölu|ATKBEID=0|ATPONR=220",
                  "ATSVSK=1000|ATKERFI=8001011400|ATKTALA=|ATNAFN=Annað sveitarfélag|ATKBEID=0|ATPONR=101")
        Globals.xglbsvnr = "1300"
        Using f = Shown(New Kerfiskenni()), d As New Dialogs()
            Member(Of Button)(f, "btnLeita").PerformClick()
            Dim grid = Member(Of DataGridView)(f, "dataGridView")
            ' ATKERFI and ATKBEID show as six digits, a hyphen and four digits.
            Assert.Equal({"800101-1230|Ole Hansen|220|1300|120340-1239"}, GridRows(grid))

            Member(Of Button)(f, "btnExcel1").PerformClick()
            Dim ws = Sheet()
            Assert.Equal("Íbúasýn - Kerfiskennitölur í sveitarfélaginu", ws.CellText(1, 1))
            Assert.Equal("Ole Hansen", ws.CellText(6, 2).Trim())

            grid.SelectAll()
            Member(Of Button)(f, "btnClip").PerformClick()
            Assert.Contains("Ole Hansen", Clipboard.GetText())
            grid.ClearSelection()
            ' Pressing Clip with no selection must not throw.
            Member(Of Button)(f, "btnClip").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub SaysWhenTheRegisterIsEmptyAndPutsBackAllt()
        NewStore()
        ' With an empty store and ALLT, the screen reports the empty register and xglbsvnr ends as
        ' ALLT.
        Globals.xglbsvnr = "ALLT"
        Using f = Shown(New Kerfiskenni()), d As New Dialogs()
            Member(Of Button)(f, "btnLeita").PerformClick()
            Assert.Contains("Kerfiskennitöluskráin er tóm", d.AllText())
            Assert.Equal("ALLT", Globals.xglbsvnr)
        End Using
    End Sub

End Class
