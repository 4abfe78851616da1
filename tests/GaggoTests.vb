Imports PelsaTix

''' <summary>The register of gagnfræðaskólahverfi, IBFIL/IQ0000P, through its screen (jobs in GridRegister).</summary>
Public Class GaggoTests

    Private Shared Function Open() As Gaggo
        ' IQHVER holds the district number and IQHVEH its name, the pair the street export shows
        ' as 4-Gaggó.
        Return OpenRegister(Function() New Gaggo(), "IQ0000P", "IQHVER", "IQHVEH")
    End Function

    <Fact>
    Public Sub ListsInNumberOrderAndTypedNumberPositions()
        Using f = Open()
            ListsAndPositions(f)
        End Using
    End Sub

    <Fact>
    Public Sub AddsAndRefusesAnExistingNumber()
        Using f = Open()
            ' The call is qualified because an unqualified name would resolve to this class's own
            ' test method of the same name.
            GridRegister.AddsAndRefusesAnExistingNumber(f, "IQ0000P", "IQHVER", "IQHVEH")
        End Using
    End Sub

    <Fact>
    Public Sub ChangesAndDeletesTheSelectedRow()
        Using f = Open()
            ChangesAndDeletes(f, "IQ0000P", "IQHVER", "IQHVEH")
        End Using
    End Sub

End Class
