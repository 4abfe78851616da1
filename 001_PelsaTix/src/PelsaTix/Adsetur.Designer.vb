Namespace PelsaTix
Partial Class Adsetur
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents wKtal As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wNafn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wHeim As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wPonr As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wPostfang As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wAdseturskodi As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wAdsetur As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wPonrAdseturs As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wPostAdseturs As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents toolStripMnyEyda As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents dataGridView As System.Windows.Forms.DataGridView
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents lblTexti As System.Windows.Forms.Label
    Private WithEvents LblTeljari As System.Windows.Forms.Label
    Private WithEvents lblTeljatexti As System.Windows.Forms.Label
    Private WithEvents btnUtlistun As System.Windows.Forms.Button
    Private WithEvents lblGeymalit As System.Windows.Forms.Label
    Private WithEvents btnExcel As System.Windows.Forms.Button
    Private WithEvents toolStripMnuBreyta As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents PopupMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents toolStripMnuNy As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents lblFyrirsogn As System.Windows.Forms.Label
    Private WithEvents btnExit As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Adsetur))
        Me.components = New System.ComponentModel.Container()
        Me.toolStripMnyEyda = New System.Windows.Forms.ToolStripMenuItem()
        Me.dataGridView = New System.Windows.Forms.DataGridView()
        Me.wKtal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wNafn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wHeim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wPonr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wPostfang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wAdseturskodi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wAdsetur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wPonrAdseturs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wPostAdseturs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Msg = New System.Windows.Forms.Label()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblTexti = New System.Windows.Forms.Label()
        Me.LblTeljari = New System.Windows.Forms.Label()
        Me.lblTeljatexti = New System.Windows.Forms.Label()
        Me.btnUtlistun = New System.Windows.Forms.Button()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.toolStripMnuBreyta = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolStripMnuNy = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblFyrirsogn = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolStripMnyEyda
        '
        Me.toolStripMnyEyda.Name = "toolStripMnyEyda"
        Me.toolStripMnyEyda.Size = New System.Drawing.Size(207, 36)
        Me.toolStripMnyEyda.Text = "Eyða færslu"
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wKtal, Me.wNafn, Me.wHeim, Me.wPonr, Me.wPostfang, Me.wAdseturskodi, Me.wAdsetur, Me.wPonrAdseturs, Me.wPostAdseturs, Me.wRRN1})
        Me.dataGridView.Location = New System.Drawing.Point(51, 222)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(1566, 498)
        Me.dataGridView.TabIndex = 70
        '
        'wKtal
        '
        Me.wKtal.DataPropertyName = "mKtal"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKtal.DefaultCellStyle = DataGridViewCellStyle17
        Me.wKtal.FillWeight = 80.0!
        Me.wKtal.HeaderText = "Kennitala"
        Me.wKtal.MaxInputLength = 11
        Me.wKtal.MinimumWidth = 9
        Me.wKtal.Name = "wKtal"
        Me.wKtal.ReadOnly = True
        Me.wKtal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wKtal.Width = 85
        '
        'wNafn
        '
        Me.wNafn.DataPropertyName = "mNafn"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wNafn.DefaultCellStyle = DataGridViewCellStyle18
        Me.wNafn.FillWeight = 130.0!
        Me.wNafn.HeaderText = "Nafn"
        Me.wNafn.MaxInputLength = 31
        Me.wNafn.MinimumWidth = 9
        Me.wNafn.Name = "wNafn"
        Me.wNafn.ReadOnly = True
        Me.wNafn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wNafn.Width = 150
        '
        'wHeim
        '
        Me.wHeim.DataPropertyName = "mHeim"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wHeim.DefaultCellStyle = DataGridViewCellStyle19
        Me.wHeim.FillWeight = 110.0!
        Me.wHeim.HeaderText = "Heimili"
        Me.wHeim.MaxInputLength = 21
        Me.wHeim.MinimumWidth = 9
        Me.wHeim.Name = "wHeim"
        Me.wHeim.ReadOnly = True
        Me.wHeim.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wHeim.Width = 130
        '
        'wPonr
        '
        Me.wPonr.DataPropertyName = "mPonr"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wPonr.DefaultCellStyle = DataGridViewCellStyle20
        Me.wPonr.FillWeight = 35.0!
        Me.wPonr.HeaderText = "Pónr."
        Me.wPonr.MaxInputLength = 3
        Me.wPonr.MinimumWidth = 9
        Me.wPonr.Name = "wPonr"
        Me.wPonr.ReadOnly = True
        Me.wPonr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wPonr.Width = 35
        '
        'wPostfang
        '
        Me.wPostfang.DataPropertyName = "mPostfang"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wPostfang.DefaultCellStyle = DataGridViewCellStyle21
        Me.wPostfang.FillWeight = 130.0!
        Me.wPostfang.HeaderText = "Póstfang heimilis"
        Me.wPostfang.MaxInputLength = 21
        Me.wPostfang.MinimumWidth = 9
        Me.wPostfang.Name = "wPostfang"
        Me.wPostfang.ReadOnly = True
        Me.wPostfang.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wPostfang.Width = 130
        '
        'wAdseturskodi
        '
        Me.wAdseturskodi.DataPropertyName = "mAdseturskodi"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wAdseturskodi.DefaultCellStyle = DataGridViewCellStyle22
        Me.wAdseturskodi.HeaderText = "Aðseturskódi"
        Me.wAdseturskodi.MaxInputLength = 14
        Me.wAdseturskodi.MinimumWidth = 9
        Me.wAdseturskodi.Name = "wAdseturskodi"
        Me.wAdseturskodi.ReadOnly = True
        Me.wAdseturskodi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wAdseturskodi.Width = 175
        '
        'wAdsetur
        '
        Me.wAdsetur.DataPropertyName = "mAdsetur"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wAdsetur.DefaultCellStyle = DataGridViewCellStyle23
        Me.wAdsetur.FillWeight = 120.0!
        Me.wAdsetur.HeaderText = "Aðsetur"
        Me.wAdsetur.MaxInputLength = 21
        Me.wAdsetur.MinimumWidth = 9
        Me.wAdsetur.Name = "wAdsetur"
        Me.wAdsetur.ReadOnly = True
        Me.wAdsetur.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wAdsetur.Width = 130
        '
        'wPonrAdseturs
        '
        Me.wPonrAdseturs.DataPropertyName = "mPonrAdseturs"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wPonrAdseturs.DefaultCellStyle = DataGridViewCellStyle24
        Me.wPonrAdseturs.FillWeight = 120.0!
        Me.wPonrAdseturs.HeaderText = "Pónr. aðseturs"
        Me.wPonrAdseturs.MaxInputLength = 3
        Me.wPonrAdseturs.MinimumWidth = 9
        Me.wPonrAdseturs.Name = "wPonrAdseturs"
        Me.wPonrAdseturs.ReadOnly = True
        Me.wPonrAdseturs.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wPonrAdseturs.Width = 120
        '
        'wPostAdseturs
        '
        Me.wPostAdseturs.DataPropertyName = "mPostAdseturs"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wPostAdseturs.DefaultCellStyle = DataGridViewCellStyle25
        Me.wPostAdseturs.FillWeight = 130.0!
        Me.wPostAdseturs.HeaderText = "Póstfang aðseturs"
        Me.wPostAdseturs.MaxInputLength = 21
        Me.wPostAdseturs.MinimumWidth = 9
        Me.wPostAdseturs.Name = "wPostAdseturs"
        Me.wPostAdseturs.ReadOnly = True
        Me.wPostAdseturs.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wPostAdseturs.Width = 130
        '
        'wRRN1
        '
        Me.wRRN1.DataPropertyName = "mRRN1"
        Me.wRRN1.FillWeight = 50.0!
        Me.wRRN1.HeaderText = "RRN1"
        Me.wRRN1.MaxInputLength = 3
        Me.wRRN1.MinimumWidth = 9
        Me.wRRN1.Name = "wRRN1"
        Me.wRRN1.ReadOnly = True
        Me.wRRN1.Visible = False
        Me.wRRN1.Width = 50
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(271, 762)
        Me.Msg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(1137, 37)
        Me.Msg.TabIndex = 63
        Me.Msg.Text = "Til að búa til listann,  smelltu á hnappinn 'Hefja útlistun'"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'progressBar1
        '
        Me.progressBar1.Location = New System.Drawing.Point(51, 722)
        Me.progressBar1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.progressBar1.Maximum = 1000
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(1566, 18)
        Me.progressBar1.TabIndex = 66
        Me.progressBar1.Visible = False
        '
        'lblTexti
        '
        Me.lblTexti.AutoSize = True
        Me.lblTexti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTexti.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTexti.Location = New System.Drawing.Point(46, 153)
        Me.lblTexti.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTexti.Name = "lblTexti"
        Me.lblTexti.Size = New System.Drawing.Size(792, 25)
        Me.lblTexti.TabIndex = 60
        Me.lblTexti.Text = "Hér er hægt að lista upp aðila sem hafa aðsetur annars staðar en í sveitarfélaginu" & _
    ""
        '
        'LblTeljari
        '
        Me.LblTeljari.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTeljari.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblTeljari.Location = New System.Drawing.Point(1483, 177)
        Me.LblTeljari.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTeljari.Name = "LblTeljari"
        Me.LblTeljari.Size = New System.Drawing.Size(134, 37)
        Me.LblTeljari.TabIndex = 69
        Me.LblTeljari.Text = "Teljari hér"
        Me.LblTeljari.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTeljari.Visible = False
        '
        'lblTeljatexti
        '
        Me.lblTeljatexti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTeljatexti.AutoSize = True
        Me.lblTeljatexti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeljatexti.Location = New System.Drawing.Point(1342, 185)
        Me.lblTeljatexti.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTeljatexti.Name = "lblTeljatexti"
        Me.lblTeljatexti.Size = New System.Drawing.Size(133, 25)
        Me.lblTeljatexti.TabIndex = 68
        Me.lblTeljatexti.Text = "Fjöldi færslna:"
        Me.lblTeljatexti.Visible = False
        '
        'btnUtlistun
        '
        Me.btnUtlistun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUtlistun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUtlistun.Image = CType(resources.GetObject("btnUtlistun.Image"), System.Drawing.Image)
        Me.btnUtlistun.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnUtlistun.Location = New System.Drawing.Point(1408, 120)
        Me.btnUtlistun.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnUtlistun.Name = "btnUtlistun"
        Me.btnUtlistun.Size = New System.Drawing.Size(209, 44)
        Me.btnUtlistun.TabIndex = 67
        Me.btnUtlistun.Text = "Hefja útlistun"
        Me.btnUtlistun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUtlistun.UseVisualStyleBackColor = True
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(1258, 90)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(97, 37)
        Me.lblGeymalit.TabIndex = 64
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
        Me.btnExcel.Location = New System.Drawing.Point(1434, 755)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(183, 44)
        Me.btnExcel.TabIndex = 65
        Me.btnExcel.Text = "Excel"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = True
        Me.btnExcel.Visible = False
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
        'lblFyrirsogn
        '
        Me.lblFyrirsogn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFyrirsogn.AutoSize = True
        Me.lblFyrirsogn.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFyrirsogn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFyrirsogn.Location = New System.Drawing.Point(1019, 37)
        Me.lblFyrirsogn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFyrirsogn.Name = "lblFyrirsogn"
        Me.lblFyrirsogn.Size = New System.Drawing.Size(599, 38)
        Me.lblFyrirsogn.TabIndex = 62
        Me.lblFyrirsogn.Text = "Aðilar með aðsetur utan sveitarfélags"
        Me.lblFyrirsogn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(51, 759)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(174, 44)
        Me.btnExit.TabIndex = 61
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Adsetur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1718, 838)
        Me.Controls.Add(Me.dataGridView)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.lblTexti)
        Me.Controls.Add(Me.LblTeljari)
        Me.Controls.Add(Me.lblTeljatexti)
        Me.Controls.Add(Me.btnUtlistun)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.lblFyrirsogn)
        Me.Controls.Add(Me.btnExit)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MinimumSize = New System.Drawing.Size(1727, 854)
        Me.Name = "Adsetur"
        Me.Text = "Íbúasýn - Aðsetur"
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
