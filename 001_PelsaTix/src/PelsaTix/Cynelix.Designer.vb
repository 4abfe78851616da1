Namespace PelsaTix
Partial Class Cynelix
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents menuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSkrar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHverfaskra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGotuskra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKjorskra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLeikskolar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGaggo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkolaskra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSveitarfelag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStjornskra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUrvHverfi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUrvGaggo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUrvSkoli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUrvLeiksk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUrvKjord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAllirIGotuskra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEruGoturOK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKynjaskipting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUppfaerslusaga As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNafnognetfang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHorfnir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKerfiskenni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtangardsIbuar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHreyfingarEinn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSamtolulisti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHreyfingarH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHreyfingarB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHreyfingarN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHusaskra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdseturUtan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdseturI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRikisfong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHaetta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSveitarfelag As System.Windows.Forms.Label
    Friend WithEvents lblFjoldi As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.menuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuSkrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHverfaskra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGotuskra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKjorskra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLeikskolar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGaggo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkolaskra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSveitarfelag = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStjornskra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUrvHverfi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUrvGaggo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUrvSkoli = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUrvLeiksk = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUrvKjord = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAllirIGotuskra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEruGoturOK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKynjaskipting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUppfaerslusaga = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNafnognetfang = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHorfnir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKerfiskenni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtangardsIbuar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHreyfingarEinn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSamtolulisti = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHreyfingarH = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHreyfingarB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHreyfingarN = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHusaskra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdseturUtan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdseturI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRikisfong = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHaetta = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblSveitarfelag = New System.Windows.Forms.Label()
        Me.lblFjoldi = New System.Windows.Forms.Label()
        Me.menuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuStrip1
        '
        Me.menuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSkrar, Me.mnuListar, Me.mnuHaetta})
        Me.menuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.menuStrip1.Name = "menuStrip1"
        Me.menuStrip1.Size = New System.Drawing.Size(640, 24)
        '
        'mnuSkrar
        '
        Me.mnuSkrar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHverfaskra, Me.mnuKjorskra, Me.mnuLeikskolar, Me.mnuGaggo, Me.mnuSkolaskra, Me.mnuSveitarfelag, Me.mnuStjornskra, Me.mnuGotuskra, Me.mnuNafnognetfang, Me.mnuHusaskra})
        Me.mnuSkrar.Name = "mnuSkrar"
        Me.mnuSkrar.Text = "Skrár"
        '
        'mnuHverfaskra
        '
        Me.mnuHverfaskra.Name = "mnuHverfaskra"
        Me.mnuHverfaskra.Text = "Hverfaskrá"
        '
        'mnuKjorskra
        '
        Me.mnuKjorskra.Name = "mnuKjorskra"
        Me.mnuKjorskra.Text = "Kjördeildir"
        '
        'mnuLeikskolar
        '
        Me.mnuLeikskolar.Name = "mnuLeikskolar"
        Me.mnuLeikskolar.Text = "Leikskolar"
        '
        'mnuGaggo
        '
        Me.mnuGaggo.Name = "mnuGaggo"
        Me.mnuGaggo.Text = "Gagnfræðaskólar"
        '
        'mnuSkolaskra
        '
        Me.mnuSkolaskra.Name = "mnuSkolaskra"
        Me.mnuSkolaskra.Text = "Skólahverfi"
        '
        'mnuSveitarfelag
        '
        Me.mnuSveitarfelag.Name = "mnuSveitarfelag"
        Me.mnuSveitarfelag.Text = "Sveitarfélagaskrá"
        '
        'mnuStjornskra
        '
        Me.mnuStjornskra.Name = "mnuStjornskra"
        Me.mnuStjornskra.Text = "Stjórnfærsla"
        '
        'mnuGotuskra
        '
        Me.mnuGotuskra.Name = "mnuGotuskra"
        Me.mnuGotuskra.Text = "Götuskrá"
        '
        'mnuNafnognetfang
        '
        Me.mnuNafnognetfang.Name = "mnuNafnognetfang"
        Me.mnuNafnognetfang.Text = "Nafn og netfang notanda"
        '
        'mnuHusaskra
        '
        Me.mnuHusaskra.Name = "mnuHusaskra"
        Me.mnuHusaskra.Text = "Húsaskrá"
        '
        'mnuListar
        '
        Me.mnuListar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUrvHverfi, Me.mnuUrvGaggo, Me.mnuUrvSkoli, Me.mnuUrvLeiksk, Me.mnuUrvKjord, Me.mnuAllirIGotuskra, Me.mnuEruGoturOK, Me.mnuKynjaskipting, Me.mnuUppfaerslusaga, Me.mnuHorfnir, Me.mnuKerfiskenni, Me.mnuUtangardsIbuar, Me.mnuHreyfingarEinn, Me.mnuSamtolulisti, Me.mnuHreyfingarH, Me.mnuHreyfingarB, Me.mnuHreyfingarN, Me.mnuAdseturUtan, Me.mnuAdseturI, Me.mnuRikisfong})
        Me.mnuListar.Name = "mnuListar"
        Me.mnuListar.Text = "Listar"
        '
        'mnuUrvHverfi
        '
        Me.mnuUrvHverfi.Name = "mnuUrvHverfi"
        Me.mnuUrvHverfi.Tag = "Hverfi "
        Me.mnuUrvHverfi.Text = "Útlistun úr hverfaskrá"
        '
        'mnuUrvGaggo
        '
        Me.mnuUrvGaggo.Name = "mnuUrvGaggo"
        Me.mnuUrvGaggo.Tag = "Gaggo  "
        Me.mnuUrvGaggo.Text = "Útlistun úr gagnfr.skólaskrá"
        '
        'mnuUrvSkoli
        '
        Me.mnuUrvSkoli.Name = "mnuUrvSkoli"
        Me.mnuUrvSkoli.Tag = "Skoli  "
        Me.mnuUrvSkoli.Text = "Útlistun úr skólahverfaskrá"
        '
        'mnuUrvLeiksk
        '
        Me.mnuUrvLeiksk.Name = "mnuUrvLeiksk"
        Me.mnuUrvLeiksk.Tag = "Leiksk "
        Me.mnuUrvLeiksk.Text = "Útlistun úr leikskólahverfaskrá"
        '
        'mnuUrvKjord
        '
        Me.mnuUrvKjord.Name = "mnuUrvKjord"
        Me.mnuUrvKjord.Tag = "Kjord  "
        Me.mnuUrvKjord.Text = "Útlistun úr kjördeildaskrá"
        '
        'mnuAllirIGotuskra
        '
        Me.mnuAllirIGotuskra.Name = "mnuAllirIGotuskra"
        Me.mnuAllirIGotuskra.Text = "Afstemming við þjóðskrá"
        '
        'mnuEruGoturOK
        '
        Me.mnuEruGoturOK.Name = "mnuEruGoturOK"
        Me.mnuEruGoturOK.Text = "Eru götur rétt skráðar"
        '
        'mnuKynjaskipting
        '
        Me.mnuKynjaskipting.Name = "mnuKynjaskipting"
        Me.mnuKynjaskipting.Text = "Kynjaskipting í götum"
        '
        'mnuUppfaerslusaga
        '
        Me.mnuUppfaerslusaga.Name = "mnuUppfaerslusaga"
        Me.mnuUppfaerslusaga.Text = "Uppfærslusaga"
        '
        'mnuHorfnir
        '
        Me.mnuHorfnir.Name = "mnuHorfnir"
        Me.mnuHorfnir.Text = "Horfnir"
        '
        'mnuKerfiskenni
        '
        Me.mnuKerfiskenni.Name = "mnuKerfiskenni"
        Me.mnuKerfiskenni.Text = "Kerfiskennitöluaðilar í sveitarfélaginu"
        '
        'mnuUtangardsIbuar
        '
        Me.mnuUtangardsIbuar.Name = "mnuUtangardsIbuar"
        Me.mnuUtangardsIbuar.Text = "Utangarðsaðilar í sveitarfélagi"
        '
        'mnuHreyfingarEinn
        '
        Me.mnuHreyfingarEinn.Name = "mnuHreyfingarEinn"
        Me.mnuHreyfingarEinn.Text = "Skoða hreyfingar á einn aðila"
        '
        'mnuSamtolulisti
        '
        Me.mnuSamtolulisti.Name = "mnuSamtolulisti"
        Me.mnuSamtolulisti.Text = "Samtölulisti sveitarfélags"
        '
        'mnuHreyfingarH
        '
        Me.mnuHreyfingarH.Name = "mnuHreyfingarH"
        Me.mnuHreyfingarH.Text = "Allar hreyfingar á ákveðnu tímabili"
        '
        'mnuHreyfingarB
        '
        Me.mnuHreyfingarB.Name = "mnuHreyfingarB"
        Me.mnuHreyfingarB.Text = "Brottfluttir íbúar á ákveðnu tímabili"
        '
        'mnuHreyfingarN
        '
        Me.mnuHreyfingarN.Name = "mnuHreyfingarN"
        Me.mnuHreyfingarN.Text = "Nýir íbúar sem flytja í sveitarfélagið"
        '
        'mnuAdseturUtan
        '
        Me.mnuAdseturUtan.Name = "mnuAdseturUtan"
        Me.mnuAdseturUtan.Text = "Aðilar með aðsetur utan sveitarfélags"
        '
        'mnuAdseturI
        '
        Me.mnuAdseturI.Name = "mnuAdseturI"
        Me.mnuAdseturI.Text = "Aðilar með aðsetur í sveitarfélaginu"
        '
        'mnuRikisfong
        '
        Me.mnuRikisfong.Name = "mnuRikisfong"
        Me.mnuRikisfong.Text = "Aðilar með erlend ríkisföng"
        '
        'mnuHaetta
        '
        Me.mnuHaetta.Name = "mnuHaetta"
        Me.mnuHaetta.Text = "Hætta"
        '
        'lblSveitarfelag
        '
        Me.lblSveitarfelag.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblSveitarfelag.Location = New System.Drawing.Point(20, 60)
        Me.lblSveitarfelag.Name = "lblSveitarfelag"
        Me.lblSveitarfelag.Size = New System.Drawing.Size(600, 30)
        '
        'lblFjoldi
        '
        Me.lblFjoldi.Location = New System.Drawing.Point(20, 100)
        Me.lblFjoldi.Name = "lblFjoldi"
        Me.lblFjoldi.Size = New System.Drawing.Size(600, 20)
        '
        'Cynelix
        '
        Me.ClientSize = New System.Drawing.Size(640, 240)
        Me.Controls.Add(Me.lblFjoldi)
        Me.Controls.Add(Me.lblSveitarfelag)
        Me.Controls.Add(Me.menuStrip1)
        Me.MainMenuStrip = Me.menuStrip1
        Me.Name = "Cynelix"
        Me.Text = "Íbúasýn"
        Me.menuStrip1.ResumeLayout(False)
        Me.menuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
