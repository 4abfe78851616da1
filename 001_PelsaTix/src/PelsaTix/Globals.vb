' Holds the program's shared state and its startup path: a database object built in the shared
' constructor, a set of space-padded fixed-width strings and numeric fields shared across the
' forms, and the Main entry point. Main shows the start form and calls CheckDataBases.
' CheckDataBases looks for a registered connection name, offers the Grunnar dialog when the name
' is missing or will not open, and then opens the Cynelix form modally. Once that chain of modal
' dialogs returns, Main closes the database and exits the application.
Imports ASNA.VisualRPG.Runtime

Namespace PelsaTix
Public Class Globals

    ''' <summary>
    ''' Sized and filled by the instance constructor; ed and ee start as "0" alongside it.
    ''' </summary>
    Protected ec() As Char
    Protected ed As Char = "0"c
    Protected ee As Char = "0"c
    Public Shared ValneroDB As ASNA.VisualRPG.Runtime.Database
    Public Shared DbTenging As String
    Public Shared Upphafsmynd As Upphafsmynd
    Public Shared DbFound As Char
    Public Shared ErrorIndicator As Char
    Public Shared DbNames() As String
    Public Shared xglbsvnafn As String
    Public Shared xglbsvnr As String
    Public Shared xglbKeyrsludagur As String
    Public Shared xglbFjoldiIbua As Decimal
    Public Shared xglbTegHreyf As String
    Public Shared xglbAdSeturAdgerd As String
    Public Shared xglbAdseturskodi As String
    Public Shared xglbAdseturheim As String
    Public Shared xglbAdSeturpost As String
    Public Shared xglbAdSeturponr As String
    Public Shared xglburvinnslur As String
    Public Shared xglbFyrirsogn As String
    Public Shared xglUtlistun As String
    Public Shared xglbffra As Decimal
    Public Shared xglbftil As Decimal
    Public Shared xglblisti As String
    Public Shared xglbMember As String
    Public Shared xgblTilBaka As String
    Public Shared xgblFannGrunn As String
    Public Shared xgblTimerTimi As Decimal
    Public Shared xgblTimerTimi2 As Decimal
    Public Shared xgblKennitala As Decimal
    Public Shared xgblFjolsk As Decimal
    Public Shared xgblLoghForeldri As Decimal
    Public Shared xgblBusetuForeldri As Decimal
    Public Shared xgblMaki As Decimal
    Public Shared xgblVinnuKtala As Decimal
    Public Shared xgblFjolskLeit As Decimal
    Public Shared xgblKyn As String
    Public Shared xgblEink As String
    Public Shared xgblFart As Decimal
    Public Shared xgblDalkur As Decimal
    Public Shared xgblBirtaKerfisk As String
    Public Shared xgblBirtaUtang As String
    Public Shared xgblBirtaForsja As String
    Public Shared xgblForsjaFjoldi As Decimal
    Public Shared xgblIbud As String

    Public Sub New()
        ' Allocates 100 slots, indices 0 to 99. The loop below sets every one to "0", since the
        ' body runs before the test.
        ec = New Char(99) {}
        Dim idx As Integer
        Do
            ec(idx) = "0"c
            idx += 1
        Loop While idx < 100
    End Sub

    <System.STAThread()>
    Public Shared Sub Main(ByVal Args() As String)

        ' Set before any form is shown, so it is already in place when the start form loads.
        Globals.xgblTimerTimi2 = 1800000
        Globals.Upphafsmynd = New Upphafsmynd()
        Globals.Upphafsmynd.Show()
        ' The call blocks while its modal dialogs are open, so the close and exit below run only
        ' after the user finishes.
        Call Globals.CheckDataBases()

        ValneroDB.Close()
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Shared Sub CheckDataBases()

        Globals.DbFound = "0"c

        ' Gets the list of registered database names that the loop below scans.
        Globals.DbNames = ASNA.DataGate.Providers.DatabaseName.GetNames(True)

        For Each xDbNames As String In Globals.DbNames
            ' A Nothing entry ends the scan, so no names after it are checked.
            If xDbNames Is Nothing Then
                Exit For
            End If
            Dim xdb As String
            ' The name is upper-cased and trimmed, so matching ignores case and padding. Both the
            ' bare name and the *PUBLIC-prefixed form count as found, and the prefixed form is the
            ' one the shared constructor passes to the Database.
            xdb = xDbNames.ToUpper().Trim()
            If xdb.Trim() = "VALNERO-WINSERVER" OrElse
               xdb.Trim() = "*PUBLIC/VALNERO-WINSERVER" Then
                Globals.DbFound = "1"c
                Exit For
            End If
        Next

        If Globals.DbFound = "0"c Then
            '
            ' Ekki til tenging við grunninn, þurfum að stofna
            '
            Dim shx2 As System.Windows.Forms.DialogResult
            shx2 = MessageBox.Show("Ekki fannst gagnagrunnstenging við grunninn, þurfum að stofna", "Stofna þarf SQL-gagnagrunnstengingu ! ", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            ' 1 is DialogResult.OK. Cancel exits the application instead.
            If shx2 = 1 Then
                ' The value is padded to 10 characters, the same width as the 10-space initial
                ' value.
                Globals.xgblFannGrunn = "EkkiTil   "
                Dim FG = New Grunnar()
                FG.ShowDialog()

                ' The connection is opened only when xgblTilBaka holds "OK" after the dialog
                ' returns.
                If xgblTilBaka.ToString() = "OK" Then

                    ' Open reports failure by setting ErrorIndicator to "1" rather than by
                    ' throwing. Return then hands control back to Main, which closes and exits.
                    Globals.ValneroDB.Open(Globals.ErrorIndicator)
                    If Globals.ErrorIndicator = "1"c Then
                        MessageBox.Show("Ekki tókst að tengjast grunninum !", "Laga þarf gagnagrunnstengingu ! ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return
                    End If
                    Globals.Upphafsmynd.Hide()
                    Dim Ibua = New Cynelix()
                    Ibua.ShowDialog()
                Else
                    System.Windows.Forms.Application.Exit()
                End If
            Else
                System.Windows.Forms.Application.Exit()

            End If
        End If

        ' DbFound is not changed by the block above, so this branch runs only when the name was
        ' found in the initial scan.
        If Globals.DbFound = "1"c Then
            Globals.ValneroDB.Open(Globals.ErrorIndicator)
            If Globals.ErrorIndicator = "1"c Then
                '
                ' ekki tókst að tengjast grunninum, þurfum að laga stillingar
                '
                Dim shx As System.Windows.Forms.DialogResult
                shx = MessageBox.Show("Ekki tókst að tengjast grunninum, þurfum að laga !", "Laga þarf gagnagrunnstengingu ! ", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                If shx = 1 Then
                    ' This tells the Grunnar dialog that the connection exists but failed, as
                    ' opposed to "EkkiTil   " above. Both are 10 characters wide.
                    Globals.xgblFannGrunn = "Rangur    "

                    Dim FG = New Grunnar()
                    FG.ShowDialog()
                    If xgblTilBaka.ToString() = "OK" Then

                        Globals.ValneroDB.Open(Globals.ErrorIndicator)
                        If Globals.ErrorIndicator = "1"c Then
                            MessageBox.Show("Ekki tókst að tengjast grunninum !", "Laga þarf gagnagrunnstengingu ! ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return
                        End If
                        Globals.Upphafsmynd.Hide()
                        Dim Ibua = New Cynelix()
                        Ibua.ShowDialog()
                    Else
                        System.Windows.Forms.Application.Exit()
                    End If
                Else
                    System.Windows.Forms.Application.Exit()
                End If
            Else

                ' Keeps the start form on screen for one second before it is hidden, on the path
                ' where the connection opened at once.
                System.Threading.Thread.Sleep(1000)
                Globals.Upphafsmynd.Hide()

                Dim Ibua = New Cynelix()
                Ibua.ShowDialog()

            End If

        End If

    End Sub

    Shared Sub New()
        ' The shared constructor runs before Main first touches Globals, so ValneroDB is never
        ' Nothing there. The database is only created here; opening it is left to CheckDataBases.
        ValneroDB = New ASNA.VisualRPG.Runtime.Database("*Public/VALNERO-WinServer", VirtualTerminal.Default, OpenAccessDspF.Default)
        DbFound = "0"c
        ErrorIndicator = "0"c
        ' The strings start as runs of spaces of fixed widths, for example 30 here and 4 for
        ' xglbsvnr, rather than as Nothing.
        xglbsvnafn = "                              "
        xglbsvnr = "    "
        xglbKeyrsludagur = "          "
        xglbTegHreyf = " "
        xglbAdSeturAdgerd = " "
        xglbAdseturskodi = "            "
        xglbAdseturheim = "            "
        xglbAdSeturpost = "                     "
        xglbAdSeturAdgerd = " "
        xglbAdSeturponr = "   "
        xglburvinnslur = "       "
        xglbFyrirsogn = "                                   "
        xglUtlistun = " "
        xglblisti = "    "
        xglbMember = "                    "
        xgblTilBaka = "  "
        xgblFannGrunn = "          "

        xgblKyn = " "
        xgblEink = " "
        xgblBirtaKerfisk = " "
        xgblBirtaUtang = " "
        xgblBirtaForsja = " "
        xgblIbud = "    "
    End Sub
End Class
End Namespace
