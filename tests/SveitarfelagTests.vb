Imports PelsaTix

''' <summary>The municipality register, AMFIL/AM0004P, through its screen.</summary>
Public Class SveitarfelagTests

    ''' <summary>
    ''' Runs the municipality register screen against three AM0004P rows written out of code order,
    ''' so the grid's sorting by ASSVNR can be seen. Tests type into the code filter, add through
    ''' the new-record menu item and btnAdd, and change or delete the selected row. They then
    ''' compare the grid, the file read back with ReadData, and the messages Dialogs kept.
    ''' </summary>
    Private Shared Function Open() As Sveitarfelag
        NewStore()
        WriteData("AMFIL", "AM0004P", "AM0004P1", "ASSVNR=1400|ASSVFE=Hafnarfjörður|ASSVTG=Hafnarfirði",
                  "ASSVNR=0000|ASSVFE=Reykjavík|ASSVTG=Reykjavík", "ASSVNR=1000|ASSVFE=Kópavogur|ASSVTG=Kópavogi")
        Return Shown(New Sveitarfelag())
    End Function

    <Fact>
    Public Sub ListsInCodeOrderAndTypedCodePositions()
        Using f = Open()
            ' The rows are written as 1400, 0000, 1000 and listed as 0000, 1000, 1400.
            Assert.Equal({"0000|Reykjavík|Reykjavík", "1000|Kópavogur|Kópavogi", "1400|Hafnarfjörður|Hafnarfirði"}, GridRows(Member(Of DataGridView)(f, "dataGridSvfe")))
            Member(Of TextBox)(f, "tbxSvfe").Text = "1000"
            ' Typing a code lists rows from that code onward, not only an exact match. 9999 lies
            ' past every code, so nothing is left.
            Assert.Equal({"1000|Kópavogur|Kópavogi", "1400|Hafnarfjörður|Hafnarfirði"}, GridRows(Member(Of DataGridView)(f, "dataGridSvfe")))
            Member(Of TextBox)(f, "tbxSvfe").Text = "9999"
            Assert.Empty(GridRows(Member(Of DataGridView)(f, "dataGridSvfe")))
            ' Clicking change with the grid empty has no assertion, so the test only shows that
            ' this raises no error.
            Member(Of ToolStripMenuItem)(f, "toolStripMnuBreyta").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub AddsAndRefusesAnExistingCode()
        Using f = Open(), d As New Dialogs()
            ' The second record reuses code 1000, so it should be refused with a message while the
            ' first is added.
            For Each rec In {({"6000", "Akureyri", "Akureyri"}), ({"1000", "Annað", "Öðru"})}
                Member(Of ToolStripMenuItem)(f, "toolStripMnuNy").PerformClick()
                Member(Of TextBox)(f, "txtwSvfe").Text = rec(0)
                Member(Of TextBox)(f, "txtwSveitarf").Text = rec(1)
                Member(Of TextBox)(f, "TxtwSveittgf").Text = rec(2)
                Member(Of Button)(f, "btnAdd").PerformClick()
            Next
            ' The result is sorted because the order of records in the file is not part of the
            ' check. It holds the three original codes plus 6000.
            Assert.Equal({"ASSVNR=0000|ASSVFE=Reykjavík", "ASSVNR=1000|ASSVFE=Kópavogur", "ASSVNR=1400|ASSVFE=Hafnarfjörður", "ASSVNR=6000|ASSVFE=Akureyri"},
                         ReadData("AMFIL", "AM0004P", "ASSVNR", "ASSVFE").OrderBy(Function(s) s))
            ' There is exactly one message, the refusal, so the successful add showed none.
            Assert.Single(d.Texts)
            Assert.Contains("Færslu ekki bætt við!", d.AllText())
        End Using
    End Sub

    <Fact>
    Public Sub ChangesAndDeletesTheSelectedRow()
        Using f = Open()
            SelectRow(f, "dataGridSvfe", 1)
            Member(Of ToolStripMenuItem)(f, "toolStripMnuBreyta").PerformClick()
            ' Change opens on the selected row, which is row 1 in code order, that is 1000.
            Assert.Equal("1000", Member(Of TextBox)(f, "txtwSvfe").Text.Trim())
            Member(Of TextBox)(f, "txtwSveitarf").Text = "Kópavogsbær"
            Member(Of Button)(f, "btnChange").PerformClick()
            ' After the change the grid starts at the changed code, so 0000 is no longer listed.
            Assert.Equal({"1000|Kópavogsbær|Kópavogi", "1400|Hafnarfjörður|Hafnarfirði"}, GridRows(Member(Of DataGridView)(f, "dataGridSvfe")))
            SelectRow(f, "dataGridSvfe", 1)
            Member(Of ToolStripMenuItem)(f, "toolStripMnyEyda").PerformClick()
            Member(Of Button)(f, "btnDelete").PerformClick()
            ' Row 1 is now 1400, so deleting it leaves 0000 and the renamed 1000.
            Assert.Equal({"ASSVNR=0000|ASSVFE=Reykjavík|ASSVTG=Reykjavík", "ASSVNR=1000|ASSVFE=Kópavogsbær|ASSVTG=Kópavogi"},
                         ReadData("AMFIL", "AM0004P", "ASSVNR", "ASSVFE", "ASSVTG").OrderBy(Function(s) s))
        End Using
    End Sub

End Class
