Namespace PelsaTix
Partial Class Kynjaskipting
  Inherits System.Windows.Forms.Form

    Private WithEvents wgGata As DataGridViewTextBoxColumn
    Private WithEvents wHverfi As DataGridViewTextBoxColumn
    Private WithEvents wGaggo As DataGridViewTextBoxColumn
    Private WithEvents wSkoli As DataGridViewTextBoxColumn
    Private WithEvents wLeik As DataGridViewTextBoxColumn
    Private WithEvents wKjor As DataGridViewTextBoxColumn
    Private WithEvents wKarlar As DataGridViewTextBoxColumn
    Private WithEvents wKonur As DataGridViewTextBoxColumn
    Private WithEvents wDrengir As DataGridViewTextBoxColumn
    Private WithEvents wStulkur As DataGridViewTextBoxColumn
    Private WithEvents wKyn7 As DataGridViewTextBoxColumn
    Private WithEvents wKyn8 As DataGridViewTextBoxColumn
    Private WithEvents wFjoldiheim As DataGridViewTextBoxColumn
    Private WithEvents wStadgr As DataGridViewTextBoxColumn
    Private WithEvents wRRN1 As DataGridViewTextBoxColumn
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents toolStripMnyEyda As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents toolStripMnuNy As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents toolStripMnuBreyta As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents PopupMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents LblTeljari As System.Windows.Forms.Label
    Private WithEvents lblTeljatexti As System.Windows.Forms.Label
    Private WithEvents btnUtlistun As System.Windows.Forms.Button
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents lblGeymalit As System.Windows.Forms.Label
    Private WithEvents btnExcel As System.Windows.Forms.Button
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents dataGridView As System.Windows.Forms.DataGridView
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox

  ''' <summary>
  ''' Required designer variable.
  ''' </summary>
  Private components As System.ComponentModel.IContainer = Nothing

  ''' <summary>
  ''' Clean up any resources being used.
  ''' </summary>
  ''' <param name="disposing"></param>
  Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
  End Sub

  ''' <summary>
  ''' Required method for Designer support - do not modify
  ''' the contents of this method with the code editor.
  ''' </summary>
  Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kynjaskipting))
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.components = New System.ComponentModel.Container()
        Me.toolStripMnyEyda = New System.Windows.Forms.ToolStripMenuItem()
        Me.Msg = New System.Windows.Forms.Label()
        Me.toolStripMnuNy = New System.Windows.Forms.ToolStripMenuItem()
        Me.label3 = New System.Windows.Forms.Label()
        Me.toolStripMnuBreyta = New System.Windows.Forms.ToolStripMenuItem()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.PopupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.label6 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.LblTeljari = New System.Windows.Forms.Label()
        Me.lblTeljatexti = New System.Windows.Forms.Label()
        Me.btnUtlistun = New System.Windows.Forms.Button()
        Me.label5 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.label2 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.dataGridView = New System.Windows.Forms.DataGridView()
        Me.wgGata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wHverfi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wGaggo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wSkoli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wLeik = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wKjor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wKarlar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wKonur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wDrengir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wStulkur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wKyn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wKyn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wFjoldiheim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wStadgr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label8 = New System.Windows.Forms.Label()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PopupMenu.SuspendLayout()
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolStripMnyEyda
        '
        Me.toolStripMnyEyda.Name = "toolStripMnyEyda"
        Me.toolStripMnyEyda.Size = New System.Drawing.Size(143, 22)
        Me.toolStripMnyEyda.Text = "Eyða færslu"
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
            Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(19, 528)
        Me.Msg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(641, 20)
        Me.Msg.TabIndex = 51
        Me.Msg.Text = "Til að búa til listann,  smelltu á hnappinn 'Hefja útlistun'"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'toolStripMnuNy
        '
        Me.toolStripMnuNy.Name = "toolStripMnuNy"
        Me.toolStripMnuNy.Size = New System.Drawing.Size(143, 22)
        Me.toolStripMnuNy.Text = "Ný færsla"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.ForeColor = System.Drawing.Color.Blue
        Me.label3.Location = New System.Drawing.Point(34, 38)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(138, 13)
        Me.label3.TabIndex = 40
        Me.label3.Text = "2= Konur eru 18 ára og eldri"
        '
        'toolStripMnuBreyta
        '
        Me.toolStripMnuBreyta.Name = "toolStripMnuBreyta"
        Me.toolStripMnuBreyta.Size = New System.Drawing.Size(143, 22)
        Me.toolStripMnuBreyta.Text = "Breyta færslu"
        '
        'progressBar1
        '
        Me.progressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
            Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(19, 475)
        Me.progressBar1.Maximum = 500
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(806, 10)
        Me.progressBar1.TabIndex = 54
        Me.progressBar1.Visible = False
        '
        'PopupMenu
        '
        Me.PopupMenu.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.PopupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMnuBreyta, Me.toolStripMnuNy, Me.toolStripMnyEyda})
        Me.PopupMenu.Name = "MnuPonr"
        Me.PopupMenu.Size = New System.Drawing.Size(144, 70)
        Me.PopupMenu.Text = "Viðhald"
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New System.Drawing.Point(18, 107)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(371, 15)
        Me.label6.TabIndex = 47
        Me.label6.Text = "Þessi listi sýnir fjöldatölur og kynjaskiptingu  í hverri götu"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.Blue
        Me.label1.Location = New System.Drawing.Point(35, 19)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(137, 13)
        Me.label1.TabIndex = 39
        Me.label1.Text = "1= Karlar eru 18 ára og eldri"
        '
        'LblTeljari
        '
        Me.LblTeljari.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTeljari.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTeljari.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblTeljari.Location = New System.Drawing.Point(729, 101)
        Me.LblTeljari.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblTeljari.Name = "LblTeljari"
        Me.LblTeljari.Size = New System.Drawing.Size(82, 20)
        Me.LblTeljari.TabIndex = 57
        Me.LblTeljari.Text = "Teljari"
        Me.LblTeljari.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTeljari.Visible = False
        '
        'lblTeljatexti
        '
        Me.lblTeljatexti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTeljatexti.AutoSize = True
        Me.lblTeljatexti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeljatexti.Location = New System.Drawing.Point(560, 105)
        Me.lblTeljatexti.Name = "lblTeljatexti"
        Me.lblTeljatexti.Size = New System.Drawing.Size(147, 13)
        Me.lblTeljatexti.TabIndex = 56
        Me.lblTeljatexti.Text = "Verið er að telja færslu númer:"
        '
        'btnUtlistun
        '
        Me.btnUtlistun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUtlistun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUtlistun.Image = CType(resources.GetObject("btnUtlistun.Image"), System.Drawing.Image)
        Me.btnUtlistun.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnUtlistun.Location = New System.Drawing.Point(711, 65)
        Me.btnUtlistun.Name = "btnUtlistun"
        Me.btnUtlistun.Size = New System.Drawing.Size(114, 24)
        Me.btnUtlistun.TabIndex = 55
        Me.btnUtlistun.Text = "Hefja útlistun"
        Me.btnUtlistun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUtlistun.UseVisualStyleBackColor = True
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label5.ForeColor = System.Drawing.Color.Blue
        Me.label5.Location = New System.Drawing.Point(224, 19)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(147, 13)
        Me.label5.TabIndex = 41
        Me.label5.Text = "3= Drengir eru yngri en 18 ára"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.ForeColor = System.Drawing.Color.Blue
        Me.label4.Location = New System.Drawing.Point(224, 38)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(146, 13)
        Me.label4.TabIndex = 42
        Me.label4.Text = "4= Stúlkur eru yngri en 18 ára"
        '
        'lblGeymalit
        '
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(609, 69)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(67, 20)
        Me.lblGeymalit.TabIndex = 52
        Me.lblGeymalit.Text = "Geyma lit"
        Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGeymalit.Visible = False
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExcel.Location = New System.Drawing.Point(725, 491)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(100, 24)
        Me.btnExcel.TabIndex = 53
        Me.btnExcel.Text = "Excel"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = True
        Me.btnExcel.Visible = False
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label2.Location = New System.Drawing.Point(626, 25)
        Me.label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(211, 22)
        Me.label2.TabIndex = 50
        Me.label2.Text = "Kynjaskipting í götum"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(730, 523)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(95, 25)
        Me.btnExit.TabIndex = 49
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dataGridView
        '
        Me.dataGridView.AllowUserToAddRows = False
        Me.dataGridView.AllowUserToDeleteRows = False
        Me.dataGridView.AllowUserToResizeColumns = False
        Me.dataGridView.AllowUserToResizeRows = False
        Me.dataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridView.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle1
        Me.dataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wgGata, Me.wHverfi, Me.wGaggo, Me.wSkoli, Me.wLeik, Me.wKjor, Me.wKarlar, Me.wKonur, Me.wDrengir, Me.wStulkur, Me.wKyn7, Me.wKyn8, Me.wFjoldiheim, Me.wStadgr, Me.wRRN1})
        Me.dataGridView.ContextMenuStrip = Me.PopupMenu
        Me.dataGridView.Location = New System.Drawing.Point(19, 132)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(2)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(806, 342)
        Me.dataGridView.TabIndex = 48
        '
        'wgGata
        '
        Me.wgGata.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.wgGata.DataPropertyName = "mGata"
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wgGata.DefaultCellStyle = dataGridViewCellStyle2
        Me.wgGata.FillWeight = 150.0!
        Me.wgGata.HeaderText = "Götuheiti"
        Me.wgGata.MaxInputLength = 31
        Me.wgGata.MinimumWidth = 170
        Me.wgGata.Name = "wgGata"
        Me.wgGata.ReadOnly = True
        '
        'wHverfi
        '
        Me.wHverfi.DataPropertyName = "mHverfi"
        dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wHverfi.DefaultCellStyle = dataGridViewCellStyle3
        Me.wHverfi.HeaderText = "Hverfi"
        Me.wHverfi.MaxInputLength = 31
        Me.wHverfi.MinimumWidth = 9
        Me.wHverfi.Name = "wHverfi"
        Me.wHverfi.ReadOnly = True
        Me.wHverfi.Width = 150
        '
        'wGaggo
        '
        Me.wGaggo.DataPropertyName = "mGaggo"
        Me.wGaggo.FillWeight = 130.0!
        Me.wGaggo.HeaderText = "Gagnfr.skóli"
        Me.wGaggo.MinimumWidth = 9
        Me.wGaggo.Name = "wGaggo"
        Me.wGaggo.ReadOnly = True
        Me.wGaggo.Width = 130
        '
        'wSkoli
        '
        Me.wSkoli.DataPropertyName = "mSkoli"
        dataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wSkoli.DefaultCellStyle = dataGridViewCellStyle4
        Me.wSkoli.FillWeight = 130.0!
        Me.wSkoli.HeaderText = "Barnaskóli"
        Me.wSkoli.MaxInputLength = 31
        Me.wSkoli.MinimumWidth = 9
        Me.wSkoli.Name = "wSkoli"
        Me.wSkoli.ReadOnly = True
        Me.wSkoli.Width = 130
        '
        'wLeik
        '
        Me.wLeik.DataPropertyName = "mLeik"
        dataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wLeik.DefaultCellStyle = dataGridViewCellStyle5
        Me.wLeik.HeaderText = "Leikskóli"
        Me.wLeik.MaxInputLength = 31
        Me.wLeik.MinimumWidth = 9
        Me.wLeik.Name = "wLeik"
        Me.wLeik.ReadOnly = True
        Me.wLeik.Width = 130
        '
        'wKjor
        '
        Me.wKjor.DataPropertyName = "mKjor"
        dataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wKjor.DefaultCellStyle = dataGridViewCellStyle6
        Me.wKjor.HeaderText = "Kjördeild"
        Me.wKjor.MaxInputLength = 31
        Me.wKjor.MinimumWidth = 9
        Me.wKjor.Name = "wKjor"
        Me.wKjor.ReadOnly = True
        Me.wKjor.Width = 130
        '
        'wKarlar
        '
        Me.wKarlar.DataPropertyName = "mKarlar"
        dataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.wKarlar.DefaultCellStyle = dataGridViewCellStyle7
        Me.wKarlar.FillWeight = 55.0!
        Me.wKarlar.HeaderText = "Karlar"
        Me.wKarlar.MaxInputLength = 7
        Me.wKarlar.MinimumWidth = 9
        Me.wKarlar.Name = "wKarlar"
        Me.wKarlar.ReadOnly = True
        Me.wKarlar.Width = 55
        '
        'wKonur
        '
        Me.wKonur.DataPropertyName = "mKonur"
        dataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.wKonur.DefaultCellStyle = dataGridViewCellStyle8
        Me.wKonur.FillWeight = 55.0!
        Me.wKonur.HeaderText = "Konur"
        Me.wKonur.MaxInputLength = 7
        Me.wKonur.MinimumWidth = 9
        Me.wKonur.Name = "wKonur"
        Me.wKonur.ReadOnly = True
        Me.wKonur.Width = 55
        '
        'wDrengir
        '
        Me.wDrengir.DataPropertyName = "mDrengir"
        dataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.wDrengir.DefaultCellStyle = dataGridViewCellStyle9
        Me.wDrengir.FillWeight = 55.0!
        Me.wDrengir.HeaderText = "Drengir"
        Me.wDrengir.MaxInputLength = 7
        Me.wDrengir.MinimumWidth = 9
        Me.wDrengir.Name = "wDrengir"
        Me.wDrengir.ReadOnly = True
        Me.wDrengir.Width = 55
        '
        'wStulkur
        '
        Me.wStulkur.DataPropertyName = "mStulkur"
        dataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.wStulkur.DefaultCellStyle = dataGridViewCellStyle10
        Me.wStulkur.FillWeight = 55.0!
        Me.wStulkur.HeaderText = "Stúlkur"
        Me.wStulkur.MaxInputLength = 7
        Me.wStulkur.MinimumWidth = 9
        Me.wStulkur.Name = "wStulkur"
        Me.wStulkur.ReadOnly = True
        Me.wStulkur.Width = 55
        '
        'wKyn7
        '
        Me.wKyn7.DataPropertyName = "mKyn7"
        dataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.wKyn7.DefaultCellStyle = dataGridViewCellStyle11
        Me.wKyn7.FillWeight = 105.0!
        Me.wKyn7.HeaderText = "Kynsegin>=18"
        Me.wKyn7.MaxInputLength = 7
        Me.wKyn7.MinimumWidth = 9
        Me.wKyn7.Name = "wKyn7"
        Me.wKyn7.ReadOnly = True
        Me.wKyn7.Width = 105
        '
        'wKyn8
        '
        Me.wKyn8.DataPropertyName = "mKyn8"
        dataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.wKyn8.DefaultCellStyle = dataGridViewCellStyle12
        Me.wKyn8.HeaderText = "Kynsegin barn"
        Me.wKyn8.MaxInputLength = 7
        Me.wKyn8.MinimumWidth = 9
        Me.wKyn8.Name = "wKyn8"
        Me.wKyn8.ReadOnly = True
        Me.wKyn8.Width = 175
        '
        'wFjoldiheim
        '
        Me.wFjoldiheim.DataPropertyName = "mFjoldiHeim"
        Me.wFjoldiheim.FillWeight = 70.0!
        Me.wFjoldiheim.HeaderText = "Fj. heimila"
        Me.wFjoldiheim.MaxInputLength = 5
        Me.wFjoldiheim.MinimumWidth = 9
        Me.wFjoldiheim.Name = "wFjoldiheim"
        Me.wFjoldiheim.ReadOnly = True
        Me.wFjoldiheim.Visible = False
        Me.wFjoldiheim.Width = 70
        '
        'wStadgr
        '
        Me.wStadgr.DataPropertyName = "mStadgr"
        dataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wStadgr.DefaultCellStyle = dataGridViewCellStyle13
        Me.wStadgr.FillWeight = 70.0!
        Me.wStadgr.HeaderText = "Staðgreinir"
        Me.wStadgr.MaxInputLength = 4
        Me.wStadgr.MinimumWidth = 9
        Me.wStadgr.Name = "wStadgr"
        Me.wStadgr.ReadOnly = True
        Me.wStadgr.Width = 70
        '
        'wRRN1
        '
        Me.wRRN1.DataPropertyName = "mRRN1"
        Me.wRRN1.FillWeight = 50.0!
        Me.wRRN1.HeaderText = "RRN1"
        Me.wRRN1.MaxInputLength = 1
        Me.wRRN1.MinimumWidth = 9
        Me.wRRN1.Name = "wRRN1"
        Me.wRRN1.ReadOnly = True
        Me.wRRN1.Visible = False
        Me.wRRN1.Width = 50
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.label7)
        Me.groupBox1.Controls.Add(Me.label8)
        Me.groupBox1.Controls.Add(Me.label3)
        Me.groupBox1.Controls.Add(Me.label1)
        Me.groupBox1.Controls.Add(Me.label5)
        Me.groupBox1.Controls.Add(Me.label4)
        Me.groupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox1.Location = New System.Drawing.Point(19, 25)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(415, 78)
        Me.groupBox1.TabIndex = 58
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Kynjakódar og kynjaskipting í þjóðskrá eru eftirfarandi:"
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label7.ForeColor = System.Drawing.Color.Blue
        Me.label7.Location = New System.Drawing.Point(35, 56)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(170, 13)
        Me.label7.TabIndex = 43
        Me.label7.Text = "7= Kynsegin/annað 18 ára og eldri"
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label8.ForeColor = System.Drawing.Color.Blue
        Me.label8.Location = New System.Drawing.Point(224, 56)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(173, 13)
        Me.label8.TabIndex = 44
        Me.label8.Text = "8= Kynsegin/annað yngri en 18 ára"
        '
        'Kynjaskipting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 562)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.LblTeljari)
        Me.Controls.Add(Me.lblTeljatexti)
        Me.Controls.Add(Me.btnUtlistun)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.dataGridView)
        Me.Controls.Add(Me.groupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(860, 589)
        Me.Name = "Kynjaskipting"
        Me.Text = "Íbúasýn - Kynjaskipting í götum"
        Me.PopupMenu.ResumeLayout(False)
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
