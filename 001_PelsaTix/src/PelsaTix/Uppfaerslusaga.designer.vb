Namespace PelsaTix
Partial Class Uppfaerslusaga
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Uppfaerslusaga))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.components = New System.ComponentModel.Container()
        Me.btnLeita = New System.Windows.Forms.Button()
        Me.label2 = New System.Windows.Forms.Label()
        Me.btnClip = New System.Windows.Forms.Button()
        Me.label6 = New System.Windows.Forms.Label()
        Me.LblTeljari1 = New System.Windows.Forms.Label()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.btnExcel1 = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Msg = New System.Windows.Forms.Label()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboArtal = New System.Windows.Forms.ComboBox()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.dataGridView = New System.Windows.Forms.DataGridView()
        Me.wDags = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wKlukkan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wFjoldi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.groupBox1.SuspendLayout()
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLeita
        '
        Me.btnLeita.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLeita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeita.ForeColor = System.Drawing.Color.Black
        Me.btnLeita.Image = CType(resources.GetObject("btnLeita.Image"), System.Drawing.Image)
        Me.btnLeita.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnLeita.Location = New System.Drawing.Point(233, 37)
        Me.btnLeita.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnLeita.Name = "btnLeita"
        Me.btnLeita.Size = New System.Drawing.Size(145, 44)
        Me.btnLeita.TabIndex = 2
        Me.btnLeita.Text = "Leita"
        Me.btnLeita.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLeita.UseVisualStyleBackColor = True
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label2.Location = New System.Drawing.Point(288, 17)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(254, 38)
        Me.label2.TabIndex = 164
        Me.label2.Text = "Uppfærslusaga"
        '
        'btnClip
        '
        Me.btnClip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClip.Image = CType(resources.GetObject("btnClip.Image"), System.Drawing.Image)
        Me.btnClip.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnClip.Location = New System.Drawing.Point(368, 689)
        Me.btnClip.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnClip.Name = "btnClip"
        Me.btnClip.Size = New System.Drawing.Size(145, 42)
        Me.btnClip.TabIndex = 163
        Me.btnClip.Text = "Afrita"
        Me.btnClip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClip.UseVisualStyleBackColor = True
        Me.btnClip.Visible = False
        '
        'label6
        '
        Me.label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label6.AutoSize = True
        Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label6.Location = New System.Drawing.Point(378, 183)
        Me.label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(56, 25)
        Me.label6.TabIndex = 162
        Me.label6.Text = "Finn:"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label6.Visible = False
        '
        'LblTeljari1
        '
        Me.LblTeljari1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTeljari1.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblTeljari1.Location = New System.Drawing.Point(429, 175)
        Me.LblTeljari1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTeljari1.Name = "LblTeljari1"
        Me.LblTeljari1.Size = New System.Drawing.Size(84, 37)
        Me.LblTeljari1.TabIndex = 161
        Me.LblTeljari1.Text = "Telja"
        Me.LblTeljari1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTeljari1.Visible = False
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(442, 76)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(97, 37)
        Me.lblGeymalit.TabIndex = 154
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
        Me.btnExcel1.Location = New System.Drawing.Point(374, 742)
        Me.btnExcel1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExcel1.Name = "btnExcel1"
        Me.btnExcel1.Size = New System.Drawing.Size(139, 44)
        Me.btnExcel1.TabIndex = 155
        Me.btnExcel1.Text = "Excel"
        Me.btnExcel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel1.UseVisualStyleBackColor = True
        Me.btnExcel1.Visible = False
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(22, 742)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(154, 44)
        Me.btnExit.TabIndex = 156
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(22, 646)
        Me.Msg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(491, 37)
        Me.Msg.TabIndex = 158
        Me.Msg.Text = "Veljið það ártal sem leita á eftir og smellið á hnappinn"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.cboArtal)
        Me.groupBox1.Controls.Add(Me.btnLeita)
        Me.groupBox1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.groupBox1.Location = New System.Drawing.Point(22, 72)
        Me.groupBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupBox1.Size = New System.Drawing.Size(411, 102)
        Me.groupBox1.TabIndex = 160
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Veldu ártal sem leita á eftir"
        '
        'cboArtal
        '
        Me.cboArtal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboArtal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArtal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArtal.FormattingEnabled = True
        Me.cboArtal.Location = New System.Drawing.Point(15, 42)
        Me.cboArtal.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboArtal.Name = "cboArtal"
        Me.cboArtal.Size = New System.Drawing.Size(151, 32)
        Me.cboArtal.TabIndex = 9
        '
        'progressBar1
        '
        Me.progressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(22, 622)
        Me.progressBar1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.progressBar1.Maximum = 1000
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(491, 18)
        Me.progressBar1.TabIndex = 159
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
        Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wDags, Me.wKlukkan, Me.wFjoldi, Me.wRRN1})
        Me.dataGridView.Location = New System.Drawing.Point(22, 212)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(491, 404)
        Me.dataGridView.TabIndex = 157
        '
        'wDags
        '
        Me.wDags.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.wDags.DataPropertyName = "MDags"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wDags.DefaultCellStyle = DataGridViewCellStyle2
        Me.wDags.FillWeight = 120.0!
        Me.wDags.HeaderText = "Dagsetning keyrslu"
        Me.wDags.MaxInputLength = 10
        Me.wDags.MinimumWidth = 9
        Me.wDags.Name = "wDags"
        Me.wDags.ReadOnly = True
        Me.wDags.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wDags.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'wKlukkan
        '
        Me.wKlukkan.DataPropertyName = "mKlukka"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wKlukkan.DefaultCellStyle = DataGridViewCellStyle3
        Me.wKlukkan.FillWeight = 80.0!
        Me.wKlukkan.HeaderText = "Klukkan"
        Me.wKlukkan.MaxInputLength = 6
        Me.wKlukkan.MinimumWidth = 9
        Me.wKlukkan.Name = "wKlukkan"
        Me.wKlukkan.ReadOnly = True
        Me.wKlukkan.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wKlukkan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wKlukkan.Width = 80
        '
        'wFjoldi
        '
        Me.wFjoldi.DataPropertyName = "mFjoldi"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.wFjoldi.DefaultCellStyle = DataGridViewCellStyle4
        Me.wFjoldi.FillWeight = 80.0!
        Me.wFjoldi.HeaderText = "Fjöldi íbúa"
        Me.wFjoldi.MaxInputLength = 6
        Me.wFjoldi.MinimumWidth = 9
        Me.wFjoldi.Name = "wFjoldi"
        Me.wFjoldi.ReadOnly = True
        Me.wFjoldi.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wFjoldi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wFjoldi.Width = 80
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
        'Uppfaerslusaga
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 818)
        Me.Controls.Add(Me.dataGridView)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.btnClip)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.LblTeljari1)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.btnExcel1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.progressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MinimumSize = New System.Drawing.Size(594, 834)
        Me.Name = "Uppfaerslusaga"
        Me.Text = "Íbúasýn - Uppfærslusaga"
        Me.groupBox1.ResumeLayout(False)
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Private WithEvents timer1 As Global.System.Windows.Forms.Timer

    Private WithEvents components As Global.System.ComponentModel.IContainer

    Private WithEvents wDags As Global.System.Windows.Forms.DataGridViewTextBoxColumn

    Private WithEvents wKlukkan As Global.System.Windows.Forms.DataGridViewTextBoxColumn

    Private WithEvents wFjoldi As Global.System.Windows.Forms.DataGridViewTextBoxColumn

    Private WithEvents wRRN1 As Global.System.Windows.Forms.DataGridViewTextBoxColumn

    Private WithEvents btnLeita As Global.System.Windows.Forms.Button

    Private WithEvents label2 As Global.System.Windows.Forms.Label

    Private WithEvents btnClip As Global.System.Windows.Forms.Button

    Private WithEvents label6 As Global.System.Windows.Forms.Label

    Private WithEvents LblTeljari1 As Global.System.Windows.Forms.Label

    Private WithEvents lblGeymalit As Global.System.Windows.Forms.Label

    Private WithEvents btnExcel1 As Global.System.Windows.Forms.Button

    Private WithEvents btnExit As Global.System.Windows.Forms.Button

    Private WithEvents Msg As Global.System.Windows.Forms.Label

    Private WithEvents groupBox1 As Global.System.Windows.Forms.GroupBox

    Private WithEvents cboArtal As Global.System.Windows.Forms.ComboBox

    Private WithEvents progressBar1 As Global.System.Windows.Forms.ProgressBar

    Private WithEvents dataGridView As Global.System.Windows.Forms.DataGridView
End Class
End Namespace
