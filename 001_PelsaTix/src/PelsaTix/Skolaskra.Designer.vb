Namespace PelsaTix
Partial Class Skolaskra
    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents timer1 As System.Windows.Forms.Timer
    Friend WithEvents wNumer As DataGridViewTextBoxColumn
    Friend WithEvents wLysing As DataGridViewTextBoxColumn
    Friend WithEvents wRRN1 As DataGridViewTextBoxColumn
    Friend WithEvents Msg As Label
    Friend WithEvents toolStripMnuBreyta As ToolStripMenuItem
    Friend WithEvents btnExit As Button
    Friend WithEvents dataGridView As DataGridView
    Friend WithEvents PopupMenu As ContextMenuStrip
    Friend WithEvents toolStripMnuNy As ToolStripMenuItem
    Friend WithEvents toolStripMnyEyda As ToolStripMenuItem
    Friend WithEvents label2 As Label
    Friend WithEvents btnAdd As Button
    Friend WithEvents tbxNumer As TextBox
    Friend WithEvents btnDelete As Button
    Friend WithEvents groupbox1 As GroupBox
    Friend WithEvents btnChange As Button
    Friend WithEvents txtwNumer As TextBox
    Friend WithEvents txtwLysing As TextBox
    Friend WithEvents label1 As Label
    Friend WithEvents LblPonr As Label
    Friend WithEvents label6 As Label

#Region "Generated - don't touch"
    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Skolaskra))
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Me.components = New ComponentModel.Container()
        Me.Msg = New Label()
        Me.toolStripMnuBreyta = New ToolStripMenuItem()
        Me.btnExit = New Button()
        Me.dataGridView = New DataGridView()
        Me.wNumer = New DataGridViewTextBoxColumn()
        Me.wLysing = New DataGridViewTextBoxColumn()
        Me.wRRN1 = New DataGridViewTextBoxColumn()
        Me.PopupMenu = New ContextMenuStrip(Me.components)
        Me.toolStripMnuNy = New ToolStripMenuItem()
        Me.toolStripMnyEyda = New ToolStripMenuItem()
        Me.label2 = New Label()
        Me.btnAdd = New Button()
        Me.tbxNumer = New TextBox()
        Me.btnDelete = New Button()
        Me.groupbox1 = New GroupBox()
        Me.btnChange = New Button()
        Me.txtwNumer = New TextBox()
        Me.txtwLysing = New TextBox()
        Me.label1 = New Label()
        Me.LblPonr = New Label()
        Me.label6 = New Label()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        DirectCast(Me.dataGridView, ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu.SuspendLayout()
        Me.groupbox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((AnchorStyles.Bottom Or AnchorStyles.Left) Or AnchorStyles.Right), AnchorStyles)
        Me.Msg.BorderStyle = BorderStyle.Fixed3D
        Me.Msg.ForeColor = Color.MidnightBlue
        Me.Msg.Location = New Point(42, 757)
        Me.Msg.Margin = New Padding(4, 0, 4, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New Size(480, 37)
        Me.Msg.TabIndex = 31
        Me.Msg.Text = "Hægri smella á valda línu = Valmynd"
        Me.Msg.TextAlign = ContentAlignment.MiddleLeft
        '
        'toolStripMnuBreyta
        '
        Me.toolStripMnuBreyta.Name = "toolStripMnuBreyta"
        Me.toolStripMnuBreyta.Size = New Size(207, 36)
        Me.toolStripMnuBreyta.Text = "Breyta færslu"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        Me.btnExit.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), Image)
        Me.btnExit.ImageAlign = ContentAlignment.TopLeft
        Me.btnExit.Location = New Point(532, 757)
        Me.btnExit.Margin = New Padding(6, 6, 6, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New Size(136, 44)
        Me.btnExit.TabIndex = 28
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = ContentAlignment.MiddleRight
        '
        'dataGridView
        '
        Me.dataGridView.AllowUserToAddRows = False
        Me.dataGridView.AllowUserToDeleteRows = False
        Me.dataGridView.AllowUserToResizeColumns = False
        Me.dataGridView.AllowUserToResizeRows = False
        Me.dataGridView.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) Or AnchorStyles.Right), AnchorStyles)
        Me.dataGridView.BackgroundColor = SystemColors.ButtonFace
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = SystemColors.Control
        DataGridViewCellStyle1.Font = New Font("Microsoft Sans Serif", 8.142858!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = DataGridViewTriState.[True]
        Me.dataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dataGridView.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView.Columns.AddRange(New DataGridViewColumn() {Me.wNumer, Me.wLysing, Me.wRRN1})
        Me.dataGridView.ContextMenuStrip = Me.PopupMenu
        Me.dataGridView.Location = New Point(42, 103)
        Me.dataGridView.Margin = New Padding(4, 4, 4, 4)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New Size(625, 484)
        Me.dataGridView.TabIndex = 27
        '
        'wNumer
        '
        Me.wNumer.DataPropertyName = "mNumer"
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.wNumer.DefaultCellStyle = DataGridViewCellStyle2
        Me.wNumer.FillWeight = 70.0!
        Me.wNumer.HeaderText = "Númer"
        Me.wNumer.MaxInputLength = 4
        Me.wNumer.MinimumWidth = 9
        Me.wNumer.Name = "wNumer"
        Me.wNumer.ReadOnly = True
        Me.wNumer.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.wNumer.Width = 70
        '
        'wLysing
        '
        Me.wLysing.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.wLysing.DataPropertyName = "mLysing"
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.wLysing.DefaultCellStyle = DataGridViewCellStyle3
        Me.wLysing.FillWeight = 250.0!
        Me.wLysing.HeaderText = "Nafn hverfis"
        Me.wLysing.MaxInputLength = 31
        Me.wLysing.MinimumWidth = 9
        Me.wLysing.Name = "wLysing"
        Me.wLysing.ReadOnly = True
        Me.wLysing.SortMode = DataGridViewColumnSortMode.NotSortable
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
        Me.PopupMenu.ImageScalingSize = New Size(28, 28)
        Me.PopupMenu.Items.AddRange(New ToolStripItem() {Me.toolStripMnuBreyta, Me.toolStripMnuNy, Me.toolStripMnyEyda})
        Me.PopupMenu.Name = "MnuPonr"
        Me.PopupMenu.Size = New Size(208, 112)
        Me.PopupMenu.Text = "Viðhald"
        '
        'toolStripMnuNy
        '
        Me.toolStripMnuNy.Name = "toolStripMnuNy"
        Me.toolStripMnuNy.Size = New Size(207, 36)
        Me.toolStripMnuNy.Text = "Ný færsla"
        '
        'toolStripMnyEyda
        '
        Me.toolStripMnyEyda.Name = "toolStripMnyEyda"
        Me.toolStripMnyEyda.Size = New Size(207, 36)
        Me.toolStripMnyEyda.Text = "Eyða færslu"
        '
        'label2
        '
        Me.label2.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Font = New Font("Arial", 16.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = Color.MidnightBlue
        Me.label2.Location = New Point(455, 28)
        Me.label2.Margin = New Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New Size(225, 45)
        Me.label2.TabIndex = 30
        Me.label2.Text = "Skólahverfi"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), Image)
        Me.btnAdd.ImageAlign = ContentAlignment.TopLeft
        Me.btnAdd.Location = New Point(442, 57)
        Me.btnAdd.Margin = New Padding(6, 6, 6, 6)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New Size(136, 44)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Stofna"
        Me.btnAdd.TextAlign = ContentAlignment.MiddleRight
        Me.btnAdd.Visible = False
        '
        'tbxNumer
        '
        Me.tbxNumer.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.tbxNumer.Location = New Point(216, 46)
        Me.tbxNumer.Margin = New Padding(6, 6, 6, 6)
        Me.tbxNumer.MaxLength = 3
        Me.tbxNumer.Name = "tbxNumer"
        Me.tbxNumer.Size = New Size(98, 29)
        Me.tbxNumer.TabIndex = 26
        '
        'btnDelete
        '
        Me.btnDelete.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), Image)
        Me.btnDelete.ImageAlign = ContentAlignment.TopLeft
        Me.btnDelete.Location = New Point(451, 57)
        Me.btnDelete.Margin = New Padding(6, 6, 6, 6)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New Size(132, 44)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Eyða"
        Me.btnDelete.TextAlign = ContentAlignment.MiddleRight
        Me.btnDelete.Visible = False
        '
        'groupbox1
        '
        Me.groupbox1.Anchor = CType(((AnchorStyles.Bottom Or AnchorStyles.Left) Or AnchorStyles.Right), AnchorStyles)
        Me.groupbox1.Controls.Add(Me.btnAdd)
        Me.groupbox1.Controls.Add(Me.btnDelete)
        Me.groupbox1.Controls.Add(Me.btnChange)
        Me.groupbox1.Controls.Add(Me.txtwNumer)
        Me.groupbox1.Controls.Add(Me.txtwLysing)
        Me.groupbox1.Controls.Add(Me.label1)
        Me.groupbox1.Controls.Add(Me.LblPonr)
        Me.groupbox1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.groupbox1.Location = New Point(42, 606)
        Me.groupbox1.Margin = New Padding(6, 6, 6, 6)
        Me.groupbox1.Name = "groupbox1"
        Me.groupbox1.Padding = New Padding(6, 6, 6, 6)
        Me.groupbox1.Size = New Size(625, 116)
        Me.groupbox1.TabIndex = 29
        Me.groupbox1.TabStop = False
        Me.groupbox1.Text = "Ákveðinn skóli"
        Me.groupbox1.Visible = False
        '
        'btnChange
        '
        Me.btnChange.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange.Image = CType(resources.GetObject("btnChange.Image"), Image)
        Me.btnChange.ImageAlign = ContentAlignment.TopLeft
        Me.btnChange.Location = New Point(442, 57)
        Me.btnChange.Margin = New Padding(6, 6, 6, 6)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New Size(132, 44)
        Me.btnChange.TabIndex = 5
        Me.btnChange.Text = "&Breyta"
        Me.btnChange.TextAlign = ContentAlignment.MiddleRight
        Me.btnChange.Visible = False
        '
        'txtwNumer
        '
        Me.txtwNumer.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.txtwNumer.Location = New Point(15, 63)
        Me.txtwNumer.Margin = New Padding(6, 6, 6, 6)
        Me.txtwNumer.MaxLength = 3
        Me.txtwNumer.Name = "txtwNumer"
        Me.txtwNumer.Size = New Size(74, 29)
        Me.txtwNumer.TabIndex = 2
        '
        'txtwLysing
        '
        Me.txtwLysing.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.txtwLysing.Location = New Point(125, 63)
        Me.txtwLysing.Margin = New Padding(6, 6, 6, 6)
        Me.txtwLysing.MaxLength = 21
        Me.txtwLysing.Name = "txtwLysing"
        Me.txtwLysing.Size = New Size(297, 29)
        Me.txtwLysing.TabIndex = 3
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New Point(121, 31)
        Me.label1.Margin = New Padding(6, 0, 6, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New Size(104, 25)
        Me.label1.TabIndex = 15
        Me.label1.Text = "Nafn skóla"
        Me.label1.TextAlign = ContentAlignment.TopRight
        '
        'LblPonr
        '
        Me.LblPonr.AutoSize = True
        Me.LblPonr.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.LblPonr.Location = New Point(11, 31)
        Me.LblPonr.Margin = New Padding(6, 0, 6, 0)
        Me.LblPonr.Name = "LblPonr"
        Me.LblPonr.Size = New Size(70, 25)
        Me.LblPonr.TabIndex = 8
        Me.LblPonr.Text = "Númer"
        Me.LblPonr.TextAlign = ContentAlignment.TopRight
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New Point(42, 52)
        Me.label6.Margin = New Padding(6, 0, 6, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New Size(161, 25)
        Me.label6.TabIndex = 25
        Me.label6.Text = "&Staðsetja á skóla"
        '
        'Skolaskra
        '
        Me.AutoScaleDimensions = New SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New Size(708, 810)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.dataGridView)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.tbxNumer)
        Me.Controls.Add(Me.groupbox1)
        Me.Controls.Add(Me.label6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Me.Margin = New Padding(6, 6, 6, 6)
        Me.MinimumSize = New Size(717, 826)
        Me.Name = "Skolaskra"
        Me.Text = "Íbúasýn - Skólahverfi"
        DirectCast(Me.dataGridView, ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu.ResumeLayout(False)
        Me.groupbox1.ResumeLayout(False)
        Me.groupbox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
End Namespace
