Imports PelsaTix

''' <summary>The register of kjördeildir, IBFIL/IK0000P, through its screen (jobs in GridRegister).</summary>
Public Class KjorskraTests

    Private Shared Function Open() As Kjorskra
        ' The shared jobs seed and read IK0000P through its number and name fields IKKJOR and
        ' IKKJOH.
        Return OpenRegister(Function() New Kjorskra(), "IK0000P", "IKKJOR", "IKKJOH")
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
            ' The module name is needed here because this class's own method of the same name
            ' would hide the module's.
            GridRegister.AddsAndRefusesAnExistingNumber(f, "IK0000P", "IKKJOR", "IKKJOH")
        End Using
    End Sub

    <Fact>
    Public Sub ChangesAndDeletesTheSelectedRow()
        Using f = Open()
            ChangesAndDeletes(f, "IK0000P", "IKKJOR", "IKKJOH")
        End Using
    End Sub

End Class
