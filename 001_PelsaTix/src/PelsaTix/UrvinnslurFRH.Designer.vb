Namespace PelsaTix
Partial Class UrvinnslurFRH
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UrvinnslurFRH))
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
        Me.components = New System.ComponentModel.Container()
        Me.yu2ktal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnClip = New System.Windows.Forms.Button()
        Me.yu2fjol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yu2nafn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yu2fart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yu2fjolsk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yu2heim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yu2kyn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yu2gata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yu2ibud = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yu2stgr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yu2hverfi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridView = New System.Windows.Forms.DataGridView()
        Me.yu2adg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblFyrirsogn = New System.Windows.Forms.Label()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.Msg = New System.Windows.Forms.Label()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnExcel1 = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.LblAdgerd = New System.Windows.Forms.Label()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'yu2ktal
        '
        Me.yu2ktal.DataPropertyName = "xu2ktal"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.yu2ktal.DefaultCellStyle = DataGridViewCellStyle1
        Me.yu2ktal.FillWeight = 80.0!
        Me.yu2ktal.HeaderText = "Kennitala"
        Me.yu2ktal.MinimumWidth = 9
        Me.yu2ktal.Name = "yu2ktal"
        Me.yu2ktal.ReadOnly = True
        Me.yu2ktal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2ktal.Width = 80
        '
        'btnClip
        '
        Me.btnClip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClip.Image = CType(resources.GetObject("btnClip.Image"), System.Drawing.Image)
        Me.btnClip.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnClip.Location = New System.Drawing.Point(891, 768)
        Me.btnClip.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnClip.Name = "btnClip"
        Me.btnClip.Size = New System.Drawing.Size(160, 42)
        Me.btnClip.TabIndex = 191
        Me.btnClip.Text = "Afrita"
        Me.btnClip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClip.UseVisualStyleBackColor = True
        Me.btnClip.Visible = False
        '
        'yu2fjol
        '
        Me.yu2fjol.DataPropertyName = "xu2fjol"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.yu2fjol.DefaultCellStyle = DataGridViewCellStyle2
        Me.yu2fjol.FillWeight = 60.0!
        Me.yu2fjol.HeaderText = "Fjöldi"
        Me.yu2fjol.MaxInputLength = 5
        Me.yu2fjol.MinimumWidth = 9
        Me.yu2fjol.Name = "yu2fjol"
        Me.yu2fjol.ReadOnly = True
        Me.yu2fjol.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2fjol.Width = 60
        '
        'yu2nafn
        '
        Me.yu2nafn.DataPropertyName = "xu2nafn"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.yu2nafn.DefaultCellStyle = DataGridViewCellStyle3
        Me.yu2nafn.HeaderText = "Nafn"
        Me.yu2nafn.MaxInputLength = 31
        Me.yu2nafn.MinimumWidth = 9
        Me.yu2nafn.Name = "yu2nafn"
        Me.yu2nafn.ReadOnly = True
        Me.yu2nafn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2nafn.Width = 125
        '
        'yu2fart
        '
        Me.yu2fart.DataPropertyName = "xu2fart"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.yu2fart.DefaultCellStyle = DataGridViewCellStyle4
        Me.yu2fart.FillWeight = 60.0!
        Me.yu2fart.HeaderText = "F.ár"
        Me.yu2fart.MaxInputLength = 4
        Me.yu2fart.MinimumWidth = 9
        Me.yu2fart.Name = "yu2fart"
        Me.yu2fart.ReadOnly = True
        Me.yu2fart.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2fart.Width = 60
        '
        'yu2fjolsk
        '
        Me.yu2fjolsk.DataPropertyName = "xu2fjolsk"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.yu2fjolsk.DefaultCellStyle = DataGridViewCellStyle5
        Me.yu2fjolsk.HeaderText = "Fjölsk.nr."
        Me.yu2fjolsk.MaxInputLength = 10
        Me.yu2fjolsk.MinimumWidth = 9
        Me.yu2fjolsk.Name = "yu2fjolsk"
        Me.yu2fjolsk.ReadOnly = True
        Me.yu2fjolsk.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2fjolsk.Width = 175
        '
        'yu2heim
        '
        Me.yu2heim.DataPropertyName = "xu2heim"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.yu2heim.DefaultCellStyle = DataGridViewCellStyle6
        Me.yu2heim.HeaderText = "Heimili"
        Me.yu2heim.MaxInputLength = 21
        Me.yu2heim.MinimumWidth = 9
        Me.yu2heim.Name = "yu2heim"
        Me.yu2heim.ReadOnly = True
        Me.yu2heim.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2heim.Width = 120
        '
        'yu2kyn
        '
        Me.yu2kyn.DataPropertyName = "xu2kyn"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.yu2kyn.DefaultCellStyle = DataGridViewCellStyle7
        Me.yu2kyn.FillWeight = 50.0!
        Me.yu2kyn.HeaderText = "Kyn"
        Me.yu2kyn.MaxInputLength = 1
        Me.yu2kyn.MinimumWidth = 9
        Me.yu2kyn.Name = "yu2kyn"
        Me.yu2kyn.ReadOnly = True
        Me.yu2kyn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2kyn.Width = 50
        '
        'yu2gata
        '
        Me.yu2gata.DataPropertyName = "xu2gata"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.yu2gata.DefaultCellStyle = DataGridViewCellStyle8
        Me.yu2gata.HeaderText = "Gata"
        Me.yu2gata.MaxInputLength = 31
        Me.yu2gata.MinimumWidth = 9
        Me.yu2gata.Name = "yu2gata"
        Me.yu2gata.ReadOnly = True
        Me.yu2gata.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2gata.Width = 175
        '
        'yu2ibud
        '
        Me.yu2ibud.DataPropertyName = "xu2ibud"
        Me.yu2ibud.FillWeight = 80.0!
        Me.yu2ibud.HeaderText = "Íbúðanr."
        Me.yu2ibud.MaxInputLength = 7
        Me.yu2ibud.MinimumWidth = 9
        Me.yu2ibud.Name = "yu2ibud"
        Me.yu2ibud.ReadOnly = True
        Me.yu2ibud.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2ibud.Width = 80
        '
        'yu2stgr
        '
        Me.yu2stgr.DataPropertyName = "xu2stgr"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.yu2stgr.DefaultCellStyle = DataGridViewCellStyle9
        Me.yu2stgr.FillWeight = 80.0!
        Me.yu2stgr.HeaderText = "Staðgr"
        Me.yu2stgr.MaxInputLength = 4
        Me.yu2stgr.MinimumWidth = 9
        Me.yu2stgr.Name = "yu2stgr"
        Me.yu2stgr.ReadOnly = True
        Me.yu2stgr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2stgr.Width = 80
        '
        'yu2hverfi
        '
        Me.yu2hverfi.DataPropertyName = "xu2hverfi"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.yu2hverfi.DefaultCellStyle = DataGridViewCellStyle10
        Me.yu2hverfi.FillWeight = 150.0!
        Me.yu2hverfi.HeaderText = "Hverfi"
        Me.yu2hverfi.MaxInputLength = 31
        Me.yu2hverfi.MinimumWidth = 50
        Me.yu2hverfi.Name = "yu2hverfi"
        Me.yu2hverfi.ReadOnly = True
        Me.yu2hverfi.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2hverfi.Width = 150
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.yu2adg, Me.yu2hverfi, Me.yu2stgr, Me.yu2gata, Me.yu2fart, Me.yu2fjol, Me.yu2ktal, Me.yu2nafn, Me.yu2heim, Me.yu2ibud, Me.yu2kyn, Me.yu2fjolsk, Me.yRRN1})
        Me.dataGridView.Location = New System.Drawing.Point(29, 100)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(1282, 576)
        Me.dataGridView.TabIndex = 197
        '
        'yu2adg
        '
        Me.yu2adg.DataPropertyName = "xu2adg"
        Me.yu2adg.FillWeight = 85.0!
        Me.yu2adg.HeaderText = "Aðgerð"
        Me.yu2adg.MaxInputLength = 3
        Me.yu2adg.MinimumWidth = 9
        Me.yu2adg.Name = "yu2adg"
        Me.yu2adg.ReadOnly = True
        Me.yu2adg.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.yu2adg.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.yu2adg.Width = 85
        '
        'yRRN1
        '
        Me.yRRN1.DataPropertyName = "xRRN1"
        Me.yRRN1.FillWeight = 50.0!
        Me.yRRN1.HeaderText = "RRN1"
        Me.yRRN1.MaxInputLength = 7
        Me.yRRN1.MinimumWidth = 9
        Me.yRRN1.Name = "yRRN1"
        Me.yRRN1.ReadOnly = True
        Me.yRRN1.Visible = False
        Me.yRRN1.Width = 50
        '
        'lblFyrirsogn
        '
        Me.lblFyrirsogn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFyrirsogn.AutoSize = True
        Me.lblFyrirsogn.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFyrirsogn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFyrirsogn.Location = New System.Drawing.Point(992, 26)
        Me.lblFyrirsogn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFyrirsogn.Name = "lblFyrirsogn"
        Me.lblFyrirsogn.Size = New System.Drawing.Size(331, 38)
        Me.lblFyrirsogn.TabIndex = 196
        Me.lblFyrirsogn.Text = "Úrvinnslur - Útlistun"
        Me.lblFyrirsogn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(862, 26)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(123, 37)
        Me.lblGeymalit.TabIndex = 195
        Me.lblGeymalit.Text = "Geyma lit"
        Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGeymalit.Visible = False
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(29, 709)
        Me.Msg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(1282, 37)
        Me.Msg.TabIndex = 193
        Me.Msg.Text = "Sláið inn í leitarsvæði, flytjið í Excel  eða smellið á hnapp fyrir heildaruppfærslu"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'progressBar1
        '
        Me.progressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(29, 685)
        Me.progressBar1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.progressBar1.Maximum = 1000
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(1282, 18)
        Me.progressBar1.TabIndex = 194
        Me.progressBar1.Visible = False
        '
        'btnExcel1
        '
        Me.btnExcel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel1.Image = CType(resources.GetObject("btnExcel1.Image"), System.Drawing.Image)
        Me.btnExcel1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExcel1.Location = New System.Drawing.Point(1084, 766)
        Me.btnExcel1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExcel1.Name = "btnExcel1"
        Me.btnExcel1.Size = New System.Drawing.Size(227, 44)
        Me.btnExcel1.TabIndex = 192
        Me.btnExcel1.Text = "Skrifa í Excel"
        Me.btnExcel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel1.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(29, 766)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(174, 44)
        Me.btnExit.TabIndex = 190
        Me.btnExit.Text = "Til baka"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblAdgerd
        '
        Me.LblAdgerd.AutoSize = True
        Me.LblAdgerd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAdgerd.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblAdgerd.Location = New System.Drawing.Point(40, 30)
        Me.LblAdgerd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblAdgerd.Name = "LblAdgerd"
        Me.LblAdgerd.Size = New System.Drawing.Size(92, 32)
        Me.LblAdgerd.TabIndex = 198
        Me.LblAdgerd.Text = "label1"
        '
        'UrvinnslurFRH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1377, 836)
        Me.Controls.Add(Me.LblAdgerd)
        Me.Controls.Add(Me.btnClip)
        Me.Controls.Add(Me.dataGridView)
        Me.Controls.Add(Me.lblFyrirsogn)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.btnExcel1)
        Me.Controls.Add(Me.btnExit)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MinimumSize = New System.Drawing.Size(1386, 852)
        Me.Name = "UrvinnslurFRH"
        Me.Text = "Íbúasýn - Úrvinnsla útlistunar"
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents LblAdgerd As System.Windows.Forms.Label
    Private WithEvents yu2ktal As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents btnClip As System.Windows.Forms.Button
    Private WithEvents yu2fjol As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents yu2nafn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents yu2fart As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents yu2fjolsk As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents yu2heim As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents yu2kyn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents yu2gata As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents yu2ibud As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents yu2stgr As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents yu2hverfi As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents dataGridView As System.Windows.Forms.DataGridView
    Private WithEvents yu2adg As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents yRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents lblFyrirsogn As System.Windows.Forms.Label
    Private WithEvents lblGeymalit As System.Windows.Forms.Label
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents btnExcel1 As System.Windows.Forms.Button
    Private WithEvents btnExit As System.Windows.Forms.Button

End Class
End Namespace
