Imports PelsaTix

''' <summary>The logged-in user's name and e-mail, IBFIL/IN0000P (key: the login name upper-cased).</summary>
Public Class NafnognetfangTests

    ''' <summary>
    ''' The key is the login name upper-cased, so the seeded row matches whoever runs the tests.
    ''' </summary>
    Private Shared ReadOnly User As String = Environment.UserName.ToUpper()

    <Fact>
    Public Sub ShowsTheUsersRecord()
        NewStore()
        ' Another user's row comes first, so the screen must find the record by key rather than
        ' take the first one.
        WriteData("IBFIL", "IN0000P", "IN0000P1", "INUSER=ANNAR|INNAFN=Annar|INNETF=a@b.is", "INUSER=" & User & "|INNAFN=Jón Jónsson|INNETF=jon@kopavogur.is")
        Using f = Shown(New Nafnognetfang())
            Assert.Equal("Jón Jónsson|jon@kopavogur.is", Member(Of TextBox)(f, "txtNafn").Text.Trim() & "|" & Member(Of TextBox)(f, "txtEmail").Text.Trim())
        End Using
    End Sub

    <Fact>
    Public Sub RefusesAnEmptyNameOrEmailThenWritesAndUpdates()
        NewStore()
        Using f = Shown(New Nafnognetfang())
            ' Each case blanks one field with a space. Each is refused with its own message, and
            ' nothing is written.
            For Each c In {({" ", "jon@kopavogur.is", "Nafn notandans þarf að vera útfyllt!"}), ({"Jón", " ", "Netfangið þarf að vera útfyllt!"})}
                Member(Of TextBox)(f, "txtNafn").Text = c(0)
                Member(Of TextBox)(f, "txtEmail").Text = c(1)
                Member(Of Button)(f, "btnStadfesta").PerformClick()
                Assert.Equal(c(2), Member(Of Label)(f, "Msg").Text)
            Next
            Assert.Empty(ReadData("IBFIL", "IN0000P", "INUSER"))
            ' txtNafn still holds Jón from the second case, so this save writes the first record.
            Member(Of TextBox)(f, "txtEmail").Text = "jon@kopavogur.is"
            Member(Of Button)(f, "btnStadfesta").PerformClick()
        End Using
        Assert.Equal({"INUSER=" & User & "|INNAFN=Jón|INNETF=jon@kopavogur.is"}, ReadData("IBFIL", "IN0000P", "INUSER", "INNAFN", "INNETF"))
        Using f = Shown(New Nafnognetfang())
            ' The reopened form loads the saved e-mail, so changing only the name updates the one
            ' record instead of adding a second.
            Member(Of TextBox)(f, "txtNafn").Text = "Jón Jónsson"
            Member(Of Button)(f, "btnStadfesta").PerformClick()
        End Using
        Assert.Equal({"INUSER=" & User & "|INNAFN=Jón Jónsson|INNETF=jon@kopavogur.is"}, ReadData("IBFIL", "IN0000P", "INUSER", "INNAFN", "INNETF"))
    End Sub

End Class
