Partial Class Sveitarfelag
  Inherits System.Windows.Forms.Form

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sveitarfelag))
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.components = New System.ComponentModel.Container()
    Me.Msg = New System.Windows.Forms.Label()
    Me.btnAdd = New System.Windows.Forms.Button()
    Me.label3 = New System.Windows.Forms.Label()
    Me.tbxSvfe = New System.Windows.Forms.TextBox()
    Me.btnExit = New System.Windows.Forms.Button()
    Me.label2 = New System.Windows.Forms.Label()
    Me.groupbox1 = New System.Windows.Forms.GroupBox()
    Me.btnChange = New System.Windows.Forms.Button()
    Me.txtwSvfe = New System.Windows.Forms.TextBox()
    Me.txtwSveitarf = New System.Windows.Forms.TextBox()
    Me.label1 = New System.Windows.Forms.Label()
    Me.LblPonr = New System.Windows.Forms.Label()
    Me.btnDelete = New System.Windows.Forms.Button()
    Me.TxtwSveittgf = New System.Windows.Forms.TextBox()
    Me.MnuSVFE = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.toolStripMnuBreyta = New System.Windows.Forms.ToolStripMenuItem()
    Me.toolStripMnuNy = New System.Windows.Forms.ToolStripMenuItem()
    Me.toolStripMnyEyda = New System.Windows.Forms.ToolStripMenuItem()
    Me.dataGridSvfe = New System.Windows.Forms.DataGridView()
    Me.wSvfe = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.wSveitarf = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.wSveittgf = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.label6 = New System.Windows.Forms.Label()
    Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.groupbox1.SuspendLayout()
    Me.MnuSVFE.SuspendLayout()
    CType(Me.dataGridSvfe, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Msg
    '
    Me.Msg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
    Me.Msg.Location = New System.Drawing.Point(14, 406)
    Me.Msg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Msg.Name = "Msg"
    Me.Msg.Size = New System.Drawing.Size(401, 15)
    Me.Msg.TabIndex = 24
    Me.Msg.Text = "Hægri smella á valda línu = Valmynd"
    Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'btnAdd
    '
    Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
    Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.btnAdd.Location = New System.Drawing.Point(422, 31)
    Me.btnAdd.Name = "btnAdd"
    Me.btnAdd.Size = New System.Drawing.Size(74, 25)
    Me.btnAdd.TabIndex = 5
    Me.btnAdd.Text = "Stofna"
    Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnAdd.Visible = False
    '
    'label3
    '
    Me.label3.AutoSize = True
    Me.label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.label3.ForeColor = System.Drawing.SystemColors.GrayText
    Me.label3.Location = New System.Drawing.Point(236, 17)
    Me.label3.Name = "label3"
    Me.label3.Size = New System.Drawing.Size(138, 13)
    Me.label3.TabIndex = 17
    Me.label3.Text = "Sveitarfélagsnafn í þágufalli"
    Me.label3.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'tbxSvfe
    '
    Me.tbxSvfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbxSvfe.Location = New System.Drawing.Point(138, 25)
    Me.tbxSvfe.MaxLength = 4
    Me.tbxSvfe.Name = "tbxSvfe"
    Me.tbxSvfe.Size = New System.Drawing.Size(55, 20)
    Me.tbxSvfe.TabIndex = 18
    Me.toolTip1.SetToolTip(Me.tbxSvfe, "Sláðu inn sveitarfélagsnúmer til að staðsetja í skránni")
    '
    'btnExit
    '
    Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
    Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.btnExit.Location = New System.Drawing.Point(428, 401)
    Me.btnExit.Name = "btnExit"
    Me.btnExit.Size = New System.Drawing.Size(90, 25)
    Me.btnExit.TabIndex = 21
    Me.btnExit.Text = "Til baka"
    Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'label2
    '
    Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.label2.AutoSize = True
    Me.label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.label2.ForeColor = System.Drawing.Color.MidnightBlue
    Me.label2.Location = New System.Drawing.Point(385, 9)
    Me.label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.label2.Name = "label2"
    Me.label2.Size = New System.Drawing.Size(172, 22)
    Me.label2.TabIndex = 23
    Me.label2.Text = "Sveitarfélagaskrá"
    '
    'groupbox1
    '
    Me.groupbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.groupbox1.Controls.Add(Me.label3)
    Me.groupbox1.Controls.Add(Me.btnAdd)
    Me.groupbox1.Controls.Add(Me.btnChange)
    Me.groupbox1.Controls.Add(Me.txtwSvfe)
    Me.groupbox1.Controls.Add(Me.txtwSveitarf)
    Me.groupbox1.Controls.Add(Me.label1)
    Me.groupbox1.Controls.Add(Me.LblPonr)
    Me.groupbox1.Controls.Add(Me.btnDelete)
    Me.groupbox1.Controls.Add(Me.TxtwSveittgf)
    Me.groupbox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.groupbox1.Location = New System.Drawing.Point(14, 324)
    Me.groupbox1.Name = "groupbox1"
    Me.groupbox1.Size = New System.Drawing.Size(504, 68)
    Me.groupbox1.TabIndex = 22
    Me.groupbox1.TabStop = False
    Me.groupbox1.Text = "Ákveðið sveitarfélag"
    Me.groupbox1.Visible = False
    '
    'btnChange
    '
    Me.btnChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnChange.Image = CType(resources.GetObject("btnChange.Image"), System.Drawing.Image)
    Me.btnChange.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.btnChange.Location = New System.Drawing.Point(421, 31)
    Me.btnChange.Name = "btnChange"
    Me.btnChange.Size = New System.Drawing.Size(74, 25)
    Me.btnChange.TabIndex = 7
    Me.btnChange.Text = "&Breyta"
    Me.btnChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnChange.Visible = False
    '
    'txtwSvfe
    '
    Me.txtwSvfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtwSvfe.Location = New System.Drawing.Point(8, 34)
    Me.txtwSvfe.MaxLength = 4
    Me.txtwSvfe.Name = "txtwSvfe"
    Me.txtwSvfe.Size = New System.Drawing.Size(55, 20)
    Me.txtwSvfe.TabIndex = 2
    Me.toolTip1.SetToolTip(Me.txtwSvfe, "Hér er númer sveitarfélagsins")
    '
    'txtwSveitarf
    '
    Me.txtwSveitarf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtwSveitarf.Location = New System.Drawing.Point(68, 34)
    Me.txtwSveitarf.MaxLength = 30
    Me.txtwSveitarf.Name = "txtwSveitarf"
    Me.txtwSveitarf.Size = New System.Drawing.Size(164, 20)
    Me.txtwSveitarf.TabIndex = 3
    Me.toolTip1.SetToolTip(Me.txtwSveitarf, "Hér kemur nafn sveitarfélags í nefnifalli")
    '
    'label1
    '
    Me.label1.AutoSize = True
    Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.label1.ForeColor = System.Drawing.SystemColors.GrayText
    Me.label1.Location = New System.Drawing.Point(66, 17)
    Me.label1.Name = "label1"
    Me.label1.Size = New System.Drawing.Size(89, 13)
    Me.label1.TabIndex = 15
    Me.label1.Text = "Sveitarfélagsnafn"
    Me.label1.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'LblPonr
    '
    Me.LblPonr.AutoSize = True
    Me.LblPonr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblPonr.ForeColor = System.Drawing.SystemColors.GrayText
    Me.LblPonr.Location = New System.Drawing.Point(6, 17)
    Me.LblPonr.Name = "LblPonr"
    Me.LblPonr.Size = New System.Drawing.Size(43, 13)
    Me.LblPonr.TabIndex = 8
    Me.LblPonr.Text = "Svfél.nr"
    Me.LblPonr.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'btnDelete
    '
    Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
    Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.btnDelete.Location = New System.Drawing.Point(421, 32)
    Me.btnDelete.Name = "btnDelete"
    Me.btnDelete.Size = New System.Drawing.Size(74, 25)
    Me.btnDelete.TabIndex = 6
    Me.btnDelete.Text = "Eyða"
    Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnDelete.Visible = False
    '
    'TxtwSveittgf
    '
    Me.TxtwSveittgf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TxtwSveittgf.Location = New System.Drawing.Point(238, 34)
    Me.TxtwSveittgf.MaxLength = 30
    Me.TxtwSveittgf.Name = "TxtwSveittgf"
    Me.TxtwSveittgf.Size = New System.Drawing.Size(164, 20)
    Me.TxtwSveittgf.TabIndex = 4
    Me.toolTip1.SetToolTip(Me.TxtwSveittgf, "Hér kemur nafn sveitarfélags í þágufalli")
    '
    'MnuSVFE
    '
    Me.MnuSVFE.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMnuBreyta, Me.toolStripMnuNy, Me.toolStripMnyEyda})
    Me.MnuSVFE.Name = "MnuPonr"
    Me.MnuSVFE.Size = New System.Drawing.Size(144, 70)
    Me.MnuSVFE.Text = "Viðhald"
    '
    'toolStripMnuBreyta
    '
    Me.toolStripMnuBreyta.Name = "toolStripMnuBreyta"
    Me.toolStripMnuBreyta.Size = New System.Drawing.Size(143, 22)
    Me.toolStripMnuBreyta.Text = "Breyta færslu"
    '
    'toolStripMnuNy
    '
    Me.toolStripMnuNy.Name = "toolStripMnuNy"
    Me.toolStripMnuNy.Size = New System.Drawing.Size(143, 22)
    Me.toolStripMnuNy.Text = "Ný færsla"
    '
    'toolStripMnyEyda
    '
    Me.toolStripMnyEyda.Name = "toolStripMnyEyda"
    Me.toolStripMnyEyda.Size = New System.Drawing.Size(143, 22)
    Me.toolStripMnyEyda.Text = "Eyða færslu"
    '
    'dataGridSvfe
    '
    Me.dataGridSvfe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dataGridSvfe.BackgroundColor = System.Drawing.SystemColors.ButtonFace
    Me.dataGridSvfe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dataGridSvfe.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wSvfe, Me.wSveitarf, Me.wSveittgf, Me.wRRN1})
    Me.dataGridSvfe.ContextMenuStrip = Me.MnuSVFE
    Me.dataGridSvfe.Location = New System.Drawing.Point(14, 52)
    Me.dataGridSvfe.Margin = New System.Windows.Forms.Padding(2)
    Me.dataGridSvfe.Name = "dataGridSvfe"
    Me.dataGridSvfe.ReadOnly = True
    Me.dataGridSvfe.RowHeadersVisible = False
    Me.dataGridSvfe.RowTemplate.Height = 24
    Me.dataGridSvfe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.dataGridSvfe.Size = New System.Drawing.Size(504, 262)
    Me.dataGridSvfe.TabIndex = 20
    Me.toolTip1.SetToolTip(Me.dataGridSvfe, "Hægri smella til að fá upp valmynd")
    '
    'wSvfe
    '
    Me.wSvfe.DataPropertyName = "mSvfe"
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.wSvfe.DefaultCellStyle = DataGridViewCellStyle1
    Me.wSvfe.HeaderText = "Sveitarfél.nr"
    Me.wSvfe.MaxInputLength = 4
    Me.wSvfe.Name = "wSvfe"
    Me.wSvfe.ReadOnly = True
    Me.wSvfe.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.wSvfe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'wSveitarf
    '
    Me.wSveitarf.DataPropertyName = "mSveitarf"
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.wSveitarf.DefaultCellStyle = DataGridViewCellStyle2
    Me.wSveitarf.HeaderText = "Sveitarfélag"
    Me.wSveitarf.Name = "wSveitarf"
    Me.wSveitarf.ReadOnly = True
    Me.wSveitarf.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.wSveitarf.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.wSveitarf.Width = 250
    '
    'wSveittgf
    '
    Me.wSveittgf.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.wSveittgf.DataPropertyName = "mSveittgf"
    Me.wSveittgf.HeaderText = "Sveitarf. í þgf"
    Me.wSveittgf.Name = "wSveittgf"
    Me.wSveittgf.ReadOnly = True
    Me.wSveittgf.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.wSveittgf.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'wRRN1
    '
    Me.wRRN1.DataPropertyName = "mRRN1"
    Me.wRRN1.HeaderText = "RRN1"
    Me.wRRN1.Name = "wRRN1"
    Me.wRRN1.ReadOnly = True
    Me.wRRN1.Visible = False
    '
    'label6
    '
    Me.label6.AutoSize = True
    Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.label6.Location = New System.Drawing.Point(14, 27)
    Me.label6.Name = "label6"
    Me.label6.Size = New System.Drawing.Size(117, 13)
    Me.label6.TabIndex = 19
    Me.label6.Text = "&Staðsetja á sveitarfélag"
    '
    'Sveitarfelag
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(568, 440)
    Me.Controls.Add(Me.Msg)
    Me.Controls.Add(Me.tbxSvfe)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.label2)
    Me.Controls.Add(Me.groupbox1)
    Me.Controls.Add(Me.dataGridSvfe)
    Me.Controls.Add(Me.label6)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Margin = New System.Windows.Forms.Padding(2)
    Me.Name = "Sveitarfelag"
    Me.Text = "Þjóðarsýn - Sveitarfélagaskrá"
    Me.toolTip1.SetToolTip(Me, "Hægri smella á línu sveitarfélags til að fá valmynd")
    Me.groupbox1.ResumeLayout(False)
    Me.groupbox1.PerformLayout()
    Me.MnuSVFE.ResumeLayout(False)
    CType(Me.dataGridSvfe, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
#Region "Windows Form Designer generated fields"
  Private WithEvents wSvfe As System.Windows.Forms.DataGridViewTextBoxColumn
  Private WithEvents wSveitarf As System.Windows.Forms.DataGridViewTextBoxColumn
  Private WithEvents wSveittgf As System.Windows.Forms.DataGridViewTextBoxColumn
  Private WithEvents wRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Private WithEvents timer1 As System.Windows.Forms.Timer
  Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
  Private WithEvents Msg As System.Windows.Forms.Label
  Private WithEvents btnAdd As System.Windows.Forms.Button
  Private WithEvents label3 As System.Windows.Forms.Label
  Private WithEvents tbxSvfe As System.Windows.Forms.TextBox
  Private WithEvents btnExit As System.Windows.Forms.Button
  Private WithEvents label2 As System.Windows.Forms.Label
  Private WithEvents groupbox1 As System.Windows.Forms.GroupBox
  Private WithEvents btnChange As System.Windows.Forms.Button
  Private WithEvents txtwSvfe As System.Windows.Forms.TextBox
  Private WithEvents txtwSveitarf As System.Windows.Forms.TextBox
  Private WithEvents label1 As System.Windows.Forms.Label
  Private WithEvents LblPonr As System.Windows.Forms.Label
  Private WithEvents btnDelete As System.Windows.Forms.Button
  Private WithEvents TxtwSveittgf As System.Windows.Forms.TextBox
  Private WithEvents MnuSVFE As System.Windows.Forms.ContextMenuStrip
  Private WithEvents toolStripMnuBreyta As System.Windows.Forms.ToolStripMenuItem
  Private WithEvents toolStripMnuNy As System.Windows.Forms.ToolStripMenuItem
  Private WithEvents toolStripMnyEyda As System.Windows.Forms.ToolStripMenuItem
  Private WithEvents dataGridSvfe As System.Windows.Forms.DataGridView
  Private WithEvents label6 As System.Windows.Forms.Label
  Private components As System.ComponentModel.IContainer
#End Region

End Class
