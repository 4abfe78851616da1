Namespace PelsaTix
Partial Class Stjornskra
    Inherits System.Windows.Forms.Form

    Private WithEvents timer1 As System.Windows.Forms.Timer

    Private WithEvents lblGeymalit As System.Windows.Forms.Label

    Private WithEvents label2 As System.Windows.Forms.Label

    Private WithEvents btnExit As System.Windows.Forms.Button

    Private WithEvents Msg As System.Windows.Forms.Label

    Private WithEvents txtKennitala As System.Windows.Forms.TextBox

    Private WithEvents txtNafn As System.Windows.Forms.TextBox

    Private WithEvents txtHeim As System.Windows.Forms.TextBox

    Private WithEvents lblPoststod As System.Windows.Forms.Label

    Private WithEvents lblSveitarfel As System.Windows.Forms.Label

    Private WithEvents label1 As System.Windows.Forms.Label

    Private WithEvents label3 As System.Windows.Forms.Label

    Private WithEvents label4 As System.Windows.Forms.Label

    Private WithEvents label5 As System.Windows.Forms.Label

    Private WithEvents label6 As System.Windows.Forms.Label

    Private WithEvents txtPonr As System.Windows.Forms.TextBox

    Private WithEvents txtSvfel As System.Windows.Forms.TextBox

    Private WithEvents btnStadfesta As System.Windows.Forms.Button

    Private components As System.ComponentModel.IContainer = Nothing

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Stjornskra))
        Me.components = New System.ComponentModel.Container()
        Me.label2 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnStadfesta = New System.Windows.Forms.Button()
        Me.txtKennitala = New System.Windows.Forms.TextBox()
        Me.txtNafn = New System.Windows.Forms.TextBox()
        Me.txtHeim = New System.Windows.Forms.TextBox()
        Me.txtPonr = New System.Windows.Forms.TextBox()
        Me.txtSvfel = New System.Windows.Forms.TextBox()
        Me.Msg = New System.Windows.Forms.Label()
        Me.lblPoststod = New System.Windows.Forms.Label()
        Me.lblSveitarfel = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label5 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Arial", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label2.Location = New System.Drawing.Point(245, 9)
        Me.label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(138, 26)
        Me.label2.TabIndex = 35
        Me.label2.Text = "Stjórnfærsla"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(299, 231)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(95, 25)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnStadfesta
        '
        Me.btnStadfesta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStadfesta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStadfesta.Image = CType(resources.GetObject("btnStadfesta.Image"), System.Drawing.Image)
        Me.btnStadfesta.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnStadfesta.Location = New System.Drawing.Point(299, 200)
        Me.btnStadfesta.Name = "btnStadfesta"
        Me.btnStadfesta.Size = New System.Drawing.Size(95, 25)
        Me.btnStadfesta.TabIndex = 6
        Me.btnStadfesta.Text = "Staðfesta"
        Me.btnStadfesta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKennitala
        '
        Me.txtKennitala.Location = New System.Drawing.Point(146, 52)
        Me.txtKennitala.MaxLength = 11
        Me.txtKennitala.Name = "txtKennitala"
        Me.txtKennitala.ReadOnly = True
        Me.txtKennitala.Size = New System.Drawing.Size(81, 20)
        Me.txtKennitala.TabIndex = 1
        '
        'txtNafn
        '
        Me.txtNafn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNafn.Location = New System.Drawing.Point(146, 78)
        Me.txtNafn.MaxLength = 31
        Me.txtNafn.Name = "txtNafn"
        Me.txtNafn.Size = New System.Drawing.Size(171, 20)
        Me.txtNafn.TabIndex = 2
        '
        'txtHeim
        '
        Me.txtHeim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHeim.Location = New System.Drawing.Point(146, 104)
        Me.txtHeim.MaxLength = 25
        Me.txtHeim.Name = "txtHeim"
        Me.txtHeim.Size = New System.Drawing.Size(171, 20)
        Me.txtHeim.TabIndex = 3
        '
        'txtPonr
        '
        Me.txtPonr.Location = New System.Drawing.Point(146, 130)
        Me.txtPonr.MaxLength = 3
        Me.txtPonr.Name = "txtPonr"
        Me.txtPonr.Size = New System.Drawing.Size(46, 20)
        Me.txtPonr.TabIndex = 4
        '
        'txtSvfel
        '
        Me.txtSvfel.Location = New System.Drawing.Point(146, 156)
        Me.txtSvfel.MaxLength = 4
        Me.txtSvfel.Name = "txtSvfel"
        Me.txtSvfel.Size = New System.Drawing.Size(46, 20)
        Me.txtSvfel.TabIndex = 5
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(23, 234)
        Me.Msg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(244, 18)
        Me.Msg.TabIndex = 44
        Me.Msg.Text = "Nú er hægt að breyta upplýsingum"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPoststod
        '
        Me.lblPoststod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPoststod.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPoststod.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblPoststod.Location = New System.Drawing.Point(197, 129)
        Me.lblPoststod.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPoststod.Name = "lblPoststod"
        Me.lblPoststod.Size = New System.Drawing.Size(139, 20)
        Me.lblPoststod.TabIndex = 45
        Me.lblPoststod.Text = "Póststöð"
        Me.lblPoststod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSveitarfel
        '
        Me.lblSveitarfel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSveitarfel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSveitarfel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblSveitarfel.Location = New System.Drawing.Point(197, 155)
        Me.lblSveitarfel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSveitarfel.Name = "lblSveitarfel"
        Me.lblSveitarfel.Size = New System.Drawing.Size(197, 20)
        Me.lblSveitarfel.TabIndex = 46
        Me.lblSveitarfel.Text = "Sveitarfélag"
        Me.lblSveitarfel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(20, 55)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(111, 13)
        Me.label1.TabIndex = 47
        Me.label1.Text = "Kenntala sveitarfélags"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label3.Location = New System.Drawing.Point(39, 81)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(92, 13)
        Me.label3.TabIndex = 48
        Me.label3.Text = "Nafn sveitarfélags"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label4.Location = New System.Drawing.Point(94, 107)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(37, 13)
        Me.label4.TabIndex = 49
        Me.label4.Text = "Heimili"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label5.Location = New System.Drawing.Point(74, 133)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(57, 13)
        Me.label5.TabIndex = 50
        Me.label5.Text = "Póstnúmer"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label6.Location = New System.Drawing.Point(68, 160)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(63, 13)
        Me.label6.TabIndex = 51
        Me.label6.Text = "Sveitarfélag"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(330, 48)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(53, 20)
        Me.lblGeymalit.TabIndex = 52
        Me.lblGeymalit.Text = "Geyma lit"
        Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGeymalit.Visible = False
        '
        'timer1
        '
        '
        'Stjornskra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(405, 284)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lblSveitarfel)
        Me.Controls.Add(Me.lblPoststod)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.txtSvfel)
        Me.Controls.Add(Me.txtPonr)
        Me.Controls.Add(Me.txtHeim)
        Me.Controls.Add(Me.txtNafn)
        Me.Controls.Add(Me.txtKennitala)
        Me.Controls.Add(Me.btnStadfesta)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.label2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(421, 323)
        Me.Name = "Stjornskra"
        Me.Text = "Íbúasýn - Stjórnfærsla"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
