Namespace PelsaTix
''' <summary>
''' Asks for the server of the database VALNERO-WinServer and stores the public name with it.
''' </summary>
Partial Public Class Grunnar

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Grunnar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToScreen()
        ' The test is exact, trailing blanks included, so only "Rangur" padded to ten characters
        ' counts as a failed connection; the server now registered for the name is then offered
        ' for correction.
        If Globals.xgblFannGrunn = "Rangur    " Then
            lblAstaeda.Text = "Ekki tókst að tengjast grunninum VALNERO-WinServer. Sláðu inn réttan netþjón."
            txtServer.Text = ASNA.DataGate.Providers.DatabaseName.GetServer("VALNERO-WinServer")
        Else
            lblAstaeda.Text = "Engin tenging við grunninn VALNERO-WinServer er til. Sláðu inn netþjón."
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A blank or all-space entry keeps the form open and changes nothing.
        If txtServer.Text.Trim() = "" Then
            MessageBox.Show(Me, "Netþjónn má ekki vera auður", "Villa", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return
        End If
        Globals.DbTenging = txtServer.Text.Trim()
        ASNA.DataGate.Providers.DatabaseName.Add("*PUBLIC/VALNERO-WinServer", Globals.DbTenging)
        ' Set only on this path, so closing the form another way leaves xgblTilBaka as it was.
        Globals.xgblTilBaka = "OK"
        Close()
    End Sub

End Class
End Namespace
