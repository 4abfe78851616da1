Namespace PelsaTix
Partial Class HreyfingarEinn
    Inherits System.Windows.Forms.Form

    Private WithEvents wKtal As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wNafn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wHeim As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wPonr As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wIbud As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wSvfe As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wStadgr As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wSvfv As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wbrdags As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wTegund As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wKdag As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wFjolsk As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wKyn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRfang As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents btnLeita As System.Windows.Forms.Button
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents txtKennitala As System.Windows.Forms.TextBox
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents dataGridView As System.Windows.Forms.DataGridView
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents LblTeljari1 As System.Windows.Forms.Label
    Private WithEvents lblGeymalit As System.Windows.Forms.Label
    Private WithEvents lblFyrirsogn As System.Windows.Forms.Label
    Private WithEvents btnExcel1 As System.Windows.Forms.Button

    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HreyfingarEinn))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.components = New System.ComponentModel.Container()
        Me.btnLeita = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Msg = New System.Windows.Forms.Label()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtKennitala = New System.Windows.Forms.TextBox()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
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
        Me.label6 = New System.Windows.Forms.Label()
        Me.LblTeljari1 = New System.Windows.Forms.Label()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.lblFyrirsogn = New System.Windows.Forms.Label()
        Me.btnExcel1 = New System.Windows.Forms.Button()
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
        Me.btnLeita.Location = New System.Drawing.Point(387, 30)
        Me.btnLeita.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnLeita.Name = "btnLeita"
        Me.btnLeita.Size = New System.Drawing.Size(145, 44)
        Me.btnLeita.TabIndex = 2
        Me.btnLeita.Text = "Leita"
        Me.btnLeita.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLeita.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(33, 618)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(174, 44)
        Me.btnExit.TabIndex = 77
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(33, 569)
        Me.Msg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(1373, 37)
        Me.Msg.TabIndex = 81
        Me.Msg.Text = "Sláið inn kennitölu til að finna hreyfingarfærslur ákveðins aðila"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.txtKennitala)
        Me.groupBox1.Controls.Add(Me.btnLeita)
        Me.groupBox1.Location = New System.Drawing.Point(33, 42)
        Me.groupBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupBox1.Size = New System.Drawing.Size(566, 98)
        Me.groupBox1.TabIndex = 83
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Sláið inn kennitölu aðila sem leita á að"
        '
        'txtKennitala
        '
        Me.txtKennitala.Location = New System.Drawing.Point(50, 35)
        Me.txtKennitala.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.txtKennitala.MaxLength = 10
        Me.txtKennitala.Name = "txtKennitala"
        Me.txtKennitala.Size = New System.Drawing.Size(164, 29)
        Me.txtKennitala.TabIndex = 1
        '
        'progressBar1
        '
        Me.progressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(33, 550)
        Me.progressBar1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.progressBar1.Maximum = 1000
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(1373, 18)
        Me.progressBar1.TabIndex = 82
        Me.progressBar1.Visible = False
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
        Me.dataGridView.Location = New System.Drawing.Point(29, 186)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(1379, 358)
        Me.dataGridView.TabIndex = 78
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
        Me.wKtal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wKtal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wKtal.Width = 80
        '
        'wNafn
        '
        Me.wNafn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.wNafn.DataPropertyName = "mNafn"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wNafn.DefaultCellStyle = DataGridViewCellStyle3
        Me.wNafn.FillWeight = 150.0!
        Me.wNafn.HeaderText = "Nafn"
        Me.wNafn.MaxInputLength = 31
        Me.wNafn.MinimumWidth = 9
        Me.wNafn.Name = "wNafn"
        Me.wNafn.ReadOnly = True
        Me.wNafn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wNafn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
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
        Me.wHeim.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wHeim.Width = 175
        '
        'wPonr
        '
        Me.wPonr.DataPropertyName = "mPonr"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wPonr.DefaultCellStyle = DataGridViewCellStyle5
        Me.wPonr.FillWeight = 35.0!
        Me.wPonr.HeaderText = "Pónr."
        Me.wPonr.MaxInputLength = 3
        Me.wPonr.MinimumWidth = 9
        Me.wPonr.Name = "wPonr"
        Me.wPonr.ReadOnly = True
        Me.wPonr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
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
        Me.wIbud.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wIbud.Visible = False
        Me.wIbud.Width = 30
        '
        'wSvfe
        '
        Me.wSvfe.DataPropertyName = "mSvfe"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wSvfe.DefaultCellStyle = DataGridViewCellStyle7
        Me.wSvfe.FillWeight = 50.0!
        Me.wSvfe.HeaderText = "Sveitarf."
        Me.wSvfe.MaxInputLength = 4
        Me.wSvfe.MinimumWidth = 9
        Me.wSvfe.Name = "wSvfe"
        Me.wSvfe.ReadOnly = True
        Me.wSvfe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wSvfe.Width = 50
        '
        'wStadgr
        '
        Me.wStadgr.DataPropertyName = "mStadgr"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wStadgr.DefaultCellStyle = DataGridViewCellStyle8
        Me.wStadgr.FillWeight = 70.0!
        Me.wStadgr.HeaderText = "Staðgreinir"
        Me.wStadgr.MaxInputLength = 9
        Me.wStadgr.MinimumWidth = 9
        Me.wStadgr.Name = "wStadgr"
        Me.wStadgr.ReadOnly = True
        Me.wStadgr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wStadgr.Width = 70
        '
        'wSvfv
        '
        Me.wSvfv.DataPropertyName = "mSvfv"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wSvfv.DefaultCellStyle = DataGridViewCellStyle9
        Me.wSvfv.FillWeight = 80.0!
        Me.wSvfv.HeaderText = "Sv.fél. var"
        Me.wSvfv.MaxInputLength = 4
        Me.wSvfv.MinimumWidth = 9
        Me.wSvfv.Name = "wSvfv"
        Me.wSvfv.ReadOnly = True
        Me.wSvfv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wSvfv.Width = 85
        '
        'wbrdags
        '
        Me.wbrdags.DataPropertyName = "mbrdags"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wbrdags.DefaultCellStyle = DataGridViewCellStyle10
        Me.wbrdags.FillWeight = 80.0!
        Me.wbrdags.HeaderText = "Breyt.dagur"
        Me.wbrdags.MaxInputLength = 10
        Me.wbrdags.MinimumWidth = 9
        Me.wbrdags.Name = "wbrdags"
        Me.wbrdags.ReadOnly = True
        Me.wbrdags.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wbrdags.Width = 80
        '
        'wTegund
        '
        Me.wTegund.DataPropertyName = "mTegund"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wTegund.DefaultCellStyle = DataGridViewCellStyle11
        Me.wTegund.FillWeight = 30.0!
        Me.wTegund.HeaderText = "B/K"
        Me.wTegund.MaxInputLength = 1
        Me.wTegund.MinimumWidth = 9
        Me.wTegund.Name = "wTegund"
        Me.wTegund.ReadOnly = True
        Me.wTegund.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wTegund.Width = 30
        '
        'wKdag
        '
        Me.wKdag.DataPropertyName = "mKdag"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKdag.DefaultCellStyle = DataGridViewCellStyle12
        Me.wKdag.FillWeight = 75.0!
        Me.wKdag.HeaderText = "Keyrsludagur"
        Me.wKdag.MaxInputLength = 10
        Me.wKdag.MinimumWidth = 9
        Me.wKdag.Name = "wKdag"
        Me.wKdag.ReadOnly = True
        Me.wKdag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wKdag.Width = 75
        '
        'wFjolsk
        '
        Me.wFjolsk.DataPropertyName = "mFjolsk"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wFjolsk.DefaultCellStyle = DataGridViewCellStyle13
        Me.wFjolsk.FillWeight = 110.0!
        Me.wFjolsk.HeaderText = "Núv. fjölsk.nr"
        Me.wFjolsk.MaxInputLength = 11
        Me.wFjolsk.MinimumWidth = 9
        Me.wFjolsk.Name = "wFjolsk"
        Me.wFjolsk.ReadOnly = True
        Me.wFjolsk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wFjolsk.Width = 110
        '
        'wKyn
        '
        Me.wKyn.DataPropertyName = "mKyn"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKyn.DefaultCellStyle = DataGridViewCellStyle14
        Me.wKyn.FillWeight = 30.0!
        Me.wKyn.HeaderText = "Kyn"
        Me.wKyn.MinimumWidth = 9
        Me.wKyn.Name = "wKyn"
        Me.wKyn.ReadOnly = True
        Me.wKyn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wKyn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wKyn.Width = 30
        '
        'wRfang
        '
        Me.wRfang.DataPropertyName = "mRfang"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wRfang.DefaultCellStyle = DataGridViewCellStyle15
        Me.wRfang.FillWeight = 60.0!
        Me.wRfang.HeaderText = "Ríkisfang"
        Me.wRfang.MaxInputLength = 2
        Me.wRfang.MinimumWidth = 9
        Me.wRfang.Name = "wRfang"
        Me.wRfang.ReadOnly = True
        Me.wRfang.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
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
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label6.Location = New System.Drawing.Point(1012, 150)
        Me.label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(233, 25)
        Me.label6.TabIndex = 79
        Me.label6.Text = "Hreyfingar sem finnast:"
        '
        'LblTeljari1
        '
        Me.LblTeljari1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblTeljari1.Location = New System.Drawing.Point(1292, 146)
        Me.LblTeljari1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTeljari1.Name = "LblTeljari1"
        Me.LblTeljari1.Size = New System.Drawing.Size(114, 37)
        Me.LblTeljari1.TabIndex = 74
        Me.LblTeljari1.Text = "Teljari hér"
        Me.LblTeljari1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTeljari1.Visible = False
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(1223, 72)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(189, 37)
        Me.lblGeymalit.TabIndex = 75
        Me.lblGeymalit.Text = "Geyma lit"
        Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGeymalit.Visible = False
        '
        'lblFyrirsogn
        '
        Me.lblFyrirsogn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFyrirsogn.AutoSize = True
        Me.lblFyrirsogn.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFyrirsogn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFyrirsogn.Location = New System.Drawing.Point(961, 17)
        Me.lblFyrirsogn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFyrirsogn.Name = "lblFyrirsogn"
        Me.lblFyrirsogn.Size = New System.Drawing.Size(445, 38)
        Me.lblFyrirsogn.TabIndex = 80
        Me.lblFyrirsogn.Text = "Allar hreyfingar á einn aðila"
        Me.lblFyrirsogn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExcel1
        '
        Me.btnExcel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel1.Image = CType(resources.GetObject("btnExcel1.Image"), System.Drawing.Image)
        Me.btnExcel1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExcel1.Location = New System.Drawing.Point(1223, 618)
        Me.btnExcel1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExcel1.Name = "btnExcel1"
        Me.btnExcel1.Size = New System.Drawing.Size(183, 44)
        Me.btnExcel1.TabIndex = 76
        Me.btnExcel1.Text = "Excel"
        Me.btnExcel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel1.UseVisualStyleBackColor = True
        Me.btnExcel1.Visible = False
        '
        'HreyfingarEinn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1481, 690)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.dataGridView)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.LblTeljari1)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.lblFyrirsogn)
        Me.Controls.Add(Me.btnExcel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MinimumSize = New System.Drawing.Size(1491, 706)
        Me.Name = "HreyfingarEinn"
        Me.Text = "Íbúasýn - Skoða hreyfingar á einn aðila"
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
