Namespace PelsaTix
    Partial Class Hreyfingar
        Inherits System.Windows.Forms.Form

        Private WithEvents dateTimePickerFra As System.Windows.Forms.DateTimePicker
        Private WithEvents Msg As System.Windows.Forms.Label
        Private WithEvents progressBar2 As System.Windows.Forms.ProgressBar
        Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
        Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
        Private WithEvents label6 As System.Windows.Forms.Label
        Private WithEvents LblTeljari1 As System.Windows.Forms.Label
        Private WithEvents lblGeymalit As System.Windows.Forms.Label
        Private WithEvents btnExcel2 As System.Windows.Forms.Button
        Private WithEvents lblFyrirsogn As System.Windows.Forms.Label
        Private WithEvents dataGridView As System.Windows.Forms.DataGridView
        Private WithEvents btnExit As System.Windows.Forms.Button
        Private WithEvents btnExcel1 As System.Windows.Forms.Button
    End Class
End Namespace
