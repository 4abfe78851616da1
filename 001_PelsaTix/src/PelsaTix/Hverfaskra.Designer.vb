Namespace PelsaTix
Partial Class Hverfaskra
  Inherits System.Windows.Forms.Form

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  Private components As System.ComponentModel.IContainer
  Private WithEvents timer1 As Timer
  Private Sub InitializeComponent()
    Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Hverfaskra))
    Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
    Me.components = New System.ComponentModel.Container()
    Me.Msg = New System.Windows.Forms.Label()
    Me.PopupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.toolStripMnuBreyta = New System.Windows.Forms.ToolStripMenuItem()
    Me.toolStripMnuNy = New System.Windows.Forms.ToolStripMenuItem()
    Me.toolStripMnyEyda = New System.Windows.Forms.ToolStripMenuItem()
    Me.dataGridView = New System.Windows.Forms.DataGridView()
    Me.wNumer = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.wLysing = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.tbxNumer = New System.Windows.Forms.TextBox()
    Me.btnAdd = New System.Windows.Forms.Button()
    Me.btnDelete = New System.Windows.Forms.Button()
    Me.label2 = New System.Windows.Forms.Label()
    Me.groupbox1 = New System.Windows.Forms.GroupBox()
    Me.btnChange = New System.Windows.Forms.Button()
    Me.txtwNumer = New System.Windows.Forms.TextBox()
    Me.txtwLysing = New System.Windows.Forms.TextBox()
    Me.label1 = New System.Windows.Forms.Label()
    Me.LblPonr = New System.Windows.Forms.Label()
    Me.btnExit = New System.Windows.Forms.Button()
    Me.label6 = New System.Windows.Forms.Label()
    Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.PopupMenu.SuspendLayout()
    CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.groupbox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Msg
    '
    Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
    Me.Msg.Location = New System.Drawing.Point(15, 407)
    Me.Msg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Msg.Name = "Msg"
    Me.Msg.Size = New System.Drawing.Size(253, 16)
    Me.Msg.TabIndex = 17
    Me.Msg.Text = "Hægri smella á valda línu = Valmynd"
    Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'PopupMenu
    '
    Me.PopupMenu.ImageScalingSize = New System.Drawing.Size(28, 28)
    Me.PopupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMnuBreyta, Me.toolStripMnuNy, Me.toolStripMnyEyda})
    Me.PopupMenu.Name = "MnuPonr"
    Me.PopupMenu.Size = New System.Drawing.Size(144, 70)
    Me.PopupMenu.Text = "Viðhald"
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
    Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wNumer, Me.wLysing, Me.wRRN1})
    Me.dataGridView.ContextMenuStrip = Me.PopupMenu
    Me.dataGridView.Location = New System.Drawing.Point(15, 53)
    Me.dataGridView.Margin = New System.Windows.Forms.Padding(2)
    Me.dataGridView.Name = "dataGridView"
    Me.dataGridView.ReadOnly = True
    Me.dataGridView.RowHeadersVisible = False
    Me.dataGridView.RowHeadersWidth = 72
    Me.dataGridView.RowTemplate.Height = 24
    Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.dataGridView.Size = New System.Drawing.Size(345, 262)
    Me.dataGridView.TabIndex = 13
    Me.toolTip1.SetToolTip(Me.dataGridView, "Hægri smella á myndina til að fá upp valmynd til að stofna, breyta eða eyða ")
    '
    'wNumer
    '
    Me.wNumer.DataPropertyName = "mNumer"
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.wNumer.DefaultCellStyle = DataGridViewCellStyle2
    Me.wNumer.FillWeight = 70.0!
    Me.wNumer.HeaderText = "Númer"
    Me.wNumer.MaxInputLength = 4
    Me.wNumer.MinimumWidth = 9
    Me.wNumer.Name = "wNumer"
    Me.wNumer.ReadOnly = True
    Me.wNumer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.wNumer.Width = 70
    '
    'wLysing
    '
    Me.wLysing.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.wLysing.DataPropertyName = "mLysing"
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.wLysing.DefaultCellStyle = DataGridViewCellStyle3
    Me.wLysing.FillWeight = 250.0!
    Me.wLysing.HeaderText = "Nafn hverfis"
    Me.wLysing.MaxInputLength = 31
    Me.wLysing.MinimumWidth = 9
    Me.wLysing.Name = "wLysing"
    Me.wLysing.ReadOnly = True
    Me.wLysing.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'wRRN1
    '
    Me.wRRN1.DataPropertyName = "mRRN1"
    Me.wRRN1.FillWeight = 70.0!
    Me.wRRN1.HeaderText = "RRN1"
    Me.wRRN1.MinimumWidth = 9
    Me.wRRN1.Name = "wRRN1"
    Me.wRRN1.ReadOnly = True
    Me.wRRN1.Visible = False
    Me.wRRN1.Width = 70
    '
    'tbxNumer
    '
    Me.tbxNumer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbxNumer.Location = New System.Drawing.Point(135, 28)
    Me.tbxNumer.MaxLength = 3
    Me.tbxNumer.Name = "tbxNumer"
    Me.tbxNumer.Size = New System.Drawing.Size(55, 20)
    Me.tbxNumer.TabIndex = 12
    Me.toolTip1.SetToolTip(Me.tbxNumer, "Hér er hægt að slá inn númer hverfis til að staðsetja ")
    '
    'btnAdd
    '
    Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
    Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.btnAdd.Location = New System.Drawing.Point(255, 31)
    Me.btnAdd.Name = "btnAdd"
    Me.btnAdd.Size = New System.Drawing.Size(76, 25)
    Me.btnAdd.TabIndex = 4
    Me.btnAdd.Text = "Stofna"
    Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnAdd.Visible = False
    '
    'btnDelete
    '
    Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
    Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.btnDelete.Location = New System.Drawing.Point(256, 31)
    Me.btnDelete.Name = "btnDelete"
    Me.btnDelete.Size = New System.Drawing.Size(72, 25)
    Me.btnDelete.TabIndex = 6
    Me.btnDelete.Text = "Eyða"
    Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnDelete.Visible = False
    '
    'label2
    '
    Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.label2.AutoSize = True
    Me.label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.label2.ForeColor = System.Drawing.Color.MidnightBlue
    Me.label2.Location = New System.Drawing.Point(267, 16)
    Me.label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.label2.Name = "label2"
    Me.label2.Size = New System.Drawing.Size(111, 22)
    Me.label2.TabIndex = 16
    Me.label2.Text = "Hverfaskrá"
    '
    'groupbox1
    '
    Me.groupbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.groupbox1.Controls.Add(Me.btnAdd)
    Me.groupbox1.Controls.Add(Me.btnDelete)
    Me.groupbox1.Controls.Add(Me.btnChange)
    Me.groupbox1.Controls.Add(Me.txtwNumer)
    Me.groupbox1.Controls.Add(Me.txtwLysing)
    Me.groupbox1.Controls.Add(Me.label1)
    Me.groupbox1.Controls.Add(Me.LblPonr)
    Me.groupbox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.groupbox1.Location = New System.Drawing.Point(15, 321)
    Me.groupbox1.Name = "groupbox1"
    Me.groupbox1.Size = New System.Drawing.Size(345, 63)
    Me.groupbox1.TabIndex = 15
    Me.groupbox1.TabStop = False
    Me.groupbox1.Text = "Ákveðið hverfi"
    Me.groupbox1.Visible = False
    '
    'btnChange
    '
    Me.btnChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnChange.Image = CType(resources.GetObject("btnChange.Image"), System.Drawing.Image)
    Me.btnChange.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.btnChange.Location = New System.Drawing.Point(255, 32)
    Me.btnChange.Name = "btnChange"
    Me.btnChange.Size = New System.Drawing.Size(72, 25)
    Me.btnChange.TabIndex = 5
    Me.btnChange.Text = "&Breyta"
    Me.btnChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnChange.Visible = False
    '
    'txtwNumer
    '
    Me.txtwNumer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtwNumer.Location = New System.Drawing.Point(8, 34)
    Me.txtwNumer.MaxLength = 3
    Me.txtwNumer.Name = "txtwNumer"
    Me.txtwNumer.Size = New System.Drawing.Size(42, 20)
    Me.txtwNumer.TabIndex = 2
    '
    'txtwLysing
    '
    Me.txtwLysing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtwLysing.Location = New System.Drawing.Point(68, 34)
    Me.txtwLysing.MaxLength = 21
    Me.txtwLysing.Name = "txtwLysing"
    Me.txtwLysing.Size = New System.Drawing.Size(164, 20)
    Me.txtwLysing.TabIndex = 3
    '
    'label1
    '
    Me.label1.AutoSize = True
    Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.label1.Location = New System.Drawing.Point(66, 17)
    Me.label1.Name = "label1"
    Me.label1.Size = New System.Drawing.Size(64, 13)
    Me.label1.TabIndex = 15
    Me.label1.Text = "Nafn hverfis"
    Me.label1.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'LblPonr
    '
    Me.LblPonr.AutoSize = True
    Me.LblPonr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblPonr.Location = New System.Drawing.Point(6, 17)
    Me.LblPonr.Name = "LblPonr"
    Me.LblPonr.Size = New System.Drawing.Size(38, 13)
    Me.LblPonr.TabIndex = 8
    Me.LblPonr.Text = "Númer"
    Me.LblPonr.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'btnExit
    '
    Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
    Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.btnExit.Location = New System.Drawing.Point(286, 403)
    Me.btnExit.Name = "btnExit"
    Me.btnExit.Size = New System.Drawing.Size(74, 25)
    Me.btnExit.TabIndex = 14
    Me.btnExit.Text = "&Hætta"
    Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'label6
    '
    Me.label6.AutoSize = True
    Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.label6.Location = New System.Drawing.Point(15, 31)
    Me.label6.Name = "label6"
    Me.label6.Size = New System.Drawing.Size(102, 13)
    Me.label6.TabIndex = 11
    Me.label6.Text = "&Slá inn hverfisnúmer"
    '
    'Hverfaskra
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(389, 435)
    Me.Controls.Add(Me.Msg)
    Me.Controls.Add(Me.dataGridView)
    Me.Controls.Add(Me.tbxNumer)
    Me.Controls.Add(Me.label2)
    Me.Controls.Add(Me.groupbox1)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.label6)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "Hverfaskra"
    Me.Text = "Íbúasýn - Hverfaskrá"
    Me.toolTip1.SetToolTip(Me, "Hægri smella á listann til að stofna, breyta eða eyða ")
    Me.PopupMenu.ResumeLayout(False)
    CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
    Me.groupbox1.ResumeLayout(False)
    Me.groupbox1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  Private WithEvents Msg As Label
  Private WithEvents PopupMenu As ContextMenuStrip
  Private WithEvents toolStripMnuBreyta As ToolStripMenuItem
  Private WithEvents toolStripMnuNy As ToolStripMenuItem
  Private WithEvents toolStripMnyEyda As ToolStripMenuItem
  Private WithEvents dataGridView As DataGridView
  Private WithEvents tbxNumer As TextBox
  Private WithEvents btnAdd As Button
  Private WithEvents btnDelete As Button
  Private WithEvents label2 As Label
  Private WithEvents groupbox1 As GroupBox
  Private WithEvents btnChange As Button
  Private WithEvents txtwNumer As TextBox
  Private WithEvents txtwLysing As TextBox
  Private WithEvents label1 As Label
  Private WithEvents LblPonr As Label
  Private WithEvents btnExit As Button
  Private WithEvents label6 As Label
  Private WithEvents wNumer As DataGridViewTextBoxColumn
  Private WithEvents wLysing As DataGridViewTextBoxColumn
  Private WithEvents wRRN1 As DataGridViewTextBoxColumn
  Private WithEvents toolTip1 As ToolTip
End Class
End Namespace
