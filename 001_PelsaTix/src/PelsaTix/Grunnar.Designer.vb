Namespace PelsaTix
Partial Class Grunnar
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblAstaeda As System.Windows.Forms.Label
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnHaetta As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.lblAstaeda = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnHaetta = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblAstaeda
        '
        Me.lblAstaeda.Location = New System.Drawing.Point(12, 12)
        Me.lblAstaeda.Name = "lblAstaeda"
        Me.lblAstaeda.Size = New System.Drawing.Size(360, 36)
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(12, 58)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(90, 20)
        Me.label1.Text = "Netþjónn:"
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(108, 56)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(264, 20)
        Me.txtServer.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(216, 92)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "Í lagi"
        '
        'btnHaetta
        '
        Me.btnHaetta.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnHaetta.Location = New System.Drawing.Point(297, 92)
        Me.btnHaetta.Name = "btnHaetta"
        Me.btnHaetta.Size = New System.Drawing.Size(75, 23)
        Me.btnHaetta.TabIndex = 2
        Me.btnHaetta.Text = "Hætta"
        '
        'Grunnar
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnHaetta
        Me.ClientSize = New System.Drawing.Size(384, 127)
        Me.Controls.Add(Me.btnHaetta)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lblAstaeda)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Grunnar"
        Me.Text = "Gagnagrunnstenging"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
