Namespace PelsaTix
Partial Class Hreyfingar
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hreyfingar))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.components = New System.ComponentModel.Container()
        Me.dataGridView2 = New System.Windows.Forms.DataGridView()
        Me.wKtal2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wNafn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wHeim2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wPonr2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wIbud2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wSvfe2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wStadgr2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wSvfv2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wbrdags2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wTegund2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wKdag2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wFjolsk2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wKyn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRfang2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRRN2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.label1 = New System.Windows.Forms.Label()
        Me.lblTeljari2 = New System.Windows.Forms.Label()
        Me.btnLeita = New System.Windows.Forms.Button()
        Me.dateTimePickerTil = New System.Windows.Forms.DateTimePicker()
        Me.dateTimePickerFra = New System.Windows.Forms.DateTimePicker()
        Me.Msg = New System.Windows.Forms.Label()
        Me.progressBar2 = New System.Windows.Forms.ProgressBar()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.label6 = New System.Windows.Forms.Label()
        Me.LblTeljari1 = New System.Windows.Forms.Label()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.btnExcel2 = New System.Windows.Forms.Button()
        Me.lblFyrirsogn = New System.Windows.Forms.Label()
        Me.dataGridView = New System.Windows.Forms.DataGridView()
        Me.wKtal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wNafn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wHeim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wPonr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wIbud = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wSvfe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wStadgr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wSvfv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wbrdags = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wTegund = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wKdag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wFjolsk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wKyn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRfang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnExcel1 = New System.Windows.Forms.Button()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox1.SuspendLayout()
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dataGridView2
        '
        Me.dataGridView2.AllowUserToAddRows = False
        Me.dataGridView2.AllowUserToDeleteRows = False
        Me.dataGridView2.AllowUserToResizeColumns = False
        Me.dataGridView2.AllowUserToResizeRows = False
        Me.dataGridView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridView2.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wKtal2, Me.wNafn2, Me.wHeim2, Me.wPonr2, Me.wIbud2, Me.wSvfe2, Me.wStadgr2, Me.wSvfv2, Me.wbrdags2, Me.wTegund2, Me.wKdag2, Me.wFjolsk2, Me.wKyn2, Me.wRfang2, Me.wRRN2})
        Me.dataGridView2.Location = New System.Drawing.Point(70, 583)
        Me.dataGridView2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dataGridView2.Name = "dataGridView2"
        Me.dataGridView2.ReadOnly = True
        Me.dataGridView2.RowHeadersVisible = False
        Me.dataGridView2.RowHeadersWidth = 72
        Me.dataGridView2.RowTemplate.Height = 24
        Me.dataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView2.Size = New System.Drawing.Size(1446, 292)
        Me.dataGridView2.TabIndex = 76
        '
        'wKtal2
        '
        Me.wKtal2.DataPropertyName = "mKtal2"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKtal2.DefaultCellStyle = DataGridViewCellStyle17
        Me.wKtal2.FillWeight = 80.0!
        Me.wKtal2.HeaderText = "Kennitala"
        Me.wKtal2.MaxInputLength = 11
        Me.wKtal2.MinimumWidth = 9
        Me.wKtal2.Name = "wKtal2"
        Me.wKtal2.ReadOnly = True
        Me.wKtal2.Width = 80
        '
        'wNafn2
        '
        Me.wNafn2.DataPropertyName = "mNafn2"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wNafn2.DefaultCellStyle = DataGridViewCellStyle18
        Me.wNafn2.FillWeight = 150.0!
        Me.wNafn2.HeaderText = "Nafn"
        Me.wNafn2.MaxInputLength = 31
        Me.wNafn2.MinimumWidth = 9
        Me.wNafn2.Name = "wNafn2"
        Me.wNafn2.ReadOnly = True
        Me.wNafn2.Width = 150
        '
        'wHeim2
        '
        Me.wHeim2.DataPropertyName = "mHeim2"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wHeim2.DefaultCellStyle = DataGridViewCellStyle19
        Me.wHeim2.HeaderText = "Heimili"
        Me.wHeim2.MaxInputLength = 21
        Me.wHeim2.MinimumWidth = 9
        Me.wHeim2.Name = "wHeim2"
        Me.wHeim2.ReadOnly = True
        Me.wHeim2.Width = 175
        '
        'wPonr2
        '
        Me.wPonr2.DataPropertyName = "mPonr2"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wPonr2.DefaultCellStyle = DataGridViewCellStyle20
        Me.wPonr2.FillWeight = 35.0!
        Me.wPonr2.HeaderText = "Pónr."
        Me.wPonr2.MaxInputLength = 3
        Me.wPonr2.MinimumWidth = 9
        Me.wPonr2.Name = "wPonr2"
        Me.wPonr2.ReadOnly = True
        Me.wPonr2.Width = 35
        '
        'wIbud2
        '
        Me.wIbud2.DataPropertyName = "mIbud2"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wIbud2.DefaultCellStyle = DataGridViewCellStyle21
        Me.wIbud2.FillWeight = 30.0!
        Me.wIbud2.HeaderText = "Íb.núm"
        Me.wIbud2.MaxInputLength = 6
        Me.wIbud2.MinimumWidth = 9
        Me.wIbud2.Name = "wIbud2"
        Me.wIbud2.ReadOnly = True
        Me.wIbud2.Visible = False
        Me.wIbud2.Width = 30
        '
        'wSvfe2
        '
        Me.wSvfe2.DataPropertyName = "mSvfe2"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wSvfe2.DefaultCellStyle = DataGridViewCellStyle22
        Me.wSvfe2.FillWeight = 50.0!
        Me.wSvfe2.HeaderText = "Sveitarf."
        Me.wSvfe2.MaxInputLength = 4
        Me.wSvfe2.MinimumWidth = 9
        Me.wSvfe2.Name = "wSvfe2"
        Me.wSvfe2.ReadOnly = True
        Me.wSvfe2.Width = 50
        '
        'wStadgr2
        '
        Me.wStadgr2.DataPropertyName = "mStadgr2"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wStadgr2.DefaultCellStyle = DataGridViewCellStyle23
        Me.wStadgr2.FillWeight = 60.0!
        Me.wStadgr2.HeaderText = "Staðgreinir"
        Me.wStadgr2.MaxInputLength = 9
        Me.wStadgr2.MinimumWidth = 9
        Me.wStadgr2.Name = "wStadgr2"
        Me.wStadgr2.ReadOnly = True
        Me.wStadgr2.Width = 60
        '
        'wSvfv2
        '
        Me.wSvfv2.DataPropertyName = "mSvfv2"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wSvfv2.DefaultCellStyle = DataGridViewCellStyle24
        Me.wSvfv2.FillWeight = 80.0!
        Me.wSvfv2.HeaderText = "Sv.fél. var"
        Me.wSvfv2.MaxInputLength = 4
        Me.wSvfv2.MinimumWidth = 9
        Me.wSvfv2.Name = "wSvfv2"
        Me.wSvfv2.ReadOnly = True
        Me.wSvfv2.Width = 85
        '
        'wbrdags2
        '
        Me.wbrdags2.DataPropertyName = "mbrdags2"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wbrdags2.DefaultCellStyle = DataGridViewCellStyle25
        Me.wbrdags2.FillWeight = 80.0!
        Me.wbrdags2.HeaderText = "Breyt.dagur"
        Me.wbrdags2.MaxInputLength = 10
        Me.wbrdags2.MinimumWidth = 9
        Me.wbrdags2.Name = "wbrdags2"
        Me.wbrdags2.ReadOnly = True
        Me.wbrdags2.Width = 80
        '
        'wTegund2
        '
        Me.wTegund2.DataPropertyName = "mTegund2"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wTegund2.DefaultCellStyle = DataGridViewCellStyle26
        Me.wTegund2.FillWeight = 30.0!
        Me.wTegund2.HeaderText = "B/K"
        Me.wTegund2.MaxInputLength = 1
        Me.wTegund2.MinimumWidth = 9
        Me.wTegund2.Name = "wTegund2"
        Me.wTegund2.ReadOnly = True
        Me.wTegund2.Width = 30
        '
        'wKdag2
        '
        Me.wKdag2.DataPropertyName = "mKdag2"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKdag2.DefaultCellStyle = DataGridViewCellStyle27
        Me.wKdag2.FillWeight = 75.0!
        Me.wKdag2.HeaderText = "Keyrsludagur"
        Me.wKdag2.MaxInputLength = 10
        Me.wKdag2.MinimumWidth = 9
        Me.wKdag2.Name = "wKdag2"
        Me.wKdag2.ReadOnly = True
        Me.wKdag2.Width = 75
        '
        'wFjolsk2
        '
        Me.wFjolsk2.DataPropertyName = "mFjolsk2"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wFjolsk2.DefaultCellStyle = DataGridViewCellStyle28
        Me.wFjolsk2.FillWeight = 110.0!
        Me.wFjolsk2.HeaderText = "Núv. fjölsk.nr"
        Me.wFjolsk2.MaxInputLength = 11
        Me.wFjolsk2.MinimumWidth = 9
        Me.wFjolsk2.Name = "wFjolsk2"
        Me.wFjolsk2.ReadOnly = True
        Me.wFjolsk2.Width = 120
        '
        'wKyn2
        '
        Me.wKyn2.DataPropertyName = "mKyn2"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKyn2.DefaultCellStyle = DataGridViewCellStyle7
        Me.wKyn2.FillWeight = 30.0!
        Me.wKyn2.HeaderText = "Kyn"
        Me.wKyn2.MinimumWidth = 9
        Me.wKyn2.Name = "wKyn2"
        Me.wKyn2.ReadOnly = True
        Me.wKyn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wKyn2.Width = 30
        '
        'wRfang2
        '
        Me.wRfang2.DataPropertyName = "mRfang2"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wRfang2.DefaultCellStyle = DataGridViewCellStyle8
        Me.wRfang2.FillWeight = 60.0!
        Me.wRfang2.HeaderText = "Ríkisfang"
        Me.wRfang2.MaxInputLength = 2
        Me.wRfang2.MinimumWidth = 9
        Me.wRfang2.Name = "wRfang2"
        Me.wRfang2.ReadOnly = True
        Me.wRfang2.Width = 60
        '
        'wRRN2
        '
        Me.wRRN2.DataPropertyName = "mRRN2"
        Me.wRRN2.FillWeight = 50.0!
        Me.wRRN2.HeaderText = "RRN2"
        Me.wRRN2.MaxInputLength = 1
        Me.wRRN2.MinimumWidth = 9
        Me.wRRN2.Name = "wRRN2"
        Me.wRRN2.ReadOnly = True
        Me.wRRN2.Visible = False
        Me.wRRN2.Width = 50
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(64, 539)
        Me.label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(459, 25)
        Me.label1.TabIndex = 75
        Me.label1.Text = "Hreyfingar sem finnast m.v. breytingardag:"
        '
        'lblTeljari2
        '
        Me.lblTeljari2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTeljari2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTeljari2.Location = New System.Drawing.Point(570, 535)
        Me.lblTeljari2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTeljari2.Name = "lblTeljari2"
        Me.lblTeljari2.Size = New System.Drawing.Size(158, 37)
        Me.lblTeljari2.TabIndex = 74
        Me.lblTeljari2.Text = "Teljari hér"
        Me.lblTeljari2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTeljari2.Visible = False
        '
        'btnLeita
        '
        Me.btnLeita.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLeita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeita.Image = CType(resources.GetObject("btnLeita.Image"), System.Drawing.Image)
        Me.btnLeita.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnLeita.Location = New System.Drawing.Point(559, 35)
        Me.btnLeita.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnLeita.Name = "btnLeita"
        Me.btnLeita.Size = New System.Drawing.Size(169, 44)
        Me.btnLeita.TabIndex = 56
        Me.btnLeita.Text = "Leita"
        Me.btnLeita.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLeita.UseVisualStyleBackColor = True
        '
        'dateTimePickerTil
        '
        Me.dateTimePickerTil.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateTimePickerTil.Location = New System.Drawing.Point(293, 35)
        Me.dateTimePickerTil.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.dateTimePickerTil.Name = "dateTimePickerTil"
        Me.dateTimePickerTil.Size = New System.Drawing.Size(208, 29)
        Me.dateTimePickerTil.TabIndex = 1
        '
        'dateTimePickerFra
        '
        Me.dateTimePickerFra.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateTimePickerFra.Location = New System.Drawing.Point(37, 35)
        Me.dateTimePickerFra.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.dateTimePickerFra.Name = "dateTimePickerFra"
        Me.dateTimePickerFra.Size = New System.Drawing.Size(186, 29)
        Me.dateTimePickerFra.TabIndex = 0
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.DarkBlue
        Me.Msg.Location = New System.Drawing.Point(286, 967)
        Me.Msg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(1230, 37)
        Me.Msg.TabIndex = 68
        Me.Msg.Text = "Til að búa til listann,  smelltu á hnappinn 'Hefja útlistun'"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'progressBar2
        '
        Me.progressBar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar2.Location = New System.Drawing.Point(72, 881)
        Me.progressBar2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.progressBar2.Maximum = 1000
        Me.progressBar2.Name = "progressBar2"
        Me.progressBar2.Size = New System.Drawing.Size(1443, 9)
        Me.progressBar2.TabIndex = 77
        Me.progressBar2.Visible = False
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.btnLeita)
        Me.groupBox1.Controls.Add(Me.dateTimePickerTil)
        Me.groupBox1.Controls.Add(Me.dateTimePickerFra)
        Me.groupBox1.Location = New System.Drawing.Point(68, 28)
        Me.groupBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupBox1.Size = New System.Drawing.Size(794, 98)
        Me.groupBox1.TabIndex = 73
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Veljið tímabil frá og til fyrir hreyfingar"
        '
        'progressBar1
        '
        Me.progressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(72, 484)
        Me.progressBar1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.progressBar1.Maximum = 1000
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(1443, 9)
        Me.progressBar1.TabIndex = 71
        Me.progressBar1.Visible = False
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New System.Drawing.Point(64, 146)
        Me.label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(429, 25)
        Me.label6.TabIndex = 64
        Me.label6.Text = "Hreyfingar sem finnast m.v. keyrsludag:"
        '
        'LblTeljari1
        '
        Me.LblTeljari1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblTeljari1.Location = New System.Drawing.Point(546, 142)
        Me.LblTeljari1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTeljari1.Name = "LblTeljari1"
        Me.LblTeljari1.Size = New System.Drawing.Size(158, 37)
        Me.LblTeljari1.TabIndex = 72
        Me.LblTeljari1.Text = "Teljari hér"
        Me.LblTeljari1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTeljari1.Visible = False
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(1320, 113)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(178, 37)
        Me.lblGeymalit.TabIndex = 69
        Me.lblGeymalit.Text = "Geyma lit"
        Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGeymalit.Visible = False
        '
        'btnExcel2
        '
        Me.btnExcel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel2.Image = CType(resources.GetObject("btnExcel2.Image"), System.Drawing.Image)
        Me.btnExcel2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExcel2.Location = New System.Drawing.Point(1333, 905)
        Me.btnExcel2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExcel2.Name = "btnExcel2"
        Me.btnExcel2.Size = New System.Drawing.Size(183, 44)
        Me.btnExcel2.TabIndex = 70
        Me.btnExcel2.Text = "Excel"
        Me.btnExcel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel2.UseVisualStyleBackColor = True
        Me.btnExcel2.Visible = False
        '
        'lblFyrirsogn
        '
        Me.lblFyrirsogn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFyrirsogn.AutoSize = True
        Me.lblFyrirsogn.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFyrirsogn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFyrirsogn.Location = New System.Drawing.Point(1276, 28)
        Me.lblFyrirsogn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFyrirsogn.Name = "lblFyrirsogn"
        Me.lblFyrirsogn.Size = New System.Drawing.Size(259, 38)
        Me.lblFyrirsogn.TabIndex = 67
        Me.lblFyrirsogn.Text = "Allar hreyfingar"
        Me.lblFyrirsogn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dataGridView
        '
        Me.dataGridView.AllowUserToAddRows = False
        Me.dataGridView.AllowUserToDeleteRows = False
        Me.dataGridView.AllowUserToResizeColumns = False
        Me.dataGridView.AllowUserToResizeRows = False
        Me.dataGridView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridView.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wKtal, Me.wNafn, Me.wHeim, Me.wPonr, Me.wIbud, Me.wSvfe, Me.wStadgr, Me.wSvfv, Me.wbrdags, Me.wTegund, Me.wKdag, Me.wFjolsk, Me.wKyn, Me.wRfang, Me.wRRN1})
        Me.dataGridView.Location = New System.Drawing.Point(70, 186)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(1446, 292)
        Me.dataGridView.TabIndex = 65
        '
        'wKtal
        '
        Me.wKtal.DataPropertyName = "mKtal"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKtal.DefaultCellStyle = DataGridViewCellStyle2
        Me.wKtal.FillWeight = 80.0!
        Me.wKtal.HeaderText = "Kennitala"
        Me.wKtal.MaxInputLength = 11
        Me.wKtal.MinimumWidth = 9
        Me.wKtal.Name = "wKtal"
        Me.wKtal.ReadOnly = True
        Me.wKtal.Width = 80
        '
        'wNafn
        '
        Me.wNafn.DataPropertyName = "mNafn"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wNafn.DefaultCellStyle = DataGridViewCellStyle3
        Me.wNafn.FillWeight = 150.0!
        Me.wNafn.HeaderText = "Nafn"
        Me.wNafn.MaxInputLength = 31
        Me.wNafn.MinimumWidth = 9
        Me.wNafn.Name = "wNafn"
        Me.wNafn.ReadOnly = True
        Me.wNafn.Width = 150
        '
        'wHeim
        '
        Me.wHeim.DataPropertyName = "mHeim"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wHeim.DefaultCellStyle = DataGridViewCellStyle4
        Me.wHeim.HeaderText = "Heimili"
        Me.wHeim.MaxInputLength = 21
        Me.wHeim.MinimumWidth = 9
        Me.wHeim.Name = "wHeim"
        Me.wHeim.ReadOnly = True
        Me.wHeim.Width = 175
        '
        'wPonr
        '
        Me.wPonr.DataPropertyName = "mPonr"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wPonr.DefaultCellStyle = DataGridViewCellStyle5
        Me.wPonr.FillWeight = 35.0!
        Me.wPonr.HeaderText = "Pónr."
        Me.wPonr.MaxInputLength = 3
        Me.wPonr.MinimumWidth = 9
        Me.wPonr.Name = "wPonr"
        Me.wPonr.ReadOnly = True
        Me.wPonr.Width = 35
        '
        'wIbud
        '
        Me.wIbud.DataPropertyName = "mIbud"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wIbud.DefaultCellStyle = DataGridViewCellStyle6
        Me.wIbud.FillWeight = 30.0!
        Me.wIbud.HeaderText = "Íb.núm"
        Me.wIbud.MaxInputLength = 6
        Me.wIbud.MinimumWidth = 9
        Me.wIbud.Name = "wIbud"
        Me.wIbud.ReadOnly = True
        Me.wIbud.Visible = False
        Me.wIbud.Width = 30
        '
        'wSvfe
        '
        Me.wSvfe.DataPropertyName = "mSvfe"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wSvfe.DefaultCellStyle = DataGridViewCellStyle9
        Me.wSvfe.FillWeight = 50.0!
        Me.wSvfe.HeaderText = "Sveitarf."
        Me.wSvfe.MaxInputLength = 4
        Me.wSvfe.MinimumWidth = 9
        Me.wSvfe.Name = "wSvfe"
        Me.wSvfe.ReadOnly = True
        Me.wSvfe.Width = 50
        '
        'wStadgr
        '
        Me.wStadgr.DataPropertyName = "mStadgr"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wStadgr.DefaultCellStyle = DataGridViewCellStyle10
        Me.wStadgr.FillWeight = 70.0!
        Me.wStadgr.HeaderText = "Staðgreinir"
        Me.wStadgr.MaxInputLength = 9
        Me.wStadgr.MinimumWidth = 9
        Me.wStadgr.Name = "wStadgr"
        Me.wStadgr.ReadOnly = True
        Me.wStadgr.Width = 70
        '
        'wSvfv
        '
        Me.wSvfv.DataPropertyName = "mSvfv"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wSvfv.DefaultCellStyle = DataGridViewCellStyle11
        Me.wSvfv.FillWeight = 80.0!
        Me.wSvfv.HeaderText = "Sv.fél. var"
        Me.wSvfv.MaxInputLength = 4
        Me.wSvfv.MinimumWidth = 9
        Me.wSvfv.Name = "wSvfv"
        Me.wSvfv.ReadOnly = True
        Me.wSvfv.Width = 85
        '
        'wbrdags
        '
        Me.wbrdags.DataPropertyName = "mbrdags"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wbrdags.DefaultCellStyle = DataGridViewCellStyle12
        Me.wbrdags.FillWeight = 80.0!
        Me.wbrdags.HeaderText = "Breyt.dagur"
        Me.wbrdags.MaxInputLength = 10
        Me.wbrdags.MinimumWidth = 9
        Me.wbrdags.Name = "wbrdags"
        Me.wbrdags.ReadOnly = True
        Me.wbrdags.Width = 80
        '
        'wTegund
        '
        Me.wTegund.DataPropertyName = "mTegund"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wTegund.DefaultCellStyle = DataGridViewCellStyle13
        Me.wTegund.FillWeight = 30.0!
        Me.wTegund.HeaderText = "B/K"
        Me.wTegund.MaxInputLength = 1
        Me.wTegund.MinimumWidth = 9
        Me.wTegund.Name = "wTegund"
        Me.wTegund.ReadOnly = True
        Me.wTegund.Width = 30
        '
        'wKdag
        '
        Me.wKdag.DataPropertyName = "mKdag"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKdag.DefaultCellStyle = DataGridViewCellStyle14
        Me.wKdag.FillWeight = 75.0!
        Me.wKdag.HeaderText = "Keyrsludagur"
        Me.wKdag.MaxInputLength = 10
        Me.wKdag.MinimumWidth = 9
        Me.wKdag.Name = "wKdag"
        Me.wKdag.ReadOnly = True
        Me.wKdag.Width = 75
        '
        'wFjolsk
        '
        Me.wFjolsk.DataPropertyName = "mFjolsk"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wFjolsk.DefaultCellStyle = DataGridViewCellStyle15
        Me.wFjolsk.FillWeight = 110.0!
        Me.wFjolsk.HeaderText = "Núv. fjölsk.nr"
        Me.wFjolsk.MaxInputLength = 11
        Me.wFjolsk.MinimumWidth = 9
        Me.wFjolsk.Name = "wFjolsk"
        Me.wFjolsk.ReadOnly = True
        Me.wFjolsk.Width = 120
        '
        'wKyn
        '
        Me.wKyn.DataPropertyName = "mKyn"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKyn.DefaultCellStyle = DataGridViewCellStyle30
        Me.wKyn.FillWeight = 30.0!
        Me.wKyn.HeaderText = "Kyn"
        Me.wKyn.MinimumWidth = 9
        Me.wKyn.Name = "wKyn"
        Me.wKyn.ReadOnly = True
        Me.wKyn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wKyn.Width = 30
        '
        'wRfang
        '
        Me.wRfang.DataPropertyName = "mRfang"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wRfang.DefaultCellStyle = DataGridViewCellStyle31
        Me.wRfang.FillWeight = 60.0!
        Me.wRfang.HeaderText = "Ríkisfang"
        Me.wRfang.MaxInputLength = 2
        Me.wRfang.MinimumWidth = 9
        Me.wRfang.Name = "wRfang"
        Me.wRfang.ReadOnly = True
        Me.wRfang.Width = 60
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
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(73, 964)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(174, 44)
        Me.btnExit.TabIndex = 66
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExcel1
        '
        Me.btnExcel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel1.Image = CType(resources.GetObject("btnExcel1.Image"), System.Drawing.Image)
        Me.btnExcel1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExcel1.Location = New System.Drawing.Point(1344, 502)
        Me.btnExcel1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExcel1.Name = "btnExcel1"
        Me.btnExcel1.Size = New System.Drawing.Size(183, 44)
        Me.btnExcel1.TabIndex = 78
        Me.btnExcel1.Text = "Excel"
        Me.btnExcel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel1.UseVisualStyleBackColor = True
        Me.btnExcel1.Visible = False
        '
        'Hreyfingar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1610, 1036)
        Me.Controls.Add(Me.dataGridView2)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lblTeljari2)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.progressBar2)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.LblTeljari1)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.btnExcel2)
        Me.Controls.Add(Me.lblFyrirsogn)
        Me.Controls.Add(Me.dataGridView)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnExcel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MinimumSize = New System.Drawing.Size(1619, 1052)
        Me.Name = "Hreyfingar"
        Me.Text = "Íbúasýn - Skoða hreyfingar á ákveðnu tímabili"
        CType(Me.dataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox1.ResumeLayout(False)
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
