Imports PelsaTix

''' <summary>Counts by sex and age group per street entry, with the district names.</summary>
Public Class KynjaskiptingTests

    <Fact>
    Public Sub CountsPerStreetEntryThenExportsWithTotals()
        ' Aðalgata has four people, but its counts add to three because the one marked LÉST is not
        ' counted.
        Ibuaskra.Write("0101302989|Aðalgata 1|130001000010|1",
                       "0101402989|Aðalgata 1|130001000010|2",
                       "0101052989|Aðalgata 3|130001000030|3",
                       "0101062989|Aðalgata 3|130001000030|4|LÉST|",
                       "1203805519|Bakkabraut 17|130001100170|2",
                       "2304755679|Bakkabraut 16|130001100160|7",
                       "1409012349|Vesturvegur 4|130001200040|8",
                       "1107654329|Vesturvegur 3|130001200030|1")
        Using f = Shown(New Kynjaskipting()), d As New Dialogs()
            Member(Of Button)(f, "btnUtlistun").PerformClick()
            Dim grid = Member(Of DataGridView)(f, "dataGridView")
            ' The last column is digits 5 to 8 of the residence code, so 130001000010 gives 0100
            ' and 130001100170 gives 0110.
            Assert.Equal({"Aðalgata|Miðbær|Gaggó|Grunnskóli|Lundur|Ráðhús|1|1|1|0|0|0|0100",
                          "Bakkabraut|Miðbær|Gaggó|Grunnskóli|Lundur|Ráðhús|0|1|0|0|0|0|0110",
                          "Bakkabraut|Miðbær|Gaggó|Grunnskóli|Lundur|Ráðhús|0|1|0|0|1|0|0110",
                          "Vesturvegur||Gaggó|Grunnskóli|Lundur|Ráðhús|0|0|0|0|0|1|0120"}, GridRows(grid))

            Member(Of Button)(f, "btnExcel").PerformClick()
            ' Row 11 sums each count column over the four data rows in rows 7 to 10. For example,
            ' column 8 is 1+1+1+0=3 and column 11 is 0+0+1+0=1.
            Assert.Equal({"", "", "", "", "", "Samtals:", "1", "3", "1", "0", "1", "1", ""},
                         Enumerable.Range(1, 13).Select(Function(c) Sheet().CellText(11, c).Trim()))
            Assert.Equal("0100", Sheet().CellText(7, 13))
            CloseExcel()
        End Using
    End Sub

End Class
