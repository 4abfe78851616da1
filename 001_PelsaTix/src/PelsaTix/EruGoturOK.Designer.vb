Namespace PelsaTix
Partial Class EruGoturOK
    Inherits System.Windows.Forms.Form

    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents LblTeljaFann As System.Windows.Forms.Label
    Private WithEvents btnClip As System.Windows.Forms.Button
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents wGata As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents wStadgr As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wHus As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents LblTeljari1 As System.Windows.Forms.Label
    Private WithEvents lblFyrirsogn As System.Windows.Forms.Label
    Private WithEvents lblGeymalit As System.Windows.Forms.Label
    Private WithEvents btnLeita As System.Windows.Forms.Button
    Private WithEvents wRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents dataGridView As System.Windows.Forms.DataGridView
    Private WithEvents btnExcel1 As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EruGoturOK))
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Me.components = New System.ComponentModel.Container()
        Me.LblTeljaFann = New System.Windows.Forms.Label()
        Me.btnClip = New System.Windows.Forms.Button()
        Me.label7 = New System.Windows.Forms.Label()
        Me.wGata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.label6 = New System.Windows.Forms.Label()
        Me.wStadgr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wHus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblTeljari1 = New System.Windows.Forms.Label()
        Me.lblFyrirsogn = New System.Windows.Forms.Label()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.btnLeita = New System.Windows.Forms.Button()
        Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Msg = New System.Windows.Forms.Label()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.dataGridView = New System.Windows.Forms.DataGridView()
        Me.btnExcel1 = New System.Windows.Forms.Button()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTeljaFann
        '
        Me.LblTeljaFann.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTeljaFann.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblTeljaFann.Location = New System.Drawing.Point(554, 126)
        Me.LblTeljaFann.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTeljaFann.Name = "LblTeljaFann"
        Me.LblTeljaFann.Size = New System.Drawing.Size(104, 37)
        Me.LblTeljaFann.TabIndex = 117
        Me.LblTeljaFann.Text = "Fann"
        Me.LblTeljaFann.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTeljaFann.Visible = False
        '
        'btnClip
        '
        Me.btnClip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClip.Image = CType(resources.GetObject("btnClip.Image"), System.Drawing.Image)
        Me.btnClip.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnClip.Location = New System.Drawing.Point(502, 694)
        Me.btnClip.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnClip.Name = "btnClip"
        Me.btnClip.Size = New System.Drawing.Size(156, 42)
        Me.btnClip.TabIndex = 107
        Me.btnClip.Text = "Afrita"
        Me.btnClip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClip.UseVisualStyleBackColor = True
        '
        'label7
        '
        Me.label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label7.AutoSize = True
        Me.label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label7.Location = New System.Drawing.Point(473, 129)
        Me.label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(72, 25)
        Me.label7.TabIndex = 116
        Me.label7.Text = "Fann:"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label7.Visible = False
        '
        'wGata
        '
        Me.wGata.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.wGata.DataPropertyName = "mGata"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wGata.DefaultCellStyle = DataGridViewCellStyle1
        Me.wGata.FillWeight = 110.0!
        Me.wGata.HeaderText = "Gata"
        Me.wGata.MaxInputLength = 25
        Me.wGata.MinimumWidth = 9
        Me.wGata.Name = "wGata"
        Me.wGata.ReadOnly = True
        Me.wGata.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New System.Drawing.Point(262, 129)
        Me.label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(71, 25)
        Me.label6.TabIndex = 112
        Me.label6.Text = "Leita:"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label6.Visible = False
        '
        'wStadgr
        '
        Me.wStadgr.DataPropertyName = "mStadgr"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wStadgr.DefaultCellStyle = DataGridViewCellStyle2
        Me.wStadgr.FillWeight = 70.0!
        Me.wStadgr.HeaderText = "Staðgreinir"
        Me.wStadgr.MaxInputLength = 4
        Me.wStadgr.MinimumWidth = 9
        Me.wStadgr.Name = "wStadgr"
        Me.wStadgr.ReadOnly = True
        Me.wStadgr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wStadgr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wStadgr.Width = 70
        '
        'wHus
        '
        Me.wHus.DataPropertyName = "mHus"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.wHus.DefaultCellStyle = DataGridViewCellStyle3
        Me.wHus.FillWeight = 90.0!
        Me.wHus.HeaderText = "Húsnúmer"
        Me.wHus.MaxInputLength = 8
        Me.wHus.MinimumWidth = 9
        Me.wHus.Name = "wHus"
        Me.wHus.ReadOnly = True
        Me.wHus.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wHus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wHus.Width = 90
        '
        'LblTeljari1
        '
        Me.LblTeljari1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblTeljari1.Location = New System.Drawing.Point(350, 126)
        Me.LblTeljari1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTeljari1.Name = "LblTeljari1"
        Me.LblTeljari1.Size = New System.Drawing.Size(97, 37)
        Me.LblTeljari1.TabIndex = 110
        Me.LblTeljari1.Text = "Telja"
        Me.LblTeljari1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTeljari1.Visible = False
        '
        'lblFyrirsogn
        '
        Me.lblFyrirsogn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFyrirsogn.AutoSize = True
        Me.lblFyrirsogn.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFyrirsogn.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblFyrirsogn.Location = New System.Drawing.Point(200, 31)
        Me.lblFyrirsogn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFyrirsogn.Name = "lblFyrirsogn"
        Me.lblFyrirsogn.Size = New System.Drawing.Size(454, 38)
        Me.lblFyrirsogn.TabIndex = 113
        Me.lblFyrirsogn.Text = "Götur sem vantar í götuskrá"
        Me.lblFyrirsogn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(579, 89)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(114, 37)
        Me.lblGeymalit.TabIndex = 109
        Me.lblGeymalit.Text = "Geyma lit"
        Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGeymalit.Visible = False
        '
        'btnLeita
        '
        Me.btnLeita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeita.Image = CType(resources.GetObject("btnLeita.Image"), System.Drawing.Image)
        Me.btnLeita.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnLeita.Location = New System.Drawing.Point(40, 122)
        Me.btnLeita.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnLeita.Name = "btnLeita"
        Me.btnLeita.Size = New System.Drawing.Size(174, 44)
        Me.btnLeita.TabIndex = 105
        Me.btnLeita.Text = "Hefja leit"
        Me.btnLeita.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLeita.UseVisualStyleBackColor = True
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
        Me.btnExit.Location = New System.Drawing.Point(42, 692)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(174, 44)
        Me.btnExit.TabIndex = 108
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.DarkBlue
        Me.Msg.Location = New System.Drawing.Point(42, 637)
        Me.Msg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(616, 37)
        Me.Msg.TabIndex = 114
        Me.Msg.Text = "Smellið á hnappinn efst til að hefja leit"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'progressBar1
        '
        Me.progressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(42, 613)
        Me.progressBar1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.progressBar1.Maximum = 1000
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(616, 18)
        Me.progressBar1.TabIndex = 115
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wStadgr, Me.wHus, Me.wGata, Me.wRRN1})
        Me.dataGridView.Location = New System.Drawing.Point(42, 174)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(616, 439)
        Me.dataGridView.TabIndex = 111
        Me.dataGridView.TabStop = False
        Me.dataGridView.Visible = False
        '
        'btnExcel1
        '
        Me.btnExcel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel1.Image = CType(resources.GetObject("btnExcel1.Image"), System.Drawing.Image)
        Me.btnExcel1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExcel1.Location = New System.Drawing.Point(321, 692)
        Me.btnExcel1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExcel1.Name = "btnExcel1"
        Me.btnExcel1.Size = New System.Drawing.Size(156, 44)
        Me.btnExcel1.TabIndex = 106
        Me.btnExcel1.Text = "Excel"
        Me.btnExcel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel1.UseVisualStyleBackColor = True
        Me.btnExcel1.Visible = False
        '
        'EruGoturOK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 762)
        Me.Controls.Add(Me.LblTeljaFann)
        Me.Controls.Add(Me.btnClip)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.LblTeljari1)
        Me.Controls.Add(Me.lblFyrirsogn)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.btnLeita)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.dataGridView)
        Me.Controls.Add(Me.btnExcel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MinimumSize = New System.Drawing.Size(744, 778)
        Me.Name = "EruGoturOK"
        Me.Text = "Íbúasýn - Eru götur rétt skráðar "
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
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
