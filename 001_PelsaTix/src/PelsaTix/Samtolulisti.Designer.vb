Namespace PelsaTix
Partial Class Samtolulisti
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If

        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Samtolulisti))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.components = New System.ComponentModel.Container()
        Me.label1 = New System.Windows.Forms.Label()
        Me.dataGridView2 = New System.Windows.Forms.DataGridView()
        Me.wKenni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wNafn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wHeima = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRRN2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Msg = New System.Windows.Forms.Label()
        Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.label6 = New System.Windows.Forms.Label()
        Me.btnUtlistun = New System.Windows.Forms.Button()
        Me.label2 = New System.Windows.Forms.Label()
        Me.toolStripMnyEyda = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.wLatnir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wFaeddir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.toolStripMnuBreyta = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolStripMnuNy = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.dataGridView = New System.Windows.Forms.DataGridView()
        Me.wManud = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu.SuspendLayout()
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(28, 87)
        Me.label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(563, 25)
        Me.label1.TabIndex = 71
        Me.label1.Text = "Miðað er við stöðuna eftir að áramótaskrá hefur komið inn"
        '
        'dataGridView2
        '
        Me.dataGridView2.AllowUserToAddRows = False
        Me.dataGridView2.AllowUserToDeleteRows = False
        Me.dataGridView2.AllowUserToResizeColumns = False
        Me.dataGridView2.AllowUserToResizeRows = False
        Me.dataGridView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridView2.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wKenni, Me.wNafn, Me.wHeima, Me.wRRN2})
        Me.dataGridView2.Location = New System.Drawing.Point(596, 205)
        Me.dataGridView2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dataGridView2.Name = "dataGridView2"
        Me.dataGridView2.ReadOnly = True
        Me.dataGridView2.RowHeadersVisible = False
        Me.dataGridView2.RowHeadersWidth = 72
        Me.dataGridView2.RowTemplate.Height = 24
        Me.dataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView2.Size = New System.Drawing.Size(763, 535)
        Me.dataGridView2.TabIndex = 70
        '
        'wKenni
        '
        Me.wKenni.DataPropertyName = "mKenni"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKenni.DefaultCellStyle = DataGridViewCellStyle2
        Me.wKenni.FillWeight = 80.0!
        Me.wKenni.HeaderText = "Kennitala"
        Me.wKenni.MaxInputLength = 11
        Me.wKenni.MinimumWidth = 9
        Me.wKenni.Name = "wKenni"
        Me.wKenni.ReadOnly = True
        Me.wKenni.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wKenni.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wKenni.Width = 80
        '
        'wNafn
        '
        Me.wNafn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.wNafn.DataPropertyName = "mNafn"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wNafn.DefaultCellStyle = DataGridViewCellStyle3
        Me.wNafn.FillWeight = 120.0!
        Me.wNafn.HeaderText = "Nafn"
        Me.wNafn.MaxInputLength = 31
        Me.wNafn.MinimumWidth = 9
        Me.wNafn.Name = "wNafn"
        Me.wNafn.ReadOnly = True
        Me.wNafn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'wHeima
        '
        Me.wHeima.DataPropertyName = "mHeima"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wHeima.DefaultCellStyle = DataGridViewCellStyle4
        Me.wHeima.FillWeight = 120.0!
        Me.wHeima.HeaderText = "Heimilisfang"
        Me.wHeima.MaxInputLength = 21
        Me.wHeima.MinimumWidth = 9
        Me.wHeima.Name = "wHeima"
        Me.wHeima.ReadOnly = True
        Me.wHeima.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wHeima.Width = 150
        '
        'wRRN2
        '
        Me.wRRN2.DataPropertyName = "mRRN2"
        Me.wRRN2.FillWeight = 50.0!
        Me.wRRN2.HeaderText = "RRN1"
        Me.wRRN2.MaxInputLength = 3
        Me.wRRN2.MinimumWidth = 9
        Me.wRRN2.Name = "wRRN2"
        Me.wRRN2.ReadOnly = True
        Me.wRRN2.Visible = False
        Me.wRRN2.Width = 50
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(33, 829)
        Me.Msg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(913, 37)
        Me.Msg.TabIndex = 65
        Me.Msg.Text = "'Smella á einhverja mánaðarlínu eða samtalslínu til að sjá nöfnin' "
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'progressBar1
        '
        Me.progressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(596, 738)
        Me.progressBar1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.progressBar1.Maximum = 1000
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(763, 18)
        Me.progressBar1.TabIndex = 68
        Me.progressBar1.Visible = False
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New System.Drawing.Point(28, 59)
        Me.label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(769, 25)
        Me.label6.TabIndex = 61
        Me.label6.Text = "Þessi listi sýnir hversu margir fæðast í mánuði og hversu margir falla frá"
        '
        'btnUtlistun
        '
        Me.btnUtlistun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUtlistun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUtlistun.Image = CType(resources.GetObject("btnUtlistun.Image"), System.Drawing.Image)
        Me.btnUtlistun.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnUtlistun.Location = New System.Drawing.Point(33, 146)
        Me.btnUtlistun.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnUtlistun.Name = "btnUtlistun"
        Me.btnUtlistun.Size = New System.Drawing.Size(209, 46)
        Me.btnUtlistun.TabIndex = 69
        Me.btnUtlistun.Text = "Hefja útlistun"
        Me.btnUtlistun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUtlistun.UseVisualStyleBackColor = True
        Me.btnUtlistun.Visible = False
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label2.Location = New System.Drawing.Point(931, 28)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(411, 38)
        Me.label2.TabIndex = 64
        Me.label2.Text = "Samtölulisti sveitarfélags"
        '
        'toolStripMnyEyda
        '
        Me.toolStripMnyEyda.Name = "toolStripMnyEyda"
        Me.toolStripMnyEyda.Size = New System.Drawing.Size(207, 36)
        Me.toolStripMnyEyda.Text = "Eyða færslu"
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(103, 22)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(125, 37)
        Me.lblGeymalit.TabIndex = 66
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
        Me.btnExcel.Location = New System.Drawing.Point(1175, 768)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(183, 46)
        Me.btnExcel.TabIndex = 67
        Me.btnExcel.Text = "Excel"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = True
        Me.btnExcel.Visible = False
        '
        'wLatnir
        '
        Me.wLatnir.DataPropertyName = "mLatnir"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.wLatnir.DefaultCellStyle = DataGridViewCellStyle1
        Me.wLatnir.HeaderText = "Fjöldi látinna"
        Me.wLatnir.MaxInputLength = 5
        Me.wLatnir.MinimumWidth = 9
        Me.wLatnir.Name = "wLatnir"
        Me.wLatnir.ReadOnly = True
        Me.wLatnir.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wLatnir.Width = 175
        '
        'wFaeddir
        '
        Me.wFaeddir.DataPropertyName = "mFaeddir"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.wFaeddir.DefaultCellStyle = DataGridViewCellStyle5
        Me.wFaeddir.HeaderText = "Fjöldi fæddra"
        Me.wFaeddir.MaxInputLength = 5
        Me.wFaeddir.MinimumWidth = 9
        Me.wFaeddir.Name = "wFaeddir"
        Me.wFaeddir.ReadOnly = True
        Me.wFaeddir.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wFaeddir.Width = 175
        '
        'toolStripMnuBreyta
        '
        Me.toolStripMnuBreyta.Name = "toolStripMnuBreyta"
        Me.toolStripMnuBreyta.Size = New System.Drawing.Size(207, 36)
        Me.toolStripMnuBreyta.Text = "Breyta færslu"
        '
        'PopupMenu
        '
        Me.PopupMenu.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.PopupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMnuBreyta, Me.toolStripMnuNy, Me.toolStripMnyEyda})
        Me.PopupMenu.Name = "MnuPonr"
        Me.PopupMenu.Size = New System.Drawing.Size(208, 112)
        Me.PopupMenu.Text = "Viðhald"
        '
        'toolStripMnuNy
        '
        Me.toolStripMnuNy.Name = "toolStripMnuNy"
        Me.toolStripMnuNy.Size = New System.Drawing.Size(207, 36)
        Me.toolStripMnuNy.Text = "Ný færsla"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(1175, 825)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(183, 44)
        Me.btnExit.TabIndex = 63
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wManud, Me.wFaeddir, Me.wLatnir, Me.wRRN1})
        Me.dataGridView.Location = New System.Drawing.Point(33, 205)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(534, 535)
        Me.dataGridView.TabIndex = 62
        '
        'wManud
        '
        Me.wManud.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.wManud.DataPropertyName = "mManud"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wManud.DefaultCellStyle = DataGridViewCellStyle7
        Me.wManud.HeaderText = "Mánuður"
        Me.wManud.MaxInputLength = 20
        Me.wManud.MinimumWidth = 9
        Me.wManud.Name = "wManud"
        Me.wManud.ReadOnly = True
        Me.wManud.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Samtolulisti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1395, 923)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.dataGridView2)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.btnUtlistun)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.dataGridView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "Samtolulisti"
        Me.Text = "Íbúasýn - Samtölulisti sveitarfélags"
        CType(Me.dataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu.ResumeLayout(False)
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents wKenni As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wNafn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wHeima As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRRN2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents dataGridView2 As System.Windows.Forms.DataGridView
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents wRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents btnUtlistun As System.Windows.Forms.Button
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents toolStripMnyEyda As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents lblGeymalit As System.Windows.Forms.Label
    Private WithEvents btnExcel As System.Windows.Forms.Button
    Private WithEvents wLatnir As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wFaeddir As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents toolStripMnuBreyta As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents PopupMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents toolStripMnuNy As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents dataGridView As System.Windows.Forms.DataGridView
    Private WithEvents wManud As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
