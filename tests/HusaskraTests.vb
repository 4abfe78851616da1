Imports PelsaTix
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>The house register AMFIL/AM0030P (through AM0030L), searched, exported and rebuilt from AM0001P.</summary>
Public Class HusaskraTests

    ''' <summary>
    ''' Three houses are in 1300 and one in 1400. Post office names exist for 111 and 112 only, so
    ''' 999 has none.
    ''' </summary>
    Private Shared Function Open() As Husaskra
        NewStore()
        Globals.xglbsvnr = "1300"
        WriteData("AMFIL", "AM0030P", "AM0030P1",
                  "AHLOGK=130000100010|AHHEIM=ASPARFELL 2|AHSVFE=1300|AHPONR=111",
                  "AHLOGK=130000200010|AHHEIM=BÆJARGATA 5|AHSVFE=1300|AHPONR=112",
                  "AHLOGK=130000300010|AHHEIM=DALBRAUT 1|AHSVFE=1300|AHPONR=999",
                  "AHLOGK=140000100010|AHHEIM=BÆJARGATA 9|AHSVFE=1400|AHPONR=200")
        WriteData("AMFIL", "AM0005P", "AM0005P1", "APPONR=111|APPOST=Reykjavík", "APPONR=112|APPOST=Grafarvogur")
        Return Shown(New Husaskra())
    End Function

    <Fact>
    Public Sub SearchesFromTheAddressWithinTheMunicipality()
        Using f = Open()
            ' Upper and lower case Icelandic letters give the same rows. The list starts at the
            ' first address at or after the typed text within 1300, so ASPARFELL 2 before it and
            ' BÆJARGATA 9 in 1400 are left out.
            For Each typed In {"BÆJ", "bæj"}
                Member(Of TextBox)(f, "txtHeima").Text = typed
                Member(Of Button)(f, "btnLeita").PerformClick()
                Assert.Equal({"BÆJARGATA 5|130000200010|112", "DALBRAUT 1|130000300010|999"},
                             GridRows(Member(Of DataGridView)(f, "dataGridView")))
            Next
            ' With no row selected, Clip must still run without an exception.
            Member(Of DataGridView)(f, "dataGridView").ClearSelection()
            Member(Of Button)(f, "btnClip").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub ExportsTheHomesWithPostOfficeNames()
        Using f = Open(), d As New Dialogs()
            ' An empty address text lists all three houses in 1300.
            Member(Of Button)(f, "btnLeita").PerformClick()
            Member(Of Button)(f, "btnExcel1").PerformClick()
            ' Row 5 holds the headers. Postcode 999 has no AM0005P row, so its Póstfang reads
            ' Finnst ekki.
            Assert.Equal({"Heimilisfang|Lögheimiliskódi|Póstnúmer|Póstfang",
                          "ASPARFELL 2|130000100010|111|Reykjavík",
                          "BÆJARGATA 5|130000200010|112|Grafarvogur",
                          "DALBRAUT 1|130000300010|999|Finnst ekki"}, SheetRows(5))
            Assert.Contains("Yfirfærslu í Excel lauk eðlilega", d.AllText())
        End Using
    End Sub

    <Fact>
    Public Sub RebuildAddsEveryMissingAddressOfTheRegistryAndCountsThem()
        Using f = Open(), d As New Dialogs()
            ' ASPARFELL 2 already exists, two people share ESJUGRUND 3, and HLÍÐ 1 lies in
            ' municipality 1500.
            WriteData("AMFIL", "AM0001P", "AM0001P1",
                      "ATKENN=1010101010|ATBTIL=130000100010|ATHEIM=ASPARFELL 2|ATSVFE=1300|ATPONR=111",
                      "ATKENN=1111111111|ATBTIL=130000400010|ATHEIM=ESJUGRUND 3|ATSVFE=1300|ATPONR=116",
                      "ATKENN=1212121212|ATBTIL=130000400010|ATHEIM=ESJUGRUND 3|ATSVFE=1300|ATPONR=116",
                      "ATKENN=2020202020|ATBTIL=150000100010|ATHEIM=HLÍÐ 1|ATSVFE=1500|ATPONR=300")
            ' The rebuild needs both presses, first Uppf and then Confirm.
            Member(Of Button)(f, "btn_Uppf").PerformClick()
            Member(Of Button)(f, "btn_Confirm").PerformClick()
            Assert.Contains("öll þjóðskráin er lesin", d.AllText())
            Assert.Equal("2", Member(Of Label)(f, "lblFinn").Text.Trim())
            Assert.Equal("1", Member(Of Label)(f, "lblNy").Text.Trim())
            ' Skip(4) drops the four seeded houses, leaving the appended rows in write order.
            ' ESJUGRUND 3 is added once although two people live there, and HLÍÐ 1 is added
            ' despite municipality 1500.
            Dim added = ReadData("AMFIL", "AM0030P", "AHLOGK", "AHHEIM", "AHSVFE", "AHPONR").Skip(4)
            Assert.Equal({"AHLOGK=130000400010|AHHEIM=ESJUGRUND 3|AHSVFE=1300|AHPONR=116",
                          "AHLOGK=150000100010|AHHEIM=HLÍÐ 1|AHSVFE=1500|AHPONR=300"}, added)
        End Using
    End Sub

End Class

''' <summary>Reads what the last export wrote, through the Excel stand-in's test hooks.</summary>
Friend Module ExcelSheet

    ''' <summary>The rows of the last export's first sheet from the row given, each as its cells' texts joined with "|".</summary>
    Public Function SheetRows(firstRow As Integer) As List(Of String)
        ' Instances.Last() is the application created by the most recent export.
        Dim app = Excel.Application.Instances.Last()
        Dim sheet = DirectCast(app.Workbooks(1).Sheets(1), Excel.Worksheet)
        ' The export's view window is closed if there is one.
        If sheet.ViewWindow IsNot Nothing Then sheet.ViewWindow.Close()
        Dim rows As New List(Of String)
        For r As Integer = firstRow To sheet.LastRow
            Dim cells As New List(Of String)
            For c As Integer = 1 To sheet.LastColumn
                cells.Add(sheet.CellText(r, c).Trim())
            Next
            ' TrimEnd drops the separators left by empty trailing cells, so a short row ends at
            ' its last filled cell. Empty cells in the middle keep their separators.
            rows.Add(String.Join("|", cells).TrimEnd("|"c))
        Next
        Return rows
    End Function

End Module
