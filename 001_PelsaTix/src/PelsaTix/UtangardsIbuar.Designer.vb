Namespace PelsaTix
Partial Class UtangardsIbuar
   Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

   Private WithEvents timer1 As System.Windows.Forms.Timer
   Private WithEvents wKtal As System.Windows.Forms.DataGridViewTextBoxColumn
   Private WithEvents wNafn As System.Windows.Forms.DataGridViewTextBoxColumn
   Private WithEvents wPonr As System.Windows.Forms.DataGridViewTextBoxColumn
   Private WithEvents wSvsk As System.Windows.Forms.DataGridViewTextBoxColumn
   Private WithEvents wUmbm As System.Windows.Forms.DataGridViewTextBoxColumn
   Private WithEvents wRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn
   Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
   Private WithEvents label2 As System.Windows.Forms.Label
   Private WithEvents btnLeita As System.Windows.Forms.Button
   Private WithEvents label6 As System.Windows.Forms.Label
   Private WithEvents LblTeljari1 As System.Windows.Forms.Label
   Private WithEvents label1 As System.Windows.Forms.Label
   Private WithEvents lblGeymalit As System.Windows.Forms.Label
   Private WithEvents lblFyrirsogn As System.Windows.Forms.Label
   Private WithEvents btnExcel1 As System.Windows.Forms.Button
   Private WithEvents btnClip As System.Windows.Forms.Button
   Private WithEvents btnExit As System.Windows.Forms.Button
   Private WithEvents Msg As System.Windows.Forms.Label
   Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
   Private WithEvents dataGridView As System.Windows.Forms.DataGridView
   Private components As System.ComponentModel.IContainer

   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UtangardsIbuar))
      Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Me.components = New System.ComponentModel.Container()
      Me.label2 = New System.Windows.Forms.Label()
      Me.btnLeita = New System.Windows.Forms.Button()
      Me.label6 = New System.Windows.Forms.Label()
      Me.LblTeljari1 = New System.Windows.Forms.Label()
      Me.label1 = New System.Windows.Forms.Label()
      Me.lblGeymalit = New System.Windows.Forms.Label()
      Me.lblFyrirsogn = New System.Windows.Forms.Label()
      Me.btnExcel1 = New System.Windows.Forms.Button()
      Me.btnClip = New System.Windows.Forms.Button()
      Me.btnExit = New System.Windows.Forms.Button()
      Me.Msg = New System.Windows.Forms.Label()
      Me.progressBar1 = New System.Windows.Forms.ProgressBar()
      Me.dataGridView = New System.Windows.Forms.DataGridView()
      Me.wKtal = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.wNafn = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.wPonr = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.wSvsk = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.wUmbm = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
      Me.timer1 = New System.Windows.Forms.Timer(Me.components)
      CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'label2
      '
      Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.label2.AutoSize = True
      Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.label2.ForeColor = System.Drawing.Color.MidnightBlue
      Me.label2.Location = New System.Drawing.Point(37, 805)
      Me.label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
      Me.label2.Name = "label2"
      Me.label2.Size = New System.Drawing.Size(633, 20)
      Me.label2.TabIndex = 150
      Me.label2.Text = "Munið að ef þið hafið Utangarðsskrá,  þá er hægt að leita ítarlega í henni í Þjóða" & _
    "rsýn"
      '
      'btnLeita
      '
      Me.btnLeita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnLeita.Image = CType(resources.GetObject("btnLeita.Image"), System.Drawing.Image)
      Me.btnLeita.ImageAlign = System.Drawing.ContentAlignment.TopLeft
      Me.btnLeita.Location = New System.Drawing.Point(38, 127)
      Me.btnLeita.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
      Me.btnLeita.Name = "btnLeita"
      Me.btnLeita.Size = New System.Drawing.Size(169, 44)
      Me.btnLeita.TabIndex = 138
      Me.btnLeita.Text = "Leita"
      Me.btnLeita.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.toolTip1.SetToolTip(Me.btnLeita, "Hér er hægt að finna alla í utangarðsskrá sem merktir eru ykkar sveitarfélagi se" & _
              "m skattsveitarfélag")
      Me.btnLeita.UseVisualStyleBackColor = True
      '
      'label6
      '
      Me.label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.label6.AutoSize = True
      Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.label6.Location = New System.Drawing.Point(908, 144)
      Me.label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
      Me.label6.Name = "label6"
      Me.label6.Size = New System.Drawing.Size(67, 25)
      Me.label6.TabIndex = 148
      Me.label6.Text = "Fann:"
      Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.label6.Visible = False
      '
      'LblTeljari1
      '
      Me.LblTeljari1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.LblTeljari1.ForeColor = System.Drawing.Color.MidnightBlue
      Me.LblTeljari1.Location = New System.Drawing.Point(986, 140)
      Me.LblTeljari1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.LblTeljari1.Name = "LblTeljari1"
      Me.LblTeljari1.Size = New System.Drawing.Size(112, 37)
      Me.LblTeljari1.TabIndex = 147
      Me.LblTeljari1.Text = "Telja"
      Me.LblTeljari1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.LblTeljari1.Visible = False
      '
      'label1
      '
      Me.label1.AutoSize = True
      Me.label1.Location = New System.Drawing.Point(37, 85)
      Me.label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
      Me.label1.Name = "label1"
      Me.label1.Size = New System.Drawing.Size(689, 25)
      Me.label1.TabIndex = 146
      Me.label1.Text = "Hér er hægt að birta þær færslur  úr Utangarðsskrá sem tilheyra sveitarfélaginu."
      '
      'lblGeymalit
      '
      Me.lblGeymalit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
      Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
      Me.lblGeymalit.Location = New System.Drawing.Point(1036, 78)
      Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.lblGeymalit.Name = "lblGeymalit"
      Me.lblGeymalit.Size = New System.Drawing.Size(99, 37)
      Me.lblGeymalit.TabIndex = 139
      Me.lblGeymalit.Text = "Geyma lit"
      Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.lblGeymalit.Visible = False
      '
      'lblFyrirsogn
      '
      Me.lblFyrirsogn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.lblFyrirsogn.AutoSize = True
      Me.lblFyrirsogn.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblFyrirsogn.ForeColor = System.Drawing.Color.DarkBlue
      Me.lblFyrirsogn.Location = New System.Drawing.Point(548, 17)
      Me.lblFyrirsogn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.lblFyrirsogn.Name = "lblFyrirsogn"
      Me.lblFyrirsogn.Size = New System.Drawing.Size(483, 38)
      Me.lblFyrirsogn.TabIndex = 143
      Me.lblFyrirsogn.Text = "Utangarðsaðilar í sveitarfélagi"
      Me.lblFyrirsogn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'btnExcel1
      '
      Me.btnExcel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnExcel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnExcel1.Image = CType(resources.GetObject("btnExcel1.Image"), System.Drawing.Image)
      Me.btnExcel1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
      Me.btnExcel1.Location = New System.Drawing.Point(724, 748)
      Me.btnExcel1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
      Me.btnExcel1.Name = "btnExcel1"
      Me.btnExcel1.Size = New System.Drawing.Size(154, 44)
      Me.btnExcel1.TabIndex = 140
      Me.btnExcel1.Text = "Excel"
      Me.btnExcel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.btnExcel1.UseVisualStyleBackColor = True
      Me.btnExcel1.Visible = False
      '
      'btnClip
      '
      Me.btnClip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnClip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnClip.Image = CType(resources.GetObject("btnClip.Image"), System.Drawing.Image)
      Me.btnClip.ImageAlign = System.Drawing.ContentAlignment.TopLeft
      Me.btnClip.Location = New System.Drawing.Point(918, 748)
      Me.btnClip.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
      Me.btnClip.Name = "btnClip"
      Me.btnClip.Size = New System.Drawing.Size(180, 42)
      Me.btnClip.TabIndex = 149
      Me.btnClip.Text = "Afrita"
      Me.btnClip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.btnClip.UseVisualStyleBackColor = True
      '
      'btnExit
      '
      Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
      Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
      Me.btnExit.Location = New System.Drawing.Point(37, 746)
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
      Me.Msg.Location = New System.Drawing.Point(37, 700)
      Me.Msg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.Msg.Name = "Msg"
      Me.Msg.Size = New System.Drawing.Size(1062, 37)
      Me.Msg.TabIndex = 144
      Me.Msg.Text = "Smellið á hnappinn til að leita eftir utangarðsfærslum"
      Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'progressBar1
      '
      Me.progressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.progressBar1.Location = New System.Drawing.Point(37, 674)
      Me.progressBar1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
      Me.progressBar1.Maximum = 1000
      Me.progressBar1.Name = "progressBar1"
      Me.progressBar1.Size = New System.Drawing.Size(1065, 20)
      Me.progressBar1.TabIndex = 145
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
      DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
      Me.dataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
      Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wKtal, Me.wNafn, Me.wPonr, Me.wSvsk, Me.wUmbm, Me.wRRN1})
      Me.dataGridView.Location = New System.Drawing.Point(37, 181)
      Me.dataGridView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
      Me.dataGridView.Name = "dataGridView"
      Me.dataGridView.ReadOnly = True
      Me.dataGridView.RowHeadersVisible = False
      Me.dataGridView.RowHeadersWidth = 72
      Me.dataGridView.RowTemplate.Height = 24
      Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
      Me.dataGridView.Size = New System.Drawing.Size(1062, 493)
      Me.dataGridView.TabIndex = 142
      Me.toolTip1.SetToolTip(Me.dataGridView, "Hægt er að velja allar færslur til afritunar með því að slá samtímis á CTRL og A")
      '
      'wKtal
      '
      Me.wKtal.DataPropertyName = "mKtal"
      Me.wKtal.FillWeight = 85.0!
      Me.wKtal.HeaderText = "Kennitala"
      Me.wKtal.MaxInputLength = 11
      Me.wKtal.MinimumWidth = 9
      Me.wKtal.Name = "wKtal"
      Me.wKtal.ReadOnly = True
      Me.wKtal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
      Me.wKtal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
      Me.wKtal.Width = 85
      '
      'wNafn
      '
      Me.wNafn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
      Me.wNafn.DataPropertyName = "mNafn"
      Me.wNafn.FillWeight = 150.0!
      Me.wNafn.HeaderText = "Nafn"
      Me.wNafn.MaxInputLength = 31
      Me.wNafn.MinimumWidth = 9
      Me.wNafn.Name = "wNafn"
      Me.wNafn.ReadOnly = True
      Me.wNafn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      '
      'wPonr
      '
      Me.wPonr.DataPropertyName = "mPonr"
      Me.wPonr.FillWeight = 80.0!
      Me.wPonr.HeaderText = "Póstnúmer"
      Me.wPonr.MaxInputLength = 3
      Me.wPonr.MinimumWidth = 9
      Me.wPonr.Name = "wPonr"
      Me.wPonr.ReadOnly = True
      Me.wPonr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
      Me.wPonr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      Me.wPonr.Width = 80
      '
      'wSvsk
      '
      Me.wSvsk.DataPropertyName = "mSvsk"
      Me.wSvsk.FillWeight = 80.0!
      Me.wSvsk.HeaderText = "Skattsv.félag"
      Me.wSvsk.MaxInputLength = 4
      Me.wSvsk.MinimumWidth = 9
      Me.wSvsk.Name = "wSvsk"
      Me.wSvsk.ReadOnly = True
      Me.wSvsk.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
      Me.wSvsk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      Me.wSvsk.Width = 80
      '
      'wUmbm
      '
      Me.wUmbm.DataPropertyName = "mUmbm"
      Me.wUmbm.HeaderText = "Umboðsaðili"
      Me.wUmbm.MaxInputLength = 11
      Me.wUmbm.MinimumWidth = 9
      Me.wUmbm.Name = "wUmbm"
      Me.wUmbm.ReadOnly = True
      Me.wUmbm.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
      Me.wUmbm.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      Me.wUmbm.Width = 175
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
      'UtangardsIbuar
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(1168, 844)
      Me.Controls.Add(Me.label2)
      Me.Controls.Add(Me.btnLeita)
      Me.Controls.Add(Me.label6)
      Me.Controls.Add(Me.LblTeljari1)
      Me.Controls.Add(Me.label1)
      Me.Controls.Add(Me.lblGeymalit)
      Me.Controls.Add(Me.lblFyrirsogn)
      Me.Controls.Add(Me.btnExcel1)
      Me.Controls.Add(Me.btnClip)
      Me.Controls.Add(Me.btnExit)
      Me.Controls.Add(Me.Msg)
      Me.Controls.Add(Me.progressBar1)
      Me.Controls.Add(Me.dataGridView)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
      Me.MinimumSize = New System.Drawing.Size(1177, 860)
      Me.Name = "UtangardsIbuar"
      Me.Text = "Íbúasýn - Utangarðsaðilar í sveitarfélagi"
      CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
#End Region

End Class
End Namespace
