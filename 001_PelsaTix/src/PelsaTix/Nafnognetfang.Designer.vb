Namespace PelsaTix
Partial Class Nafnognetfang
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Nafnognetfang))
        Me.components = New System.ComponentModel.Container()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.Msg = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtNafn = New System.Windows.Forms.TextBox()
        Me.btnStadfesta = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.label2 = New System.Windows.Forms.Label()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(11, 16)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(53, 20)
        Me.lblGeymalit.TabIndex = 78
        Me.lblGeymalit.Text = "Geyma lit"
        Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGeymalit.Visible = False
        '
        'label4
        '
        Me.label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.label4.AutoSize = True
        Me.label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label4.Location = New System.Drawing.Point(70, 85)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(82, 13)
        Me.label4.TabIndex = 77
        Me.label4.Text = "Netfangið þitt er"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label3
        '
        Me.label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.label3.AutoSize = True
        Me.label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label3.Location = New System.Drawing.Point(107, 55)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(45, 13)
        Me.label3.TabIndex = 76
        Me.label3.Text = "Þú heitir"
        '
        'Msg
        '
        Me.Msg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(22, 159)
        Me.Msg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(238, 20)
        Me.Msg.TabIndex = 75
        Me.Msg.Text = "Nú er hægt að breyta upplýsingum"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtEmail.Location = New System.Drawing.Point(167, 78)
        Me.txtEmail.MaxLength = 25
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(166, 20)
        Me.txtEmail.TabIndex = 71
        '
        'txtNafn
        '
        Me.txtNafn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtNafn.Location = New System.Drawing.Point(167, 52)
        Me.txtNafn.MaxLength = 31
        Me.txtNafn.Name = "txtNafn"
        Me.txtNafn.Size = New System.Drawing.Size(166, 20)
        Me.txtNafn.TabIndex = 70
        '
        'btnStadfesta
        '
        Me.btnStadfesta.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnStadfesta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStadfesta.Image = TryCast(resources.GetObject("btnStadfesta.Image"), System.Drawing.Image)
        Me.btnStadfesta.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnStadfesta.Location = New System.Drawing.Point(273, 113)
        Me.btnStadfesta.MaximumSize = New System.Drawing.Size(95, 25)
        Me.btnStadfesta.Name = "btnStadfesta"
        Me.btnStadfesta.Size = New System.Drawing.Size(95, 25)
        Me.btnStadfesta.TabIndex = 72
        Me.btnStadfesta.Text = "Staðfesta"
        Me.btnStadfesta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = TryCast(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(273, 155)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(95, 24)
        Me.btnExit.TabIndex = 73
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label2.Location = New System.Drawing.Point(131, 13)
        Me.label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(237, 22)
        Me.label2.TabIndex = 74
        Me.label2.Text = "Nafn og netfang notanda"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Nafnognetfang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(398, 193)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtNafn)
        Me.Controls.Add(Me.btnStadfesta)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.label2)
        Me.Icon = TryCast(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Nafnognetfang"
        Me.Text = "Íbúasýn - Nafn og netfang notanda"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents lblGeymalit As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents txtEmail As System.Windows.Forms.TextBox
    Private WithEvents txtNafn As System.Windows.Forms.TextBox
    Private WithEvents btnStadfesta As System.Windows.Forms.Button
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents label2 As System.Windows.Forms.Label
End Class
End Namespace
