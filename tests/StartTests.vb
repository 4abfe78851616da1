Imports PelsaTix

''' <summary>The start: database check, connection dialog Grunnar and main window Cynelix.</summary>
Public Class StartTests

    ''' <summary>
    ''' Runs Globals.Main in an application domain of its own, since its Application.Exit ends the
    ''' message loops of the domain it runs in, answering its dialogs: Grunnar gets the server given,
    ''' the main window is closed at once. Returns the modal forms opened and the message texts.
    ''' </summary>
    Private Shared Function Start(server As String) As Starter.Result
        ' Tests the program start. Start runs Globals.Main in a new application domain whose
        ' ApplicationBase is the test assembly's folder, and unloads that domain in Finally even
        ' when Main throws. Inside the domain, a Starter object answers Grunnar with a server
        ' name, closes any other modal form, and returns the form names it saw and the message
        ' texts as a serializable Result. The first test chains three starts on one store and
        ' deletes names.xml before the first two, so those two see no stored connection name. The
        ' main-window test shows Cynelix directly in the test's own domain.
        Dim setup As New AppDomainSetup() With {.ApplicationBase = IO.Path.GetDirectoryName(GetType(Starter).Assembly.Location)}
        Dim domain As AppDomain = AppDomain.CreateDomain("start", Nothing, setup)
        Try
            ' Starter inherits MarshalByRefObject, so it is created in the new domain and Run
            ' executes there. Result is Serializable and comes back as a copy.
            Dim s = DirectCast(domain.CreateInstanceAndUnwrap(GetType(Starter).Assembly.FullName, GetType(Starter).FullName), Starter)
            Return s.Run(server)
        Finally
            AppDomain.Unload(domain)
        End Try
    End Function

    Public Class Starter
        Inherits MarshalByRefObject

        <Serializable()> Public Class Result
            Public Opened As New List(Of String)
            Public Texts As String
        End Class

        Public Function Run(server As String) As Result
            Dim r As New Result()
            ' Globals are per domain, so the value NewStore set in the test domain has to be set
            ' again here.
            Globals.xgblTimerTimi2 = 1800000
            Using d As New Dialogs("OK", Sub(f)
                                             r.Opened.Add(f.GetType().Name)
                                             ' Grunnar gets the server typed in and confirmed. Any
                                             ' other modal form, such as the main window, is
                                             ' closed so that Main can return.
                                             If TypeOf f Is Grunnar Then
                                                 Member(Of TextBox)(f, "txtServer").Text = server
                                                 Member(Of Button)(f, "btnOK").PerformClick()
                                             Else
                                                 f.Close()
                                             End If
                                         End Sub)
                ' Main runs its own message loop, so the Dialogs timer ticks inside it and the
                ' callback runs while Main is still busy.
                Globals.Main(Nothing)
                r.Texts = d.AllText()
            End Using
            Return r
        End Function
    End Class

    <Fact>
    Public Sub FirstStartAsksForTheServerAndTheNextGoesStraightToTheMainWindow()
        ' DATAGATE_HOME is a process environment variable, so the store set up here is also the
        ' one the started domain uses.
        Dim home = NewStore()
        IO.File.Delete(IO.Path.Combine(home, "names.xml"))
        Dim r = Start("gagnathjonn.example")
        ' The first start has no stored name, and the host typed into Grunnar cannot be reached,
        ' so only Grunnar opens and the failure message appears.
        Assert.Contains("Ekki tókst að tengjast grunninum !", r.Texts)
        Assert.Equal({"Grunnar"}, r.Opened)

        IO.File.Delete(IO.Path.Combine(home, "names.xml"))
        r = Start("localhost")
        Assert.Contains("Ekki fannst gagnagrunnstenging", r.Texts)
        Assert.Equal({"Grunnar", "Cynelix"}, r.Opened)
        ' Connecting through localhost stores the name with the *PUBLIC/ prefix, and it is the
        ' only name kept.
        Assert.Equal({"*PUBLIC/VALNERO-WinServer"}, ASNA.DataGate.Providers.DatabaseName.GetNames(True))

        ' names.xml is kept this time, so Grunnar is not shown, no message appears and the empty
        ' server is never used.
        r = Start("")
        Assert.Equal("", r.Texts)
        Assert.Equal({"Cynelix"}, r.Opened)
    End Sub

    <Fact>
    Public Sub AStoredServerElsewhereIsFixedThroughGrunnar()
        NewStore()
        ' A name stored without the *PUBLIC/ prefix points at another host, so the start fails,
        ' and the answers given to Grunnar replace its server.
        ASNA.DataGate.Providers.DatabaseName.Add("VALNERO-WinServer", "gagnathjonn.example")
        Dim r = Start("annar.example")
        Assert.Contains("Ekki tókst að tengjast grunninum !", r.Texts)
        Assert.Equal({"Grunnar"}, r.Opened)

        r = Start("localhost")
        Assert.Contains("Ekki tókst að tengjast grunninum", r.Texts)
        Assert.Equal({"Grunnar", "Cynelix"}, r.Opened)
        Assert.Equal("localhost", ASNA.DataGate.Providers.DatabaseName.GetServer("VALNERO-WinServer"))
    End Sub

    <Fact>
    Public Sub MainWindowShowsTheMunicipalityAndOpensHverfaskra()
        NewStore()
        WriteData("IBFIL", "IC0000P", "IC0000P1", "ICKENN=5501690339|ICNAFN=Bær|ICSVFE=1300")
        WriteData("AMFIL", "AM0004P", "AM0004P1", "ASSVNR=0000|ASSVFE=Annar", "ASSVNR=1300|ASSVFE=Garðabær")
        WriteData("IBFIL", "IT0000P", "IT0000P1", "ITARTAL=2020|ITDAGS=1|ITFJOLDI=100", "ITARTAL=2021|ITDAGS=1|ITTIMI=101500|ITFJOLDI=120", "ITARTAL=2021|ITDAGS=1|ITTIMI=93000|ITFJOLDI=110")
        Dim opened As New List(Of String)
        ' Dialogs records and closes whatever modal form the menu opens, which here should be
        ' Hverfaskra.
        Using f = Shown(New Cynelix()), d As New Dialogs("OK", Sub(s)
                                                                   opened.Add(s.GetType().Name)
                                                                   s.Close()
                                                               End Sub)
            Assert.Equal("1300", Globals.xglbsvnr)
            Assert.Contains("Garðabær", f.Text)
            ' The expected 120 is the count in the 2021 row with time 101500.
            Assert.Equal(120D, Globals.xglbFjoldiIbua)
            Member(Of ToolStripMenuItem)(f, "mnuHverfaskra").PerformClick()
            Assert.Equal({"Hverfaskra"}, opened)
        End Using
    End Sub

End Class
