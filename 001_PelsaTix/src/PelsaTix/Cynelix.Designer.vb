Namespace PelsaTix
Partial Class Cynelix
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents menuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSkrar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHverfaskra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListar As System.Windows.Forms.ToolStripMenuItem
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
        Me.mnuListar = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.mnuSkrar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHverfaskra, Me.mnuHusaskra})
        Me.mnuSkrar.Name = "mnuSkrar"
        Me.mnuSkrar.Text = "Skrár"
        '
        'mnuHverfaskra
        '
        Me.mnuHverfaskra.Name = "mnuHverfaskra"
        Me.mnuHverfaskra.Text = "Hverfaskrá"
        '
        'mnuHusaskra
        '
        Me.mnuHusaskra.Name = "mnuHusaskra"
        Me.mnuHusaskra.Text = "Húsaskrá"
        '
        'mnuListar
        '
        Me.mnuListar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdseturUtan, Me.mnuAdseturI, Me.mnuRikisfong})
        Me.mnuListar.Name = "mnuListar"
        Me.mnuListar.Text = "Listar"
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
