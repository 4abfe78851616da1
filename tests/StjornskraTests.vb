Imports PelsaTix

''' <summary>The municipality's own record, IBFIL/IC0000P, with its post office (AM0005P) and municipality (AM0004P).</summary>
Public Class StjornskraTests

    ''' <summary>
    ''' Checks the screen for the municipality's own record. Open writes two post offices and two
    ''' municipalities as lookup data, plus any IC0000P records the test passes, and then creates
    ''' the Friend form by reflection. Fill types the four fields, btnStadfesta checks them and
    ''' writes IC0000P, and ReadData reads the file back. When Open gets no records, the file is
    ''' written with none and the form starts blank.
    ''' </summary>
    Private Shared Function Open(ParamArray ic As String()) As Form
        NewStore()
        WriteData("AMFIL", "AM0005P", "AM0005P1", "APPONR=200|APPOST=Kópavogur|APUMBO=200", "APPONR=101|APPOST=Reykjavík|APUMBO=101")
        WriteData("AMFIL", "AM0004P", "AM0004P1", "ASSVNR=1000|ASSVFE=Kópavogur|ASSVTG=Kópavogi", "ASSVNR=0000|ASSVFE=Reykjavík|ASSVTG=Reykjavík")
        WriteData("IBFIL", "IC0000P", "IC0000P1", ic)
        Return NewForm()
    End Function

    ' The form class is Friend, so the tests make it by its name.
    Private Shared Function NewForm() As Form
        ' GetType by full name returns Nothing if the class is renamed or moved, and
        ' CreateInstance then throws.
        Return Shown(CType(Activator.CreateInstance(GetType(Globals).Assembly.GetType("PelsaTix.Stjornskra")), Form))
    End Function

    Private Shared Sub Fill(f As Form, nafn As String, heim As String, ponr As String, svfe As String)
        Member(Of TextBox)(f, "txtNafn").Text = nafn
        Member(Of TextBox)(f, "txtHeim").Text = heim
        Member(Of TextBox)(f, "txtPonr").Text = ponr
        Member(Of TextBox)(f, "txtSvfel").Text = svfe
    End Sub

    <Fact>
    Public Sub ShowsTheStoredRecordWithPostOfficeAndMunicipality()
        Using f = Open("ICKENN=7001690349|ICNAFN=Kópavogsbær|ICHEIM=Digranesvegi 1|ICPONR=200|ICSVFE=1000")
            ' The two labels show the names looked up in AM0005P for post code 200 and in AM0004P
            ' for municipality 1000, and both happen to be Kópavogur.
            Assert.Equal({"Kópavogsbær", "Digranesvegi 1", "200", "1000", "Kópavogur", "Kópavogur"},
                         {"txtNafn", "txtHeim", "txtPonr", "txtSvfel", "lblPoststod", "lblSveitarfel"}.Select(Function(n) Member(Of Control)(f, n).Text.Trim()))
        End Using
    End Sub

    <Fact>
    Public Sub RefusesEachMissingOrUnknownValueWithItsMessage()
        Using f = Open("ICKENN=7001690349|ICNAFN=Kópavogsbær|ICHEIM=Digranesvegi 1|ICPONR=200|ICSVFE=1000")
            ' Each case blanks or spoils exactly one field: a single space counts as not filled,
            ' and 999 and 9999 have no lookup row.
            Dim cases = {({" ", "Hamraborg 1", "200", "1000", "Nafn sveitarfélags þarf að vera útfyllt!"}),
                         ({"Kópavogur", " ", "200", "1000", "Heimili sveitarfélags þarf að vera útfyllt!"}),
                         ({"Kópavogur", "Hamraborg 1", " ", "1000", "Póstnúmer þarf að vera útfyllt!"}),
                         ({"Kópavogur", "Hamraborg 1", "999", "1000", "Póstnúmer er ekki rétt !"}),
                         ({"Kópavogur", "Hamraborg 1", "200", " ", "Sveitarfélag þarf að vera útfyllt!"}),
                         ({"Kópavogur", "Hamraborg 1", "200", "9999", "Sveitarfélag er ekki rétt !"})}
            For Each c In cases
                Fill(f, c(0), c(1), c(2), c(3))
                Member(Of Button)(f, "btnStadfesta").PerformClick()
                ' The cases run in field order on the same form, and the Msg label shows the
                ' message of the check that failed.
                Assert.Equal(c(4), Member(Of Label)(f, "Msg").Text)
            Next
            ' After six refusals the stored name is unchanged, so no refused confirm wrote to the
            ' file.
            Assert.Equal("ICNAFN=Kópavogsbær", ReadData("IBFIL", "IC0000P", "ICNAFN").Single())
        End Using
    End Sub

    <Fact>
    Public Sub WritesTheRecordThenUpdatesIt()
        Using f = Open()
            Fill(f, "Kópavogsbær", "Digranesvegi 1", "200", "1000")
            Member(Of Button)(f, "btnStadfesta").PerformClick()
            ' A valid confirm hides the form, and Using disposes it before the file is read.
            Assert.False(f.Visible)
        End Using
        Assert.Equal({"ICNAFN=Kópavogsbær|ICHEIM=Digranesvegi 1|ICPONR=200|ICSVFE=1000"}, ReadData("IBFIL", "IC0000P", "ICNAFN", "ICHEIM", "ICPONR", "ICSVFE"))
        ' A fresh form loads the record just written. Its confirm replaces that record rather than
        ' adding a second one, since ReadData still returns a single row.
        Using f = NewForm()
            Assert.Equal("Kópavogsbær", Member(Of TextBox)(f, "txtNafn").Text.Trim())
            Fill(f, "Kópavogur", "Hamraborg 1", "101", "0000")
            Member(Of Button)(f, "btnStadfesta").PerformClick()
        End Using
        Assert.Equal({"ICNAFN=Kópavogur|ICHEIM=Hamraborg 1|ICPONR=101|ICSVFE=0000"}, ReadData("IBFIL", "IC0000P", "ICNAFN", "ICHEIM", "ICPONR", "ICSVFE"))
    End Sub

End Class
