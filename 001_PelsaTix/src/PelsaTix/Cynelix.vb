Imports System.Threading
Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace PelsaTix
''' <summary>
''' The main window: shows the municipality and opens each screen after setting the Globals it reads.
''' </summary>
Partial Public Class Cynelix

    ''' <summary>
    ''' One flag per index 0 to 99; LesaSveitarfelag passes entry 99 as the end-of-file flag for
    ''' sequential reads and entry 98 as the found flag for the keyed read.
    ''' </summary>
    <DimArrayType(New Integer() {100}), IndicatorType>
    Protected Indicators As Char()

    Private ICSVFE As String
    Private ASSVNR As String
    Private ASSVFE As String
    Private ITFJOLDI As Decimal
    Private IC0000P As DBFile
    Private AM0004P As DBFile
    Private IT0000P As DBFile

    Public Sub New()
        ' Every flag starts as the character "0", and the array holds exactly the 100 entries the
        ' DimArrayType attribute declares.
        Indicators = New Char(99) {}
        For i As Integer = 0 To 99
            Indicators(i) = "0"c
        Next
        ' The record fields start as blanks of fixed width (4, 4 and 30 characters), so they hold
        ' text before any read fills them through populateFields.
        ICSVFE = "    "
        ASSVNR = "    "
        ASSVFE = "                              "
        ' The three file objects are built once per form and reused: each call to LesaSveitarfelag
        ' opens and closes them again, so they are open only during that call.
        IC0000P = New IC0000P_f(Me, "IBFIL/IC0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        AM0004P = New AM0004P_f(Me, "AMFIL/AM0004P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        IT0000P = New IT0000P_f(Me, "IBFIL/IT0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        InitializeComponent()
    End Sub

    Private Sub Cynelix_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres first, then loads the municipality, so the title and labels carry its data
        ' before the user can pick a menu item.
        CenterToScreen()
        LesaSveitarfelag()
    End Sub

    ''' <summary>
    ''' Reads the municipality's own record, its name and the newest count of residents into the Globals.
    ''' </summary>
    Private Sub LesaSveitarfelag()
        ' Only the first record of IC0000P is read. If the file is empty, xglbsvnr is not assigned
        ' and keeps whatever value it held before.
        IC0000P.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        IC0000P.ReadSeq("*FILE", False, False, Indicators(99))
        If Not IC0000P.IsEof Then
            Globals.xglbsvnr = ICSVFE
        End If
        IC0000P.Close()

        AM0004P.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        ' Cleared before the keyed read so that, when no match is found, the name is empty rather
        ' than left over from an earlier call; the title then reads "Íbúasýn - " with nothing
        ' after it.
        Globals.xglbsvnafn = ""
        ' The key object is the one made in AM0004P_f.allocateBuffer; with KeyPartCount 1 the
        ' chain matches on the municipality number alone.
        With DirectCast(AM0004P, AM0004P_f).KeyAM0004P1
            .ASSVNR = Globals.xglbsvnr
            .KeyPartCount = 1
        End With
        AM0004P.ChainKey("*FILE", DirectCast(AM0004P, AM0004P_f).KeyAM0004P1, False, Indicators(98))
        ' On a hit, populateFields has copied ASSVNR and ASSVFE from the record into this form's
        ' fields, and only ASSVFE is passed on to Globals.
        If AM0004P.IsFound Then
            Globals.xglbsvnafn = ASSVFE
        End If
        AM0004P.Close()

        IT0000P.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        ' Reads every record in file order and overwrites xglbFjoldiIbua each time, so it ends
        ' with the value of the last record read: records holding 120, 125 and 131 leave 131. An
        ' empty file leaves the earlier value untouched.
        Do
            IT0000P.ReadSeq("*FILE", False, False, Indicators(99))
            If IT0000P.IsEof Then Exit Do
            Globals.xglbFjoldiIbua = ITFJOLDI
        Loop
        IT0000P.Close()

        Text = "Íbúasýn - " & Globals.xglbsvnafn.Trim()
        ' Trimming removes the blank padding of the fixed-width fields before they are joined with
        ' one space.
        lblSveitarfelag.Text = Globals.xglbsvnr.Trim() & " " & Globals.xglbsvnafn.Trim()
        lblFjoldi.Text = "Fjöldi íbúa: " & Globals.xglbFjoldiIbua.ToString()
    End Sub

    ''' <summary>Opens a screen modally, then reads the municipality again, since a screen may change it.</summary>
    Private Sub Opna(skjar As Form)
        ' ShowDialog blocks until the screen closes, so the re-read runs only afterwards and the
        ' main window then shows any change the screen made.
        skjar.ShowDialog(Me)
        LesaSveitarfelag()
    End Sub

    Private Sub mnuHverfaskra_Click(sender As Object, e As EventArgs) Handles mnuHverfaskra.Click
        Opna(New Hverfaskra())
    End Sub

    Private Sub mnuKjorskra_Click(sender As Object, e As EventArgs) Handles mnuKjorskra.Click
        Opna(New Kjorskra())
    End Sub

    Private Sub mnuLeikskolar_Click(sender As Object, e As EventArgs) Handles mnuLeikskolar.Click
        Opna(New Leikskolar())
    End Sub

    Private Sub mnuGaggo_Click(sender As Object, e As EventArgs) Handles mnuGaggo.Click
        Opna(New Gaggo())
    End Sub

    Private Sub mnuSkolaskra_Click(sender As Object, e As EventArgs) Handles mnuSkolaskra.Click
        Opna(New Skolaskra())
    End Sub

    Private Sub mnuSveitarfelag_Click(sender As Object, e As EventArgs) Handles mnuSveitarfelag.Click
        Opna(New Sveitarfelag())
    End Sub

    Private Sub mnuStjornskra_Click(sender As Object, e As EventArgs) Handles mnuStjornskra.Click
        Opna(New Stjornskra())
    End Sub

    ''' <summary>The five listings of Urvinnslur; the entry's Tag is the 7-character list code the screen reads.</summary>
    Private Sub mnuUrvinnslur_Click(sender As Object, e As EventArgs) Handles mnuUrvHverfi.Click, mnuUrvGaggo.Click, mnuUrvSkoli.Click, mnuUrvLeiksk.Click, mnuUrvKjord.Click
        ' One handler serves all five items; the clicked item arrives as sender, and the cast
        ' fails for any sender that is not a ToolStripMenuItem.
        Globals.xglburvinnslur = CStr(DirectCast(sender, ToolStripMenuItem).Tag)
        Opna(New Urvinnslur())
    End Sub

    ' Gotuskra reads xglbsvnr, AllirIGotuskra and EruGoturOK xglbFjoldiIbua: LesaSveitarfelag sets both.
    Private Sub mnuGotuskra_Click(sender As Object, e As EventArgs) Handles mnuGotuskra.Click
        Opna(New Gotuskra())
    End Sub

    Private Sub mnuAllirIGotuskra_Click(sender As Object, e As EventArgs) Handles mnuAllirIGotuskra.Click
        Opna(New AllirIGotuskra())
    End Sub

    Private Sub mnuEruGoturOK_Click(sender As Object, e As EventArgs) Handles mnuEruGoturOK.Click
        Opna(New EruGoturOK())
    End Sub

    Private Sub mnuKynjaskipting_Click(sender As Object, e As EventArgs) Handles mnuKynjaskipting.Click
        Opna(New Kynjaskipting())
    End Sub

    Private Sub mnuNafnognetfang_Click(sender As Object, e As EventArgs) Handles mnuNafnognetfang.Click
        Opna(New Nafnognetfang())
    End Sub

    Private Sub mnuUppfaerslusaga_Click(sender As Object, e As EventArgs) Handles mnuUppfaerslusaga.Click
        Opna(New Uppfaerslusaga())
    End Sub

    Private Sub mnuHorfnir_Click(sender As Object, e As EventArgs) Handles mnuHorfnir.Click
        Opna(New Horfnir())
    End Sub

    Private Sub mnuKerfiskenni_Click(sender As Object, e As EventArgs) Handles mnuKerfiskenni.Click
        Opna(New Kerfiskenni())
    End Sub

    Private Sub mnuUtangardsIbuar_Click(sender As Object, e As EventArgs) Handles mnuUtangardsIbuar.Click
        Opna(New UtangardsIbuar())
    End Sub

    Private Sub mnuHreyfingarEinn_Click(sender As Object, e As EventArgs) Handles mnuHreyfingarEinn.Click
        Opna(New HreyfingarEinn())
    End Sub

    Private Sub mnuSamtolulisti_Click(sender As Object, e As EventArgs) Handles mnuSamtolulisti.Click
        Opna(New Samtolulisti())
    End Sub

    Private Sub mnuHreyfingarH_Click(sender As Object, e As EventArgs) Handles mnuHreyfingarH.Click
        ' The kind of movement is set in Globals before the screen opens, because Hreyfingar reads
        ' it from there; the three menu items differ only in this letter, H, B or N, and the value
        ' stays set after the screen closes.
        Globals.xglbTegHreyf = "H"
        Opna(New Hreyfingar())
    End Sub

    Private Sub mnuHreyfingarB_Click(sender As Object, e As EventArgs) Handles mnuHreyfingarB.Click
        Globals.xglbTegHreyf = "B"
        Opna(New Hreyfingar())
    End Sub

    Private Sub mnuHreyfingarN_Click(sender As Object, e As EventArgs) Handles mnuHreyfingarN.Click
        Globals.xglbTegHreyf = "N"
        Opna(New Hreyfingar())
    End Sub

    Private Sub mnuHusaskra_Click(sender As Object, e As EventArgs) Handles mnuHusaskra.Click
        Opna(New Husaskra())
    End Sub

    Private Sub mnuAdseturUtan_Click(sender As Object, e As EventArgs) Handles mnuAdseturUtan.Click
        Globals.xglbAdSeturAdgerd = "U"
        Opna(New Adsetur())
    End Sub

    Private Sub mnuAdseturI_Click(sender As Object, e As EventArgs) Handles mnuAdseturI.Click
        Globals.xglbAdSeturAdgerd = "I"
        Opna(New Adsetur())
    End Sub

    Private Sub mnuRikisfong_Click(sender As Object, e As EventArgs) Handles mnuRikisfong.Click
        Opna(New Rikisfong())
    End Sub

    Private Sub mnuHaetta_Click(sender As Object, e As EventArgs) Handles mnuHaetta.Click
        ' No file needs closing here, since LesaSveitarfelag closes each file before it returns.
        Close()
    End Sub

    ''' <summary>
    ''' Each nested file class follows one pattern: allocateBuffer makes the typed record buffer,
    ''' and populateFields copies the read record's fields straight into the owning form's private
    ''' fields, which is how ICSVFE, ASSVNR, ASSVFE and ITFJOLDI get their values.
    ''' </summary>
    Private Class IC0000P_f : Inherits DBFile
        Private buffer As a.Cynelix_IC0000P
        Private parent As Cynelix

        Public Sub New(parent As Cynelix, fileName As String, which As String, openMode As Integer, recordFormat As String, commit As Boolean, blockRecords As Integer, fileAccess As String, fileLock As String, glQualifyName As String, manualCrud As Boolean, checkOpen As Boolean, errorHandler As Action)
            MyBase.New("IC0000P", fileName, which, openMode, recordFormat, commit, blockRecords, fileAccess, fileLock, glQualifyName, manualCrud, checkOpen, errorHandler)
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New a.Cynelix_IC0000P()
            Return buffer
        End Function

        Protected Overrides Sub populateFields()
            parent.ICSVFE = buffer.IC0000P1Format.ICSVFE
        End Sub
    End Class

    Private Class AM0004P_f : Inherits DBFile
        Private buffer As DataLinks.Cynelix_AM0004P
        Private parent As Cynelix
        ''' <summary>
        ''' Public so LesaSveitarfelag can fill the key before ChainKey; a new key object replaces
        ''' it each time allocateBuffer runs.
        ''' </summary>
        Public KeyAM0004P1 As DataLinks.Cynelix_AM0004P.AM0004P1.Key

        Public Sub New(parent As Cynelix, fileName As String, which As String, openMode As Integer, recordFormat As String, commit As Boolean, blockRecords As Integer, fileAccess As String, fileLock As String, glQualifyName As String, manualCrud As Boolean, checkOpen As Boolean, errorHandler As Action)
            MyBase.New("AM0004P", fileName, which, openMode, recordFormat, commit, blockRecords, fileAccess, fileLock, glQualifyName, manualCrud, checkOpen, errorHandler)
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New DataLinks.Cynelix_AM0004P()
            KeyAM0004P1 = New DataLinks.Cynelix_AM0004P.AM0004P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateFields()
            parent.ASSVNR = buffer.RecordFormat.ASSVNR
            parent.ASSVFE = buffer.RecordFormat.ASSVFE
        End Sub
    End Class

    Private Class IT0000P_f : Inherits DBFile
        Private buffer As a.Cynelix_IT0000P
        Private parent As Cynelix

        Public Sub New(parent As Cynelix, fileName As String, which As String, openMode As Integer, recordFormat As String, commit As Boolean, blockRecords As Integer, fileAccess As String, fileLock As String, glQualifyName As String, manualCrud As Boolean, checkOpen As Boolean, errorHandler As Action)
            MyBase.New("IT0000P", fileName, which, openMode, recordFormat, commit, blockRecords, fileAccess, fileLock, glQualifyName, manualCrud, checkOpen, errorHandler)
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New a.Cynelix_IT0000P()
            Return buffer
        End Function

        Protected Overrides Sub populateFields()
            ' Only ITFJOLDI is taken from the record; the loop in LesaSveitarfelag then copies it
            ' to Globals after each read.
            parent.ITFJOLDI = buffer.abb.ITFJOLDI
        End Sub
    End Class

End Class
End Namespace
