Imports PelsaTix

''' <summary>Residents with a foreign citizenship (AM0101L), with the country name from AM0006P.</summary>
Public Class RikisfongTests

    ''' <summary>
    ''' Runs the foreign-citizenship screen against a store built by hand. Open writes four
    ''' residents into AM0001P and two country names into AM0006P, sets the municipality in
    ''' Globals.xglbsvnr, and shows the form so its Load runs. Each test then clicks btnLeita and
    ''' checks one of four things: the grid, the Excel export, the clipboard copy, or the message
    ''' for the ALLT code. Every Open makes a new store and sets Globals again, so no test depends
    ''' on the state another one left behind.
    ''' </summary>
    Private Shared Function Open(svnr As String) As Rikisfong
        NewStore()
        Globals.xglbsvnr = svnr
        WriteData("AMFIL", "AM0001P", "AM0001P1",
                  "ATKENN=0101801234|ATNAFN=Anna Nowak|ATHEIM=ASPARFELL 2|ATPONR=111|ATISAT=PL|ATFART=1300|ATAFDR=",
                  "ATKENN=0202802345|ATNAFN=Bjarni Ólafsson|ATHEIM=ASPARFELL 4|ATPONR=111|ATISAT=IS|ATFART=1301|ATAFDR=",
                  "ATKENN=0303803456|ATNAFN=Dóra Smith|ATHEIM=DALBRAUT 1|ATPONR=104|ATISAT=GB|ATFART=1302|ATAFDR=1400",
                  "ATKENN=0404804567|ATNAFN=Ede Xu|ATHEIM=HLÍÐ 1|ATPONR=105|ATISAT=XX|ATFART=1303|ATAFDR=")
        WriteData("AMFIL", "AM0006P", "AM0006P1", "ARIFKO=PL|ARFANG=Pólland", "ARIFKO=GB|ARFANG=Bretland")
        Return Shown(New Rikisfong())
    End Function

    <Fact>
    Public Sub ListsForeignCitizensWhoHaveNotMovedWithTheCountryName()
        Using f = Open("1300")
            Member(Of Button)(f, "btnLeita").PerformClick()
            ' The expected rows show how the screen filters. The resident with citizenship IS and
            ' the one with ATAFDR 1400 are left out. XX has no AM0006P row, so its code is joined
            ' to the fallback text instead of a country name. The kennitala gets a hyphen after
            ' six digits: 0101801234 becomes 010180-1234.
            Assert.Equal({"010180-1234|Anna Nowak|ASPARFELL 2|111|PL-Pólland|1300",
                          "040480-4567|Ede Xu|HLÍÐ 1|105|XX-Ekki til í landaskrá|1303"},
                         GridRows(Member(Of DataGridView)(f, "dataGridView")))
        End Using
    End Sub

    <Fact>
    Public Sub ExportsTheListToExcel()
        Using f = Open("1300"), d As New Dialogs()
            Member(Of Button)(f, "btnLeita").PerformClick()
            Member(Of Button)(f, "btnExcel1").PerformClick()
            ' The first exported row matches the first grid row of the search above, and the count
            ' below matches the two rows found.
            Assert.Equal("010180-1234|Anna Nowak|ASPARFELL 2|111|PL-Pólland|1300", SheetRows(6)(0))
            Assert.Equal(2, SheetRows(6).Count)
            Assert.Contains("Yfirfærslu í Excel lauk eðlilega", d.AllText())
        End Using
    End Sub

    <Fact>
    Public Sub CopiesTheSelectedRows()
        Using f = Open("1300")
            Member(Of Button)(f, "btnLeita").PerformClick()
            Member(Of DataGridView)(f, "dataGridView").SelectAll()
            Member(Of Button)(f, "btnClip").PerformClick()
            Assert.Contains("Ede Xu", Clipboard.GetText())
            ' The second click copies with nothing selected and has no assertion, so the test only
            ' shows that this raises no error.
            Member(Of DataGridView)(f, "dataGridView").ClearSelection()
            Member(Of Button)(f, "btnClip").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub TellsOfTheTestMunicipalityForALLT()
        Using f = Open("ALLT"), d As New Dialogs()
            Member(Of Button)(f, "btnLeita").PerformClick()
            ' With ALLT as the municipality, the search tells of switching to 1300 in a message
            ' box, which Dialogs answers and keeps.
            Assert.Contains("Sveitarfélagi breytt í 1300 fyrir test v/ALLT", d.AllText())
        End Using
    End Sub

End Class
