Imports PelsaTix

''' <summary>A small register shared by the street lists: three streets in IG0000P and residents in AM0001P.</summary>
Friend Module Ibuaskra

    ''' <summary>Writes the register; each resident is "kennitala|address|ATBTIL|ATKYN[|ATAFDR|ATHEIT]".</summary>
    Public Sub Write(ParamArray ibuar As String())
        ' xglbFjoldiIbua is set to the number of residents passed in.
        NewStore()
        PelsaTix.Globals.xglbsvnr = "1300"
        PelsaTix.Globals.xglbFjoldiIbua = ibuar.Length
        WriteData("IBFIL", "IG0000P", "IG0000P1",
                  "IGGATA=Aðalgata|IGNUMF=0010|IGNUMT=9999|IGFLOK=1|IGHVER=1|IGSTGR=0100|IGLEIK=2|IGSKOL=3|IGKJOR=5|IGKOD1=4",
                  "IGGATA=Bakkabraut|IGNUMF=0010|IGNUMT=0200|IGFLOK=3|IGHVER=1|IGSTGR=0110|IGLEIK=2|IGSKOL=3|IGKJOR=5|IGKOD1=4",
                  "IGGATA=Bakkabraut|IGNUMF=0150|IGNUMT=0200|IGFLOK=2|IGHVER=1|IGSTGR=0110|IGLEIK=2|IGSKOL=3|IGKJOR=5|IGKOD1=4",
                  "IGGATA=Vesturvegur|IGNUMF=0010|IGNUMT=0500|IGFLOK=4|IGHVER=9|IGSTGR=0120|IGLEIK=2|IGSKOL=3|IGKJOR=5|IGKOD1=4")
        WriteData("IBFIL", "IH0000P", "IH0000P1", "IHHVER=1|IHHVEH=Miðbær")
        WriteData("IBFIL", "IL0000P", "IL0000P1", "ILHVER=2|ILHVEH=Lundur")
        WriteData("IBFIL", "IS0000P", "IS0000P1", "ISHVER=3|ISHVEH=Grunnskóli")
        WriteData("IBFIL", "IQ0000P", "IQ0000P1", "IQHVER=4|IQHVEH=Gaggó")
        WriteData("IBFIL", "IK0000P", "IK0000P1", "IKKJOR=5|IKKJOH=Ráðhús")
        WriteData("AMFIL", "AM0001P", "AM0001P1", ibuar.Select(
            Function(i)
                Dim p = i.Split("|"c)
                ' ATFART is the kennitala's fifth and sixth digits followed by 00, so 0101302989
                ' gives 3000. ATNAFN is Íbúi followed by the kennitala, and ATSVFE is 1300 for
                ' everyone.
                Return $"ATKENN={p(0)}|ATNAFN=Íbúi {p(0)}|ATHEIM={p(1)}|ATBTIL={p(2)}|ATKYN={p(3)}|ATSVFE=1300|ATFART={p(0).Substring(4, 2)}00" &
                       If(p.Length > 4, $"|ATAFDR={p(4)}|ATHEIT={p(5)}", "")
            End Function).ToArray())
    End Sub

End Module

''' <summary>Residents whose address no street entry covers, or two cover.</summary>
Public Class AllirIGotuskraTests

    <Fact>
    Public Sub ListsTheUncoveredAndTheTwiceCoveredThenExportsAndCopies()
        ' ATBTIL packs municipality, staðgreinir and house number times ten: 130001100170 is 1300,
        ' street 0110 and number 0170, for Bakkabraut 17.
        Ibuaskra.Write("0101302989|Aðalgata 1|130001000010|1",
                       "1203805519|Bakkabraut 17|130001100170|2",
                       "2304755679|Bakkabraut 16|130001100160|1",
                       "0508907789|Bakkabraut 21|130001100210|2",
                       "1107654329|Vesturvegur 3|130001200030|1",
                       "1409012349|Vesturvegur 4|130001200040|2",
                       "3011502339|Hlíðarvegur 1|130001300010|1")
        Using f = Shown(New AllirIGotuskra()), d As New Dialogs()
            Member(Of Button)(f, "btnLeita").PerformClick()
            Dim grid = Member(Of DataGridView)(f, "dataGridView")
            ' Bakkabraut 17 lies in both Bakkabraut ranges and is Tvítalinn. Number 21 is past
            ' 0200, and Hlíðarvegur's 0130 has no street, so both are Ekki til. Vesturvegur 3 and
            ' 4 both lie within 0010 to 0500, yet only 3 is listed, so coverage depends on more
            ' than the range.
            Assert.Equal({"3011502339|0130|Hlíðarvegur 1|Ekki til", "1107654329|0120|Vesturvegur 3|Ekki til",
                          "1203805519|0110|Bakkabraut 17|Tvítalinn", "0508907789|0110|Bakkabraut 21|Ekki til"}, GridRows(grid))

            Member(Of Button)(f, "btnExcel1").PerformClick()
            ' Row 9 holds the fourth grid row, so exported rows start at row 6. Texts are trimmed
            ' so that any padding in the cells does not matter.
            Assert.Equal({"0508907789", "0110", "Bakkabraut 21", "Ekki til"}, {1, 2, 3, 4}.Select(Function(c) Sheet().CellText(9, c).Trim()))
            CloseExcel()

            grid.SelectAll()
            Member(Of Button)(f, "btnClip").PerformClick()
            Assert.Contains("1203805519", Clipboard.GetText())
            grid.ClearSelection()
            ' Nothing is asserted after this click with no selection; it only has to not throw.
            Member(Of Button)(f, "btnClip").PerformClick()
        End Using
    End Sub

End Class
