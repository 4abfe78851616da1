Namespace PelsaTix
Partial Class Gotuskra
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents btnAdd As System.Windows.Forms.Button
    Private WithEvents tbxGata As System.Windows.Forms.TextBox
    Private WithEvents groupbox1 As System.Windows.Forms.GroupBox
    Private WithEvents btnDelete As System.Windows.Forms.Button
    Private WithEvents btnChange As System.Windows.Forms.Button
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents toolStripMnuBreyta As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents PopupMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents toolStripMnuNy As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMnyEyda As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents dataGridView As System.Windows.Forms.DataGridView
    Private WithEvents label6 As System.Windows.Forms.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Gotuskra))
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
        Me.components = New System.ComponentModel.Container()
        Me.Msg = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.tbxGata = New System.Windows.Forms.TextBox()
        Me.groupbox1 = New System.Windows.Forms.GroupBox()
        Me.label12 = New System.Windows.Forms.Label()
        Me.cbogGaggoHverfi = New System.Windows.Forms.ComboBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.cbogKjordeild = New System.Windows.Forms.ComboBox()
        Me.label10 = New System.Windows.Forms.Label()
        Me.cbogSkolahverfi = New System.Windows.Forms.ComboBox()
        Me.label9 = New System.Windows.Forms.Label()
        Me.cbogLeikskoli = New System.Windows.Forms.ComboBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.txtStadgr = New System.Windows.Forms.TextBox()
        Me.cbogHverfi = New System.Windows.Forms.ComboBox()
        Me.cbogFlokkur = New System.Windows.Forms.ComboBox()
        Me.txtTilNum2 = New System.Windows.Forms.TextBox()
        Me.txtTilNum1 = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label5 = New System.Windows.Forms.Label()
        Me.txtFraNum2 = New System.Windows.Forms.TextBox()
        Me.txtFraNum1 = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnChange = New System.Windows.Forms.Button()
        Me.txtGata = New System.Windows.Forms.TextBox()
        Me.txtStutt = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.LblGata = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.toolStripMnuBreyta = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolStripMnuNy = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMnyEyda = New System.Windows.Forms.ToolStripMenuItem()
        Me.dataGridView = New System.Windows.Forms.DataGridView()
        Me.label6 = New System.Windows.Forms.Label()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnLeita = New System.Windows.Forms.Button()
        Me.wgGata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wgGats = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wgNumF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wgNumt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wGFlok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wgSvfe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wgStgr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wgHverf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wgLeik = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wgskol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vgGagg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wgKjor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wRRN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupbox1.SuspendLayout()
        Me.PopupMenu.SuspendLayout()
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(21, 522)
        Me.Msg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(719, 19)
        Me.Msg.TabIndex = 24
        Me.Msg.Text = "Hægri smella/Tvísmella  á línu = Valmynd"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnAdd.Location = New System.Drawing.Point(773, 76)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(87, 24)
        Me.btnAdd.TabIndex = 16
        Me.btnAdd.Text = "Stofna"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.Visible = False
        '
        'tbxGata
        '
        Me.tbxGata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxGata.Location = New System.Drawing.Point(127, 17)
        Me.tbxGata.MaxLength = 31
        Me.tbxGata.Name = "tbxGata"
        Me.tbxGata.Size = New System.Drawing.Size(182, 20)
        Me.tbxGata.TabIndex = 1
        '
        'groupbox1
        '
        Me.groupbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupbox1.Controls.Add(Me.label12)
        Me.groupbox1.Controls.Add(Me.cbogGaggoHverfi)
        Me.groupbox1.Controls.Add(Me.label11)
        Me.groupbox1.Controls.Add(Me.cbogKjordeild)
        Me.groupbox1.Controls.Add(Me.label10)
        Me.groupbox1.Controls.Add(Me.cbogSkolahverfi)
        Me.groupbox1.Controls.Add(Me.label9)
        Me.groupbox1.Controls.Add(Me.cbogLeikskoli)
        Me.groupbox1.Controls.Add(Me.label8)
        Me.groupbox1.Controls.Add(Me.label7)
        Me.groupbox1.Controls.Add(Me.txtStadgr)
        Me.groupbox1.Controls.Add(Me.cbogHverfi)
        Me.groupbox1.Controls.Add(Me.cbogFlokkur)
        Me.groupbox1.Controls.Add(Me.txtTilNum2)
        Me.groupbox1.Controls.Add(Me.txtTilNum1)
        Me.groupbox1.Controls.Add(Me.label4)
        Me.groupbox1.Controls.Add(Me.label5)
        Me.groupbox1.Controls.Add(Me.txtFraNum2)
        Me.groupbox1.Controls.Add(Me.txtFraNum1)
        Me.groupbox1.Controls.Add(Me.label3)
        Me.groupbox1.Controls.Add(Me.btnAdd)
        Me.groupbox1.Controls.Add(Me.btnDelete)
        Me.groupbox1.Controls.Add(Me.btnChange)
        Me.groupbox1.Controls.Add(Me.txtGata)
        Me.groupbox1.Controls.Add(Me.txtStutt)
        Me.groupbox1.Controls.Add(Me.label1)
        Me.groupbox1.Controls.Add(Me.LblGata)
        Me.groupbox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupbox1.Location = New System.Drawing.Point(21, 388)
        Me.groupbox1.Name = "groupbox1"
        Me.groupbox1.Size = New System.Drawing.Size(886, 110)
        Me.groupbox1.TabIndex = 22
        Me.groupbox1.TabStop = False
        Me.groupbox1.Text = "Ákveðin gata"
        Me.groupbox1.Visible = False
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label12.Location = New System.Drawing.Point(402, 63)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(112, 13)
        Me.label12.TabIndex = 37
        Me.label12.Text = "Gagnfræðaskólahverfi"
        Me.label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbogGaggoHverfi
        '
        Me.cbogGaggoHverfi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbogGaggoHverfi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbogGaggoHverfi.FormattingEnabled = True
        Me.cbogGaggoHverfi.ItemHeight = 13
        Me.cbogGaggoHverfi.Location = New System.Drawing.Point(405, 79)
        Me.cbogGaggoHverfi.Name = "cbogGaggoHverfi"
        Me.cbogGaggoHverfi.Size = New System.Drawing.Size(145, 21)
        Me.cbogGaggoHverfi.Sorted = True
        Me.cbogGaggoHverfi.TabIndex = 14
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label11.Location = New System.Drawing.Point(574, 61)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(47, 13)
        Me.label11.TabIndex = 35
        Me.label11.Text = "Kjördeild"
        Me.label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbogKjordeild
        '
        Me.cbogKjordeild.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbogKjordeild.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbogKjordeild.FormattingEnabled = True
        Me.cbogKjordeild.Location = New System.Drawing.Point(574, 79)
        Me.cbogKjordeild.Name = "cbogKjordeild"
        Me.cbogKjordeild.Size = New System.Drawing.Size(145, 21)
        Me.cbogKjordeild.Sorted = True
        Me.cbogKjordeild.TabIndex = 15
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label10.Location = New System.Drawing.Point(229, 63)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(60, 13)
        Me.label10.TabIndex = 33
        Me.label10.Text = "Skólahverfi"
        Me.label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbogSkolahverfi
        '
        Me.cbogSkolahverfi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbogSkolahverfi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbogSkolahverfi.FormattingEnabled = True
        Me.cbogSkolahverfi.ItemHeight = 13
        Me.cbogSkolahverfi.Location = New System.Drawing.Point(232, 79)
        Me.cbogSkolahverfi.Name = "cbogSkolahverfi"
        Me.cbogSkolahverfi.Size = New System.Drawing.Size(155, 21)
        Me.cbogSkolahverfi.Sorted = True
        Me.cbogSkolahverfi.TabIndex = 13
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label9.Location = New System.Drawing.Point(8, 63)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(78, 13)
        Me.label9.TabIndex = 31
        Me.label9.Text = "Leikskólahverfi"
        Me.label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbogLeikskoli
        '
        Me.cbogLeikskoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbogLeikskoli.DropDownWidth = 155
        Me.cbogLeikskoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbogLeikskoli.FormattingEnabled = True
        Me.cbogLeikskoli.ItemHeight = 13
        Me.cbogLeikskoli.Location = New System.Drawing.Point(11, 79)
        Me.cbogLeikskoli.Name = "cbogLeikskoli"
        Me.cbogLeikskoli.Size = New System.Drawing.Size(183, 21)
        Me.cbogLeikskoli.Sorted = True
        Me.cbogLeikskoli.TabIndex = 12
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label8.Location = New System.Drawing.Point(725, 19)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(57, 13)
        Me.label8.TabIndex = 29
        Me.label8.Text = "Staðgreinir"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label7.Location = New System.Drawing.Point(571, 18)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(35, 13)
        Me.label7.TabIndex = 28
        Me.label7.Text = "Hverfi"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStadgr
        '
        Me.txtStadgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStadgr.Location = New System.Drawing.Point(728, 36)
        Me.txtStadgr.MaxLength = 4
        Me.txtStadgr.Name = "txtStadgr"
        Me.txtStadgr.Size = New System.Drawing.Size(47, 20)
        Me.txtStadgr.TabIndex = 11
        Me.toolTip1.SetToolTip(Me.txtStadgr, "Staðgreiniskódi götunnar 4 - stafir")
        '
        'cbogHverfi
        '
        Me.cbogHverfi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbogHverfi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbogHverfi.FormattingEnabled = True
        Me.cbogHverfi.Location = New System.Drawing.Point(574, 34)
        Me.cbogHverfi.Name = "cbogHverfi"
        Me.cbogHverfi.Size = New System.Drawing.Size(145, 21)
        Me.cbogHverfi.Sorted = True
        Me.cbogHverfi.TabIndex = 10
        Me.toolTip1.SetToolTip(Me.cbogHverfi, "Í hvaða hverfi er þessi gata/hús")
        '
        'cbogFlokkur
        '
        Me.cbogFlokkur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbogFlokkur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbogFlokkur.FormattingEnabled = True
        Me.cbogFlokkur.Location = New System.Drawing.Point(405, 35)
        Me.cbogFlokkur.Name = "cbogFlokkur"
        Me.cbogFlokkur.Size = New System.Drawing.Size(145, 21)
        Me.cbogFlokkur.Sorted = True
        Me.cbogFlokkur.TabIndex = 9
        Me.toolTip1.SetToolTip(Me.cbogFlokkur, "Er þetta öll gatan, hluti eða stakt hús ?")
        '
        'txtTilNum2
        '
        Me.txtTilNum2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTilNum2.Location = New System.Drawing.Point(345, 36)
        Me.txtTilNum2.MaxLength = 1
        Me.txtTilNum2.Name = "txtTilNum2"
        Me.txtTilNum2.Size = New System.Drawing.Size(18, 20)
        Me.txtTilNum2.TabIndex = 8
        Me.toolTip1.SetToolTip(Me.txtTilNum2, "Síðasti (4.) stafur í húshlutanum í staðgreini ")
        '
        'txtTilNum1
        '
        Me.txtTilNum1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTilNum1.Location = New System.Drawing.Point(303, 36)
        Me.txtTilNum1.MaxLength = 3
        Me.txtTilNum1.Name = "txtTilNum1"
        Me.txtTilNum1.Size = New System.Drawing.Size(38, 20)
        Me.txtTilNum1.TabIndex = 7
        Me.toolTip1.SetToolTip(Me.txtTilNum1, "Fyrstu 3 stafir í staðgreini fyrir húsið")
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.Location = New System.Drawing.Point(300, 18)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(48, 13)
        Me.label4.TabIndex = 23
        Me.label4.Text = "Númer til"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label5.Location = New System.Drawing.Point(407, 18)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(42, 13)
        Me.label5.TabIndex = 21
        Me.label5.Text = "Flokkur"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFraNum2
        '
        Me.txtFraNum2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFraNum2.Location = New System.Drawing.Point(274, 36)
        Me.txtFraNum2.MaxLength = 1
        Me.txtFraNum2.Name = "txtFraNum2"
        Me.txtFraNum2.Size = New System.Drawing.Size(18, 20)
        Me.txtFraNum2.TabIndex = 6
        Me.toolTip1.SetToolTip(Me.txtFraNum2, "Síðasti (4.) stafur í húshlutanum í staðgreini ")
        '
        'txtFraNum1
        '
        Me.txtFraNum1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFraNum1.Location = New System.Drawing.Point(232, 36)
        Me.txtFraNum1.MaxLength = 3
        Me.txtFraNum1.Name = "txtFraNum1"
        Me.txtFraNum1.Size = New System.Drawing.Size(38, 20)
        Me.txtFraNum1.TabIndex = 5
        Me.toolTip1.SetToolTip(Me.txtFraNum1, "Fyrstu 3 stafir í staðgreini fyrir húsið")
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(229, 19)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(53, 13)
        Me.label3.TabIndex = 17
        Me.label3.Text = "Númer frá"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnDelete.Location = New System.Drawing.Point(773, 76)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(88, 24)
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.Text = "Eyða"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.Visible = False
        '
        'btnChange
        '
        Me.btnChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange.Image = CType(resources.GetObject("btnChange.Image"), System.Drawing.Image)
        Me.btnChange.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnChange.Location = New System.Drawing.Point(773, 76)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(89, 24)
        Me.btnChange.TabIndex = 18
        Me.btnChange.Text = "&Breyta"
        Me.btnChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChange.Visible = False
        '
        'txtGata
        '
        Me.txtGata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGata.Location = New System.Drawing.Point(7, 36)
        Me.txtGata.MaxLength = 31
        Me.txtGata.Name = "txtGata"
        Me.txtGata.Size = New System.Drawing.Size(133, 20)
        Me.txtGata.TabIndex = 3
        Me.toolTip1.SetToolTip(Me.txtGata, "Hér er sett inn nafn götunnar")
        '
        'txtStutt
        '
        Me.txtStutt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStutt.Location = New System.Drawing.Point(146, 36)
        Me.txtStutt.MaxLength = 10
        Me.txtStutt.Name = "txtStutt"
        Me.txtStutt.Size = New System.Drawing.Size(76, 20)
        Me.txtStutt.TabIndex = 4
        Me.txtStutt.Text = " "
        Me.toolTip1.SetToolTip(Me.txtStutt, "Hér er sett inn stutt heiti götunnar ef til er")
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(143, 18)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(51, 13)
        Me.label1.TabIndex = 15
        Me.label1.Text = "Stutt heiti"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblGata
        '
        Me.LblGata.AutoSize = True
        Me.LblGata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGata.Location = New System.Drawing.Point(8, 18)
        Me.LblGata.Name = "LblGata"
        Me.LblGata.Size = New System.Drawing.Size(49, 13)
        Me.LblGata.TabIndex = 8
        Me.LblGata.Text = "Götuheiti"
        Me.LblGata.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label2.Location = New System.Drawing.Point(812, 8)
        Me.label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(96, 22)
        Me.label2.TabIndex = 23
        Me.label2.Text = "Götuskrá"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(825, 519)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 21
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'toolStripMnuBreyta
        '
        Me.toolStripMnuBreyta.Name = "toolStripMnuBreyta"
        Me.toolStripMnuBreyta.Size = New System.Drawing.Size(143, 22)
        Me.toolStripMnuBreyta.Text = "Breyta færslu"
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
        Me.dataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.wgGata, Me.wgGats, Me.wgNumF, Me.wgNumt, Me.wGFlok, Me.wgSvfe, Me.wgStgr, Me.wgHverf, Me.wgLeik, Me.wgskol, Me.vgGagg, Me.wgKjor, Me.wRRN1})
        Me.dataGridView.ContextMenuStrip = Me.PopupMenu
        Me.dataGridView.Location = New System.Drawing.Point(21, 47)
        Me.dataGridView.Margin = New System.Windows.Forms.Padding(2)
        Me.dataGridView.Name = "dataGridView"
        Me.dataGridView.ReadOnly = True
        Me.dataGridView.RowHeadersVisible = False
        Me.dataGridView.RowHeadersWidth = 72
        Me.dataGridView.RowTemplate.Height = 24
        Me.dataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView.Size = New System.Drawing.Size(887, 325)
        Me.dataGridView.TabIndex = 20
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New System.Drawing.Point(31, 19)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(84, 13)
        Me.label6.TabIndex = 18
        Me.label6.Text = "&Staðsetja á götu"
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(747, 11)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(61, 20)
        Me.lblGeymalit.TabIndex = 25
        Me.lblGeymalit.Text = "Geyma lit"
        Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGeymalit.Visible = False
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExcel.Location = New System.Drawing.Point(785, 388)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(84, 24)
        Me.btnExcel.TabIndex = 27
        Me.btnExcel.Text = "Excel"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'progressBar1
        '
        Me.progressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(21, 375)
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(888, 10)
        Me.progressBar1.TabIndex = 28
        Me.progressBar1.Visible = False
        '
        'btnLeita
        '
        Me.btnLeita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeita.Location = New System.Drawing.Point(334, 15)
        Me.btnLeita.Name = "btnLeita"
        Me.btnLeita.Size = New System.Drawing.Size(124, 22)
        Me.btnLeita.TabIndex = 2
        Me.btnLeita.Text = "Leita og staðsetja"
        Me.btnLeita.UseVisualStyleBackColor = True
        '
        'wgGata
        '
        Me.wgGata.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.wgGata.DataPropertyName = "mGGata"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wgGata.DefaultCellStyle = DataGridViewCellStyle2
        Me.wgGata.HeaderText = "Götuheiti"
        Me.wgGata.MaxInputLength = 31
        Me.wgGata.MinimumWidth = 100
        Me.wgGata.Name = "wgGata"
        Me.wgGata.ReadOnly = True
        Me.wgGata.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'wgGats
        '
        Me.wgGats.DataPropertyName = "mgGats"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.wgGats.DefaultCellStyle = DataGridViewCellStyle3
        Me.wgGats.FillWeight = 70.0!
        Me.wgGats.HeaderText = "Stutt heiti"
        Me.wgGats.MaxInputLength = 10
        Me.wgGats.MinimumWidth = 70
        Me.wgGats.Name = "wgGats"
        Me.wgGats.ReadOnly = True
        Me.wgGats.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wgGats.Width = 110
        '
        'wgNumF
        '
        Me.wgNumF.DataPropertyName = "mgNumF"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wgNumF.DefaultCellStyle = DataGridViewCellStyle4
        Me.wgNumF.FillWeight = 50.0!
        Me.wgNumF.HeaderText = "Nr. frá"
        Me.wgNumF.MaxInputLength = 4
        Me.wgNumF.MinimumWidth = 50
        Me.wgNumF.Name = "wgNumF"
        Me.wgNumF.ReadOnly = True
        Me.wgNumF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wgNumF.Width = 60
        '
        'wgNumt
        '
        Me.wgNumt.DataPropertyName = "mGNUMT"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wgNumt.DefaultCellStyle = DataGridViewCellStyle5
        Me.wgNumt.FillWeight = 50.0!
        Me.wgNumt.HeaderText = "Nr. til"
        Me.wgNumt.MaxInputLength = 4
        Me.wgNumt.MinimumWidth = 50
        Me.wgNumt.Name = "wgNumt"
        Me.wgNumt.ReadOnly = True
        Me.wgNumt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wgNumt.Width = 60
        '
        'wGFlok
        '
        Me.wGFlok.DataPropertyName = "mGFlok"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wGFlok.DefaultCellStyle = DataGridViewCellStyle6
        Me.wGFlok.FillWeight = 50.0!
        Me.wGFlok.HeaderText = "Flokkur"
        Me.wGFlok.MaxInputLength = 4
        Me.wGFlok.MinimumWidth = 50
        Me.wGFlok.Name = "wGFlok"
        Me.wGFlok.ReadOnly = True
        Me.wGFlok.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wGFlok.Width = 60
        '
        'wgSvfe
        '
        Me.wgSvfe.DataPropertyName = "mgSvfe"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.wgSvfe.DefaultCellStyle = DataGridViewCellStyle7
        Me.wgSvfe.FillWeight = 50.0!
        Me.wgSvfe.HeaderText = "Svf.nr."
        Me.wgSvfe.MaxInputLength = 4
        Me.wgSvfe.MinimumWidth = 9
        Me.wgSvfe.Name = "wgSvfe"
        Me.wgSvfe.ReadOnly = True
        Me.wgSvfe.Width = 60
        '
        'wgStgr
        '
        Me.wgStgr.DataPropertyName = "mgStgr"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wgStgr.DefaultCellStyle = DataGridViewCellStyle8
        Me.wgStgr.FillWeight = 70.0!
        Me.wgStgr.HeaderText = "Staðgreinir"
        Me.wgStgr.MaxInputLength = 4
        Me.wgStgr.MinimumWidth = 9
        Me.wgStgr.Name = "wgStgr"
        Me.wgStgr.ReadOnly = True
        Me.wgStgr.Width = 75
        '
        'wgHverf
        '
        Me.wgHverf.DataPropertyName = "mgHver"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wgHverf.DefaultCellStyle = DataGridViewCellStyle9
        Me.wgHverf.FillWeight = 50.0!
        Me.wgHverf.HeaderText = "Hverfi"
        Me.wgHverf.MaxInputLength = 4
        Me.wgHverf.MinimumWidth = 9
        Me.wgHverf.Name = "wgHverf"
        Me.wgHverf.ReadOnly = True
        Me.wgHverf.Width = 60
        '
        'wgLeik
        '
        Me.wgLeik.DataPropertyName = "mgLeik"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wgLeik.DefaultCellStyle = DataGridViewCellStyle10
        Me.wgLeik.FillWeight = 70.0!
        Me.wgLeik.HeaderText = "Leikskólahv."
        Me.wgLeik.MaxInputLength = 4
        Me.wgLeik.MinimumWidth = 9
        Me.wgLeik.Name = "wgLeik"
        Me.wgLeik.ReadOnly = True
        Me.wgLeik.Width = 80
        '
        'wgskol
        '
        Me.wgskol.DataPropertyName = "mGSkol"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wgskol.DefaultCellStyle = DataGridViewCellStyle11
        Me.wgskol.FillWeight = 70.0!
        Me.wgskol.HeaderText = "Barnask.hv."
        Me.wgskol.MaxInputLength = 4
        Me.wgskol.MinimumWidth = 9
        Me.wgskol.Name = "wgskol"
        Me.wgskol.ReadOnly = True
        Me.wgskol.ToolTipText = "Testa"
        Me.wgskol.Width = 75
        '
        'vgGagg
        '
        Me.vgGagg.DataPropertyName = "mgGagg"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.vgGagg.DefaultCellStyle = DataGridViewCellStyle12
        Me.vgGagg.FillWeight = 70.0!
        Me.vgGagg.HeaderText = "Gagnfr.hv."
        Me.vgGagg.MaxInputLength = 4
        Me.vgGagg.MinimumWidth = 9
        Me.vgGagg.Name = "vgGagg"
        Me.vgGagg.ReadOnly = True
        Me.vgGagg.Width = 75
        '
        'wgKjor
        '
        Me.wgKjor.DataPropertyName = "mgKjor"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.wgKjor.DefaultCellStyle = DataGridViewCellStyle13
        Me.wgKjor.FillWeight = 70.0!
        Me.wgKjor.HeaderText = "Kjördeild"
        Me.wgKjor.MaxInputLength = 4
        Me.wgKjor.MinimumWidth = 9
        Me.wgKjor.Name = "wgKjor"
        Me.wgKjor.ReadOnly = True
        Me.wgKjor.Width = 60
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
        'Gotuskra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(935, 555)
        Me.Controls.Add(Me.btnLeita)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.tbxGata)
        Me.Controls.Add(Me.groupbox1)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.dataGridView)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.progressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(804, 582)
        Me.Name = "Gotuskra"
        Me.Text = "Íbúasýn - Götuskrá"
        Me.groupbox1.ResumeLayout(False)
        Me.groupbox1.PerformLayout()
        Me.PopupMenu.ResumeLayout(False)
        CType(Me.dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents cbogGaggoHverfi As System.Windows.Forms.ComboBox
    Private WithEvents label12 As System.Windows.Forms.Label
    Private WithEvents btnLeita As System.Windows.Forms.Button
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents btnExcel As System.Windows.Forms.Button
    Private WithEvents lblGeymalit As System.Windows.Forms.Label
    Private WithEvents cbogLeikskoli As System.Windows.Forms.ComboBox
    Private WithEvents txtStadgr As System.Windows.Forms.TextBox
    Private WithEvents txtTilNum2 As System.Windows.Forms.TextBox
    Private WithEvents txtTilNum1 As System.Windows.Forms.TextBox
    Private WithEvents txtFraNum2 As System.Windows.Forms.TextBox
    Private WithEvents txtFraNum1 As System.Windows.Forms.TextBox
    Private WithEvents txtGata As System.Windows.Forms.TextBox
    Private WithEvents txtStutt As System.Windows.Forms.TextBox
    Private WithEvents cbogKjordeild As System.Windows.Forms.ComboBox
    Private WithEvents cbogSkolahverfi As System.Windows.Forms.ComboBox
    Private WithEvents label11 As System.Windows.Forms.Label
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents cbogHverfi As System.Windows.Forms.ComboBox
    Private WithEvents cbogFlokkur As System.Windows.Forms.ComboBox
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents LblGata As System.Windows.Forms.Label
    Private WithEvents wgGata As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wgGats As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wgNumF As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wgNumt As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wGFlok As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wgSvfe As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wgStgr As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wgHverf As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wgLeik As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wgskol As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents vgGagg As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wgKjor As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
