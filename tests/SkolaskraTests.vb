Imports PelsaTix

''' <summary>The register of skólahverfi, IBFIL/IS0000P, through its screen (jobs in GridRegister).</summary>
Public Class SkolaskraTests

    ''' <summary>
    ''' Runs the three shared GridRegister checks against the skólahverfi screen. Open gives
    ''' OpenRegister a factory, the file IS0000P and its number and name fields ISHVER and ISHVEH,
    ''' and each test passes the same names on.
    ''' </summary>
    Private Shared Function Open() As Skolaskra
        Return OpenRegister(Function() New Skolaskra(), "IS0000P", "ISHVER", "ISHVEH")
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
            GridRegister.AddsAndRefusesAnExistingNumber(f, "IS0000P", "ISHVER", "ISHVEH")
        End Using
    End Sub

    <Fact>
    Public Sub ChangesAndDeletesTheSelectedRow()
        Using f = Open()
            ChangesAndDeletes(f, "IS0000P", "ISHVER", "ISHVEH")
        End Using
    End Sub

End Class
