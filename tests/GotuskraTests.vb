Imports PelsaTix

''' <summary>The street register, IBFIL/IG0000P, through its screen.</summary>
Public Class GotuskraTests

    ''' <summary>
    ''' Four street entries are written: Bakkabraut twice, with from-numbers 0010 and 0020, and
    ''' Vesturvegur in district 9, which IH0000P lacks. Each district register gets one entry. The
    ''' grid rows used below are, in order, Aðalgata, Bakkabraut 0010, Bakkabraut 0020 and
    ''' Vesturvegur.
    ''' </summary>
    Private Shared Function Open() As Gotuskra
        NewStore()
        PelsaTix.Globals.xglbsvnr = "1300"
        WriteData("IBFIL", "IG0000P", "IG0000P1",
                  "IGGATA=Bakkabraut|IGGATS=Bakkabr|IGNUMF=0010|IGNUMT=0200|IGFLOK=3|IGHVER=1|IGSTGR=0110|IGLEIK=2|IGSKOL=3|IGKJOR=5|IGKOD1=4",
                  "IGGATA=Bakkabraut|IGGATS=Bakkabr|IGNUMF=0020|IGNUMT=0200|IGFLOK=4|IGHVER=1|IGSTGR=0110|IGLEIK=2|IGSKOL=3|IGKJOR=5|IGKOD1=4",
                  "IGGATA=Aðalgata|IGGATS=Aðalg|IGNUMF=0010|IGNUMT=9999|IGFLOK=1|IGHVER=1|IGSTGR=0100|IGLEIK=2|IGSKOL=3|IGKJOR=5|IGKOD1=4",
                  "IGGATA=Vesturvegur|IGGATS=Vestv|IGNUMF=0010|IGNUMT=9999|IGFLOK=1|IGHVER=9|IGSTGR=0120|IGLEIK=2|IGSKOL=3|IGKJOR=5|IGKOD1=4")
        WriteData("IBFIL", "IH0000P", "IH0000P1", "IHHVER=1|IHHVEH=Miðbær")
        WriteData("IBFIL", "IL0000P", "IL0000P1", "ILHVER=2|ILHVEH=Lundur")
        WriteData("IBFIL", "IS0000P", "IS0000P1", "ISHVER=3|ISHVEH=Grunnskóli")
        WriteData("IBFIL", "IQ0000P", "IQ0000P1", "IQHVER=4|IQHVEH=Gaggó")
        WriteData("IBFIL", "IK0000P", "IK0000P1", "IKKJOR=5|IKKJOH=Ráðhús")
        Return Shown(New Gotuskra())
    End Function

    Private Shared Function Grid(f As Gotuskra) As DataGridView
        Return Member(Of DataGridView)(f, "dataGridView")
    End Function

    Private Shared Sub Menu(f As Gotuskra, row As Integer, item As String)
        ' Both the current cell and the selection are set, so the menu item sees the chosen row
        ' whichever of the two it reads.
        Grid(f).CurrentCell = Grid(f).Rows(row).Cells(0)
        Grid(f).Rows(row).Selected = True
        Member(Of ToolStripMenuItem)(f, item).PerformClick()
    End Sub

    Private Shared Function Streets() As List(Of String)
        ' The rows are sorted so that assertions do not depend on the order the store returns
        ' them; each string joins the named fields as NAME=value.
        Return ReadData("IBFIL", "IG0000P", "IGGATA", "IGNUMF", "IGGATS").OrderBy(Function(s) s).ToList()
    End Function

    <Fact>
    Public Sub ListsInKeyOrderAndSearchesFromAStreet()
        Using f = Open(), d As New Dialogs()
            Assert.Equal(4, GridRows(Grid(f)).Count)
            Assert.StartsWith("Aðalgata", GridRows(Grid(f))(0))
            ' Searching from Bakkabraut gives three rows, both Bakkabraut entries and Vesturvegur,
            ' so the search starts at the street and runs on through the rest of the key order
            ' rather than filtering to it.
            Member(Of TextBox)(f, "tbxGata").Text = "Bakkabraut"
            Member(Of Button)(f, "btnLeita").PerformClick()
            Assert.Equal(3, GridRows(Grid(f)).Count)
            Assert.StartsWith("Bakkabraut|Bakkabr|0010", GridRows(Grid(f))(0))

            Member(Of TextBox)(f, "tbxGata").Text = ""
            Member(Of Button)(f, "btnLeita").PerformClick()
            Assert.Contains("Setja þarf inn götuheiti til að leita eftir", d.AllText())
        End Using
    End Sub

    <Fact>
    Public Sub AddsAnEntryAndRefusesADuplicateOrAnEmptyField()
        Using f = Open(), d As New Dialogs()
            Member(Of ToolStripMenuItem)(f, "toolStripMnuNy").PerformClick()
            Member(Of TextBox)(f, "txtGata").Text = "Hlíðarvegur"
            Member(Of Button)(f, "btnAdd").PerformClick()
            ' The fields are refused one at a time: first the missing short name, and once it is
            ' filled, the three-digit staðgreinir 013.
            Assert.Equal("STUTT HEITI verður að vera útfyllt!", Member(Of Label)(f, "Msg").Text)
            Member(Of TextBox)(f, "txtStutt").Text = "Hlíð"
            ' From- and to-numbers are typed in two boxes of three digits and one: 001 and 0
            ' become IGNUMF 0010, and 099 and 9 become IGNUMT 0999.
            Member(Of TextBox)(f, "txtFraNum1").Text = "001"
            Member(Of TextBox)(f, "txtFraNum2").Text = "0"
            Member(Of TextBox)(f, "txtTilNum1").Text = "099"
            Member(Of TextBox)(f, "txtTilNum2").Text = "9"
            Member(Of ComboBox)(f, "cbogFlokkur").SelectedIndex = 0
            Member(Of TextBox)(f, "txtStadgr").Text = "013"
            Member(Of Button)(f, "btnAdd").PerformClick()
            Assert.Equal("STAÐGREINIR verður að vera útfylltur !", Member(Of Label)(f, "Msg").Text)
            Member(Of TextBox)(f, "txtStadgr").Text = "0130"
            ' Index 0 of each combo is the single entry of its register, so the new row gets
            ' IGHVER 1 and IGKOD1 4.
            For Each c In {"cbogHverfi", "cbogLeikskoli", "cbogSkolahverfi", "cbogGaggoHverfi", "cbogKjordeild"}
                Member(Of ComboBox)(f, c).SelectedIndex = 0
            Next
            Member(Of Button)(f, "btnAdd").PerformClick()
            Assert.Equal("Færsla var stofnuð", Member(Of Label)(f, "Msg").Text)
            Assert.Contains("IGGATA=Hlíðarvegur|IGNUMF=0010|IGNUMT=0999|IGFLOK=1|IGSTGR=0130|IGHVER=1|IGKOD1=4",
                            ReadData("IBFIL", "IG0000P", "IGGATA", "IGNUMF", "IGNUMT", "IGFLOK", "IGSTGR", "IGHVER", "IGKOD1"))

            ' The second entry repeats the street and from-number 0010 without choosing the
            ' combos. It is refused in a dialog, and the register keeps five entries: the four
            ' written plus the first new one.
            Member(Of ToolStripMenuItem)(f, "toolStripMnuNy").PerformClick()
            Member(Of TextBox)(f, "txtGata").Text = "Hlíðarvegur"
            Member(Of TextBox)(f, "txtStutt").Text = "Hlíð"
            Member(Of TextBox)(f, "txtFraNum1").Text = "001"
            Member(Of TextBox)(f, "txtFraNum2").Text = "0"
            Member(Of TextBox)(f, "txtTilNum1").Text = "099"
            Member(Of TextBox)(f, "txtTilNum2").Text = "9"
            Member(Of TextBox)(f, "txtStadgr").Text = "0130"
            Member(Of Button)(f, "btnAdd").PerformClick()
            Assert.Contains("Færslu ekki bætt við!", d.AllText())
            Assert.Equal(5, Streets().Count)
        End Using
    End Sub

    <Fact>
    Public Sub ChangesTheSelectedEntryOfAStreet()
        Using f = Open()
            ' District 9, which the district register lacks, is left unchosen.
            Menu(f, 3, "toolStripMnuBreyta")
            Member(Of Button)(f, "btnChange").PerformClick()
            Assert.Equal("HVERFI verður að vera útfyllt!", Member(Of Label)(f, "Msg").Text)

            Menu(f, 2, "toolStripMnuBreyta")
            ' The from-number box shows the first three digits of IGNUMF, so 0020 shows as 002.
            Assert.Equal("002", Member(Of TextBox)(f, "txtFraNum1").Text)
            Member(Of TextBox)(f, "txtStutt").Text = "Bakki"
            ' Only this entry's short name changes; the other Bakkabraut entry keeps Bakkabr.
            Member(Of Button)(f, "btnChange").PerformClick()
            Assert.Equal("Búið að uppfæra færsluna", Member(Of Label)(f, "Msg").Text)
            Assert.Contains("IGGATA=Bakkabraut|IGNUMF=0010|IGGATS=Bakkabr", Streets())
            Assert.Contains("IGGATA=Bakkabraut|IGNUMF=0020|IGGATS=Bakki", Streets())

            ' A "from" number that another entry of the street holds is refused.
            Using d As New Dialogs()
                Menu(f, 1, "toolStripMnuBreyta")
                Assert.Equal("002", Member(Of TextBox)(f, "txtFraNum1").Text)
                Member(Of TextBox)(f, "txtFraNum1").Text = "001"
                Member(Of Button)(f, "btnChange").PerformClick()
                Assert.Contains("Ekki var hægt að breyta færslu !", d.AllText())
            End Using
            ' After the refusal, the store still has a single Bakkabraut entry at 0010, so nothing
            ' was written.
            Assert.Single(Streets().Where(Function(s) s.StartsWith("IGGATA=Bakkabraut|IGNUMF=0010|")))
        End Using
    End Sub

    <Fact>
    Public Sub DeletesTheSelectedEntryOfAStreet()
        Using f = Open()
            ' Row 2 is Bakkabraut 0020; the other Bakkabraut entry stays.
            Menu(f, 2, "toolStripMnyEyda")
            Member(Of Button)(f, "btnDelete").PerformClick()
            Assert.Equal("Færslu var eytt", Member(Of Label)(f, "Msg").Text)
            Assert.Equal({"IGGATA=Aðalgata|IGNUMF=0010|IGGATS=Aðalg", "IGGATA=Bakkabraut|IGNUMF=0010|IGGATS=Bakkabr",
                          "IGGATA=Vesturvegur|IGNUMF=0010|IGGATS=Vestv"}, Streets())
        End Using
    End Sub

    <Fact>
    Public Sub ExportsEveryRowWithNamesLookedUpAfterARowWasViewed()
        Using f = Open(), d As New Dialogs()
            ' The delete menu only opens the row for viewing here; btnDelete is never clicked, so
            ' all four entries are still exported.
            Menu(f, 0, "toolStripMnyEyda")
            Member(Of Button)(f, "btnExcel").PerformClick()
            Dim ws = Sheet()
            ' Rows 7 to 10 hold the four entries in key order, Aðalgata first and Vesturvegur
            ' last.
            Assert.Equal(10, ws.LastRow)
            ' Columns 8 to 12 join each district number to its register name with a hyphen. 0100
            ' keeps its leading zero, although a plain numeric string would be held as 100, so
            ' that cell is written as text or under a digit format.
            Assert.Equal({"Aðalgata", "0100", "1-Miðbær", "2-Lundur", "3-Grunnskóli", "4-Gaggó", "5-Ráðhús"},
                         {1, 7, 8, 9, 10, 11, 12}.Select(Function(c) ws.CellText(7, c).Trim()))
            ' Vesturvegur's district 9 has no IH0000P entry, so the number and Ekki til are joined
            ' by a space instead of a hyphen and name.
            Assert.Equal("9 Ekki til", ws.CellText(10, 8).Trim())
            CloseExcel()
        End Using
    End Sub

End Class
