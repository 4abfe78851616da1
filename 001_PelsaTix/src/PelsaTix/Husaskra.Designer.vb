Namespace PelsaTix
Partial Class Husaskra
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents wHeim As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wLogk As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wPonr As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents lblFinn As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents btn_Uppf As System.Windows.Forms.Button
    Private WithEvents btnClip As System.Windows.Forms.Button
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents progressBar2 As System.Windows.Forms.ProgressBar
    Private WithEvents LblTeljari1 As System.Windows.Forms.Label
    Private WithEvents groupConfirm As System.Windows.Forms.GroupBox
    Private WithEvents lblNy As System.Windows.Forms.Label
    Private WithEvents btn_Confirm As System.Windows.Forms.Button
    Private WithEvents lblFyrirsogn As System.Windows.Forms.Label
    Private WithEvents btnExcel1 As System.Windows.Forms.Button
    Private WithEvents lblGeymalit As System.Windows.Forms.Label
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents txtHeima As System.Windows.Forms.TextBox
    Private WithEvents btnLeita As System.Windows.Forms.Button
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents dataGridView As System.Windows.Forms.DataGridView
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Husaskra))
        Dim DataGrid1_checkColumn As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.components = New System.ComponentModel.Container()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.lblFinn = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.btn_Uppf = New System.Windows.Forms.Button()
        Me.btnClip = New System.Windows.Forms.Button()
        Me.label3 = New System.Windows.Forms.Label()
        Me.progressBar2 = New System.Windows.Forms.ProgressBar()
        Me.LblTeljari1 = New System.Windows.Forms.Label()
        Me.groupConfirm = New System.Windows.Forms.GroupBox()
        Me.lblNy = New System.Windows.Forms.Label()
        Me.btn_Confirm = New System.Windows.Forms.Button()
        Me.lblFyrirsogn = New System.Windows.Forms.Label()
        Me.btnExcel1 = New System.Windows.Forms.Button()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Msg = New System.Windows.Forms.Label()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtHeima = New System.Windows.Forms.TextBox()
        Me.btnLeita = New System.Windows.Forms.Button()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.dataGridView = New System.Windows.Forms.DataGridView()
        Me.wHeim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wLogk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wPonr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.label5 = New System.Windows.Forms.Label()
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.groupConfirm.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(920, 642)
        Me.label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(248, 25)
        Me.label1.TabIndex = 184
        Me.label1.Text = "(Öll heimili sveitarfélagsins)"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(51, 35)
        Me.label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(228, 25)
        Me.label4.TabIndex = 171
        Me.label4.Text = "Staðfestið gangsetningu:"
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(24, 148)
        Me.label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(147, 25)
        Me.label2.TabIndex = 166
        Me.label2.Text = "Les þjóðskrá"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFinn
        '
        Me.lblFinn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFinn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFinn.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblFinn.Location = New System.Drawing.Point(194, 194)
        Me.lblFinn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFinn.Name = "lblFinn"
        Me.lblFinn.Size = New System.Drawing.Size(84, 37)
        Me.lblFinn.TabIndex = 165
        Me.lblFinn.Text = "0"
        Me.lblFinn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label6
        '
        Me.label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label6.AutoSize = True
        Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New System.Drawing.Point(16, 194)
        Me.label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(156, 25)
        Me.label6.TabIndex = 162
        Me.label6.Text = "Ný í húsaskrá"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Uppf
        '
        Me.btn_Uppf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Uppf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Uppf.Image = CType(resources.GetObject("btn_Uppf.Image"), System.Drawing.Image)
        Me.btn_Uppf.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btn_Uppf.Location = New System.Drawing.Point(876, 201)
        Me.btn_Uppf.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btn_Uppf.Name = "btn_Uppf"
        Me.btn_Uppf.Size = New System.Drawing.Size(299, 42)
        Me.btn_Uppf.TabIndex = 182
        Me.btn_Uppf.Text = "Uppfæra húsaskrá"
        Me.btn_Uppf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Uppf.UseVisualStyleBackColor = True
        '
        'btnClip
        '
        Me.btnClip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClip.Image = CType(resources.GetObject("btnClip.Image"), System.Drawing.Image)
        Me.btnClip.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnClip.Location = New System.Drawing.Point(686, 674)
        Me.btnClip.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnClip.Name = "btnClip"
        Me.btnClip.Size = New System.Drawing.Size(160, 42)
        Me.btnClip.TabIndex = 181
        Me.btnClip.Text = "Afrita"
        Me.btnClip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClip.UseVisualStyleBackColor = True
        Me.btnClip.Visible = False
        '
        'label3
        '
        Me.label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(33, 253)
        Me.label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(142, 25)
        Me.label3.TabIndex = 170
        Me.label3.Text = "Ný í svfélagi"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'progressBar2
        '
        Me.progressBar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar2.Location = New System.Drawing.Point(2, 305)
        Me.progressBar2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.progressBar2.Maximum = 450000
        Me.progressBar2.Name = "progressBar2"
        Me.progressBar2.Size = New System.Drawing.Size(295, 18)
        Me.progressBar2.Step = 1
        Me.progressBar2.TabIndex = 168
        '
        'LblTeljari1
        '
        Me.LblTeljari1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTeljari1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTeljari1.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblTeljari1.Location = New System.Drawing.Point(194, 138)
        Me.LblTeljari1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTeljari1.Name = "LblTeljari1"
        Me.LblTeljari1.Size = New System.Drawing.Size(84, 37)
        Me.LblTeljari1.TabIndex = 161
        Me.LblTeljari1.Text = "0"
        Me.LblTeljari1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'groupConfirm
        '
        Me.groupConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupConfirm.Controls.Add(Me.label4)
        Me.groupConfirm.Controls.Add(Me.label3)
        Me.groupConfirm.Controls.Add(Me.lblNy)
        Me.groupConfirm.Controls.Add(Me.progressBar2)
        Me.groupConfirm.Controls.Add(Me.btn_Confirm)
        Me.groupConfirm.Controls.Add(Me.label2)
        Me.groupConfirm.Controls.Add(Me.lblFinn)
        Me.groupConfirm.Controls.Add(Me.LblTeljari1)
        Me.groupConfirm.Controls.Add(Me.label6)
        Me.groupConfirm.Location = New System.Drawing.Point(876, 255)
        Me.groupConfirm.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupConfirm.Name = "groupConfirm"
        Me.groupConfirm.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupConfirm.Size = New System.Drawing.Size(299, 330)
        Me.groupConfirm.TabIndex = 183
        Me.groupConfirm.TabStop = False
        Me.groupConfirm.Text = "ATH ! Tekur smástund"
        Me.groupConfirm.Visible = False
        '
        'lblNy
        '
        Me.lblNy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNy.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblNy.Location = New System.Drawing.Point(194, 249)
        Me.lblNy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNy.Name = "lblNy"
        Me.lblNy.Size = New System.Drawing.Size(84, 37)
        Me.lblNy.TabIndex = 169
        Me.lblNy.Text = "0"
        Me.lblNy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Confirm
        '
        Me.btn_Confirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Confirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Confirm.Image = CType(resources.GetObject("btn_Confirm.Image"), System.Drawing.Image)
        Me.btn_Confirm.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btn_Confirm.Location = New System.Drawing.Point(57, 68)
        Me.btn_Confirm.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btn_Confirm.Name = "btn_Confirm"
        Me.btn_Confirm.Size = New System.Drawing.Size(222, 42)
        Me.btn_Confirm.TabIndex = 165
        Me.btn_Confirm.Text = "Staðfesta"
        Me.btn_Confirm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Confirm.UseVisualStyleBackColor = True
        '
        'lblFyrirsogn
        '
        Me.lblFyrirsogn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFyrirsogn.AutoSize = True
        Me.lblFyrirsogn.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFyrirsogn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFyrirsogn.Location = New System.Drawing.Point(994, 20)
        Me.lblFyrirsogn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFyrirsogn.Name = "lblFyrirsogn"
        Me.lblFyrirsogn.Size = New System.Drawing.Size(163, 38)
        Me.lblFyrirsogn.TabIndex = 177
        Me.lblFyrirsogn.Text = "Húsaskrá"
        Me.lblFyrirsogn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExcel1
        '
        Me.btnExcel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel1.Image = CType(resources.GetObject("btnExcel1.Image"), System.Drawing.Image)
        Me.btnExcel1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExcel1.Location = New System.Drawing.Point(878, 587)
        Me.btnExcel1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExcel1.Name = "btnExcel1"
        Me.btnExcel1.Size = New System.Drawing.Size(295, 44)
        Me.btnExcel1.TabIndex = 174
        Me.btnExcel1.Text = "Húsaskrá í Excel"
        Me.btnExcel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel1.UseVisualStyleBackColor = True
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(805, 26)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(123, 37)
        Me.lblGeymalit.TabIndex = 173
        Me.lblGeymalit.Text = "Geyma lit"
        Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGeymalit.Visible = False
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(22, 672)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(174, 44)
        Me.btnExit.TabIndex = 175
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(22, 611)
        Me.Msg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(823, 37)
        Me.Msg.TabIndex = 178
        Me.Msg.Text = "Sláið inn í leitarsvæði, flytjið í Excel  eða smellið á hnapp fyrir heildaruppfær" & _
            "slu"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.txtHeima)
        Me.groupBox1.Controls.Add(Me.btnLeita)
        Me.groupBox1.Location = New System.Drawing.Point(20, 57)
        Me.groupBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.groupBox1.Size = New System.Drawing.Size(623, 102)
        Me.groupBox1.TabIndex = 180
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Leita að heimilisfangi í sveitarfélaginu"
        '
        'txtHeima
        '
        Me.txtHeima.Location = New System.Drawing.Point(11, 35)
        Me.txtHeima.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.txtHeima.MaxLength = 21
        Me.txtHeima.Name = "txtHeima"
        Me.txtHeima.Size = New System.Drawing.Size(340, 29)
        Me.txtHeima.TabIndex = 1
        Me.txtHeima.WordWrap = False
        '
        'btnLeita
        '
        Me.btnLeita.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLeita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeita.Image = CType(resources.GetObject("btnLeita.Image"), System.Drawing.Image)
        Me.btnLeita.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnLeita.Location = New System.Drawing.Point(398, 33)
        Me.btnLeita.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnLeita.Name = "btnLeita"
        Me.btnLeita.Size = New System.Drawing.Size(169, 44)
        Me.btnLeita.TabIndex = 2
        Me.btnLeita.Text = "Leita"
        Me.btnLeita.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLeita.UseVisualStyleBackColor = True
        '
        'progressBar1
        '
        Me.progressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(22, 587)
        Me.progressBar1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.progressBar1.Maximum = 1000
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(823, 18)
        Me.progressBar1.TabIndex = 179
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
        DataGrid1_checkColumn.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGrid1_checkColumn.BackColor = System.Drawing.SystemColors.Control
        DataGrid1_checkColumn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGrid1_checkColumn.ForeColor = System.Drawing.SystemColors.WindowText
        DataGrid1_checkColumn.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGrid1_checkColumn.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGrid1_checkColumn.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView.ColumnHeadersDefaultCellStyle = DataGrid1_checkColumn
        Me.dataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wHeim, Me.wLogk, Me.wPonr, Me.wRRN1})
        Me.dataGridView.Location = New System.Drawing.Point(20, 201)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(825, 384)
        Me.dataGridView.TabIndex = 176
        '
        'wHeim
        '
        Me.wHeim.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.wHeim.DataPropertyName = "mHeim"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wHeim.DefaultCellStyle = DataGridViewCellStyle1
        Me.wHeim.FillWeight = 120.0!
        Me.wHeim.HeaderText = "Heimilisfang"
        Me.wHeim.MaxInputLength = 21
        Me.wHeim.MinimumWidth = 9
        Me.wHeim.Name = "wHeim"
        Me.wHeim.ReadOnly = True
        Me.wHeim.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'wLogk
        '
        Me.wLogk.DataPropertyName = "mLogk"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wLogk.DefaultCellStyle = DataGridViewCellStyle2
        Me.wLogk.HeaderText = "Lögheimiliskódi"
        Me.wLogk.MaxInputLength = 12
        Me.wLogk.MinimumWidth = 9
        Me.wLogk.Name = "wLogk"
        Me.wLogk.ReadOnly = True
        Me.wLogk.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.wLogk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wLogk.Width = 175
        '
        'wPonr
        '
        Me.wPonr.DataPropertyName = "mPonr"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wPonr.DefaultCellStyle = DataGridViewCellStyle3
        Me.wPonr.FillWeight = 90.0!
        Me.wPonr.HeaderText = "Póstnúmer"
        Me.wPonr.MaxInputLength = 3
        Me.wPonr.MinimumWidth = 9
        Me.wPonr.Name = "wPonr"
        Me.wPonr.ReadOnly = True
        Me.wPonr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wPonr.Width = 175
        '
        'wRRN1
        '
        Me.wRRN1.DataPropertyName = "mRRN1"
        Me.wRRN1.FillWeight = 50.0!
        Me.wRRN1.HeaderText = "RRN1"
        Me.wRRN1.MaxInputLength = 7
        Me.wRRN1.MinimumWidth = 9
        Me.wRRN1.Name = "wRRN1"
        Me.wRRN1.ReadOnly = True
        Me.wRRN1.Visible = False
        Me.wRRN1.Width = 50
        '
        'label5
        '
        Me.label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label5.AutoSize = True
        Me.label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label5.Location = New System.Drawing.Point(1018, 68)
        Me.label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(144, 25)
        Me.label5.TabIndex = 185
        Me.label5.Text = "Staðgreinaskrá"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Husaskra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1197, 737)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.btn_Uppf)
        Me.Controls.Add(Me.btnClip)
        Me.Controls.Add(Me.groupConfirm)
        Me.Controls.Add(Me.lblFyrirsogn)
        Me.Controls.Add(Me.btnExcel1)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.dataGridView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MinimumSize = New System.Drawing.Size(1206, 753)
        Me.Name = "Husaskra"
        Me.Text = "Íbúasýn - Húsaskrá sveitarfélags"
        Me.groupConfirm.ResumeLayout(False)
        Me.groupConfirm.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region


End Class
End Namespace
