Imports PelsaTix

''' <summary>One person's movements, IBFIL/IP0000P with the name from AMFIL/AM0001P, through its screen.</summary>
Public Class HreyfingarEinnTests

    ''' <summary>
    ''' Only the first movement has a matching AM0001P person, so the second one checks what the
    ''' screen shows for a missing name.
    ''' </summary>
    Private Shared Function Open() As HreyfingarEinn
        NewStore()
        WriteData("AMFIL", "AM0001P", "AM0001P1", "ATKENN=1203401239|ATNAFN=Jón Jónsson|ATKYN=1|ATISAT=IS|ATFJSK=1203401239")
        WriteData("IBFIL", "IP0000P", "IP0000P1",
                  "IPKTAL=1203401239|IPHEIM=Gata 1|IPPONR=220|IPSVFE=1300|IPSVFV=1000|IPSTGR=12345678|IPBRAA=2024|IPBRMM=3|IPBRDD=5|IPTEGU=B|IPSTAA=2024|IPSTMM=3|IPSTDD=1",
                  "IPKTAL=1203402229|IPHEIM=Gata 2|IPPONR=220|IPSVFE=1300|IPSVFV=1300|IPSTGR=12345678|IPBRAA=2024|IPBRMM=4|IPBRDD=6|IPTEGU=B|IPSTAA=2024|IPSTMM=4|IPSTDD=2")
        Return Shown(New HreyfingarEinn())
    End Function

    <Fact>
    Public Sub ListsThePersonsMovementsAndExports()
        Using f = Open(), d As New Dialogs()
            ' Typing the ID is enough to fill the grid; no search button is pressed.
            Member(Of TextBox)(f, "txtKennitala").Text = "1203401239"
            ' IPSTGR 12345678 shows as 1234-5678, and the IPBR and IPST year, month and day parts
            ' show as dd.MM.yyyy. The last three columns are ATFJSK, ATKYN and ATISAT from
            ' AM0001P.
            Assert.Equal({"120340-1239|Jón Jónsson|Gata 1|220|1300|1234-5678|1000|05.03.2024|B|01.03.2024|120340-1239|1|IS"}, GridRows(Member(Of DataGridView)(f, "dataGridView")))
            Member(Of Button)(f, "btnExcel1").PerformClick()
            Dim ws = Sheet()
            Assert.Equal("Íbúasýn - Hreyfingar á ákveðinn aðila", ws.CellText(1, 1))
            Assert.Equal("Jón Jónsson", ws.CellText(6, 2).Trim())
        End Using
    End Sub

    <Fact>
    Public Sub NamesAnUnknownPersonFinnstEkki()
        Using f = Open()
            Member(Of TextBox)(f, "txtKennitala").Text = "1203402229"
            ' With no AM0001P row, the name reads Finnst ekki and the three person columns read ?.
            Assert.Equal({"120340-2229|Finnst ekki|Gata 2|220|1300|1234-5678|1300|06.04.2024|B|02.04.2024|?|?|?"}, GridRows(Member(Of DataGridView)(f, "dataGridView")))
        End Using
    End Sub

End Class
