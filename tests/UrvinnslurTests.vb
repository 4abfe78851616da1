Imports PelsaTix

''' <summary>The listings screen: choices from the chosen register and its streets, the listing it writes, shown in UrvinnslurFRH.</summary>
Public Class UrvinnslurTests

    ''' <summary>
    ''' Tests the listings screen Urvinnslur. Registers writes the same two districts, Austur and
    ''' Vestur, into five district registers and four street ranges into IG0000P, and Residents adds
    ''' six residents. Listing sets a screen's choices, clicks Útlistun and collects the grid of the
    ''' UrvinnslurFRH form that opens, through Dialogs. The street ranges place residents in
    ''' districts: Bakkavegur 1 to 10 is district 2, 11 to 999 is district 1, and Dalur is district
    ''' 3, which has no register row, so its residents are listed under an empty district name.
    ''' </summary>
    Private Shared Sub Registers()
        NewStore()
        ' These four registers share the prefix plus HVER and HVEH field scheme. IK uses KJOR and
        ' KJOH instead, so it is written on its own.
        For Each r In {"IH", "IQ", "IS", "IL"}
            WriteData("IBFIL", r & "0000P", r & "0000P1", r & "HVER=1|" & r & "HVEH=Austur", r & "HVER=2|" & r & "HVEH=Vestur")
        Next
        WriteData("IBFIL", "IK0000P", "IK0000P1", "IKKJOR=1|IKKJOH=Austur", "IKKJOR=2|IKKJOH=Vestur")
        WriteData("IBFIL", "IG0000P", "IG0000P1",
                  "IGGATA=Aðalgata|IGSTGR=0100|IGNUMF=001 |IGNUMT=999 |IGFLOK=1|IGHVER=1|IGSKOL=1|IGLEIK=1|IGKJOR=1|IGKOD1=1",
                  "IGGATA=Bakkavegur|IGSTGR=0200|IGNUMF=001 |IGNUMT=010 |IGFLOK=2|IGHVER=2|IGSKOL=2|IGLEIK=2|IGKJOR=2|IGKOD1=2",
                  "IGGATA=Bakkavegur|IGSTGR=0200|IGNUMF=011 |IGNUMT=999 |IGFLOK=2|IGHVER=1|IGSKOL=1|IGLEIK=1|IGKJOR=1|IGKOD1=1",
                  "IGGATA=Dalur|IGSTGR=0300|IGNUMF=001 |IGNUMT=999 |IGFLOK=4|IGHVER=3|IGSKOL=3|IGLEIK=3|IGKJOR=3|IGKOD1=2")
    End Sub

    Private Shared Sub Residents()
        ' Only one resident has ATSVFE 2000, while Listing sets municipality 1000, and that
        ' resident is missing from every expected count.
        WriteData("AMFIL", "AM0001P", "AM0001P1",
                  "ATKENN=0101012019|ATNAFN=Ari|ATHEIM=Aðalgata 5|ATFART=2001|ATKYN=1|ATSVFE=2000|ATBTIL=20000100005 ",
                  "ATKENN=0101902219|ATNAFN=Anna|ATHEIM=Aðalgata 5|ATFART=1990|ATKYN=2|ATSVFE=1000|ATBTIL=10000100005 ",
                  "ATKENN=0202902329|ATNAFN=Björn|ATHEIM=Bakkavegur 3|ATFART=1990|ATKYN=1|ATSVFE=1000|ATBTIL=10000200003 ",
                  "ATKENN=0303012439|ATNAFN=Dóra|ATHEIM=Bakkavegur 12|ATFART=2001|ATKYN=2|ATSVFE=1000|ATBTIL=10000200012 ",
                  "ATKENN=0404852549|ATNAFN=Eva|ATHEIM=Dalur 2|ATFART=1985|ATKYN=2|ATSVFE=1000|ATBTIL=10000300002 ",
                  "ATKENN=0505852659|ATNAFN=Finnur|ATHEIM=Dalur 3|ATFART=1985|ATKYN=1|ATSVFE=1000|ATBTIL=10000300003 ")
    End Sub

    ' Sets the choices, clicks Útlistun and returns the rows UrvinnslurFRH shows.
    Private Shared Function Listing(listi As String, setup As Action(Of Urvinnslur)) As List(Of String)
        ' The store is rebuilt for each listing, so setup can still change the data after the form
        ' is shown and before Útlistun is clicked.
        Registers()
        Residents()
        ' The listing kind and the municipality are Globals, so they are set before the form is
        ' created.
        Globals.xglburvinnslur = listi
        Globals.xglbsvnr = "1000"
        Dim rows As List(Of String) = Nothing
        ' The callback reads the grid of the modal listing before closing it. If no listing opens,
        ' rows stays Nothing.
        Using f = Shown(New Urvinnslur()), d As New Dialogs("OK", Sub(frh)
                                                                  rows = GridRows(Member(Of DataGridView)(frh, "dataGridView"))
                                                                  frh.Close()
                                                              End Sub)
            setup(f)
            ' The click returns only after the modal listing has closed, so rows is filled by the
            ' time it is returned.
            Member(Of Button)(f, "BtnUtlistun").PerformClick()
        End Using
        Return rows
    End Function

    ''' <summary>
    ''' Each case gives a report kind and its expected rows, with cells joined by "|" and rows by
    ''' ";". Kinds 4 to 7 add street columns, and kind 8 lists single residents.
    ''' </summary>
    <Theory>
    <InlineData(1, "1985|1;1990|2;2001|1")>
    <InlineData(2, "Austur|2;Vestur|1;|1")>
    <InlineData(3, "Austur|1990|1;Austur|2001|1;Vestur|1990|1;|1985|1")>
    <InlineData(4, "Austur|0100|Aðalgata|1;Austur|0200|Bakkavegur|1")>
    <InlineData(5, "Austur|0100|Aðalgata|1990|1;Austur|0200|Bakkavegur|2001|1")>
    <InlineData(6, "Austur|0200|Bakkavegur|1")>
    <InlineData(7, "Austur|0200|Bakkavegur|2001|1")>
    <InlineData(8, "Austur|0100|Aðalgata|1990|0101902219|Anna")>
    Public Sub EachReportKindListsTheResidents(kind As Integer, expected As String)
        Dim rows = Listing("Hverfi ", Sub(f)
                                          ' Kind 1 is the only report without the district box.
                                          ' The next line sets the district and street boxes
                                          ' anyway, to show that report 1 does not use them.
                                          Member(Of CheckBox)(f, "chkHverfi").Checked = kind <> 1
                                          ' Report 1 ignores a district and the name-list box left from before.
                                          If kind = 1 Then Member(Of ComboBox)(f, "CboListi").SelectedIndex = 1 : Member(Of CheckBox)(f, "chkGotur").Checked = True
                                          ' The birth-year column appears for kinds 1, 3, 5, 7 and
                                          ' 8, matching the year cells in their expected rows.
                                          Member(Of CheckBox)(f, "chkAldur").Checked = {1, 3, 5, 7, 8}.Contains(kind)
                                          ' Kinds 4 to 7 narrow the listing to district index 1,
                                          ' Austur, so only district-1 streets appear.
                                          If kind >= 4 AndAlso kind <= 7 Then Member(Of ComboBox)(f, "CboListi").SelectedIndex = 1
                                          ' Index 2 of the narrowed street list is the street the
                                          ' expected rows show, Bakkavegur.
                                          If kind >= 6 AndAlso kind <= 7 Then Member(Of ComboBox)(f, "CboGotur").SelectedIndex = 2
                                          If kind = 8 Then
                                              ' The year lists run downward: index 1 against index
                                              ' 10 is refused in the year-range test. So index 100
                                              ' is an earlier year than index 10, and this range
                                              ' is valid.
                                              Member(Of ComboBox)(f, "cboFarFra").SelectedIndex = 100
                                              Member(Of ComboBox)(f, "CboFarTil").SelectedIndex = 10
                                              Member(Of CheckBox)(f, "chkGotur").Checked = True
                                          End If
                                      End Sub)
        ' Kind 8 rows carry more columns, so only the start of the first row and the row count of
        ' 4 are checked.
        If kind = 8 Then Assert.StartsWith(expected, String.Join(";", rows)) : Assert.Equal(4, rows.Count) Else Assert.Equal(expected, String.Join(";", rows))
    End Sub

    <Fact>
    Public Sub ANameListKeepsResidentsOfOneStreetAndYear()
        Dim rows = Listing("Hverfi ", Sub(f)
                                          ' ReadData returns only the fields named, with trailing
                                          ' blanks trimmed. The file is rewritten with those
                                          ' fields plus one more resident on the same street with
                                          ' the same birth year.
                                          Dim more = ReadData("AMFIL", "AM0001P", "ATKENN", "ATNAFN", "ATHEIM", "ATFART", "ATKYN", "ATSVFE", "ATBTIL")
                                          more.Add("ATKENN=0707902879|ATNAFN=Gunnar|ATHEIM=Aðalgata 7|ATFART=1990|ATKYN=1|ATSVFE=1000|ATBTIL=10000100007 ")
                                          WriteData("AMFIL", "AM0001P", "AM0001P1", more.ToArray())
                                          Member(Of CheckBox)(f, "chkHverfi").Checked = True
                                          Member(Of CheckBox)(f, "chkAldur").Checked = True
                                          Member(Of ComboBox)(f, "cboFarFra").SelectedIndex = 100
                                          Member(Of ComboBox)(f, "CboFarTil").SelectedIndex = 10
                                          Member(Of CheckBox)(f, "chkGotur").Checked = True
                                      End Sub)
        ' Both residents of Aðalgata born in 1990 appear in the name list.
        Assert.Contains(rows, Function(r) r.StartsWith("Austur|0100|Aðalgata|1990|0101902219|Anna|"))
        Assert.Contains(rows, Function(r) r.StartsWith("Austur|0100|Aðalgata|1990|0707902879|Gunnar|"))
    End Sub

    <Fact>
    Public Sub AGaggoListingLeavesTheStreetChoicesWorking()
        Registers()
        Residents()
        ' The register key is given with two trailing spaces, as in the choice test below.
        Globals.xglburvinnslur = "Gaggo  "
        Using f = Shown(New Urvinnslur()), d As New Dialogs("OK", Sub(frh) frh.Close())
            ' The listing runs first and is closed by the callback. The street list must still
            ' follow the district chosen afterwards.
            Member(Of Button)(f, "BtnUtlistun").PerformClick()
            Member(Of ComboBox)(f, "CboListi").SelectedIndex = 2
            ' For Gaggo, district 2 also brings Dalur, the same as in the choice test.
            Assert.Equal({"*Allt", "Bakkavegur", "Dalur"}, Items(Member(Of ComboBox)(f, "CboGotur")))
        End Using
    End Sub

    Private Shared Function Items(c As ComboBox) As String()
        Return c.Items.Cast(Of Object)().Select(Function(o) CStr(o).TrimEnd()).ToArray()
    End Function

    <Theory>
    <InlineData("Hverfi ")>
    <InlineData("Gaggo  ")>
    <InlineData("Skoli  ")>
    <InlineData("Leiksk ")>
    <InlineData("Kjord  ")>
    Public Sub ChoicesFillFromTheRegisterAndItsStreets(listi As String)
        ' Only the choices are checked, so no residents are written.
        Registers()
        Globals.xglburvinnslur = listi
        Using f = Shown(New Urvinnslur())
            Dim cboListi = Member(Of ComboBox)(f, "CboListi")
            ' Each entry is the district number right-aligned in four characters, then the name: 1
            ' becomes "   1 Austur".
            Assert.Equal({"*Allt", "   1 Austur", "   2 Vestur"}, Items(cboListi))
            ' Four IG rows give four street entries besides *Allt, so Bakkavegur is listed once
            ' for each of its two ranges.
            Assert.Equal(4, Items(Member(Of ComboBox)(f, "CboGotur")).Count(Function(s) s <> "*Allt"))
            cboListi.SelectedIndex = 2
            ' Choosing Vestur leaves Bakkavegur, whose first range has 2 in every district field.
            ' Gaggo also brings Dalur, whose only field holding 2 is IGKOD1.
            Assert.Equal(If(listi = "Gaggo  ", {"*Allt", "Bakkavegur", "Dalur"}, {"*Allt", "Bakkavegur"}), Items(Member(Of ComboBox)(f, "CboGotur")))
        End Using
    End Sub

    <Fact>
    Public Sub VilluleitStopsOnABadYearRange()
        Registers()
        Globals.xglburvinnslur = "Hverfi "
        Dim opened As New List(Of String)
        Using f = Shown(New Urvinnslur()), d As New Dialogs("OK", Sub(s)
                                                                  opened.Add(s.GetType().Name)
                                                                  s.Close()
                                                              End Sub)
            Member(Of CheckBox)(f, "chkAldur").Checked = True
            ' Index 1 is a later year than index 10, so the range is inverted and is refused.
            Member(Of ComboBox)(f, "cboFarFra").SelectedIndex = 1
            Member(Of ComboBox)(f, "CboFarTil").SelectedIndex = 10
            Member(Of Button)(f, "BtnUtlistun").PerformClick()
            Assert.Equal("Fæðingarár frá verður að vera minna en fæðingarár til!", Member(Of Label)(f, "Msg").Text)
            ' Index 0 is *Allt. Choosing *Allt only for the from-year is refused with its own
            ' message.
            Member(Of ComboBox)(f, "cboFarFra").SelectedIndex = 0
            Member(Of Button)(f, "BtnUtlistun").PerformClick()
            Assert.Equal("Ef velja á *Allt þarf að vera *Allt bæði í frá og til!", Member(Of Label)(f, "Msg").Text)
            ' Neither refusal opened the listing.
            Assert.Empty(opened)
            Member(Of ComboBox)(f, "CboFarTil").SelectedIndex = 0
            Member(Of Button)(f, "BtnUtlistun").PerformClick()
            ' With *Allt in both boxes the checks pass and the listing opens.
            Assert.Equal({"UrvinnslurFRH"}, opened)
        End Using
    End Sub

End Class
