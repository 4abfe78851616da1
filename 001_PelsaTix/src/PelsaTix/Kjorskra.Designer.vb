Option Explicit On

Namespace PelsaTix
Partial Public Class Kjorskra
    Inherits System.Windows.Forms.Form

#Region " Designer-Supported Declarations "
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents toolStripMnuBreyta As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents dataGridView As System.Windows.Forms.DataGridView
    Private WithEvents PopupMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents toolStripMnuNy As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMnyEyda As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents btnAdd As System.Windows.Forms.Button
    Private WithEvents tbxNumer As System.Windows.Forms.TextBox
    Private WithEvents btnDelete As System.Windows.Forms.Button
    Private WithEvents groupbox1 As System.Windows.Forms.GroupBox
    Private WithEvents btnChange As System.Windows.Forms.Button
    Private WithEvents txtwNumer As System.Windows.Forms.TextBox
    Private WithEvents txtwLysing As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents LblPonr As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents wNumer As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wLysing As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region

    Private components As System.ComponentModel.IContainer

#Region " Designer-Supported Routine(s) "
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kjorskra))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.components = New System.ComponentModel.Container()
        Me.Msg = New System.Windows.Forms.Label()
        Me.toolStripMnuBreyta = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.dataGridView = New System.Windows.Forms.DataGridView()
        Me.wNumer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wLysing = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PopupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolStripMnuNy = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMnyEyda = New System.Windows.Forms.ToolStripMenuItem()
        Me.label2 = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.tbxNumer = New System.Windows.Forms.TextBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.groupbox1 = New System.Windows.Forms.GroupBox()
        Me.btnChange = New System.Windows.Forms.Button()
        Me.txtwNumer = New System.Windows.Forms.TextBox()
        Me.txtwLysing = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.LblPonr = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu.SuspendLayout()
        Me.groupbox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(19, 402)
        Me.Msg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(256, 20)
        Me.Msg.TabIndex = 31
        Me.Msg.Text = "Hægri smella/Tvísmella á línu = Valmynd"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'toolStripMnuBreyta
        '
        Me.toolStripMnuBreyta.Name = "toolStripMnuBreyta"
        Me.toolStripMnuBreyta.Size = New System.Drawing.Size(143, 22)
        Me.toolStripMnuBreyta.Text = "Breyta færslu"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(289, 400)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(74, 24)
        Me.btnExit.TabIndex = 28
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wNumer, Me.wLysing, Me.wRRN1})
        Me.dataGridView.ContextMenuStrip = Me.PopupMenu
        Me.dataGridView.Location = New System.Drawing.Point(16, 51)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(347, 262)
        Me.dataGridView.TabIndex = 27
        '
        'wNumer
        '
        Me.wNumer.DataPropertyName = "mNumer"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wNumer.DefaultCellStyle = DataGridViewCellStyle5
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wLysing.DefaultCellStyle = DataGridViewCellStyle6
        Me.wLysing.FillWeight = 250.0!
        Me.wLysing.HeaderText = "Nafn kjördeildar"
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
        'PopupMenu
        '
        Me.PopupMenu.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.PopupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMnuBreyta, Me.toolStripMnuNy, Me.toolStripMnyEyda})
        Me.PopupMenu.Name = "MnuPonr"
        Me.PopupMenu.Size = New System.Drawing.Size(144, 70)
        Me.PopupMenu.Text = "Viðhald"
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
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label2.Location = New System.Drawing.Point(272, 13)
        Me.label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(107, 22)
        Me.label2.TabIndex = 30
        Me.label2.Text = "Kjördeildir"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnAdd.Location = New System.Drawing.Point(261, 31)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(74, 24)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Stofna"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.Visible = False
        '
        'tbxNumer
        '
        Me.tbxNumer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxNumer.Location = New System.Drawing.Point(141, 26)
        Me.tbxNumer.MaxLength = 3
        Me.tbxNumer.Name = "tbxNumer"
        Me.tbxNumer.Size = New System.Drawing.Size(55, 20)
        Me.tbxNumer.TabIndex = 26
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnDelete.Location = New System.Drawing.Point(266, 31)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(72, 24)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Eyða"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.Visible = False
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
        Me.groupbox1.Location = New System.Drawing.Point(16, 319)
        Me.groupbox1.Name = "groupbox1"
        Me.groupbox1.Size = New System.Drawing.Size(347, 63)
        Me.groupbox1.TabIndex = 29
        Me.groupbox1.TabStop = False
        Me.groupbox1.Text = "Ákveðið hverfi"
        Me.groupbox1.Visible = False
        '
        'btnChange
        '
        Me.btnChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange.Image = CType(resources.GetObject("btnChange.Image"), System.Drawing.Image)
        Me.btnChange.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnChange.Location = New System.Drawing.Point(261, 31)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(72, 24)
        Me.btnChange.TabIndex = 5
        Me.btnChange.Text = "&Breyta"
        Me.btnChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChange.Visible = False
        '
        'txtwNumer
        '
        Me.txtwNumer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwNumer.Location = New System.Drawing.Point(14, 35)
        Me.txtwNumer.MaxLength = 3
        Me.txtwNumer.Name = "txtwNumer"
        Me.txtwNumer.Size = New System.Drawing.Size(42, 20)
        Me.txtwNumer.TabIndex = 2
        '
        'txtwLysing
        '
        Me.txtwLysing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwLysing.Location = New System.Drawing.Point(74, 35)
        Me.txtwLysing.MaxLength = 21
        Me.txtwLysing.Name = "txtwLysing"
        Me.txtwLysing.Size = New System.Drawing.Size(181, 20)
        Me.txtwLysing.TabIndex = 3
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(72, 18)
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
        Me.LblPonr.Location = New System.Drawing.Point(12, 18)
        Me.LblPonr.Name = "LblPonr"
        Me.LblPonr.Size = New System.Drawing.Size(38, 13)
        Me.LblPonr.TabIndex = 8
        Me.LblPonr.Text = "Númer"
        Me.LblPonr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New System.Drawing.Point(16, 29)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(119, 13)
        Me.label6.TabIndex = 25
        Me.label6.Text = "&Slá inn kjördeildarnúmer"
        '
        'Kjorskra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 435)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.dataGridView)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.tbxNumer)
        Me.Controls.Add(Me.groupbox1)
        Me.Controls.Add(Me.label6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(408, 462)
        Me.Name = "Kjorskra"
        Me.Text = "Íbúasýn - Kjördeildir"
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu.ResumeLayout(False)
        Me.groupbox1.ResumeLayout(False)
        Me.groupbox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region

End Class
End Namespace
