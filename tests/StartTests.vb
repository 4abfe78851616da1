Imports PelsaTix

''' <summary>The start: database check, connection dialog Grunnar and main window Cynelix.</summary>
Public Class StartTests

    ''' <summary>
    ''' Runs Globals.Main on a thread of its own, since its Application.Exit ends that thread's message
    ''' loops, answering its dialogs: Grunnar gets the server given, the main window is closed at once.
    ''' </summary>
    Private Shared Function Start(server As String, opened As List(Of String)) As Dialogs
        Dim d As Dialogs = Nothing
        Dim t As New Threading.Thread(Sub()
                                          d = Answering(server, opened)
                                          Globals.Main(Nothing)
                                          d.Dispose()
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        t.Join()
        Return d
    End Function

    Private Shared Function Answering(server As String, opened As List(Of String)) As Dialogs
        Return New Dialogs("OK", Sub(f)
                                       opened.Add(f.GetType().Name)
                                       If TypeOf f Is Grunnar Then
                                           Member(Of TextBox)(f, "txtServer").Text = server
                                           Member(Of Button)(f, "btnOK").PerformClick()
                                       Else
                                           f.Close()
                                       End If
                                   End Sub)
    End Function

    <Fact>
    Public Sub FirstStartAsksForTheServerAndTheNextGoesStraightToTheMainWindow()
        Dim home = NewStore()
        IO.File.Delete(IO.Path.Combine(home, "names.xml"))
        Dim opened As New List(Of String)
        Dim d = Start("localhost", opened)
        Assert.Contains("Ekki fannst gagnagrunnstenging", d.AllText())
        Assert.Equal({"Grunnar", "Cynelix"}, opened)
        Assert.Equal({"*PUBLIC/VALNERO-WinServer"}, ASNA.DataGate.Providers.DatabaseName.GetNames(True))

        opened.Clear()
        d = Start("", opened)
        Assert.Empty(d.Texts)
        Assert.Equal({"Cynelix"}, opened)
    End Sub

    <Fact>
    Public Sub AStoredServerElsewhereIsFixedThroughGrunnar()
        NewStore()
        ASNA.DataGate.Providers.DatabaseName.Add("VALNERO-WinServer", "gagnathjonn.example")
        Dim opened As New List(Of String)
        Dim d = Start("localhost", opened)
        Assert.Contains("Ekki tókst að tengjast grunninum", d.AllText())
        Assert.Equal({"Grunnar", "Cynelix"}, opened)
        Assert.Equal("localhost", ASNA.DataGate.Providers.DatabaseName.GetServer("VALNERO-WinServer"))
    End Sub

    <Fact>
    Public Sub MainWindowShowsTheMunicipalityAndOpensHverfaskra()
        NewStore()
        WriteData("IBFIL", "IC0000P", "IC0000P1", "ICKENN=5501690339|ICNAFN=Bær|ICSVFE=1300")
        WriteData("AMFIL", "AM0004P", "AM0004P1", "ASSVNR=0000|ASSVFE=Annar", "ASSVNR=1300|ASSVFE=Garðabær")
        WriteData("IBFIL", "IT0000P", "IT0000P1", "ITARTAL=2020|ITDAGS=1|ITFJOLDI=100", "ITARTAL=2021|ITDAGS=1|ITFJOLDI=120")
        Dim opened As New List(Of String)
        Using f = Shown(New Cynelix()), d As New Dialogs("OK", Sub(s)
                                                                   opened.Add(s.GetType().Name)
                                                                   s.Close()
                                                               End Sub)
            Assert.Equal("1300", Globals.xglbsvnr)
            Assert.Contains("Garðabær", f.Text)
            Assert.Equal(120D, Globals.xglbFjoldiIbua)
            Member(Of ToolStripMenuItem)(f, "mnuHverfaskra").PerformClick()
            Assert.Equal({"Hverfaskra"}, opened)
        End Using
    End Sub

End Class
