Namespace PelsaTix
Partial Public Class Horfnir
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Horfnir))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.components = New System.ComponentModel.Container()
        Me.btnLeita = New System.Windows.Forms.Button()
        Me.btnClip = New System.Windows.Forms.Button()
        Me.LblTeljaFann = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.LblTeljari1 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.lblFyrirsogn = New System.Windows.Forms.Label()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.btnExcel1 = New System.Windows.Forms.Button()
        Me.label2 = New System.Windows.Forms.Label()
        Me.cboArtal = New System.Windows.Forms.ComboBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Msg = New System.Windows.Forms.Label()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.dataGridView = New System.Windows.Forms.DataGridView()
        Me.wKtal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wNafn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wHeimili = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wDanard = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wMaki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.groupBox1.SuspendLayout()
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLeita
        '
        Me.btnLeita.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLeita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeita.Image = CType(resources.GetObject("btnLeita.Image"), System.Drawing.Image)
        Me.btnLeita.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnLeita.Location = New System.Drawing.Point(255, 41)
        Me.btnLeita.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnLeita.Name = "btnLeita"
        Me.btnLeita.Size = New System.Drawing.Size(169, 44)
        Me.btnLeita.TabIndex = 2
        Me.btnLeita.Text = "Leita"
        Me.btnLeita.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLeita.UseVisualStyleBackColor = True
        '
        'btnClip
        '
        Me.btnClip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClip.Image = CType(resources.GetObject("btnClip.Image"), System.Drawing.Image)
        Me.btnClip.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnClip.Location = New System.Drawing.Point(1018, 720)
        Me.btnClip.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnClip.Name = "btnClip"
        Me.btnClip.Size = New System.Drawing.Size(180, 42)
        Me.btnClip.TabIndex = 152
        Me.btnClip.Text = "Afrita"
        Me.btnClip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClip.UseVisualStyleBackColor = True
        '
        'LblTeljaFann
        '
        Me.LblTeljaFann.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTeljaFann.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblTeljaFann.Location = New System.Drawing.Point(1043, 198)
        Me.LblTeljaFann.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTeljaFann.Name = "LblTeljaFann"
        Me.LblTeljaFann.Size = New System.Drawing.Size(114, 37)
        Me.LblTeljaFann.TabIndex = 151
        Me.LblTeljaFann.Text = "Fann"
        Me.LblTeljaFann.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTeljaFann.Visible = False
        '
        'label7
        '
        Me.label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label7.AutoSize = True
        Me.label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label7.Location = New System.Drawing.Point(957, 201)
        Me.label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(72, 25)
        Me.label7.TabIndex = 150
        Me.label7.Text = "Fann:"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label7.Visible = False
        '
        'label6
        '
        Me.label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label6.AutoSize = True
        Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New System.Drawing.Point(693, 201)
        Me.label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(71, 25)
        Me.label6.TabIndex = 149
        Me.label6.Text = "Leita:"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label6.Visible = False
        '
        'LblTeljari1
        '
        Me.LblTeljari1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTeljari1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblTeljari1.Location = New System.Drawing.Point(781, 198)
        Me.LblTeljari1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTeljari1.Name = "LblTeljari1"
        Me.LblTeljari1.Size = New System.Drawing.Size(134, 37)
        Me.LblTeljari1.TabIndex = 148
        Me.LblTeljari1.Text = "Telja"
        Me.LblTeljari1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTeljari1.Visible = False
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(53, 83)
        Me.label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(672, 25)
        Me.label1.TabIndex = 147
        Me.label1.Text = "Hér er hægt að birta þær færslur  úr Horfinnaskrá sem tilheyra sveitarfélaginu."
        '
        'lblFyrirsogn
        '
        Me.lblFyrirsogn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFyrirsogn.AutoSize = True
        Me.lblFyrirsogn.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFyrirsogn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFyrirsogn.Location = New System.Drawing.Point(576, 17)
        Me.lblFyrirsogn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFyrirsogn.Name = "lblFyrirsogn"
        Me.lblFyrirsogn.Size = New System.Drawing.Size(604, 38)
        Me.lblFyrirsogn.TabIndex = 143
        Me.lblFyrirsogn.Text = "Horfnir/Látnir aðilar úr sveitarfélaginu"
        Me.lblFyrirsogn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(1038, 83)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(119, 37)
        Me.lblGeymalit.TabIndex = 139
        Me.lblGeymalit.Text = "Geyma lit"
        Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGeymalit.Visible = False
        '
        'btnExcel1
        '
        Me.btnExcel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel1.Image = CType(resources.GetObject("btnExcel1.Image"), System.Drawing.Image)
        Me.btnExcel1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExcel1.Location = New System.Drawing.Point(812, 718)
        Me.btnExcel1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExcel1.Name = "btnExcel1"
        Me.btnExcel1.Size = New System.Drawing.Size(178, 44)
        Me.btnExcel1.TabIndex = 140
        Me.btnExcel1.Text = "Excel"
        Me.btnExcel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel1.UseVisualStyleBackColor = True
        Me.btnExcel1.Visible = False
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label2.Location = New System.Drawing.Point(53, 788)
        Me.label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(690, 24)
        Me.label2.TabIndex = 153
        Me.label2.Text = "Munið að ef þið hafið Horfinnaskrá,  þá er hægt að leita ítarlega í henni í Þjóð" &
    "arsýn"
        '
        'cboArtal
        '
        Me.cboArtal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArtal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArtal.FormattingEnabled = True
        Me.cboArtal.Location = New System.Drawing.Point(44, 46)
        Me.cboArtal.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboArtal.Name = "cboArtal"
        Me.cboArtal.Size = New System.Drawing.Size(169, 32)
        Me.cboArtal.TabIndex = 9
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(59, 718)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(174, 44)
        Me.btnExit.TabIndex = 141
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(59, 666)
        Me.Msg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(1138, 37)
        Me.Msg.TabIndex = 144
        Me.Msg.Text = "Veljið það ártal sem leita á eftir og smellið á hnappinn"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.cboArtal)
        Me.groupBox1.Controls.Add(Me.btnLeita)
        Me.groupBox1.Location = New System.Drawing.Point(59, 116)
        Me.groupBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupBox1.Size = New System.Drawing.Size(458, 102)
        Me.groupBox1.TabIndex = 146
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Veldu ártal sem leita á eftir"
        '
        'progressBar1
        '
        Me.progressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(59, 641)
        Me.progressBar1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.progressBar1.Maximum = 1000
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(1138, 20)
        Me.progressBar1.TabIndex = 145
        Me.progressBar1.Visible = False
        '
        'dataGridView
        '
        Me.dataGridView.AllowUserToAddRows = False
        Me.dataGridView.AllowUserToDeleteRows = False
        Me.dataGridView.AllowUserToResizeColumns = False
        Me.dataGridView.AllowUserToResizeRows = False
        Me.dataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right) _
            Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.dataGridView.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wKtal, Me.wNafn, Me.wHeimili, Me.wDanard, Me.wMaki, Me.wRRN1})
        Me.dataGridView.Location = New System.Drawing.Point(59, 238)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(1138, 399)
        Me.dataGridView.TabIndex = 142
        '
        'wKtal
        '
        Me.wKtal.DataPropertyName = "mKtal"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKtal.DefaultCellStyle = DataGridViewCellStyle11
        Me.wKtal.FillWeight = 80.0!
        Me.wKtal.HeaderText = "Kennitala"
        Me.wKtal.MaxInputLength = 11
        Me.wKtal.MinimumWidth = 9
        Me.wKtal.Name = "wKtal"
        Me.wKtal.ReadOnly = True
        Me.wKtal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wKtal.Width = 80
        '
        'wNafn
        '
        Me.wNafn.DataPropertyName = "mNafn"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wNafn.DefaultCellStyle = DataGridViewCellStyle8
        Me.wNafn.FillWeight = 150.0!
        Me.wNafn.HeaderText = "Nafn"
        Me.wNafn.MaxInputLength = 31
        Me.wNafn.MinimumWidth = 9
        Me.wNafn.Name = "wNafn"
        Me.wNafn.ReadOnly = True
        Me.wNafn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wNafn.Width = 150
        '
        'wHeimili
        '
        Me.wHeimili.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.wHeimili.DataPropertyName = "mHeimili"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wHeimili.DefaultCellStyle = DataGridViewCellStyle9
        Me.wHeimili.HeaderText = "Heimili"
        Me.wHeimili.MaxInputLength = 21
        Me.wHeimili.MinimumWidth = 9
        Me.wHeimili.Name = "wHeimili"
        Me.wHeimili.ReadOnly = True
        Me.wHeimili.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'wDanard
        '
        Me.wDanard.DataPropertyName = "mDanard"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wDanard.DefaultCellStyle = DataGridViewCellStyle10
        Me.wDanard.HeaderText = "Dánard."
        Me.wDanard.MaxInputLength = 10
        Me.wDanard.MinimumWidth = 9
        Me.wDanard.Name = "wDanard"
        Me.wDanard.ReadOnly = True
        Me.wDanard.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wDanard.Width = 175
        '
        'wMaki
        '
        Me.wMaki.DataPropertyName = "mMaki"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wMaki.DefaultCellStyle = DataGridViewCellStyle7
        Me.wMaki.HeaderText = "Ktala maka"
        Me.wMaki.MaxInputLength = 11
        Me.wMaki.MinimumWidth = 9
        Me.wMaki.Name = "wMaki"
        Me.wMaki.ReadOnly = True
        Me.wMaki.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wMaki.Width = 175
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
        'Horfnir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1250, 829)
        Me.Controls.Add(Me.btnClip)
        Me.Controls.Add(Me.LblTeljaFann)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.LblTeljari1)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lblFyrirsogn)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.btnExcel1)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.dataGridView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MinimumSize = New System.Drawing.Size(1260, 845)
        Me.Name = "Horfnir"
        Me.Text = "Íbúasýn - Horfnir"
        Me.groupBox1.ResumeLayout(False)
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents wKtal As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wNafn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wHeimili As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wDanard As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wMaki As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents btnLeita As System.Windows.Forms.Button
    Private WithEvents btnClip As System.Windows.Forms.Button
    Private WithEvents LblTeljaFann As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents LblTeljari1 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents lblFyrirsogn As System.Windows.Forms.Label
    Private WithEvents lblGeymalit As System.Windows.Forms.Label
    Private WithEvents btnExcel1 As System.Windows.Forms.Button
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents cboArtal As System.Windows.Forms.ComboBox
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents dataGridView As System.Windows.Forms.DataGridView

End Class

End Namespace
