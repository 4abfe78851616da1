Imports PelsaTix

''' <summary>Residents whose legal domicile and residence (ATADSE) lie in different municipalities, through AM0002L.</summary>
Public Class AdseturTests

    Private Shared Function Open(adgerd As String) As Form
        NewStore()
        Globals.xglbsvnr = "1300"
        Globals.xglbAdSeturAdgerd = adgerd
        ' Dóra's ATADSE begins with 1500, yet she is in neither expected list; hers is the only
        ' ATAFDR that is filled.
        WriteData("AMFIL", "AM0001P", "AM0001P1",
                  "ATKENN=0101801234|ATNAFN=Anna Jónsdóttir|ATHEIM=ASPARFELL 2|ATPONR=111|ATSVFE=1300|ATADSE=140000100010|ATAFDR=",
                  "ATKENN=0202802345|ATNAFN=Bjarni Ólafsson|ATHEIM=ASPARFELL 4|ATPONR=111|ATSVFE=1300|ATADSE=130000100010|ATAFDR=",
                  "ATKENN=0303803456|ATNAFN=Dóra Sig|ATHEIM=DALBRAUT 1|ATPONR=111|ATSVFE=1300|ATADSE=150000100010|ATAFDR=1400",
                  "ATKENN=0404804567|ATNAFN=Einar Páll|ATHEIM=HAMRABORG 1|ATPONR=200|ATSVFE=1400|ATADSE=130000200010|ATAFDR=",
                  "ATKENN=0505805678|ATNAFN=Gunna Ás|ATHEIM=HLÍÐ 1|ATPONR=999|ATSVFE=1500|ATADSE=130000900010|ATAFDR=")
        WriteData("AMFIL", "AM0030P", "AM0030P1",
                  "AHLOGK=140000100010|AHHEIM=LANGHOLTSVEGUR 100 A|AHSVFE=1400|AHPONR=200",
                  "AHLOGK=130000200010|AHHEIM=BÆJARGATA 5|AHSVFE=1300|AHPONR=112")
        WriteData("AMFIL", "AM0005P", "AM0005P1", "APPONR=111|APPOST=Reykjavík", "APPONR=112|APPOST=Grafarvogur", "APPONR=200|APPOST=Kópavogur")
        Dim f = Shown(NewAdsetur())
        Member(Of Button)(f, "btnUtlistun").PerformClick()
        Return f
    End Function

    ''' <summary>The form is Friend in the program, so it is made through reflection.</summary>
    Private Shared Function NewAdsetur() As Form
        ' GetType returns Nothing when no type has that full name, and CreateInstance then throws,
        ' so renaming the form breaks every test here.
        Return CType(Activator.CreateInstance(GetType(Globals).Assembly.GetType("PelsaTix.Adsetur")), Form)
    End Function

    <Fact>
    Public Sub ListsResidentsLivingElsewhereWithTheirResidence()
        Using f = Open("U")
            ' Anna's ATADSE 140000100010 is shown split 4-4-4 as 1400-0010-0010 and is matched in
            ' AM0030P for its street and postal code 200. The kennitala 0101801234 gets a hyphen
            ' after six digits.
            Assert.Equal({"010180-1234|Anna Jónsdóttir|ASPARFELL 2|111|Reykjavík|1400-0010-0010|LANGHOLTSVEGUR 100 A|200|Kópavogur"},
                         GridRows(Member(Of DataGridView)(f, "dataGridView")))
        End Using
    End Sub

    <Fact>
    Public Sub ListsResidentsOfOtherMunicipalitiesLivingHere()
        Using f = Open("I")
            ' Gunna's postal code 999 has no AM0005P row and her ATADSE has no AM0030P row, so
            ' Ekki til, Finnst ekki and ? stand in their place.
            Assert.Equal({"040480-4567|Einar Páll|HAMRABORG 1|200|Kópavogur|1300-0020-0010|BÆJARGATA 5|112|Grafarvogur",
                          "050580-5678|Gunna Ás|HLÍÐ 1|999|Ekki til|1300-0090-0010|Finnst ekki|?|Ekki til"},
                         GridRows(Member(Of DataGridView)(f, "dataGridView")))
        End Using
    End Sub

    <Fact>
    Public Sub ExportsTheListToExcel()
        Using f = Open("U"), d As New Dialogs()
            Member(Of Button)(f, "btnExcel").PerformClick()
            ' The sheet shows the residence postal code as 0200 while the grid shows 200. A plain
            ' numeric string would be held as the number 200, so that cell gets a digit or text
            ' format or a leading apostrophe.
            Assert.Equal({"Kennitala|Nafn|Heimili|Póstnúmer|Póstfang|Aðseturskódi|Aðsetur|Aðseturspóstnr.|Aðseturspóstfang.",
                          "010180-1234|Anna Jónsdóttir|ASPARFELL 2|111|Reykjavík|1400-0010-0010|LANGHOLTSVEGUR 100 A|0200|Kópavogur"},
                         SheetRows(5))
            Assert.Contains("Yfirfærslu í Excel lauk eðlilega", d.AllText())
        End Using
    End Sub

    <Fact>
    Public Sub SaysSoWhenNobodyIsFound()
        NewStore()
        Globals.xglbsvnr = "1300"
        Globals.xglbAdSeturAdgerd = "U"
        Using f = Shown(NewAdsetur())
            Member(Of Button)(f, "btnUtlistun").PerformClick()
            Assert.Equal("Engar færslur aðila með aðsetur utan sveitarfélags fundust", Member(Of Label)(f, "Msg").Text)
            ' With no residents written, the click leaves the Excel button disabled.
            Assert.False(Member(Of Button)(f, "btnExcel").Enabled)
        End Using
    End Sub

End Class
