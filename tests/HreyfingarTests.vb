Imports PelsaTix

''' <summary>Movements between two dates, IBFIL/IP0001L and IP0002L over IP0000P, through the screen in its three modes.</summary>
Public Class HreyfingarTests

    ''' <summary>
    ''' Municipality 1300 and the mode are set before the form is created. The date range and search
    ''' come after it is shown, and the caller disposes the form.
    ''' </summary>
    Private Shared Function Search(mode As String, fra As Date, til As Date) As Hreyfingar
        NewStore()
        WriteData("AMFIL", "AM0001P", "AM0001P1", "ATKENN=1203401239|ATNAFN=Jón Jónsson|ATKYN=1|ATISAT=IS|ATFJSK=1203401239")
        WriteData("IBFIL", "IP0000P", "IP0000P1",
                  "IPKTAL=1203401239|IPHEIM=Gata 1|IPPONR=220|IPSVFE=1300|IPSVFV=1000|IPSTGR=12345678|IPBRAA=2024|IPBRMM=2|IPBRDD=20|IPTEGU=B|IPSTAA=2024|IPSTMM=3|IPSTDD=10",
                  "IPKTAL=1203402229|IPHEIM=Gata 2|IPPONR=101|IPSVFE=1000|IPSVFV=1300|IPSTGR=87654321|IPBRAA=2024|IPBRMM=3|IPBRDD=4|IPTEGU=K|IPSTAA=2024|IPSTMM=3|IPSTDD=5",
                  "IPKTAL=1203403219|IPHEIM=Gata 3|IPPONR=101|IPSVFE=1300|IPSVFV=1300|IPSTGR=87654321|IPBRAA=2024|IPBRMM=4|IPBRDD=30|IPTEGU=B|IPSTAA=2024|IPSTMM=5|IPSTDD=1")
        Globals.xglbsvnr = "1300"
        Globals.xglbTegHreyf = mode
        Dim f = Shown(New Hreyfingar())
        Member(Of DateTimePicker)(f, "dateTimePickerFra").Value = fra
        Member(Of DateTimePicker)(f, "dateTimePickerTil").Value = til
        Member(Of Button)(f, "btnLeita").PerformClick()
        Return f
    End Function

    Private Shared Function Rows(f As Hreyfingar, grid As String) As List(Of String)
        Return GridRows(Member(Of DataGridView)(f, grid))
    End Function

    <Fact>
    Public Sub ListsAllMovementsByRunAndChangeDateAndExportsBoth()
        ' Over March, dataGridView goes by the IPST run date, so it lists 05.03 and 10.03 and
        ' leaves out Gata 3 at 01.05. dataGridView2 goes by the IPBR movement date, where only
        ' 04.03 is in March and Jón's 20.02 is not. Its last column is empty.
        Using f = Search("H", #3/1/2024#, #3/31/2024#), d As New Dialogs()
            Assert.Equal({"120340-2229|Finnst ekki|Gata 2|101|1000|8765-4321|1300|04.03.2024|K|05.03.2024|?|?|?",
                          "120340-1239|Jón Jónsson|Gata 1|220|1300|1234-5678|1000|20.02.2024|B|10.03.2024|120340-1239|1|IS"}, Rows(f, "dataGridView"))
            Assert.Equal({"120340-2229|Finnst ekki|Gata 2|101|1000|8765-4321|1300|04.03.2024|K|05.03.2024|?|?|"}, Rows(f, "dataGridView2"))

            Member(Of Button)(f, "btnExcel1").PerformClick()
            Dim ws = Sheet()
            Assert.StartsWith("Íbúasýn - Hreyfingar m.v keyrsludag - Allar hreyfingar Frá:", ws.CellText(1, 1))
            ' The first export has two data rows, in rows 6 and 7, with the name in column 2 and
            ' in grid order.
            Assert.Equal({"Finnst ekki", "Jón Jónsson"}, {ws.CellText(6, 2).Trim(), ws.CellText(7, 2).Trim()})
            Member(Of Button)(f, "btnExcel2").PerformClick()
            ws = Sheet()
            Assert.StartsWith("Íbúasýn - Hreyfingar m.v. hreyfingardag - Allar hreyfingar Frá:", ws.CellText(1, 1))
            ' The second export holds only the one movement-date row, so row 7 is empty.
            Assert.Equal({"Finnst ekki", ""}, {ws.CellText(6, 2).Trim(), ws.CellText(7, 2).Trim()})
            ' Each export adds one dialog text, two in all.
            Assert.Equal(2, d.Texts.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ListsMovedAwayAndMovedIn()
        ' Mode B keeps the row whose IPSVFV is 1300 and whose IPSVFE is another municipality (Gata
        ' 2, 1300 to 1000). Mode N keeps the reverse (Jón, 1000 to 1300). Gata 3 has 1300 on both
        ' sides and is in neither.
        Using f = Search("B", #3/1/2024#, #3/31/2024#)
            Assert.Equal({"Brottfluttir", "Finnst ekki"}, {Member(Of Label)(f, "lblFyrirsogn").Text, Rows(f, "dataGridView").Single().Split("|"c)(1)})
        End Using
        Using f = Search("N", #3/1/2024#, #3/31/2024#)
            Assert.Equal({"Nýir íbúar", "Jón Jónsson"}, {Member(Of Label)(f, "lblFyrirsogn").Text, Rows(f, "dataGridView").Single().Split("|"c)(1)})
        End Using
    End Sub

    <Fact>
    Public Sub SaysWhenNoMovementsFound()
        ' June has no movement by either date, so both grids show one message row and both export
        ' buttons are hidden.
        Using f = Search("H", #6/1/2024#, #6/30/2024#)
            Assert.Equal({"|Engar færslur fundust!|||||||||||"}, Rows(f, "dataGridView"))
            Assert.Equal({"|Engar færslur fundust!|||||||||||"}, Rows(f, "dataGridView2"))
            Assert.False(Member(Of Button)(f, "btnExcel1").Visible OrElse Member(Of Button)(f, "btnExcel2").Visible)
        End Using
    End Sub

End Class
