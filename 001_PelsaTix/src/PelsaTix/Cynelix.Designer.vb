Namespace PelsaTix
Partial Class Cynelix
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents menuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSkrar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHverfaskra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHorfnir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKerfiskenni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtangardsIbuar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHreyfingarEinn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSamtolulisti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHreyfingarH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHreyfingarB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHreyfingarN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHaetta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSveitarfelag As System.Windows.Forms.Label
    Friend WithEvents lblFjoldi As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.menuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuSkrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHverfaskra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHorfnir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKerfiskenni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtangardsIbuar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHreyfingarEinn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSamtolulisti = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHreyfingarH = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHreyfingarB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHreyfingarN = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.mnuSkrar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHverfaskra})
        Me.mnuSkrar.Name = "mnuSkrar"
        Me.mnuSkrar.Text = "Skrár"
        '
        'mnuHverfaskra
        '
        Me.mnuHverfaskra.Name = "mnuHverfaskra"
        Me.mnuHverfaskra.Text = "Hverfaskrá"
        '
        'mnuListar
        '
        Me.mnuListar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHorfnir, Me.mnuKerfiskenni, Me.mnuUtangardsIbuar, Me.mnuHreyfingarEinn, Me.mnuSamtolulisti, Me.mnuHreyfingarH, Me.mnuHreyfingarB, Me.mnuHreyfingarN})
        Me.mnuListar.Name = "mnuListar"
        Me.mnuListar.Text = "Listar"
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
