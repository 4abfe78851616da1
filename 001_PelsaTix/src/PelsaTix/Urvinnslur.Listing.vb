' Builds a selection form that fills a district list from one of four district files and a street
' list from the street file picked by the processing type in Globals.xglburvinnslur, keeping the
' street and name-list controls in step with what is chosen. BtnUtlistun_Click runs villuleit
' first, because it checks the birth-year range and stores it in Globals, and then turns the
' choices into a report number. It walks the matching street file and, for each street kept, reads
' that street's residents from AM0106L by address key and filters them. Accepted residents are
' written into a new member of IV0000P and IV0001P, either one row each or as counts per key. The
' member name and report number then go through Globals to UrvinnslurFRH. Every read loop shares
' the ekkitil end-of-file flag and the record fields that each read fills, such as IGGATA and
' ATFART.
Imports System.Threading
Imports ASNA.DataGate.Client
Imports ASNA.VisualRPG.Runtime
Namespace PelsaTix
Partial Public Class Urvinnslur
    Inherits System.Windows.Forms.Form

    '***********************************************************************
    'Fyllir Combo Box nr. 1 með leikskólum.
    Private Sub FyllaCboLeiksk()
        ' Reads IL0000P in key order and adds one CboListi item per record after "*Allt". Each
        ' item starts with the district number padded to four characters.
        ' CboListi_SelectedValueChanged, villuleit and BtnUtlistun_Click read those first four
        ' characters back, so the padding must keep exactly that width.
        Dim xhverf As String
        xhverf = "    "

        CboListi.Items.Add("*Allt")
        Dim xdb As DBFile
        Dim xs2 As a.Urvinnslur_IL0000P.IL0000P1.Key

        ' With the key part set to -9999, below any district number the four-digit formatting can
        ' show, the seek starts the reads at the lowest key.
        xdb = IL0000P
        xs2 = CType(xdb, IL0000P_f).KeyIL0000P1
        With xs2
            .ILHVER = -9999
            .KeyPartCount = 1
        End With
        xdb.Seek("*FILE", CType(IL0000P, IL0000P_f).KeyIL0000P1, 47)
        ' ekkitil becomes "1" once a read sets the thread's "%eof" data slot. It is cleared to "0"
        ' before each read, so the inner If always takes the slot's value.
        ekkitil = "0"c
        IL0000P.ReadSeq("*FILE", True, False, aqm(99))
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        While ekkitil = "0"c
            ' The number is written right-aligned into four characters, and the branch below
            ' blanks its leading zeros. For example, ILHVER 7 gives "0007" and then "   7", and 42
            ' gives "  42". Values of 1000 or more keep all four digits.
            xhverf = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ILHVER, 4, 0), xhverf)
            'Fyllir x í hverfisnr upp að 4 stöfum, getur verið x í fremstu tveimur stöfunum.
            If ILHVER < 10 Then
                xhverf = MemUnit.MergeLeft("   ", xhverf)
            ElseIf (ILHVER < 100) Then
                xhverf = MemUnit.MergeLeft("  ", xhverf)
            ElseIf (ILHVER < 1000) Then
                xhverf = MemUnit.MergeLeft(" ", xhverf)
            End If
            ' The item text is the padded number, a space, then the name field ILHVEH from the
            ' same record.
            CboListi.Items.Add(xhverf & " " & ILHVEH)
            ekkitil = "0"c
            IL0000P.ReadSeq("*FILE", True, False, aqm(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        End While
        ' After filling, the street list, its label and chkGotur are left disabled, and chkHverfi
        ' is checked, matching what CboListi_SelectedValueChanged does for "*Allt".
        CboListi.Text = "*Allt"
        chkGotur.Enabled = False
        CboGotur.Text = "*Allt"
        CboGotur.Enabled = False
        LblGotur.Enabled = False
        chkGotur.Checked = Not (HelperFunctions.ToChar("0") = "0"c)
        chkHverfi.Checked = True

    End Sub
    '*******************************************************************************
    'Fyllir Combo Box nr. 1 með gaggóum.
    Private Sub FyllaCboGaggov()

        ' Works the same way as FyllaCboLeiksk but reads IQ0000P, taking the number from IQHVER
        ' and the text from IQHVEH.
        Dim xhverf As String
        xhverf = "    "

        CboListi.Items.Add("*Allt")
        Dim xdb As DBFile
        Dim xs2 As a.Urvinnslur_IQ0000P.IQ0000P1.Key

        xdb = IQ0000P
        xs2 = CType(xdb, IQ0000P_f).KeyIQ0000P1
        With xs2
            .IQHVER = -9999
            .KeyPartCount = 1
        End With
        xdb.Seek("*FILE", CType(IQ0000P, IQ0000P_f).KeyIQ0000P1, 47)
        ekkitil = "0"c
        IQ0000P.ReadSeq("*FILE", True, False, aqm(99))
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        While ekkitil = "0"c
            xhverf = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IQHVER, 4, 0), xhverf)
            'Fyllir x í hverfisnr upp að 4 stöfum, getur verið x í fremstu tveimur stöfunum.
            If IQHVER < 10 Then
                xhverf = MemUnit.MergeLeft("   ", xhverf)
            ElseIf (IQHVER < 100) Then
                xhverf = MemUnit.MergeLeft("  ", xhverf)
            ElseIf (IQHVER < 1000) Then
                xhverf = MemUnit.MergeLeft(" ", xhverf)
            End If
            CboListi.Items.Add(xhverf & " " & IQHVEH)
            ekkitil = "0"c
            IQ0000P.ReadSeq("*FILE", True, False, aqm(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        End While

        CboListi.Text = "*Allt"
        chkGotur.Enabled = False
        CboGotur.Text = "*Allt"
        CboGotur.Enabled = False
        LblGotur.Enabled = False
        chkGotur.Checked = Not (HelperFunctions.ToChar("0") = "0"c)
        chkHverfi.Checked = True

    End Sub
    '*******************************************************************************
    'Þessi sub fyllir Combo Box nr. 1 með skólahverfum.
    Private Sub FyllaCboskolahv()
        ' Works the same way as FyllaCboLeiksk but reads IS0000P, taking the number from ISHVER
        ' and the text from ISHVEH.
        Dim xhverf As String
        xhverf = "    "

        CboListi.Items.Add("*Allt")
        Dim xdb As DBFile
        Dim xs2 As a.Urvinnslur_IS0000P.IS0000P1.Key

        xdb = IS0000P
        xs2 = CType(xdb, IS0000P_f).KeyIS0000P1
        With xs2
            .ISHVER = -9999
            .KeyPartCount = 1
        End With
        xdb.Seek("*FILE", CType(IS0000P, IS0000P_f).KeyIS0000P1, 47)
        ekkitil = "0"c
        IS0000P.ReadSeq("*FILE", True, False, aqm(99))
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        While ekkitil = "0"c
            xhverf = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ISHVER, 4, 0), xhverf)
            'Fyllir x í hverfisnr upp að 4 stöfum, getur verið x í fremstu tveimur stöfunum.
            If ISHVER < 10 Then
                xhverf = MemUnit.MergeLeft("   ", xhverf)
            ElseIf (ISHVER < 100) Then
                xhverf = MemUnit.MergeLeft("  ", xhverf)
            ElseIf (ISHVER < 1000) Then
                xhverf = MemUnit.MergeLeft(" ", xhverf)
            End If
            CboListi.Items.Add(xhverf & " " & ISHVEH)
            ekkitil = "0"c
            IS0000P.ReadSeq("*FILE", True, False, aqm(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        End While
        CboListi.Text = "*Allt"
        chkGotur.Enabled = False
        CboGotur.Text = "*Allt"
        CboGotur.Enabled = False
        LblGotur.Enabled = False
        chkGotur.Checked = Not (HelperFunctions.ToChar("0") = "0"c)
        chkHverfi.Checked = True

    End Sub
    '****************************************************************************
    'Fyllir Combo Boxið Kjördæmi
    Private Sub FyllaCboKjord()
        ' Works the same way as FyllaCboLeiksk for IK0000P, taking the number from IKKJOR and the
        ' text from IKKJOH. Here CboListi.Text is set to "*Allt" before the reads rather than
        ' after them.
        Dim xhverf As String
        xhverf = "    "

        CboListi.Items.Add("*Allt")
        CboListi.Text = "*Allt"

        Dim xdb As DBFile
        Dim xs2 As a.Urvinnslur_IK0000P.IK0000P1.Key

        xdb = IK0000P
        xs2 = CType(xdb, IK0000P_f).KeyIK0000P1
        With xs2
            .IKKJOR = -9999
            .KeyPartCount = 1
        End With
        xdb.Seek("*FILE", CType(IK0000P, IK0000P_f).KeyIK0000P1, 47)
        ekkitil = "0"c
        IK0000P.ReadSeq("*FILE", True, False, aqm(99))
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        While ekkitil = "0"c
            xhverf = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IKKJOR, 4, 0), xhverf)
            'Fyllir x í hverfisnr upp að 4 stöfum, getur verið x í fremstu tveimur stöfunum.
            If IKKJOR < 10 Then
                xhverf = MemUnit.MergeLeft("   ", xhverf)
            ElseIf (IKKJOR < 100) Then
                xhverf = MemUnit.MergeLeft("  ", xhverf)
            ElseIf (IKKJOR < 1000) Then
                xhverf = MemUnit.MergeLeft(" ", xhverf)

            End If
            CboListi.Items.Add(xhverf & " " & IKKJOH)
            ekkitil = "0"c
            IK0000P.ReadSeq("*FILE", True, False, aqm(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        End While
        chkGotur.Enabled = False
        CboGotur.Enabled = False
        CboGotur.Text = "*Allt"
        LblGotur.Enabled = False

        chkGotur.Checked = Not (HelperFunctions.ToChar("0") = "0"c)
        chkHverfi.Checked = True
    End Sub
    '***************************************************************************
    'Fyllir combo með þeim göturm sem eru í viðeigandi segulbandi.
    Private Sub fyllaCbogotur()
        ' Fills CboGotur with every street of the street file that matches the processing type,
        ' after a leading "*Allt". A street stored once per district appears once per record, so
        ' names can repeat.
        CboGotur.Items.Add("*Allt")
        CboGotur.Text = "*Allt"
        Dim xdb As DBFile
        ' Globals.xglburvinnslur is compared with seven-character literals padded with blanks. A
        ' value that matches none of the five branches leaves only "*Allt" in CboGotur.
        If HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Hverfi ") = 0 Then
            Dim xs5 As a.Urvinnslur_IG0002L.IG0000P1.Key
            xdb = IG0002L
            xs5 = CType(xdb, IG0002L_f).KeyIG0000P1
            With xs5
                .IGHVER = -9999
                .KeyPartCount = 1
            End With
            xdb.Seek("*FILE", CType(IG0002L, IG0002L_f).KeyIG0000P1, 47)
            ekkitil = "0"c
            IG0002L.ReadSeq("*FILE", True, False, aqm(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            While ekkitil = "0"c
                CboGotur.Items.Add(IGGATA)
                ekkitil = "0"c
                IG0002L.ReadSeq("*FILE", True, False, aqm(99))
                ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            End While
        ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Gaggo  ") = 0 Then
            ' This branch seeks from IGKOD1 = 0 rather than -9999.
            Dim xs5 As DataBuffers.Urvinnslur_IG0010L.IG0000P1.Key
            xdb = IG0010L
            xs5 = CType(xdb, IG0010L_f).KeyIG0000P1
            With xs5
                .IGKOD1 = 0
                .KeyPartCount = 1
            End With
            xdb.Seek("*FILE", CType(IG0010L, IG0010L_f).KeyIG0000P1, 47)
            ekkitil = "0"c
            IG0010L.ReadSeq("*FILE", True, False, aqm(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            While ekkitil = "0"c
                CboGotur.Items.Add(IGGATA)
                ekkitil = "0"c
                IG0010L.ReadSeq("*FILE", True, False, aqm(99))
                ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            End While
        ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Skoli  ") = 0 Then
            Dim xs5 As a.Urvinnslur_IG0003L.IG0000P1.Key
            xdb = IG0003L
            xs5 = CType(xdb, IG0003L_f).KeyIG0000P1
            With xs5
                .IGSKOL = -9999
                .KeyPartCount = 1
            End With
            xdb.Seek("*FILE", CType(IG0003L, IG0003L_f).KeyIG0000P1, 47)
            ekkitil = "0"c
            IG0003L.ReadSeq("*FILE", True, False, aqm(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            While ekkitil = "0"c
                CboGotur.Items.Add(IGGATA)
                ekkitil = "0"c
                IG0003L.ReadSeq("*FILE", True, False, aqm(99))
                ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            End While
        ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Leiksk ") = 0 Then
            Dim xs5 As a.Urvinnslur_IG0004L.IG0000P1.Key
            xdb = IG0004L
            xs5 = CType(xdb, IG0004L_f).KeyIG0000P1
            With xs5
                .IGLEIK = -9999
                .KeyPartCount = 1
            End With
            xdb.Seek("*FILE", CType(IG0004L, IG0004L_f).KeyIG0000P1, 47)
            ekkitil = "0"c
            IG0004L.ReadSeq("*FILE", True, False, aqm(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            While ekkitil = "0"c
                CboGotur.Items.Add(IGGATA)
                ekkitil = "0"c
                IG0004L.ReadSeq("*FILE", True, False, aqm(99))
                ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            End While
        ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Kjord  ") = 0 Then
            Dim xs5 As a.Urvinnslur_IG0005L.IG0000P1.Key
            xdb = IG0005L
            xs5 = CType(xdb, IG0005L_f).KeyIG0000P1
            With xs5
                .IGKJOR = -9999
                .KeyPartCount = 1
            End With
            xdb.Seek("*FILE", CType(IG0005L, IG0005L_f).KeyIG0000P1, 47)
            ekkitil = "0"c
            IG0005L.ReadSeq("*FILE", True, False, aqm(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            While ekkitil = "0"c
                CboGotur.Items.Add(IGGATA)
                ekkitil = "0"c
                IG0005L.ReadSeq("*FILE", True, False, aqm(99))
                ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            End While
        End If
    End Sub
    '***************************************************************************************
    'Þessi sub eyðir skilaboðum í skilaboðaglugganum og leitar að villum í valinu.
    Private Sub villuleit()
        ' villuleit clears the message line, copies the chosen years and district into Globals,
        ' and sets villa to "ja" on the first error it finds. BtnUtlistun_Click stops when villa
        ' is "ja".
        Msg.Text = " "
        ' villa is blanked first so that a "ja" from an earlier click does not block a corrected
        ' choice.
        villa = MemUnit.MergeRight("  ", villa)
        If HelperFunctions.CompareStrings(cboFarFra.Text, "*Allt") <> 0 Then
            ' The year text is laid over the four-digit value, so "1985" gives 1985. The global
            ' changes only when a year is chosen, which is why BtnUtlistun_Click checks the combo
            ' texts again before using it.
            Globals.xglbffra = MemUnit.MemUnitsToDecimal(MemUnit.MergeLeft(MemUnit.CharToMemUnitsSigned(cboFarFra.Text), MemUnit.DecimalToMemUnitsSigned(Globals.xglbffra, 4, 0)), 4, 0)
        End If
        If HelperFunctions.CompareStrings(CboFarTil.Text, "*Allt") <> 0 Then
            Globals.xglbftil = MemUnit.MemUnitsToDecimal(MemUnit.MergeLeft(MemUnit.CharToMemUnitsSigned(CboFarTil.Text), MemUnit.DecimalToMemUnitsSigned(Globals.xglbftil, 4, 0)), 4, 0)
        End If
        If HelperFunctions.CompareStrings(CboListi.Text, "*Allt") <> 0 Then
            ' xglblisti receives the first four characters of the list item, which is the padded
            ' district number written by the fill methods, for example "  42".
            Globals.xglblisti = MemUnit.MergeLeft(HelperFunctions.DoBuiltInSubSt(CboListi.Text, 1, 4), Globals.xglblisti)
        End If
        ' Choosing "*Allt" on only one side of the birth-year range is rejected first. The
        ' comparison of years in the last branch is made only when both sides are years: with
        ' both "*Allt" the globals still hold years chosen earlier.
        If (HelperFunctions.CompareStrings(cboFarFra.Text, "*Allt") = 0) AndAlso Not (HelperFunctions.CompareStrings(CboFarTil.Text, "*Allt") = 0) Then
            ' Each error branch sets villa to "ja", returns focus to the from-year combo and shows
            ' a red message. Only one message is shown per check.
            villa = MemUnit.MergeRight("ja", villa)
            cboFarFra.Focus()
            Msg.ForeColor = Color.Red
            Msg.Text = "Ef velja á *Allt þarf að vera *Allt bæði í frá og til!"
        ElseIf (HelperFunctions.CompareStrings(CboFarTil.Text, "*Allt") = 0) AndAlso Not (HelperFunctions.CompareStrings(cboFarFra.Text, "*Allt") = 0) Then
            villa = MemUnit.MergeRight("ja", villa)
            cboFarFra.Focus()
            Msg.ForeColor = Color.Red
            Msg.Text = "Ef velja á *Allt þarf að vera *Allt bæði í frá og til!"


        ElseIf HelperFunctions.CompareStrings(cboFarFra.Text, "*Allt") <> 0 AndAlso Globals.xglbffra > Globals.xglbftil Then
            villa = MemUnit.MergeRight("ja", villa)
            cboFarFra.Focus()
            Msg.ForeColor = Color.Red
            Msg.Text = "Fæðingarár frá verður að vera minna en fæðingarár til!"
        End If
    End Sub

    '**************************************************************************************
    '***************************************************************************************
    ' Þessi subrutina lokar glugganum
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    '****************************************************************************************
    Private Sub CboListi_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboListi.SelectedValueChanged
        ' Keeps CboGotur consistent with the district chosen. "*Allt" disables street choice. A
        ' single district reloads CboGotur with only that district's streets from the street file
        ' matching Globals.xglburvinnslur.
        Dim xtic As System.Boolean
        xtic = True
        Dim xhverfi As System.Decimal
        ' With all districts chosen, chkGotur is unchecked and disabled. It is turned back on only
        ' when both birth years are set and chkHverfi is checked, the same condition
        ' chkAldur_CheckedChanged uses.
        If HelperFunctions.CompareStrings(CboListi.Text, "*Allt") = 0 Then
            CboGotur.Enabled = False
            chkGotur.Checked = False
            chkGotur.Enabled = False
            LblGotur.Enabled = False
            If Not (HelperFunctions.CompareStrings(cboFarFra.Text, "*Allt") = 0) AndAlso Not (HelperFunctions.CompareStrings(CboFarTil.Text, "*Allt") = 0) AndAlso (chkHverfi.Checked = xtic) AndAlso HelperFunctions.CompareStrings(CboListi.Text, "*Allt") = 0 Then
                chkGotur.Enabled = True
            End If
        ElseIf HelperFunctions.CompareStrings(CboListi.Text, "*Allt") <> 0 Then
            ' CboGotur is cleared so that streets of a previously chosen district do not stay in
            ' the list.
            CboGotur.Items.Clear()
            CboGotur.Items.Add("*Allt")
            CboGotur.Text = "*Allt"
            ' The first four characters of the item become the district number, so "  42 "
            ' followed by a name gives 42. This local xhverfi is separate from the field that
            ' BtnUtlistun_Click sets.
            xhverfi = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(HelperFunctions.DoBuiltInSubSt(CboListi.Text, 1, 4)), MemUnit.DecimalToMemUnitsSigned(xhverfi, 4, 0)), 4, 0)
            If HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Hverfi ") = 0 Then
                Dim xdb As DBFile
                Dim xs6 As a.Urvinnslur_IG0002L.IG0000P1.Key
                xdb = IG0002L
                xs6 = CType(xdb, IG0002L_f).KeyIG0000P1
                With xs6
                    .IGHVER = xhverfi
                    .KeyPartCount = 1
                End With
                ' The seek starts at the first record with the chosen key. The loop stops at the
                ' first record whose key differs, so only records stored together under that key
                ' are listed.
                xdb.Seek("*FILE", CType(IG0002L, IG0002L_f).KeyIG0000P1, 47)
                ekkitil = "0"c
                IG0002L.ReadSeq("*FILE", True, False, aqm(99))
                ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                While (ekkitil = "0"c) AndAlso (IGHVER = xhverfi)
                    CboGotur.Items.Add(IGGATA)
                    ekkitil = "0"c
                    IG0002L.ReadSeq("*FILE", True, False, aqm(99))
                    ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                End While
            ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Gaggo  ") = 0 Then
                ' The Gaggo branch keys IG0010L on IGKOD1, while the other branches use the
                ' district field of their own file.
                Dim xs5 As DataBuffers.Urvinnslur_IG0010L.IG0000P1.Key
                Dim xdb As DBFile

                xdb = IG0010L
                xs5 = CType(xdb, IG0010L_f).KeyIG0000P1

                With xs5
                    .IGKOD1 = xhverfi
                    .KeyPartCount = 1
                End With
                xdb.Seek("*FILE", CType(IG0010L, IG0010L_f).KeyIG0000P1, 47)
                ekkitil = "0"c
                IG0010L.ReadSeq("*FILE", True, False, aqm(99))
                ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                While (ekkitil = "0"c) AndAlso (IGKOD1 = xhverfi)
                    CboGotur.Items.Add(IGGATA)
                    ekkitil = "0"c
                    IG0010L.ReadSeq("*FILE", True, False, aqm(99))
                    ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                End While
            ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Skoli  ") = 0 Then
                Dim xdb As DBFile
                Dim xs5 As a.Urvinnslur_IG0003L.IG0000P1.Key
                xdb = IG0003L
                xs5 = CType(xdb, IG0003L_f).KeyIG0000P1
                With xs5
                    .IGSKOL = xhverfi
                    .KeyPartCount = 1
                End With
                xdb.Seek("*FILE", CType(IG0003L, IG0003L_f).KeyIG0000P1, 47)
                ekkitil = "0"c
                IG0003L.ReadSeq("*FILE", True, False, aqm(99))
                ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                While (ekkitil = "0"c) AndAlso (IGSKOL = xhverfi)
                    CboGotur.Items.Add(IGGATA)
                    ekkitil = "0"c
                    IG0003L.ReadSeq("*FILE", True, False, aqm(99))
                    ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                End While
            ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Leiksk ") = 0 Then
                Dim xdb As DBFile
                Dim xs5 As a.Urvinnslur_IG0004L.IG0000P1.Key
                xdb = IG0004L
                xs5 = CType(xdb, IG0004L_f).KeyIG0000P1
                With xs5
                    .IGLEIK = xhverfi
                    .KeyPartCount = 1
                End With
                xdb.Seek("*FILE", CType(IG0004L, IG0004L_f).KeyIG0000P1, 47)
                ekkitil = "0"c
                IG0004L.ReadSeq("*FILE", True, False, aqm(99))
                ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                While (ekkitil = "0"c) AndAlso (IGLEIK = xhverfi)
                    CboGotur.Items.Add(IGGATA)
                    ekkitil = "0"c
                    IG0004L.ReadSeq("*FILE", True, False, aqm(99))
                    ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                End While
            ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Kjord  ") = 0 Then
                Dim xdb As DBFile
                Dim xs5 As a.Urvinnslur_IG0005L.IG0000P1.Key
                xdb = IG0005L
                xs5 = CType(xdb, IG0005L_f).KeyIG0000P1
                With xs5
                    .IGKJOR = xhverfi
                    .KeyPartCount = 1
                End With
                xdb.Seek("*FILE", CType(IG0005L, IG0005L_f).KeyIG0000P1, 47)
                ekkitil = "0"c
                IG0005L.ReadSeq("*FILE", True, False, aqm(99))
                ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                While (ekkitil = "0"c) AndAlso (IGKJOR = xhverfi)
                    CboGotur.Items.Add(IGGATA)
                    ekkitil = "0"c
                    IG0005L.ReadSeq("*FILE", True, False, aqm(99))
                    ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                End While
            End If
            ' Once a district is chosen, the street list, its label and chkGotur are all enabled,
            ' whatever the age settings.
            CboGotur.Enabled = True
            chkGotur.Enabled = True
            LblGotur.Enabled = True
        End If
    End Sub


    '**************************************************************************************
    Private Sub chkAldur_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAldur.CheckedChanged
        ' Enables the birth-year combos to follow chkAldur. It then enables chkGotur only when
        ' ages are on, both years are set, chkHverfi is checked and all districts are chosen;
        ' otherwise chkGotur is disabled and unchecked.
        Dim xtic As System.Boolean
        xtic = True
        Dim xann As String
        xann = " "
        ' The check state is turned into a one-character string and compared with "0" to decide
        ' whether the year range can be edited.
        xann = MemUnit.MergeRight(MemUnit.Int4ToMemUnits(CInt(chkAldur.CheckState)), xann)
        If HelperFunctions.CompareStrings(xann, "0") = 0 Then
            cboFarFra.Enabled = False
            CboFarTil.Enabled = False
        Else
            cboFarFra.Enabled = True
            CboFarTil.Enabled = True
        End If
        ' This can disable chkGotur after CboListi_SelectedValueChanged enabled it for a single
        ' district, so the order of clicks changes what can be chosen.
        If (chkAldur.Checked = xtic) AndAlso Not (HelperFunctions.CompareStrings(cboFarFra.Text.Trim, "*Allt") = 0) AndAlso Not (HelperFunctions.CompareStrings(CboFarTil.Text.Trim, "*Allt") = 0) AndAlso (chkHverfi.Checked = xtic) AndAlso HelperFunctions.CompareStrings(CboListi.Text.Trim, "*Allt") = 0 Then
            chkGotur.Enabled = True
        Else
            chkGotur.Enabled = False
            chkGotur.Checked = False
        End If
    End Sub

    '***************************************************************************************
    'Útlistun: les íbúa gatnanna í valinni skrá, skrifar niðurstöðuna í member IV-skránna og
    'birtir hana í UrvinnslurFRH.
    Private Sub BtnUtlistun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUtlistun.Click
        ' villuleit must run first, because the year filter below reads the Globals.xglbffra and
        ' Globals.xglbftil values it sets.
        villuleit()
        If HelperFunctions.CompareStrings(villa, "ja") = 0 Then
            Return
        End If
        ' Report number as UrvinnslurFRH reads it: 1 no districts; 2/3 all districts without/with
        ' ages; 8 name list of all districts; 4/5 all streets of one district; 6/7 one street.
        Dim nr As String
        ' For example, with chkHverfi checked, CboListi on "*Allt", chkGotur unchecked and
        ' chkAldur checked, the report number is "3".
        If Not chkHverfi.Checked Then
            nr = "1"
        ElseIf HelperFunctions.CompareStrings(CboListi.Text, "*Allt") = 0 Then
            nr = If(chkGotur.Checked, "8", If(chkAldur.Checked, "3", "2"))
        ElseIf HelperFunctions.CompareStrings(CboGotur.Text, "*Allt") = 0 Then
            nr = If(chkAldur.Checked, "5", "4")
        Else
            nr = If(chkAldur.Checked, "7", "6")
        End If
        ' chkHverfi disables chkGotur without clearing it, so report 1 never lists names.
        Dim nafnalisti As Boolean = chkGotur.Checked AndAlso nr <> "1"
        ' The year range filters residents only when ages are on and both ends are actual years.
        ' This keeps stale Globals values from a previous choice out of the filter.
        Dim aldursbil As Boolean = chkAldur.Checked AndAlso HelperFunctions.CompareStrings(cboFarFra.Text, "*Allt") <> 0 AndAlso HelperFunctions.CompareStrings(CboFarTil.Text, "*Allt") <> 0
        ' Reports 4-7 are for one district, 6 and 7 for one street of it.
        Dim eittHverfi As Boolean = nr >= "4" AndAlso nr <= "7"
        Dim einGata As Boolean = nr = "6" OrElse nr = "7"
        If eittHverfi Then
            ' This sets the form-level xhverfi to the district in the first four characters of the
            ' CboListi item, as in CboListi_SelectedValueChanged.
            xhverfi = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(HelperFunctions.DoBuiltInSubSt(CboListi.Text, 1, 4)), MemUnit.DecimalToMemUnitsSigned(xhverfi, 4, 0)), 4, 0)
        End If
        ' dagsidag is loaded with today's month and day as four digits, month first.
        dagsidag.LoadFromBuffer(System.DateTime.Today.ToString("MMdd"))

        ' The member is new for each run and is made in both files, as UrvinnslurFRH opens both.
        MemberName = "U" & System.DateTime.Now.ToString("HHmmssfff")
        IV0000P.MemberName = MemberName
        IV0001P.MemberName = MemberName
        ' Both IV files are opened for read, write, change and delete, and the address file only
        ' for reading.
        IV0000P.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.RWCD, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)
        IV0001P.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.RWCD, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)
        AM0106L.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)
        ' IG0006L is the default street file, used when adgerd is none of "G", "S", "L" or "K".
        ' The same letter later chooses the district field.
        Dim gotur As DBFile = IG0006L
        If adgerd = "G" Then gotur = IG0010L
        If adgerd = "S" Then gotur = IG0007L
        If adgerd = "L" Then gotur = IG0008L
        If adgerd = "K" Then gotur = IG0009L
        ' The Gaggo list (IG0010L) stays open from Load for the street choices: leave it open.
        Dim opnadHer As Boolean = Not gotur.IsOpen
        If opnadHer Then gotur.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)

        Me.Cursor = Cursors.WaitCursor
        ' teljari counts every accepted resident, whether it is written as a row or added to a
        ' count.
        teljari = 0
        ' fjoldi holds counts when names are not listed. A SortedDictionary keeps its keys
        ' ordered, so the rows are written sorted by district, street code, year and street name.
        Dim fjoldi As New SortedDictionary(Of String, Decimal)
        ' The municipality the main window set: the register holds residents of others too.
        Dim svf As String = Globals.xglbsvnr
        ' Every record of the chosen street file is read in turn. The filter below skips streets
        ' outside the chosen district or street.
        gotur.Seek("*FILE", Nothing, 5)
        ekkitil = "0"c
        gotur.ReadSeq("*FILE", True, False, aqm(99))
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        While ekkitil = "0"c
            ' hverfi takes the district field that belongs to adgerd, which is the same field the
            ' fill methods and CboListi_SelectedValueChanged key on.
            hverfi = IGHVER
            If adgerd = "G" Then hverfi = IGKOD1
            If adgerd = "S" Then hverfi = IGSKOL
            If adgerd = "L" Then hverfi = IGLEIK
            If adgerd = "K" Then hverfi = IGKJOR
            ' With no district chosen, every street passes. With a district chosen but the street
            ' on "*Allt", every street of that district passes.
            If (Not eittHverfi OrElse hverfi = xhverfi) AndAlso (Not einGata OrElse HelperFunctions.CompareStrings(CboGotur.Text, IGGATA) = 0) Then
                With CType(AM0106L, AM0106L_f).KeyAM0001P1
                    ' The address key is the municipality, then the street code, then "0000" for
                    ' the house part, padded on the right to 31 characters.
                    .ATBTIL = FixedString.AdjustRightLength(svf & IGSTGR & "0000", 31)
                    .KeyPartCount = 1
                End With
                AM0106L.Seek("*FILE", CType(AM0106L, AM0106L_f).KeyAM0001P1, 47)
                ' Residents get their own end-of-file flag, ekkitil2, because reaching the end of
                ' AM0106L must not end the outer loop over streets.
                ekkitil2 = "0"c
                AM0106L.ReadSeq("*FILE", True, False, aqm(99))
                ekkitil2 = If(If(ekkitil2 = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                ' ATBTIL is laid over the start of stadgr so that its subfields split the key into
                ' municipality, street, house number and number. This is repeated after every
                ' read, because the loop condition tests those subfields.
                stadgr.LoadFromBuffer(MemUnit.MergeLeft(ATBTIL, stadgr.DumpToBuffer()))
                ' The loop stops at the first address that belongs to another municipality or
                ' street. The AndAlso keeps an end-of-file read from being tested on stale key
                ' parts.
                While ekkitil2 = "0"c AndAlso HelperFunctions.CompareStrings(stgrsvf, svf) = 0 AndAlso HelperFunctions.CompareStrings(stgrsta, IGSTGR) = 0
                    ' House numbers as the street's IGFLOK says: 1 all, 2 from-to, 3 odd, 4 even.
                    skrifaokey = "1"
                    ' With IGFLOK other than "1", house numbers are compared as strings with
                    ' IGNUMF and IGNUMT, and anything outside that range is dropped.
                    If HelperFunctions.CompareStrings(IGFLOK, "1") <> 0 AndAlso (HelperFunctions.CompareStrings(stgrhus, IGNUMF) < 0 OrElse HelperFunctions.CompareStrings(stgrhus, IGNUMT) > 0) Then skrifaokey = "0"
                    If HelperFunctions.CompareStrings(IGFLOK, "3") = 0 OrElse HelperFunctions.CompareStrings(IGFLOK, "4") = 0 Then
                        tala = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(stgrslettodda), MemUnit.DecimalToMemUnitsSigned(tala, 4, 0)), 4, 0)
                        ' The test drops a number whose parity is the opposite of the one asked
                        ' for. For example, 12 with IGFLOK "3" gives True = True and is dropped,
                        ' while 13 with IGFLOK "4" gives False = False and is also dropped.
                        If (tala Mod 2 = 0) = (HelperFunctions.CompareStrings(IGFLOK, "3") = 0) Then skrifaokey = "0"
                    End If
                    ' Residents with a non-blank ATAFDR or an ATHEIT of "UG" are never written.
                    If HelperFunctions.CompareStrings(ATAFDR, "    ") <> 0 OrElse HelperFunctions.CompareStrings(ATHEIT, "UG") = 0 Then skrifaokey = "0"
                    ' For "K", only athaldur18's result in aldur18 decides by age, and the year
                    ' range is not applied.
                    If adgerd = "K" Then
                        athaldur18()
                        If aldur18 <> "OK" Then skrifaokey = "0"
                    ElseIf aldursbil AndAlso (ATFART < Globals.xglbffra OrElse ATFART > Globals.xglbftil) Then
                        skrifaokey = "0"
                    End If
                    If skrifaokey = "1" Then
                        teljari = teljari + 1
                        ' IVADG combines the letter and the report number, so "S" and "5" give "S5
                        ' ".
                        IVADG = adgerd & nr & " "
                        IVHVER = If(nr = "1", 0D, hverfi)
                        ' These are string comparisons: "8" is not below "4", so report 8 keeps
                        ' the street code and name, while reports 1 to 3 blank them.
                        IVSTGR = If(nr < "4", "    ", IGSTGR)
                        IVGATA = If(nr < "4", " ", IGGATA)
                        ' The year is zeroed for report 2, and for reports 4 and 6 when no names
                        ' are listed, so that those residents fall into one count per street or
                        ' district.
                        IVFART = If(nr = "2" OrElse ((nr = "4" OrElse nr = "6") AndAlso Not nafnalisti), 0D, ATFART)
                        If nafnalisti Then
                            IVKTAL = ATKENN
                            IVNAFN = ATNAFN
                            IVHEIM = ATHEIM
                            IVKYN = ATKYN
                            IVFJOLSK = ATFJSK
                            IVFJOL = 0
                            skrifaIV(nr)
                        Else
                            ' For example, district 12, a blank street code, year 0 and street " "
                            ' give "0012" followed by four blanks, "0000" and " ". The fixed
                            ' widths let the loop below cut the key apart again.
                            Dim lykill As String = IVHVER.ToString("0000") & FixedString.AdjustRightLength(IVSTGR, 4) & IVFART.ToString("0000") & IVGATA
                            ' The first resident with a key stores 1, and each later one adds 1.
                            fjoldi(lykill) = If(fjoldi.ContainsKey(lykill), fjoldi(lykill), 0D) + 1D
                        End If
                    End If
                    ekkitil2 = "0"c
                    AM0106L.ReadSeq("*FILE", True, False, aqm(99))
                    ekkitil2 = If(If(ekkitil2 = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
                    stadgr.LoadFromBuffer(MemUnit.MergeLeft(ATBTIL, stadgr.DumpToBuffer()))
                End While
            End If
            ekkitil = "0"c
            gotur.ReadSeq("*FILE", True, False, aqm(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        End While
        ' The counts: one row per district, street and year the report keeps.
        For Each lykill As String In fjoldi.Keys
            IVADG = adgerd & nr & " "
            ' The offsets 0, 4, 8 and 12 match the widths used when the key was built: four for
            ' each of the first three parts, and the rest for the street name.
            IVHVER = CDec(lykill.Substring(0, 4))
            IVSTGR = lykill.Substring(4, 4)
            IVFART = CDec(lykill.Substring(8, 4))
            IVGATA = lykill.Substring(12)
            IVFJOL = fjoldi(lykill)
            IVKTAL = 0
            IVNAFN = " "
            IVHEIM = " "
            IVKYN = " "
            IVFJOLSK = 0
            skrifaIV(nr)
        Next
        ' The street file is closed only if this click opened it, so IG0010L stays open for the
        ' street choices.
        If opnadHer Then gotur.Close()
        AM0106L.Close()
        IV0000P.Close()
        IV0001P.Close()
        Me.Cursor = Cursors.Default

        ' The member name is padded to 20 characters for UrvinnslurFRH, and the report number
        ' tells it which layout to read.
        Globals.xglbMember = FixedString.AdjustRightLength(MemberName, 20)
        Globals.xglUtlistun = nr
        Dim frh As New UrvinnslurFRH()
        ' ShowDialog blocks until UrvinnslurFRH closes. The member written above stays in both
        ' files.
        frh.ShowDialog()
    End Sub

    ' Reports 5, 7 and 8 go to IV0001P, the others to IV0000P.
    Private Sub skrifaIV(ByVal nr As String)
        ' Write takes the record from the IV fields, so the caller must set every IV field before
        ' each call, as both write paths in BtnUtlistun_Click do.
        If nr = "5" OrElse nr = "7" OrElse nr = "8" Then
            IV0001P.Write("IV0001P1", aqm)
        Else
            IV0000P.Write("IV0000P1", aqm)
        End If
    End Sub

End Class
End Namespace
