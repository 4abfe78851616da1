' Exports the records of the in-memory file MemfileHreyf2 to a new, visible Excel worksheet, and
' closes the form when Exit is pressed or the mouse has stayed still for a set time. The export
' writes a merged title, a date and time stamp, a 13-column header row and then one row per
' record, while a progress bar advances once per written record. Properties map named indicators
' to slots of the shared jn array, and map working fields onto the fixed-width members of the St,
' St2, Sk, dagsDMY and stadgr data structures. On write, these properties cut or pad values to
' their declared widths. AddVarsTo_Hreyfingar creates jn, the data structures and the files, and
' opens the memory files, so it must run before btnExcel2_Click reads MemfileHreyf2.
Imports System.IO
Imports System.Resources
Imports System.Threading
Imports System.Windows.Forms.ComboBox
Imports System.Globalization.DateTimeFormatInfo
Imports Microsoft
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports ASNA.VisualRPG.Runtime


Namespace PelsaTix
Partial Public Class Hreyfingar
    Inherits Form

#Region "Excel"

    ''' <summary>
    ''' Reads MemfileHreyf2 by relative record number from 1 up to mRRN2 and writes each record into
    ''' row 6 onward of a new workbook. The Excel instance is left open and visible for the user.
    ''' </summary>
    Private Sub btnExcel2_Click(sender As Object, e As EventArgs) Handles btnExcel2.Click
        Dim Arow As Decimal
        Dim Aritun As Decimal
        Dim Ex1 As String = "                                   "
        ' Marks that an Excel export has been made. AddVarsTo_Hreyfingar resets this flag to "0".
        wVarGertExcel = "1"
        ' The upper record number is captured once, so the progress bar maximum and the loop bound
        ' always agree.
        Dim wEndaRRN As Decimal = mRRN2

        Msg.Text = "Er að skrifa út í Excel..."
        'Gera klárt á Jobbstiku við lestur
        Me.progressBar2.Visible = True
        Me.progressBar2.Minimum = 0
        Me.progressBar2.Maximum = AVRConvert.ToInt32(wEndaRRN)
        Me.progressBar2.Step = 1
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor

        ' Starts a new Excel process rather than attaching to a running one. Setting Visible makes
        ' the sheet show while it is being filled.
        xlApp = New Excel.ApplicationClass()
        xlBook = xlApp.Workbooks.Add()
        xlApp.Visible = True
        xlApp.WindowState = XlWindowState.xlNormal
        xlSheet = xlBook.Sheets(1)
        xlSheet.Name = "Hreyfingar"
        wDagur = 0
        Wklukkudagur = System.DateTime.Now
        ' Day and month are not zero-padded here, unlike the minutes below. The text is padded to
        ' 35 characters and is trimmed again when written to cell A2.
        Ex1 = FixedString.AdjustRightLength(Wklukkudagur.Day.ToString() + "." _
                                            + Wklukkudagur.Month.ToString() + "." _
                                            + Wklukkudagur.Year.ToString(), 35)

        ' Minutes are zero-padded: 9:05 comes out as "9:05".
        Wklukka = FixedString.AdjustRightLength(Wklukkudagur.Hour.ToString() + ":" _
                                                + Wklukkudagur.Minute.ToString("00"), 8)

        ' "Kl. " plus the 8-character time gives 12 characters, which are padded to 30. Trim
        ' removes the padding before the value goes to A3.
        Wtimi = FixedString.AdjustRightLength("Kl. " + Wklukka, 30)

        ' The title takes the date pickers' displayed text as is, so it follows whatever format
        ' the pickers show.
        xlSheet.Cells(1, 1) = "Íbúasýn - Hreyfingar m.v. hreyfingardag - " + lblFyrirsogn.Text _
                              + " Frá: " + dateTimePickerFra.Text + _
                              " Til: " + dateTimePickerTil.Text


        ' The merge spans A to M, matching the 13 data columns written below.
        xlRange = xlSheet.Range("A1", "M1")
        xlRange.HorizontalAlignment = XlHAlign.xlHAlignCenter
        xlRange.Merge()

        With xlRange
            .HorizontalAlignment = XlHAlign.xlHAlignCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = XlPattern.xlPatternSolid
            .Borders.LineStyle = XlLineStyle.xlContinuous
            .Borders.Weight = XlBorderWeight.xlThin
        End With

        ' xlApp.Cells writes to the active sheet, which in a freshly added workbook is the first
        ' sheet, the one just renamed.
        xlApp.Cells(2, 1) = "Gert: " + Ex1.Trim()
        xlApp.Cells(3, 1) = Wtimi.Trim()

        xlRange = xlSheet.Range("A2", "A3")

        With xlRange
            .HorizontalAlignment = XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
        End With

        ' Header row 5 holds 13 captions, and the loop below fills the same columns in the same
        ' order.
        xlApp.Cells(5, 1) = "Kennitala"
        xlApp.Cells(5, 2) = "Nafn"
        xlApp.Cells(5, 3) = "Heimili"
        xlApp.Cells(5, 4) = "Póstnr"
        xlApp.Cells(5, 5) = "Sveitarfél"
        xlApp.Cells(5, 6) = "Staðgreinir "
        xlApp.Cells(5, 7) = "Sv.fél. var"
        xlApp.Cells(5, 8) = "Br.dagur "
        xlApp.Cells(5, 9) = "Brdag/Keyrslud"
        xlApp.Cells(5, 10) = "Keyrsludagur"
        xlApp.Cells(5, 11) = "Núv.fjölsk.númer"
        xlApp.Cells(5, 12) = "Kyn"
        xlApp.Cells(5, 13) = "Ríkisfang"


        xlRange = xlSheet.Range("A5", "M5")

        With xlRange
            .HorizontalAlignment = XlHAlign.xlHAlignCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = XlPattern.xlPatternSolid

            .Borders.LineStyle = XlLineStyle.xlContinuous
            .Borders.Weight = XlBorderWeight.xlHairline
        End With

        ' Name and address captions are left-aligned, overriding the centring just applied to
        ' A5:M5.
        Dim cell1 As String = "B5"
        Dim cell2 As String = "C5"
        xlRange = xlSheet.Range(cell1, cell2)
        With xlRange
            .HorizontalAlignment = XlHAlign.xlHAlignLeft
        End With

        ' Aritun is the sheet row, starting under the header, and Arow is the 1-based record
        ' number.
        Aritun = 6
        Arow = 1

        ' If mRRN2 is zero, the loop never runs and the sheet holds only the title and the
        ' headers.
        Do While Arow <= wEndaRRN
            ekkitil = "0"
            ' Indicator 98 (awv) is handed to the read, so a read error shows up in awv for the
            ' exit test two lines below.
            MemfileHreyf2.ChainRRN("*FILE", AVRConvert.ToInt32(Arow), False, jn(98))
            ' The not-found state is read from the thread's "%notfound" data slot, which the
            ' runtime uses to report a failed chain.
            If ekkitil = "0" AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))) Then
                ekkitil = "0"
            Else
                ekkitil = "1"
            End If
            ' The first missing or failed record number ends the export, so records after a gap
            ' are not written.
            If awv <> "0" OrElse ekkitil = "1" Then Exit Do

            progressBar2.PerformStep()
            progressBar2.Refresh()

            xlApp.Cells(Aritun, 1) = mKtal2
            xlApp.Cells(Aritun, 2) = mNafn2
            xlApp.Cells(Aritun, 3) = mHeim2
            xlApp.Cells(Aritun, 4) = mPonr2
            xlApp.Cells(Aritun, 5) = mSvfe2
            xlApp.Cells(Aritun, 6) = mStadgr2
            xlApp.Cells(Aritun, 7) = mSvfv2
            xlApp.Cells(Aritun, 8) = mBrdags2
            xlApp.Cells(Aritun, 9) = mTegund2
            xlApp.Cells(Aritun, 10) = mKdag2
            xlApp.Cells(Aritun, 11) = mFjolsk2
            ' Codes 1 to 4 become words. Any other code leaves column L empty for that row.
            If mKyn2 = "1" Then
                xlApp.Cells(Aritun, 12) = "Karl"
            ElseIf mKyn2 = "2" Then
                xlApp.Cells(Aritun, 12) = "Kona"
            ElseIf mKyn2 = "3" Then
                xlApp.Cells(Aritun, 12) = "Drengur"
            ElseIf mKyn2 = "4" Then
                xlApp.Cells(Aritun, 12) = "Stúlka"
            End If

            xlApp.Cells(Aritun, 13) = mRfang2

            ' Aritun is kept to 7 whole digits and Arow to 5, the same widths used when turning
            ' Aritun into a cell address below.
            Aritun = FixedDecimal.Truncate(Aritun + 1, 7, 0, False)
            Arow = FixedDecimal.Truncate(Arow + 1, 5, 0, False)
        Loop


        ' After the loop, Aritun is one past the last written row. For example, 3 records fill
        ' rows 6 to 8, leaving Aritun at 9, so this range is A6:A9.
        cell1 = "A" + FixedDecimal.ConvertToString(6D, 1, 0, False)
        cell2 = "A" + FixedDecimal.ConvertToString(Aritun, 7, 0, False)
        xlRange = xlSheet.Range(cell1, cell2)
        With xlRange
            .HorizontalAlignment = XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "@"         'Formattar sem TEX
        End With

        ' Column D, the postal code, gets the same text format and centring as column A.
        cell1 = "D" + FixedDecimal.ConvertToString(6D, 1, 0, False)
        cell2 = "D" + FixedDecimal.ConvertToString(Aritun, 7, 0, False)
        xlRange = xlSheet.Range(cell1, cell2)
        With xlRange
            .HorizontalAlignment = XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "@"         'Formattar sem TEX
        End With

        ' Columns E to M get the number format "0000", so a numeric cell holding 12 displays as
        ' 0012.
        cell1 = "E" + FixedDecimal.ConvertToString(6D, 1, 0, False)
        cell2 = "M" + FixedDecimal.ConvertToString(Aritun, 7, 0, False)
        xlRange = xlSheet.Range(cell1, cell2)
        With xlRange
            .HorizontalAlignment = XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With

        ' Autofit runs last, after all values and formats are in place, so column widths match the
        ' final content.
        xlRange = xlSheet.Columns
        xlRange.AutoFit()

        Me.progressBar2.Visible = False
        'Vinnuborðmusastilling-
        Me.Cursor = Cursors.Default

        Msg.Text = "Búið að skrifa, er að birta Excel..."

        ' The message is modal, so the form stays blocked until the user confirms. Excel remains
        ' open behind it.
        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega", "Íbúasýn - Excel yfirfærslu lokið",
              MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        '****************************************

        btnExit.Focus()

    End Sub

#End Region

#Region "Lokum forritinu"
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disabling and then re-enabling the Windows Forms timer restarts its countdown. Each call
    ''' therefore pushes the automatic close back by the full Globals.xgblTimerTimi2 interval, in
    ''' milliseconds.
    ''' </summary>
    Private Sub UpDateTimer()
        Me.timer1.Enabled = False
        Me.timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        Me.timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Fires only after a full interval passes with no UpDateTimer call, and then closes the form.
    ''' </summary>
    Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        Close()
    End Sub

    ''' <summary>
    ''' Handles MyBase.MouseMove, so only movement over the form's own surface, not over its child
    ''' controls, restarts the idle countdown.
    ''' </summary>
    Private Sub Hreyfingar_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        UpDateTimer()
    End Sub


#End Region

#Region "shared items"

    ''' <summary>
    ''' Each indicator property reads and writes one slot of jn. The getter's final assignment
    ''' returns the current slot value.
    ''' </summary>
    <IndicatorType()> Private Property awt As Char
        Get
            awt = "0"
            awt = jn(55)
        End Get
        Set(value As Char)
            jn(55) = value
        End Set
    End Property

    <IndicatorType()> Private Property awu As Char
        Get
            awu = "0"
            awu = jn(66)
        End Get
        Set(value As Char)
            jn(66) = value
        End Set
    End Property

    ''' <summary>
    ''' awv is slot 98, the same indicator passed to ChainRRN in the export loop.
    ''' </summary>
    <IndicatorType()> Private Property awv As Char
        Get
            awv = "0"
            awv = jn(98)
        End Get
        Set(value As Char)
            jn(98) = value
        End Set
    End Property

#Region "St + fl"
    ''' <summary>
    ''' Backed by St. The setter drops any fraction and keeps at most four whole digits, so setting
    ''' 12.7 stores 12.
    ''' </summary>
    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Private Property WArTil As Decimal
        Get
            WArTil = St.WArTil
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 4, 0, False)
            St.WArTil = value
        End Set
    End Property


    <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private Property WManTil As Decimal
        Get
            WManTil = St.WManTil
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            St.WManTil = value
        End Set
    End Property

    <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Private Property WdagTil As Decimal
        Get
            WdagTil = St.WdagTil
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            St.WdagTil = value
        End Set
    End Property

    ''' <summary>
    ''' Same truncation rules as the St fields, but these "Fra" values live in St2.
    ''' </summary>
    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Private Property WWArFra As Decimal
        Get
            WWArFra = St2.WWArFra
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 4, 0, False)
            St2.WWArFra = value
        End Set
    End Property

    <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Private Property WWManFra As Decimal
        Get
            WWManFra = St2.WWManFra
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            St2.WWManFra = value
        End Set
    End Property

    <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Private Property WWdagFra As Decimal
        Get
            WWdagFra = St2.WWdagFra
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            St2.WWdagFra = value
        End Set
    End Property
#End Region

#Region "sk field-master"
    '***************************************************
    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private Property WArTil2 As Decimal
        Get
            WArTil2 = Sk.WArTil2
        End Get
        Set(value As Decimal)
            ' The Sk copies follow the same widths as their St counterparts: four digits for the
            ' year, two for the month and the day.
            value = FixedDecimal.Truncate(value, 4, 0, False)
            Sk.WArTil2 = value
        End Set
    End Property

    <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private Property WManTil2 As Decimal
        Get
            WManTil2 = Sk.WManTil2
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            Sk.WManTil2 = value
        End Set
    End Property

    <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private Property WdagTil2 As Decimal
        Get
            WdagTil2 = Sk.WdagTil2
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            Sk.WdagTil2 = value
        End Set
    End Property
#End Region

#Region "dagsDMY_DS"

    ''' <summary>
    ''' The dagsDMY fields lay out a 10-character date as two day characters, a separator, two month
    ''' characters, a separator and four year characters. Each setter pads or cuts its value to its
    ''' own width.
    ''' </summary>
    <CharType(2)> Private Property Dagdmy As String
        Get
            Dagdmy = "  "
            Dagdmy = dagsDMY.Dagdmy
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 2)
            dagsDMY.Dagdmy = value
        End Set
    End Property

    <CharType(1)> Private Property Strik1dmy As String
        Get
            Strik1dmy = " "
            Strik1dmy = dagsDMY.Strik1dmy
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 1)
            dagsDMY.Strik1dmy = value
        End Set
    End Property

    <CharType(2)> Private Property Mandmy As String
        Get
            Mandmy = "  "
            Mandmy = dagsDMY.Mandmy
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 2)
            dagsDMY.Mandmy = value
        End Set
    End Property

    <CharType(1)> Private Property Strik2dmy As String
        Get
            Strik2dmy = " "
            Strik2dmy = dagsDMY.Strik2dmy
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 1)
            dagsDMY.Strik2dmy = value
        End Set
    End Property

    <CharType(4)> Private Property Ardmy As String
        Get
            Ardmy = "    "
            Ardmy = dagsDMY.Ardmy
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            dagsDMY.Ardmy = value
        End Set
    End Property
#End Region

#Region "stadgr.ds -korn"
    ''' <summary>
    ''' The three stadgr fields are four characters each, and every setter forces that width.
    ''' </summary>
    <CharType(4)> Private Property stgrsvf As String
        Get
            stgrsvf = "    "
            stgrsvf = stadgr.stgrsvf
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsvf = value
        End Set
    End Property

    <CharType(4)> Private Property stgrsta As String
        Get
            stgrsta = "    "
            stgrsta = stadgr.stgrsta
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsta = value
        End Set
    End Property

    <CharType(4)> Private Property stgrhus As String
        Get
            stgrhus = "    "
            stgrhus = stadgr.stgrhus
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrhus = value
        End Set
    End Property
#End Region

#End Region

#Region "Upphafsstillingar"
    ''' <summary>
    ''' Sets the starting state that the rest of the form relies on: the indicator array, the data
    ''' structures, blank-filled record fields, and the opened files.
    ''' </summary>
    Private Sub AddVarsTo_Hreyfingar()
        ' 100 indicator slots, all "0". Slots 55, 66 and 98 are the ones exposed through awt, awu
        ' and awv.
        jn = New String("0"c, 100).ToCharArray()
        ' Arrays are reference types, so Indicators and jn name the same array, and a change
        ' through either is seen by both.
        Indicators = jn
        stadgr = New stadgr_DS()
        dagsDMY = New dagsDMY_DS()
        Sk = New Sk_DS()
        St2 = New St2_DS()
        St = New St_DS()
        '**************************************************************
        ATEINK = " "
        ' Each field is filled with spaces to its fixed width, so later fixed-width handling
        ' starts from blanks rather than Nothing.
        ATNAFN = "                               "
        ATRANA = "                               "
        ATHEIM = "                     "
        ATHEIT = "                     "
        ATKYN = " "
        ATHJU = " "
        ATSOKN = "   "
        ATBANN = " "
        ATBTIL = "                               "
        ATAFDR = "    "
        ATSVFE = "    "
        ATREKF = " "
        ATREK2 = "  "
        ATSEMI = "                "
        ATSVF2 = "    "
        ATSVF3 = "    "
        ATISAT = "     "
        ATVASK = "          "
        ATADSE = "            "
        ATSILO = "            "
        ATL112 = "            "
        ATNYRA = " "
        '------------------------------------------

        TalnefenStofn = New TalnefenStofn_f(Me, "amfil/am0001p", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        IPHEIM = "                     "
        IPSVFE = "    "
        IPSVFV = "    "
        IPSTGR = "        "
        IPTEGU = " "

        ' Opens ibfil/ip0001L with the same option set as the preceding amfil file and the
        ' following ip0002L.
        ip0001L = New ip0001L_f(Me, "ibfil/ip0001L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        IPHEIM = "                     "
        IPSVFE = "    "
        IPSVFV = "    "
        IPSTGR = "        "
        IPTEGU = " "

        ip0002L = New ip0002L_f(Me, "ibfil/ip0002L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        '************************************************
        mKtal = "           "
        mNafn = "                               "
        mHeim = "                     "
        mPonr = "   "
        mIbud = "      "
        mSvfe = "    "
        mStadgr = "         "
        mSvfv = "    "
        mBrdags = "          "
        mTegund = " "
        mKdag = "          "
        mFjolsk = "           "
        mKyn = " "
        mRfang = "  "

        ' The first memory file is created and opened here, before any code can write to or read
        ' from it.
        MemFileHreyf = New MemFileHreyf_f(Me)
        MemFileHreyf.Open()

        mKtal2 = "           "
        mNafn2 = "                               "
        mHeim2 = "                     "
        mPonr2 = "   "
        mIbud2 = "      "
        mSvfe2 = "    "
        mStadgr2 = "         "
        mSvfv2 = "    "
        mBrdags2 = "          "
        mTegund2 = " "
        mKdag2 = "          "
        mFjolsk2 = "           "
        mKyn2 = " "
        mRfang2 = "  "

        ' MemfileHreyf2 is the file the Excel export chains through, so it must be open before
        ' btnExcel2_Click runs.
        MemfileHreyf2 = New MemfileHreyf2_f(Me)
        MemfileHreyf2.Open()
        '*******************************************************
        BakColorGrar = New DataGridViewCellStyle()
        BakcolorHvitur = New DataGridViewCellStyle()
        ' ekkitil holds "0" while records are found. The export loop sets it to "1" on a missing
        ' record.
        ekkitil = "0"

        Wklukka = "        "
        wVarGertExcel = "0"

        ' ln holds the platform line break for building multi-line texts.
        ln = System.Environment.NewLine
        Wtimi = "                              "
        hreyfar = "    "
        hreyfman = "  "
        hreyfdag = "  "
        wwktal = "          "
        wVarGertExcel = "0"
        Ktala10 = "          "

    End Sub

#End Region

End Class
End Namespace
