' Runs the shared GridRegister jobs on the Leikskolar screen, and each test opens its own freshly
' seeded store and form and disposes the form afterwards.
Imports PelsaTix

''' <summary>The register of leikskólahverfi, IBFIL/IL0000P, through its screen (jobs in GridRegister).</summary>
Public Class LeikskolarTests

    Private Shared Function Open() As Leikskolar
        ' ILHVER is the number field and ILHVEH the name field, and the jobs below must be given
        ' the same ones.
        Return OpenRegister(Function() New Leikskolar(), "IL0000P", "ILHVER", "ILHVEH")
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
            ' Qualified because this test's own name hides the module's job of the same name.
            GridRegister.AddsAndRefusesAnExistingNumber(f, "IL0000P", "ILHVER", "ILHVEH")
        End Using
    End Sub

    <Fact>
    Public Sub ChangesAndDeletesTheSelectedRow()
        Using f = Open()
            ChangesAndDeletes(f, "IL0000P", "ILHVER", "ILHVEH")
        End Using
    End Sub

End Class
