Imports PelsaTix

''' <summary>Addresses of living residents whose street code has no entry in the street register.</summary>
Public Class EruGoturOKTests

    <Fact>
    Public Sub ListsEachUnknownAddressOnceThenExportsAndCopies()
        ' Hlíðarvegur 1 has two living residents. Hlíðarvegur 3, with ATAFDR LÉST, and Nesvegur 5,
        ' with ATHEIT UG, are expected to be left out, and Aðalgata's 0100 is in the street
        ' register.
        Ibuaskra.Write("0101302989|Aðalgata 1|130001000010|1",
                       "3011502339|Hlíðarvegur 1|130001300010|1",
                       "3011602339|Hlíðarvegur 1|130001300010|2",
                       "2201702339|Hlíðarvegur 3|130001300030|2|LÉST|",
                       "1301802339|Nesvegur 5|130001400050|1||UG",
                       "1402902339|Nesvegur 7|130001400070|3")
        Using f = Shown(New EruGoturOK()), d As New Dialogs()
            Member(Of Button)(f, "btnLeita").PerformClick()
            Dim grid = Member(Of DataGridView)(f, "dataGridView")
            ' Each row is the staðgreinir and house-number parts of ATBTIL, then the address:
            ' 130001400070 gives 0140 and 0070. Hlíðarvegur 1 appears once despite two residents.
            Assert.Equal({"0130|0010|Hlíðarvegur 1", "0140|0070|Nesvegur 7"}, GridRows(grid))

            Member(Of Button)(f, "btnExcel1").PerformClick()
            ' The first listed address lands in row 6 of the sheet.
            Assert.Equal({"0130", "0010", "Hlíðarvegur 1"}, {1, 2, 3}.Select(Function(c) Sheet().CellText(6, c).Trim()))
            CloseExcel()

            grid.SelectAll()
            Member(Of Button)(f, "btnClip").PerformClick()
            Assert.Contains("Nesvegur 7", Clipboard.GetText())
            grid.ClearSelection()
            Member(Of Button)(f, "btnClip").PerformClick()
        End Using
    End Sub

End Class
