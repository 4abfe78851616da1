Imports PelsaTix

''' <summary>The update history, IBFIL/IT0000P, by year.</summary>
Public Class UppfaerslusagaTests

    ''' <summary>
    ''' Tests the update-history screen over three IT0000P runs, two in 2025 and one in 2024. Open
    ''' picks 2025 in the year box and searches, so every test starts with the two 2025 runs listed.
    ''' The list, the Excel export and the clipboard copy are each checked from that state.
    ''' </summary>
    Private Shared Function Open() As Uppfaerslusaga
        NewStore()
        WriteData("IBFIL", "IT0000P", "IT0000P1",
                  "ITARTAL=2025|ITDAGS=1|ITTIMI=143005|ITDAGSC=03.02.2025|ITFJOLDI=120",
                  "ITARTAL=2025|ITDAGS=2|ITTIMI=90500|ITDAGSC=04.02.2025|ITFJOLDI=121",
                  "ITARTAL=2024|ITDAGS=1|ITTIMI=100000|ITDAGSC=01.01.2024|ITFJOLDI=99")
        Dim f = Shown(New Uppfaerslusaga())
        Member(Of ComboBox)(f, "cboArtal").SelectedItem = "2025"
        Member(Of Button)(f, "btnLeita").PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub ListsTheRunsOfTheChosenYear()
        Using f = Open()
            Dim grid = Member(Of DataGridView)(f, "dataGridView")
            ' ITTIMI is shown as hh:mm:ss with zero padding, so 143005 gives 14:30:05 and 90500
            ' gives 09:05:00.
            Assert.Equal({"03.02.2025|14:30:05|120", "04.02.2025|09:05:00|121"}, GridRows(grid))
            Member(Of ComboBox)(f, "cboArtal").SelectedItem = "2023"
            Member(Of Button)(f, "btnLeita").PerformClick()
            ' A year with no runs gives a single row holding the text and empty cells, and
            ' btnExcel1 is hidden.
            Assert.Equal({"Ekki til !||"}, GridRows(grid))
            Assert.False(Member(Of Button)(f, "btnExcel1").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExportsTheRowsToExcel()
        Using f = Open(), d As New Dialogs()
            Member(Of Button)(f, "btnExcel1").PerformClick()
            Assert.Contains("Yfirfærslu í Excel lauk eðlilega", d.AllText())
            ' Sheet rows 6 and 7 hold the two runs and row 8 is empty, so nothing is written past
            ' the data.
            Assert.Equal({"03.02.2025|14:30:05|120", "04.02.2025|09:05:00|121", "||"},
                         {6, 7, 8}.Select(Function(r) String.Join("|", {1, 2, 3}.Select(Function(c) Sheet().CellText(r, c).Trim()))))
            ' Closes the windows of the sheets the export showed, so none stays open after the
            ' test.
            CloseExcel()
        End Using
    End Sub

    <Fact>
    Public Sub CopiesTheSelectedRows()
        Using f = Open()
            Dim grid = Member(Of DataGridView)(f, "dataGridView")
            grid.ClearSelection()
            grid.Rows(1).Selected = True
            Member(Of Button)(f, "btnClip").PerformClick()
            Assert.Contains("04.02.2025", Clipboard.GetText())
            ' Only the selected second row reaches the clipboard.
            Assert.DoesNotContain("03.02.2025", Clipboard.GetText())
            grid.ClearSelection()
            ' Copying with nothing selected has no assertion, so the test only shows that this
            ' raises no error.
            Member(Of Button)(f, "btnClip").PerformClick()
        End Using
    End Sub

End Class
