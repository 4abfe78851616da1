' Implements a Windows Forms screen that takes a ten-character value typed into txtKennitala and
' looks it up twice. It chains to one record of TalnefenStofn for name, kyn, ríkisfang and
' fjölskyldunúmer, and reads each ip0000p record with the same key part. Every ip0000p record
' becomes one fixed-width row in the memory file MemFileEinn, which is then bound to dataGridView.
' btnExcel1_Click later reads those rows back by record number into a new Excel worksheet, so it
' depends on mRRN1 and memRecFjoldi left by the last search. The nested *_f classes copy values
' between the form's AT*, IP* and m* fields and the runtime record buffers, and a timer closes the
' form unless mouse movement over the form keeps restarting it.
Imports ASNA.VisualRPG.Runtime
Imports Microsoft.Win32
Imports System.Threading
Imports DecKind = ASNA.VisualRPG.Runtime.FixedDecimalType2Attribute.DecimalKind

Namespace PelsaTix
Partial Public Class HreyfingarEinn

    ''' <summary>
    ''' Holds 100 single-character flags, indexed 0 to 99, each '0' or '1'. The constructor sets
    ''' every slot to '0' before anything else runs. In55, In66 and In98 below are named views onto
    ''' slots 55, 66 and 98, and the whole array is handed to MemFileEinn.Write.
    ''' </summary>
    <DimArrayTypeAttribute(New Integer() {100})>
    <IndicatorTypeAttribute>
    Protected Indicators(99) As Char
    <IndicatorTypeAttribute>
    Protected ExtraIndicator1 As Char = "0"c
    <IndicatorTypeAttribute>
    Protected ExtraIndicator2 As Char = "0"c

#Region "Fields"

    ''' <summary>
    ''' The AT* fields hold one TalnefenStofn record in the form. Their widths (CharType) and digit
    ''' counts (packed FixedDecimal) match the record buffer that TalnefenStofn_f copies to and
    ''' from. After a successful ChainKey, btnLeita_Click reads ATNAFN, ATKYN, ATISAT and ATFJSK
    ''' from here.
    ''' </summary>
    <CharTypeAttribute(1)>
    Private ATEINK As String
    ''' <summary>
    ''' Ten packed digits with no decimals. The chain in btnLeita_Click searches on
    ''' KeyAM0001P1.ATKENN, not on this field, so this field only receives the value read back from
    ''' the record.
    ''' </summary>
    <FixedDecimalType2Attribute(10, 0, DecKind.Packed)>
    Private ATKENN As Decimal
    ''' <summary>
    ''' Copied unchanged into mNafn when the chain finds a record. Both fields are 31 characters, so
    ''' nothing is cut.
    ''' </summary>
    <CharTypeAttribute(31)>
    Private ATNAFN As String
    <CharTypeAttribute(31)>
    Private ATRANA As String
    <CharTypeAttribute(21)>
    Private ATHEIM As String
    <CharTypeAttribute(21)>
    Private ATHEIT As String
    <FixedDecimalType2Attribute(3, 0, DecKind.Packed)>
    Private ATPONR As Decimal
    <FixedDecimalType2Attribute(2, 0, DecKind.Packed)>
    Private ATFDAG As Decimal
    <FixedDecimalType2Attribute(2, 0, DecKind.Packed)>
    Private ATFMAN As Decimal
    <FixedDecimalType2Attribute(4, 0, DecKind.Packed)>
    Private ATFART As Decimal
    ''' <summary>
    ''' Copied into mKyn. The Excel export turns '1' to '4' into words and leaves any other value,
    ''' including the '?' placeholder, as an empty cell.
    ''' </summary>
    <CharTypeAttribute(1)>
    Private ATKYN As String
    ''' <summary>
    ''' Turned by btnLeita_Click into the 11-character mFjolsk: ten digits, then a hyphen after the
    ''' sixth digit.
    ''' </summary>
    <FixedDecimalType2Attribute(10, 0, DecKind.Packed)>
    Private ATFJSK As Decimal
    <CharTypeAttribute(1)>
    Private ATHJU As String
    <FixedDecimalType2Attribute(10, 0, DecKind.Packed)>
    Private ATMAKI As Decimal
    <FixedDecimalType2Attribute(10, 0, DecKind.Packed)>
    Private ATUMBM As Decimal
    <CharTypeAttribute(3)>
    Private ATSOKN As String
    <CharTypeAttribute(1)>
    Private ATBANN As String
    <FixedDecimalType2Attribute(10, 0, DecKind.Packed)>
    Private ATKEVI As Decimal
    <CharTypeAttribute(31)>
    Private ATBTIL As String
    <CharTypeAttribute(4)>
    Private ATAFDR As String
    <FixedDecimalType2Attribute(6, 0, DecKind.Packed)>
    Private ATDAGS As Decimal
    <CharTypeAttribute(4)>
    Private ATSVFE As String
    <CharTypeAttribute(1)>
    Private ATREKF As String
    <CharTypeAttribute(2)>
    Private ATREK2 As String
    <CharTypeAttribute(16)>
    Private ATSEMI As String
    <FixedDecimalType2Attribute(5, 0, DecKind.Packed)>
    Private ATPOHO As Decimal
    <FixedDecimalType2Attribute(3, 0, DecKind.Packed)>
    Private ATPOPO As Decimal
    <CharTypeAttribute(4)>
    Private ATSVF2 As String
    <CharTypeAttribute(4)>
    Private ATSVF3 As String
    <FixedDecimalType2Attribute(3, 0, DecKind.Packed)>
    Private ATAVGR As Decimal
    ''' <summary>
    ''' Five characters, but only its first two reach mRfang, because mRfang is two characters wide.
    ''' </summary>
    <CharTypeAttribute(5)>
    Private ATISAT As String
    <CharTypeAttribute(10)>
    Private ATVASK As String
    <FixedDecimalType2Attribute(6, 0, DecKind.Packed)>
    Private ATDABR As Decimal
    <CharTypeAttribute(12)>
    Private ATADSE As String
    <CharTypeAttribute(12)>
    Private ATSILO As String
    <CharTypeAttribute(12)>
    Private ATL112 As String
    <FixedDecimalType2Attribute(6, 0, DecKind.Packed)>
    Private ATNYSK As Decimal
    <CharTypeAttribute(1)>
    Private ATNYRA As String
    <FixedDecimalType2Attribute(6, 0, DecKind.Packed)>
    Private ATKDAG As Decimal
    ''' <summary>
    ''' Opened on the first search against Globals.ValneroDB if it is not already open, and closed
    ''' in MainForm_FormClosing.
    ''' </summary>
    Private TalnefenStofn As ASNA.VisualRPG.Runtime.DBFile

    ''' <summary>
    ''' The IP* fields hold the current ip0000p record. ip0000p_f.populateFields refills them after
    ''' each ReadEqualKey, and the read loop in btnLeita_Click formats them into the m* fields. They
    ''' are zoned decimals and fixed-width strings.
    ''' </summary>
    <FixedDecimalType2Attribute(10, 0, DecKind.Zoned)>
    Private IPKTAL As Decimal
    <CharTypeAttribute(21)>
    Private IPHEIM As String
    <FixedDecimalType2Attribute(3, 0, DecKind.Zoned)>
    Private IPPONR As Decimal
    <CharTypeAttribute(4)>
    Private IPSVFE As String
    <CharTypeAttribute(4)>
    Private IPSVFV As String
    ''' <summary>
    ''' Eight characters, written to mStadgr as two four-character halves joined by a hyphen.
    ''' </summary>
    <CharTypeAttribute(8)>
    Private IPSTGR As String
    ''' <summary>
    ''' IPBRAA, IPBRMM and IPBRDD are the year, month and day parts that btnLeita_Click joins into
    ''' the text mBrdags.
    ''' </summary>
    <FixedDecimalType2Attribute(4, 0, DecKind.Zoned)>
    Private IPBRAA As Decimal
    <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
    Private IPBRMM As Decimal
    <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
    Private IPBRDD As Decimal
    <CharTypeAttribute(1)>
    Private IPTEGU As String
    ''' <summary>
    ''' IPSTAA, IPSTMM and IPSTDD are the year, month and day parts that become mKdag, built the
    ''' same way as mBrdags.
    ''' </summary>
    <FixedDecimalType2Attribute(4, 0, DecKind.Zoned)>
    Private IPSTAA As Decimal
    <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
    Private IPSTMM As Decimal
    <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
    Private IPSTDD As Decimal
    ''' <summary>
    ''' Read with ReadEqualKey on the same value as TalnefenStofn, so one search can yield zero or
    ''' many rows. It is opened lazily like TalnefenStofn.
    ''' </summary>
    Private ip0000p As ASNA.VisualRPG.Runtime.DBFile

    ''' <summary>
    ''' The m* fields are one row of MemFileEinn. Each keeps its declared width: MemFileEinn_f trims
    ''' trailing blanks when writing and pads back to these widths when reading, so code reading a
    ''' row always sees the full-width string.
    ''' </summary>
    <CharTypeAttribute(11)>
    Private mKtal As String
    <CharTypeAttribute(31)>
    Private mNafn As String
    <CharTypeAttribute(21)>
    Private mHeim As String
    <CharTypeAttribute(3)>
    Private mPonr As String
    <CharTypeAttribute(6)>
    Private mIbud As String
    <CharTypeAttribute(4)>
    Private mSvfe As String
    <CharTypeAttribute(9)>
    Private mStadgr As String
    <CharTypeAttribute(4)>
    Private mSvfv As String
    <CharTypeAttribute(10)>
    Private mBrdags As String
    <CharTypeAttribute(1)>
    Private mTegund As String
    <CharTypeAttribute(10)>
    Private mKdag As String
    <CharTypeAttribute(11)>
    Private mFjolsk As String
    <CharTypeAttribute(1)>
    Private mKyn As String
    <CharTypeAttribute(2)>
    Private mRfang As String
    ''' <summary>
    ''' Row number written with each memory-file row. After the read loop it equals the number of
    ''' rows written, and btnExcel1_Click uses it as the upper bound when it reads rows back with
    ''' ChainRRN.
    ''' </summary>
    <FixedDecimalType2Attribute(5, 0, DecKind.Zoned)>
    Private mRRN1 As Decimal
    ''' <summary>
    ''' In-memory file whose DataSet table is the grid's data source. Its rows are cleared at the
    ''' start of each search.
    ''' </summary>
    Private MemFileEinn As ASNA.VisualRPG.Runtime.MemoryFile

    ''' <summary>
    ''' Number of real ip0000p records found by the last search. It stays 0 when only the 'no
    ''' records' placeholder row was written, and it sets the Excel progress bar's maximum.
    ''' </summary>
    <FixedDecimalType2Attribute(5, 0, DecKind.Zoned)>
    Private memRecFjoldi As Decimal
    ''' <summary>
    ''' hreyfar, hreyfman and hreyfdag are scratch text for the year, month and day. They are reused
    ''' for two different dates inside one loop pass, so the order of assignments there matters.
    ''' </summary>
    <CharTypeAttribute(4)>
    Private hreyfar As String
    <CharTypeAttribute(2)>
    Private hreyfman As String
    <CharTypeAttribute(2)>
    Private hreyfdag As String
    ''' <summary>
    ''' Created in AddVarsTo_HreyfingarEinn; their BackColor values are set in the constructor after
    ''' InitializeComponent.
    ''' </summary>
    Private BakColorGrar As System.Windows.Forms.DataGridViewCellStyle
    Private BakcolorHvitur As System.Windows.Forms.DataGridViewCellStyle
    <IndicatorTypeAttribute>
    Private fannekki1 As Char
    ''' <summary>
    ''' Not-found flag for the most recent chain. It is reset to '0' just before each ChainKey or
    ''' ChainRRN, so afterwards it reflects only that call.
    ''' </summary>
    <IndicatorTypeAttribute>
    Private ekkitil As Char
    ''' <summary>
    ''' Set to the current time at the start of each export. Both the date text in Ktala and the
    ''' clock text in Wklukka come from this one value, so they agree.
    ''' </summary>
    <DateTimeTypeAttribute2(2, 0, 0)>
    Public wklukkudagur As System.DateTime
    <CharTypeAttribute(8)>
    Private Wklukka As String
    <FixedDecimalType2Attribute(8, 0, DecKind.Zoned)>
    Private wDagur As Decimal
    ''' <summary>
    ''' Becomes '1' on the first Excel export and stays '1'. MainForm_FormClosing checks it before
    ''' dropping the xlApp reference.
    ''' </summary>
    <IndicatorTypeAttribute>
    Private wVarGertExcel As Char
    ''' <summary>
    ''' Excel interop objects created in btnExcel1_Click. Each click replaces xlApp and xlBook with
    ''' new instances, and xlRange is reused for each block of cells that gets formatted.
    ''' </summary>
    Private xlApp As Microsoft.Office.Interop.Excel.Application
    Private xlBook As Microsoft.Office.Interop.Excel.Workbook
    Private xlRange As Microsoft.Office.Interop.Excel.Range
    Private xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    Private NL As String
    ''' <summary>
    ''' Thirty characters: "Kl. " followed by Wklukka. The export writes it trimmed to cell A3.
    ''' </summary>
    <CharTypeAttribute(30)>
    Private Wtimi As String
    ''' <summary>
    ''' Ten-digit text form of ATFJSK, used only while building mFjolsk.
    ''' </summary>
    <CharTypeAttribute(10)>
    Private wwktal As String
    ''' <summary>
    ''' Ten-digit text form of IPKTAL for the current ip0000p row, used only while building mKtal.
    ''' </summary>
    <CharTypeAttribute(10)>
    Private Ktala10 As String

#End Region

#Region "Indicators and subfields"

    ''' <summary>
    ''' Slot 55 serves as the loop-end flag in btnLeita_Click: '0' keeps reading, and '1' means the
    ''' last ReadEqualKey reported end of file.
    ''' </summary>
    <IndicatorTypeAttribute>
    Private Property In55 As Char
        <IndicatorTypeAttribute>
        Get
            Return Indicators(55)
        End Get
        Set(value As Char)
            Indicators(55) = value
        End Set
    End Property

    ''' <summary>
    ''' View onto slot 66. btnLeita_Click passes Indicators(66) directly to each ReadEqualKey call
    ''' instead of going through this property.
    ''' </summary>
    <IndicatorTypeAttribute>
    Private Property In66 As Char
        <IndicatorTypeAttribute>
        Get
            Return Indicators(66)
        End Get
        Set(value As Char)
            Indicators(66) = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 98 receives the indicator argument of MemFileEinn.ChainRRN in the export loop. Any
    ''' value other than '0' afterwards ends that loop.
    ''' </summary>
    <IndicatorTypeAttribute>
    Private Property In98 As Char
        <IndicatorTypeAttribute>
        Get
            Return Indicators(98)
        End Get
        Set(value As Char)
            Indicators(98) = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes St.WArTil. The setter truncates to 4 integer digits with no decimals before
    ''' storing, so the value fits the four zoned positions St_DS.Dump gives it.
    ''' </summary>
    <FixedDecimalType2Attribute(4, 0, DecKind.Zoned)>
    Private Property WArTil As System.Decimal
        <FixedDecimalType2Attribute(4, 0, DecKind.Zoned)>
        Get
            Return St.WArTil
        End Get
        Set(value As System.Decimal)
            value = FixedDecimal.Truncate(value, 4, 0, False)
            St.WArTil = value
        End Set
    End Property

    ''' <summary>
    ''' Same as WArTil, but for St.WManTil, which is limited to 2 digits.
    ''' </summary>
    <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
    Private Property WManTil As System.Decimal
        <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
        Get
            Return St.WManTil
        End Get
        Set(value As System.Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            St.WManTil = value
        End Set
    End Property

    ''' <summary>
    ''' Same as WArTil, but for St.WdagTil, which is limited to 2 digits.
    ''' </summary>
    <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
    Private Property WdagTil As System.Decimal
        <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
        Get
            Return St.WdagTil
        End Get
        Set(value As System.Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            St.WdagTil = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes Sk.WArTil2 under the same 4-digit truncation rule as WArTil. Sk_DS has the
    ''' same 8-character layout as St_DS.
    ''' </summary>
    <FixedDecimalType2Attribute(4, 0, DecKind.Zoned)>
    Private Property WArTil2 As System.Decimal
        <FixedDecimalType2Attribute(4, 0, DecKind.Zoned)>
        Get
            Return Sk.WArTil2
        End Get
        Set(value As System.Decimal)
            value = FixedDecimal.Truncate(value, 4, 0, False)
            Sk.WArTil2 = value
        End Set
    End Property

    ''' <summary>
    ''' 2-digit view onto Sk.WManTil2.
    ''' </summary>
    <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
    Private Property WManTil2 As System.Decimal
        <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
        Get
            Return Sk.WManTil2
        End Get
        Set(value As System.Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            Sk.WManTil2 = value
        End Set
    End Property

    ''' <summary>
    ''' 2-digit view onto Sk.WdagTil2.
    ''' </summary>
    <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
    Private Property WdagTil2 As System.Decimal
        <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
        Get
            Return Sk.WdagTil2
        End Get
        Set(value As System.Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            Sk.WdagTil2 = value
        End Set
    End Property

    ''' <summary>
    ''' View onto the first two characters of dagsDMY. AdjustRightLength fits the assigned text to
    ''' exactly 2 characters, keeping the 10-character layout of dagsDMY_DS intact.
    ''' </summary>
    <CharTypeAttribute(2)>
    Private Property Dagdmy As String
        <CharTypeAttribute(2)>
        Get
            Return dagsDMY.Dagdmy
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 2)
            dagsDMY.Dagdmy = value
        End Set
    End Property

    ''' <summary>
    ''' One-character separator at offset 2 of dagsDMY.
    ''' </summary>
    <CharTypeAttribute(1)>
    Private Property Strik1dmy As String
        <CharTypeAttribute(1)>
        Get
            Return dagsDMY.Strik1dmy
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 1)
            dagsDMY.Strik1dmy = value
        End Set
    End Property

    ''' <summary>
    ''' Two characters at offset 3 of dagsDMY.
    ''' </summary>
    <CharTypeAttribute(2)>
    Private Property Mandmy As String
        <CharTypeAttribute(2)>
        Get
            Return dagsDMY.Mandmy
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 2)
            dagsDMY.Mandmy = value
        End Set
    End Property

    ''' <summary>
    ''' One-character separator at offset 5 of dagsDMY.
    ''' </summary>
    <CharTypeAttribute(1)>
    Private Property Strik2dmy As String
        <CharTypeAttribute(1)>
        Get
            Return dagsDMY.Strik2dmy
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 1)
            dagsDMY.Strik2dmy = value
        End Set
    End Property

    ''' <summary>
    ''' Last four characters, offsets 6 to 9, of dagsDMY.
    ''' </summary>
    <CharTypeAttribute(4)>
    Private Property Ardmy As String
        <CharTypeAttribute(4)>
        Get
            Return dagsDMY.Ardmy
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            dagsDMY.Ardmy = value
        End Set
    End Property

    ''' <summary>
    ''' First four of the twelve characters of stadgr. stgrsta and stgrhus follow at offsets 4 and
    ''' 8, and each setter forces its value to 4 characters.
    ''' </summary>
    <CharTypeAttribute(4)>
    Private Property stgrsvf As String
        <CharTypeAttribute(4)>
        Get
            Return stadgr.stgrsvf
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsvf = value
        End Set
    End Property

    <CharTypeAttribute(4)>
    Private Property stgrsta As String
        <CharTypeAttribute(4)>
        Get
            Return stadgr.stgrsta
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsta = value
        End Set
    End Property

    <CharTypeAttribute(4)>
    Private Property stgrhus As String
        <CharTypeAttribute(4)>
        Get
            Return stadgr.stgrhus
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrhus = value
        End Set
    End Property

#End Region

#Region "Data structures"

    ''' <summary>
    ''' These structures are created at the start of AddVarsTo_HreyfingarEinn. The properties above
    ''' dereference them, so none of those properties may be used before that method runs.
    ''' </summary>
    Private St As St_DS
    Private Sk As Sk_DS
    Private dagsDMY As dagsDMY_DS
    Private stadgr As stadgr_DS
#End Region

#Region "Main"

    ''' <summary>
    ''' Prepares the form's state before InitializeComponent. It creates the four data structures,
    ''' blanks the character fields to their declared widths, constructs the two database-file
    ''' objects without opening them, and creates and opens MemFileEinn. Numeric fields not set here
    ''' keep the Decimal default of 0.
    ''' </summary>
    Private Sub AddVarsTo_HreyfingarEinn()

        stadgr = New stadgr_DS
        dagsDMY = New dagsDMY_DS
        Sk = New Sk_DS
        St = New St_DS

        ATEINK = " "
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

        ' +*File: TalnefenStofn (PRIMARY)
        TalnefenStofn = New TalnefenStofn_f(Me, "amfil/am0001p", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        ' IP* character fields start as blanks of their declared widths. The numeric IP* fields
        ' start at 0.
        IPHEIM = "                     "
        IPSVFE = "    "
        IPSVFV = "    "
        IPSTGR = "        "
        IPTEGU = " "

        ' +*File: ip0000p (PRIMARY)
        ip0000p = New ip0000p_f(Me, "ibfil/ip0000p", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        ' Blank m* fields at their declared widths, so a row written before any value is assigned
        ' still has the full-width strings the memory file expects.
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

        ' +*File: MemFileEinn (MEMORY)
        MemFileEinn = New MemFileEinn_f(Me)
        MemFileEinn.Open()

        hreyfar = "    "
        hreyfman = "  "
        hreyfdag = "  "
        'Lita litir á gögnum
        BakColorGrar = New DataGridViewCellStyle()
        BakcolorHvitur = New DataGridViewCellStyle()
        fannekki1 = "0"c
        ekkitil = "0"c
        Wklukka = "        "
        wVarGertExcel = "0"c
        NL = System.Environment.NewLine
        Wtimi = "                              "

        hreyfar = "    "
        hreyfman = "  "
        hreyfdag = "  "
        wwktal = "          "
        wVarGertExcel = "0"c
        Ktala10 = "          "

    End Sub
#End Region

    Public Sub New()
        ' Every indicator slot starts as '0', so tests such as In98 <> "0"c see a defined value
        ' even before the runtime has written to that slot.
        For i As Integer = 0 To 99
            Indicators(i) = "0"c
        Next

        ' AddVarsTo_HreyfingarEinn must run first. It creates the cell styles whose colours are set
        ' below, and the file and memory-file objects the form uses.
        AddVarsTo_HreyfingarEinn()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White

        ' Set font
        Font = SystemFonts.IconTitleFont

        ' Register interest in receiving UserPreferenceChanged events
        AddHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Centres the form, starts the idle timer and puts focus on txtKennitala. The database files
    ''' are not opened here; the first search opens them.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' Set form position
        CenterToScreen()

        Cursor = Cursors.WaitCursor

        ' Set timer
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()

        'Loada fyrst inn minnisfileinu inn í minni.
        MemFileEinn.Open()

        'RESET cursor
        Cursor = Cursors.Default
        txtKennitala.Focus()
    End Sub

    ''' <summary>
    ''' Only changes in the Window category reapply the font; other preference changes are ignored.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As System.Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        If e.Category = UserPreferenceCategory.Window Then
            'Set font
            Font = SystemFonts.IconTitleFont
        End If
    End Sub

    ''' <summary>
    ''' Closes both database files when the form closes, whether it was closed by btnExit, by the
    ''' idle timer or by the user.
    ''' </summary>
    Private Sub MainForm_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Close files etc.
        TalnefenStofn.Close()
        ip0000p.Close()

        'Loka Excel ef það var notað
        If wVarGertExcel = "1"c Then
            ' Only the reference is released here. The Excel instance the export made visible is
            ' not quit, so it stays open for the user.
            xlApp = Nothing
        End If

        RemoveHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

    End Sub

#Region "Myndrænt - Event procedures"

    'Aðgerð vegna smells á hnappinn Leita
    Private Sub btnLeita_Click(sender As System.Object, e As System.EventArgs) Handles btnLeita.Click

        'Setja vinnuvísir á músina
        Cursor = Cursors.WaitCursor

        Dim Kt As Decimal
        ' Right-aligns the typed text over a ten-digit zero value and converts the result to a
        ' decimal. "1234567890" gives 1234567890, and a shorter entry such as "123" lands in the
        ' low-order positions and gives 123. Kt is 0 just before this line, which is why the merge
        ' target is all zeros.
        Kt = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(txtKennitala.Text), MemUnit.DecimalToMemUnitsSigned(Kt, 10, 0)), 10, 0)

        ' Test if file IS open otherwise open it
        If Not ip0000p.IsOpen Then
            ip0000p.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        End If

        ' Test if file IS open otherwise open it
        If Not TalnefenStofn.IsOpen Then
            TalnefenStofn.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        End If

        'Upphafstilla framvindustiku
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        progressBar1.Maximum = 10
        progressBar1.Step = 1

        LblTeljari1.Visible = True

        'Byrja á því að setja indicator fannekki1 í '0'
        fannekki1 = "0"c

        'Hreinsa út minnisfile
        MemFileEinn.ClearFileData()

        ekkitil = "0"c

        ' Restrict key fields
        With TryCast(TalnefenStofn, TalnefenStofn_f).KeyAM0001P1
            ' TalnefenStofn is declared as DBFile, and the cast reaches the key object of the
            ' concrete TalnefenStofn_f class.
            .ATKENN = Kt
            ' With only the first key part in use, the chain matches on ATKENN alone.
            .KeyPartCount = 1 'Cannot use NN or Names if key parts are cleared
        End With

        ' Chain
        TalnefenStofn.ChainKey("*FILE", TryCast(TalnefenStofn, TalnefenStofn_f).KeyAM0001P1, True)
        ' When a record is found, ChainKey fills the AT* fields through
        ' TalnefenStofn_f.populateFields, and the branch below reads them. ekkitil was set to '0'
        ' just before, so here it becomes '1' exactly when the runtime's %notfound slot is set.
        ekkitil = If(ekkitil <> "0"c OrElse Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)

        'Er ekkitil = '0'
        If ekkitil = "0"c Then
            'Vantar upplýsingar um nafn, kyn, rfang og fjölsknúmer
            mNafn = ATNAFN
            mKyn = ATKYN
            ' Keeps the first two characters of the five-character ATISAT.
            mRfang = FixedString.AdjustRightLength(ATISAT, 2)

            ' Blanks wwktal first so the merge below starts from a known value. The ten digits of
            ' ATFJSK then fill all ten positions.
            wwktal = "          "
            wwktal = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATFJSK, 10, 0), wwktal)

            ' Splits the ten digits as six, a hyphen, then four, giving exactly 11 characters. For
            ' example, ATFJSK 12345 becomes "0000012345" and then "000001-2345".
            mFjolsk = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(wwktal, 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(wwktal, 7, 4), 11)

        Else
            'Finnst ekki í þjóðskránni, þá engar upplýsingar um nafn, kyn, rfang og fjölsknúmer
            mNafn = "Finnst ekki                    "
            mFjolsk = "?          "
            mKyn = "?"
            mRfang = "? "
        End If

        'Byrja á að núllstilla teljarann sem birtir magn færslna
        LblTeljari1.Text = FixedDecimal.ConvertToString(0D, 1, 0, False)

        ' Restrict key fields
        With TryCast(ip0000p, ip0000p_f).KeyIP0000P1
            .IPKTAL = Kt
            .KeyPartCount = 1 'Cannot use NN or Names if key parts are cleared
        End With

        ' set Lower Limit
        ip0000p.Seek("*FILE", TryCast(ip0000p, ip0000p_f).KeyIP0000P1, 47)

        ' In55 is cleared so the expression after the read reports only this read's end-of-file
        ' state, not a value left from a previous search.
        In55 = "0"c

        ' Restrict key fields
        With TryCast(ip0000p, ip0000p_f).KeyIP0000P1
            .IPKTAL = Kt
            .KeyPartCount = 1
        End With

        ' Read row equal
        ip0000p.ReadEqualKey("*FILE", TryCast(ip0000p, ip0000p_f).KeyIP0000P1, True, False, Indicators(66))

        ' In55 becomes '1' when the %eof slot is set, which ends or skips the loop below. With no
        ' matching records the loop body never runs.
        In55 = If(In55 <> "0"c OrElse Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)

        'Láta mRRN1 vísanúmerið vera = 0
        mRRN1 = 0D

        'Lesa færslur úr iðu með skilyrði um kennitölu, samkvæmt lyklaskrá
        Do While In55 = "0"c

            'Hækka vísanúmer upp um einn
            mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)

            'Framvindustika, hækkun á framvindu
            progressBar1.PerformStep()

            LblTeljari1.Text = FixedDecimal.ConvertToString(mRRN1, 5, 0, False)

            ' Produces the ten-digit text of IPKTAL with leading zeros. For example, 1234567890
            ' formats below as "123456-7890".
            Ktala10 = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPKTAL, 10, 0), Ktala10)

            mKtal = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(Ktala10, 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(Ktala10, 7, 4), 11)
            mHeim = IPHEIM
            ' Writes IPPONR as text in the 3-character mPonr.
            mPonr = FixedString.AdjustRightLength(FixedDecimal.ConvertToString(IPPONR, 3, 0, False), 3)
            mSvfe = IPSVFE
            mSvfv = IPSVFV
            ' Puts a hyphen between the two four-character halves of IPSTGR: "ABCD1234" becomes
            ' "ABCD-1234", 9 characters.
            mStadgr = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(IPSTGR, 1, 4) & "-" & HelperFunctions.DoBuiltInSubSt(IPSTGR, 5, 4), 9)
            ' Each date part is rendered at its full digit count, so single-digit values keep a
            ' leading zero. That gives mBrdags the form dd.mm.yyyy in exactly 10 characters.
            hreyfar = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPBRAA, 4, 0), hreyfar)
            hreyfman = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPBRMM, 2, 0), hreyfman)
            hreyfdag = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPBRDD, 2, 0), hreyfdag)
            mBrdags = FixedString.AdjustRightLength(hreyfdag & "." & hreyfman & "." & hreyfar, 10)
            mTegund = IPTEGU
            ' These lines overwrite the scratch date parts with the second date. That is safe only
            ' because mBrdags was already built from them above; swapping the two blocks would
            ' copy the wrong date into mBrdags.
            hreyfar = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPSTAA, 4, 0), hreyfar)
            hreyfman = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPSTMM, 2, 0), hreyfman)
            hreyfdag = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPSTDD, 2, 0), hreyfdag)
            mKdag = FixedString.AdjustRightLength(hreyfdag & "." & hreyfman & "." & hreyfar, 10)

            ' Appends one memory-file row from the current m* fields through
            ' MemFileEinn_f.populateBuffer. mIbud is not set in this loop, so each row carries its
            ' current value.
            MemFileEinn.Write("MemFileFmt1", Indicators)

            ' Cleared again before the next read for the same reason as before the first read.
            In55 = "0"c

            'Fá næstu færslu úr iðunni
            With TryCast(ip0000p, ip0000p_f).KeyIP0000P1
                ' The key is set again to the same Kt before each read, so every read in the loop
                ' uses that one key.
                .IPKTAL = Kt
                .KeyPartCount = 1
            End With

            ' Read row equal
            ip0000p.ReadEqualKey("*FILE", TryCast(ip0000p, ip0000p_f).KeyIP0000P1, True, False, Indicators(66))

            In55 = If(In55 <> "0"c OrElse Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)

        Loop

        'Setja "notendatelja" vísinn rrn1 í memRecFjoldi
        memRecFjoldi = mRRN1

        'Ef engin færsla finnst, þá verður vísinn mRRN1 enn jafn '0'
        If mRRN1 = 0D Then
            'Hækka vísanúmer upp um einn, til að skrifa má fyrstu og svo eina færslu í minnisskrána
            mRRN1 = 1D

            mNafn = "Engar færslur fundust!         "
            mKtal = "           "
            mHeim = "                     "
            mIbud = "      "
            mPonr = "   "
            mSvfe = "    "
            mSvfv = "    "
            mStadgr = "         "
            mRfang = "  "
            mBrdags = "          "
            mTegund = " "
            mKdag = "          "
            mFjolsk = "           "

            MemFileEinn.Write("MemFileFmt1", Indicators)

            ' Núllstilla teljara
            LblTeljari1.Text = "0"

            'Ef engar færslur fundust, þá er ekki hægt að nota Excel yfirfærslu
            btnExcel1.Visible = False
        Else
            'Ef færslur fundust, þá er hægt að nota Excel yfirfærslu
            btnExcel1.Visible = True
            ' Focus moves to the export button when at least one record was found.
            btnExcel1.Focus()
        End If

        'Að lokum þar sem búið er að lesa færslurnar inn í minnisskrána, þá eru gögnin
        'birt í datagrid
        dataGridView.DataSource = CType(MemFileEinn.DataSet, System.Data.DataSet).Tables(0)

        'Fá rétta breidd á dálkana
        dataGridView.AutoResizeColumns()

        'Loka framvindustiku
        progressBar1.Value = 10
        progressBar1.Visible = False

        'RESET cursor
        Cursor = Cursors.[Default]

    End Sub

    Private Sub dataGridView_CellFormatting_1(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
        'Hér er ekkert núna
    End Sub

    'Aðgerð vegna smells á hnappinn Excel
    Private Sub btnExcel1_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel1.Click

        ' Holds the export date as text, padded to 35 characters.
        Dim Ktala As String = "                                   "

        'Setja indicator wVarGertExcel í gang þannig að við lok forrits sé Excel hlutnum sleppt,
        'því ekki má loka að Excel hlutnum fyrr en búið er að rita gögnin. Annars hrynur forritið.
        wVarGertExcel = "1"c
        Msg.Text = "Er að skrifa út í Excel..."

        'Upphafstilla framvindustiku
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        ' Maximum is the real record count from the last search, so each exported row advances the
        ' bar one step.
        progressBar1.Maximum = AVRConvert.ToInt32(memRecFjoldi)
        progressBar1.Step = 1

        'Setja inn til að fá punkt í dálkinn sem inniheldur tugabrotið í excel
        Dim curC As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        ' While en-US is current, numbers passed to Excel are formatted with a period as the
        ' decimal separator.
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
        Refresh()

        'Setja vinnuvísir á músina
        Cursor = Cursors.WaitCursor

        ' Each click starts a new Excel instance with a new workbook and replaces the previous
        ' xlApp and xlBook references.
        xlApp = New Microsoft.Office.Interop.Excel.Application
        xlBook = xlApp.Workbooks.Add
        'Setja sýnileika Excel glugga
        xlApp.Visible = True
        xlApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlNormal

        'Opna nýja exceltöflu
        xlSheet = TryCast(xlBook.Sheets(1), Microsoft.Office.Interop.Excel.Worksheet)
        'Gefa stafatöflunni nafn
        xlSheet.Name = "Hreyfingar"

        'Hreinsa út
        wDagur = 0
        wklukkudagur = System.DateTime.Now()

        ' Day, month and year are joined with periods without padding, so a single-digit day or
        ' month stays one digit. The result is padded to 35 characters and trimmed again when
        ' written to the sheet.
        Ktala = FixedString.AdjustRightLength(wklukkudagur.Day.ToString & "." & wklukkudagur.Month.ToString & "." & wklukkudagur.Year.ToString, 35)

        'Sækja tíma
        Wklukka = FixedString.AdjustRightLength(wklukkudagur.Hour.ToString & ":" & wklukkudagur.Minute.ToString("00"), 8)
        ' Wklukka above pads the minute to two digits, so hour 9 and minute 5 give "Kl. 9:05".
        Wtimi = FixedString.AdjustRightLength("Kl. " & Wklukka, 30)

        ' Title in A1. A1:M1 below covers the same 13 columns as the headers in row 5.
        xlSheet.Cells(1, 1) = "Íbúasýn - Hreyfingar á ákveðinn aðila"

        xlRange = xlSheet.Range("A1", "M1")
        xlRange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
        ' Merges A1:M1 into one centred cell; the With block below then sets bold Arial 9, solid
        ' fill and thin borders.
        xlRange.Merge()

        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = True
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Microsoft.Office.Interop.Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        End With

        ' Rows 2 and 3 go through xlApp.Cells, which addresses the active sheet. In the new
        ' workbook that is xlSheet.
        xlApp.Cells(2, 1) = "Gert: " & Ktala.Trim
        xlApp.Cells(3, 1) = Wtimi.Trim

        'LækkaStærð
        xlRange = xlSheet.Range("A2", "A3")
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
        End With

        ' Set column headers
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

        'LækkaStærð
        xlRange = xlSheet.Range("A5", "M5")
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = True
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Microsoft.Office.Interop.Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlHairline
        End With

        'Vinstrijafna texta í frumum B5 og B6
        Dim strCell2 As String
        Dim strCell3 As String
        strCell2 = String.Concat("B", "5")
        strCell3 = String.Concat("B", "6")
        xlRange = xlSheet.Range(strCell2, strCell3)
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignLeft
        End With

        ' Data starts at row 6, below the title block and the header row.
        Dim wdalkur As Decimal = 6

        'Setur allar færslur í minnisskrá í excelskjal
        For wVisin1 As Decimal = 1 To mRRN1
            'Upphafstilla
            ekkitil = "0"c

            'Lesa inn færslu í minnisskrá eftir vísanúmeri RRN1
            MemFileEinn.ChainRRN("*FILE", AVRConvert.ToInt32(wVisin1), False, Indicators(98))

            ekkitil = If(ekkitil <> "0"c OrElse Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)

            ' A failed read or a set slot 98 ends the export early. Rows already written stay, and
            ' the range formatting below uses wdalkur as it stands at that point.
            If In98 <> "0"c OrElse ekkitil = "1"c Then
                Exit For
            End If

            'Framvindustika, hækkun á framvindu
            progressBar1.PerformStep()
            progressBar1.Refresh()

            'Nú er þessi færsla komin inn og skrifum við hana í Excel
            xlApp.Cells(wdalkur, 1) = mKtal
            xlApp.Cells(wdalkur, 2) = mNafn
            xlApp.Cells(wdalkur, 3) = mHeim
            xlApp.Cells(wdalkur, 4) = mPonr
            xlApp.Cells(wdalkur, 5) = mSvfe
            xlApp.Cells(wdalkur, 6) = mStadgr
            xlApp.Cells(wdalkur, 7) = mSvfv
            xlApp.Cells(wdalkur, 8) = mBrdags
            xlApp.Cells(wdalkur, 9) = mTegund
            xlApp.Cells(wdalkur, 10) = mKdag
            xlApp.Cells(wdalkur, 11) = mFjolsk
            'Kyn
            If mKyn = "1" Then
                xlApp.Cells(wdalkur, 12) = "Karl"
            ElseIf mKyn = "2" Then
                xlApp.Cells(wdalkur, 12) = "Kona"
            ElseIf mKyn = "3" Then
                xlApp.Cells(wdalkur, 12) = "Drengur"
            ElseIf mKyn = "4" Then
                xlApp.Cells(wdalkur, 12) = "Stúlka"
            End If
            xlApp.Cells(wdalkur, 13) = mRfang

            'Hækka teljara yfir númer excelfærslu
            wdalkur = FixedDecimal.Truncate(wdalkur + 1D, 4, 0, False)

        Next

        'Stilli á textasnið
        Dim dalkurD1, dalkurD2 As String
        ' Builds the range A6:A<wdalkur>, which reaches one row past the data, and formats it as
        ' text ("@").
        dalkurD1 = String.Concat("A", FixedDecimal.ConvertToString(6D, 1, 0, False))
        dalkurD2 = String.Concat("A", FixedDecimal.ConvertToString(wdalkur, 4, 0, False))
        xlRange = xlSheet.Range(dalkurD1, dalkurD2)
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "@"
        End With

        'Stilli á textasnið
        dalkurD1 = String.Concat("D", FixedDecimal.ConvertToString(6D, 1, 0, False))
        dalkurD2 = String.Concat("D", FixedDecimal.ConvertToString(wdalkur, 4, 0, False))
        xlRange = xlSheet.Range(dalkurD1, dalkurD2)
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "@"
        End With

        'Stilli á talnasnið
        dalkurD1 = String.Concat("E", FixedDecimal.ConvertToString(6D, 1, 0, False))
        dalkurD2 = String.Concat("M", FixedDecimal.ConvertToString(wdalkur, 4, 0, False))
        xlRange = xlSheet.Range(dalkurD1, dalkurD2)
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With

        'Setja stærð á dálka
        xlRange = xlSheet.Columns
        xlRange.AutoFit()

        'Loka framvindustiku
        progressBar1.Visible = False
        Cursor = Cursors.Default
        Msg.Text = "Búið að skrifa, er að birta Excel..."

        'Skila til baka fyrri stillingum
        System.Threading.Thread.CurrentThread.CurrentCulture = curC

        ' Modal box; the status text and focus change only after the user dismisses it.
        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega", "Íbúasýn - Excel yfirfærslu lokið", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Msg.Text = "Sláið inn kennitölu til að finna hreyfingarfærslur ákveðins aðila"

        btnExit.Focus()

    End Sub

    'Aðgerð vegna smells á hnappinn Loka
    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        ' Close raises FormClosing, where the database files are closed and the SystemEvents
        ' handler is removed.
        Close()

    End Sub

    'Aðgerð vegna músarsmells í textabox
    Private Sub txtKennitala_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles txtKennitala.MouseDown
        ' Selects the whole entry on a click, so a new value typed replaces the old one instead of
        ' being appended to it.
        txtKennitala.SelectAll()
    End Sub

    'Aðgerð gerð eftir að textabox hefur verið breytt
    Private Sub txtKennitala_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtKennitala.TextChanged

        'Ef slegnir hafa verið inn 10 stafir, þá er leitað
        If txtKennitala.Text.Length = 10 Then
            btnLeita_Click(sender, e)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Disabling and re-enabling the timer restarts its countdown from the full interval. The
    ''' interval is read again from Globals.xgblTimerTimi2 on every call.
    ''' </summary>
    Private Sub UpDateTimer()

        'Núllstilla
        timer1.Enabled = False
        'Setja millibil tímamælisins, einingin er millisek.
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Reached only if no mouse movement over the form restarted the countdown for a full interval.
    ''' It closes the form through the usual FormClosing path.
    ''' </summary>
    Private Sub timer1_Tick(sender As System.Object, e As System.EventArgs) Handles timer1.Tick

        'Eftir að tímamælir er liðinn út, þá hefur notandi ekkert aðhafst og þá loka
        Close()
    End Sub

    ''' <summary>
    ''' The form's own MouseMove fires only while the pointer is over the form surface. Movement
    ''' over a child control such as the grid or the text box does not restart the timer.
    ''' </summary>
    Private Sub HreyfingarEinn_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        'Ef hreyft er við músinni er þá þetta fall virkjað og tímamælir núllstilltur
        UpDateTimer()

    End Sub

#Region "Gagnaskipan"

    ''' <summary>
    ''' Eight-character zoned image of three numbers: WArTil in positions 0 to 3, WManTil in 4 to 5
    ''' and WdagTil in 6 to 7. The form reaches it through the WArTil, WManTil and WdagTil
    ''' properties.
    ''' </summary>
    <DSLengthAttribute(8)>
    <DSBufferLengthAttribute(8)>
    Public NotInheritable Class St_DS
        Implements IDS2

        <FixedDecimalType2Attribute(4, 0, DecKind.Zoned)>
        Public WArTil As Decimal
        <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
        Public WManTil As Decimal
        <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
        Public WdagTil As Decimal

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Writes each field as zoned digits into its fixed slot of an 8-character buffer.
        ''' DumpToBuffer builds the same layout.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim buf(7) As Char
            HelperFunctions.GetZoned(WArTil, buf, 0, 4, 0)
            HelperFunctions.GetZoned(WManTil, buf, 4, 2, 0)
            HelperFunctions.GetZoned(WdagTil, buf, 6, 2, 0)
            Return New String(buf)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function

        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim buf(7) As Char
            HelperFunctions.GetZoned(WArTil, buf, 0, 4, 0)
            HelperFunctions.GetZoned(WManTil, buf, 4, 2, 0)
            HelperFunctions.GetZoned(WdagTil, buf, 6, 2, 0)
            Return New String(buf)
        End Function

        ''' <summary>
        ''' Rejects input shorter than 8 characters with InvalidSourceLengthException. Longer input
        ''' is accepted, and only its first 8 characters are decoded with the same offsets as Dump.
        ''' </summary>
        Public Sub Load(source As String) Implements IDS2.Load
            If source.Length < 8 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buf(7) As Char
            source.CopyTo(0, buf, 0, 8)
            WArTil = HelperFunctions.GetDecimalFromZoned(buf, 0, 4, 0)
            WManTil = HelperFunctions.GetDecimalFromZoned(buf, 4, 2, 0)
            WdagTil = HelperFunctions.GetDecimalFromZoned(buf, 6, 2, 0)
        End Sub

        Public Sub LoadFromBuffer(source As String) Implements IDS2.LoadFromBuffer
            If source.Length < 8 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buf(7) As Char
            source.CopyTo(0, buf, 0, 8)
            WArTil = HelperFunctions.GetDecimalFromZoned(buf, 0, 4, 0)
            WManTil = HelperFunctions.GetDecimalFromZoned(buf, 4, 2, 0)
            WdagTil = HelperFunctions.GetDecimalFromZoned(buf, 6, 2, 0)
        End Sub

        ''' <summary>
        ''' Also serves as initFields, so initialising this structure zeroes all three values.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear, IDS2.initFields
            WArTil = 0D
            WManTil = 0D
            WdagTil = 0D
        End Sub

        ''' <summary>
        ''' Must stay equal to the DSLength attribute and to the 8-character buffer used by Dump and
        ''' Load.
        ''' </summary>
        Public ReadOnly Property Length As Integer Implements IDS2.Length
            Get
                Return 8
            End Get
        End Property

        Public ReadOnly Property BufferLength As Integer Implements IDS2.BufferLength
            Get
                Return 8
            End Get
        End Property

        ''' <summary>
        ''' Passes each field to the As400Program under its qualified name, such as "St.WArTil".
        ''' ParmToObject reads them back under the same names.
        ''' </summary>
        Public Sub ObjectToParm(pgm As ASNA.DataGate.Client.As400Program, dims As Integer(), index As Integer) Implements IDS2.ObjectToParm
            pgm.ObjectToParm(WArTil, "St.WArTil", dims)
            pgm.ObjectToParm(WManTil, "St.WManTil", dims)
            pgm.ObjectToParm(WdagTil, "St.WdagTil", dims)
        End Sub

        Public Sub ParmToObject(pgm As ASNA.DataGate.Client.As400Program, dims As Integer(), index As Integer) Implements IDS2.ParmToObject
            WArTil = Convert.ToDecimal(pgm.ParmToObject(GetType(Decimal), "St.WArTil", dims))
            WManTil = Convert.ToDecimal(pgm.ParmToObject(GetType(Decimal), "St.WManTil", dims))
            WdagTil = Convert.ToDecimal(pgm.ParmToObject(GetType(Decimal), "St.WdagTil", dims))
        End Sub
    End Class

    ''' <summary>
    ''' Same 4-2-2 zoned layout as St_DS, for the WArTil2, WManTil2 and WdagTil2 values.
    ''' </summary>
    <DSLengthAttribute(8)>
    <DSBufferLengthAttribute(8)>
    Public NotInheritable Class Sk_DS
        Implements IDS2

        <FixedDecimalType2Attribute(4, 0, DecKind.Zoned)>
        Public WArTil2 As Decimal
        <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
        Public WManTil2 As Decimal
        <FixedDecimalType2Attribute(2, 0, DecKind.Zoned)>
        Public WdagTil2 As Decimal

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Same offsets as St_DS.Dump: the four-digit field at 0, then the two two-digit fields at
        ''' 4 and 6.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim buf(7) As Char
            HelperFunctions.GetZoned(WArTil2, buf, 0, 4, 0)
            HelperFunctions.GetZoned(WManTil2, buf, 4, 2, 0)
            HelperFunctions.GetZoned(WdagTil2, buf, 6, 2, 0)
            Return New String(buf)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function

        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim buf(7) As Char
            HelperFunctions.GetZoned(WArTil2, buf, 0, 4, 0)
            HelperFunctions.GetZoned(WManTil2, buf, 4, 2, 0)
            HelperFunctions.GetZoned(WdagTil2, buf, 6, 2, 0)
            Return New String(buf)
        End Function

        ''' <summary>
        ''' Needs at least 8 characters and decodes only the first 8.
        ''' </summary>
        Public Sub Load(source As String) Implements IDS2.Load
            If source.Length < 8 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buf(7) As Char
            source.CopyTo(0, buf, 0, 8)
            WArTil2 = HelperFunctions.GetDecimalFromZoned(buf, 0, 4, 0)
            WManTil2 = HelperFunctions.GetDecimalFromZoned(buf, 4, 2, 0)
            WdagTil2 = HelperFunctions.GetDecimalFromZoned(buf, 6, 2, 0)
        End Sub

        Public Sub LoadFromBuffer(source As String) Implements IDS2.LoadFromBuffer
            If source.Length < 8 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buf(7) As Char
            source.CopyTo(0, buf, 0, 8)
            WArTil2 = HelperFunctions.GetDecimalFromZoned(buf, 0, 4, 0)
            WManTil2 = HelperFunctions.GetDecimalFromZoned(buf, 4, 2, 0)
            WdagTil2 = HelperFunctions.GetDecimalFromZoned(buf, 6, 2, 0)
        End Sub

        Public Sub Clear() Implements IDS2.Clear, IDS2.initFields
            WArTil2 = 0D
            WManTil2 = 0D
            WdagTil2 = 0D
        End Sub

        Public ReadOnly Property Length As Integer Implements IDS2.Length
            Get
                Return 8
            End Get
        End Property

        Public ReadOnly Property BufferLength As Integer Implements IDS2.BufferLength
            Get
                Return 8
            End Get
        End Property

        Public Sub ObjectToParm(pgm As ASNA.DataGate.Client.As400Program, dims As Integer(), index As Integer) Implements IDS2.ObjectToParm
            pgm.ObjectToParm(WArTil2, "Sk.WArTil2", dims)
            pgm.ObjectToParm(WManTil2, "Sk.WManTil2", dims)
            pgm.ObjectToParm(WdagTil2, "Sk.WdagTil2", dims)
        End Sub

        Public Sub ParmToObject(pgm As ASNA.DataGate.Client.As400Program, dims As Integer(), index As Integer) Implements IDS2.ParmToObject
            WArTil2 = Convert.ToDecimal(pgm.ParmToObject(GetType(Decimal), "Sk.WArTil2", dims))
            WManTil2 = Convert.ToDecimal(pgm.ParmToObject(GetType(Decimal), "Sk.WManTil2", dims))
            WdagTil2 = Convert.ToDecimal(pgm.ParmToObject(GetType(Decimal), "Sk.WdagTil2", dims))
        End Sub
    End Class

    ''' <summary>
    ''' Ten-character text layout: two characters at 0, a separator at 2, two at 3, a separator at 5
    ''' and four at 6.
    ''' </summary>
    <DSBufferLengthAttribute(10)>
    <DSLengthAttribute(10)>
    Public NotInheritable Class dagsDMY_DS
        Implements IDS2

        <CharTypeAttribute(2)>
        Public Dagdmy As String
        <CharTypeAttribute(1)>
        Public Strik1dmy As String
        <CharTypeAttribute(2)>
        Public Mandmy As String
        <CharTypeAttribute(1)>
        Public Strik2dmy As String
        <CharTypeAttribute(4)>
        Public Ardmy As String

        ''' <summary>
        ''' Calls initFields, so every part starts as blanks of its width instead of Nothing.
        ''' </summary>
        Public Sub New()
            initFields()
        End Sub

        Public Sub initFields() Implements IDS2.initFields
            Dagdmy = "  "
            Strik1dmy = " "
            Mandmy = "  "
            Strik2dmy = " "
            Ardmy = "    "
        End Sub

        ''' <summary>
        ''' Copies each part into its slot of a 10-character buffer. Parts shorter than their slot
        ''' are handled by FixedString.GetChars.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim buf(9) As Char
            FixedString.GetChars(Dagdmy, buf, 0, 2)
            FixedString.GetChars(Strik1dmy, buf, 2, 1)
            FixedString.GetChars(Mandmy, buf, 3, 2)
            FixedString.GetChars(Strik2dmy, buf, 5, 1)
            FixedString.GetChars(Ardmy, buf, 6, 4)
            Return New String(buf)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function

        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim buf(9) As Char
            FixedString.GetChars(Dagdmy, buf, 0, 2)
            FixedString.GetChars(Strik1dmy, buf, 2, 1)
            FixedString.GetChars(Mandmy, buf, 3, 2)
            FixedString.GetChars(Strik2dmy, buf, 5, 1)
            FixedString.GetChars(Ardmy, buf, 6, 4)
            Return New String(buf)
        End Function

        ''' <summary>
        ''' Requires at least 10 characters and takes each part from the same offsets Dump writes
        ''' to.
        ''' </summary>
        Public Sub Load(source As String) Implements IDS2.Load
            If source.Length < 10 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buf(9) As Char
            source.CopyTo(0, buf, 0, 10)
            Dagdmy = FixedString.SetChars(Dagdmy, buf, 0, 2)
            Strik1dmy = FixedString.SetChars(Strik1dmy, buf, 2, 1)
            Mandmy = FixedString.SetChars(Mandmy, buf, 3, 2)
            Strik2dmy = FixedString.SetChars(Strik2dmy, buf, 5, 1)
            Ardmy = FixedString.SetChars(Ardmy, buf, 6, 4)
        End Sub

        Public Sub LoadFromBuffer(source As String) Implements IDS2.LoadFromBuffer
            If source.Length < 10 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buf(9) As Char
            source.CopyTo(0, buf, 0, 10)
            Dagdmy = FixedString.SetChars(Dagdmy, buf, 0, 2)
            Strik1dmy = FixedString.SetChars(Strik1dmy, buf, 2, 1)
            Mandmy = FixedString.SetChars(Mandmy, buf, 3, 2)
            Strik2dmy = FixedString.SetChars(Strik2dmy, buf, 5, 1)
            Ardmy = FixedString.SetChars(Ardmy, buf, 6, 4)
        End Sub

        ''' <summary>
        ''' Resets to the same blanks as initFields.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear
            Dagdmy = "  "
            Strik1dmy = " "
            Mandmy = "  "
            Strik2dmy = " "
            Ardmy = "    "
        End Sub

        Public ReadOnly Property Length As Integer Implements IDS2.Length
            Get
                Return 10
            End Get
        End Property

        Public ReadOnly Property BufferLength As Integer Implements IDS2.BufferLength
            Get
                Return 10
            End Get
        End Property

        Public Sub ObjectToParm(pgm As ASNA.DataGate.Client.As400Program, dims As Integer(), index As Integer) Implements IDS2.ObjectToParm
            pgm.ObjectToParm(Dagdmy, "dagsDMY.Dagdmy", dims)
            pgm.ObjectToParm(Strik1dmy, "dagsDMY.Strik1dmy", dims)
            pgm.ObjectToParm(Mandmy, "dagsDMY.Mandmy", dims)
            pgm.ObjectToParm(Strik2dmy, "dagsDMY.Strik2dmy", dims)
            pgm.ObjectToParm(Ardmy, "dagsDMY.Ardmy", dims)
        End Sub

        ''' <summary>
        ''' Reads each part back under the qualified name ObjectToParm used for it.
        ''' </summary>
        Public Sub ParmToObject(pgm As ASNA.DataGate.Client.As400Program, dims As Integer(), index As Integer) Implements IDS2.ParmToObject
            Dagdmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Dagdmy", dims))
            Strik1dmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Strik1dmy", dims))
            Mandmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Mandmy", dims))
            Strik2dmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Strik2dmy", dims))
            Ardmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Ardmy", dims))
        End Sub
    End Class

    ''' <summary>
    ''' Twelve characters made of three four-character parts at offsets 0, 4 and 8.
    ''' </summary>
    <DSBufferLengthAttribute(12)>
    <DSLengthAttribute(12)>
    Public NotInheritable Class stadgr_DS
        Implements IDS2

        <CharTypeAttribute(4)>
        Public stgrsvf As String
        <CharTypeAttribute(4)>
        Public stgrsta As String
        <CharTypeAttribute(4)>
        Public stgrhus As String

        ''' <summary>
        ''' Starts all three parts as four blanks.
        ''' </summary>
        Public Sub New()
            initFields()
        End Sub

        Public Sub initFields() Implements IDS2.initFields
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub

        ''' <summary>
        ''' Writes the three parts back to back into a 12-character buffer.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim buf(11) As Char
            FixedString.GetChars(stgrsvf, buf, 0, 4)
            FixedString.GetChars(stgrsta, buf, 4, 4)
            FixedString.GetChars(stgrhus, buf, 8, 4)
            Return New String(buf)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function

        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim buf(11) As Char
            FixedString.GetChars(stgrsvf, buf, 0, 4)
            FixedString.GetChars(stgrsta, buf, 4, 4)
            FixedString.GetChars(stgrhus, buf, 8, 4)
            Return New String(buf)
        End Function

        ''' <summary>
        ''' Requires at least 12 characters and reads the parts back from offsets 0, 4 and 8.
        ''' </summary>
        Public Sub Load(source As String) Implements IDS2.Load
            If source.Length < 12 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buf(11) As Char
            source.CopyTo(0, buf, 0, 12)
            stgrsvf = FixedString.SetChars(stgrsvf, buf, 0, 4)
            stgrsta = FixedString.SetChars(stgrsta, buf, 4, 4)
            stgrhus = FixedString.SetChars(stgrhus, buf, 8, 4)
        End Sub

        Public Sub LoadFromBuffer(source As String) Implements IDS2.LoadFromBuffer
            If source.Length < 12 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buf(11) As Char
            source.CopyTo(0, buf, 0, 12)
            stgrsvf = FixedString.SetChars(stgrsvf, buf, 0, 4)
            stgrsta = FixedString.SetChars(stgrsta, buf, 4, 4)
            stgrhus = FixedString.SetChars(stgrhus, buf, 8, 4)
        End Sub

        Public Sub Clear() Implements IDS2.Clear
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub

        Public ReadOnly Property Length As Integer Implements IDS2.Length
            Get
                Return 12
            End Get
        End Property

        Public ReadOnly Property BufferLength As Integer Implements IDS2.BufferLength
            Get
                Return 12
            End Get
        End Property

        Public Sub ObjectToParm(pgm As ASNA.DataGate.Client.As400Program, dims As Integer(), index As Integer) Implements IDS2.ObjectToParm
            pgm.ObjectToParm(stgrsvf, "stadgr.stgrsvf", dims)
            pgm.ObjectToParm(stgrsta, "stadgr.stgrsta", dims)
            pgm.ObjectToParm(stgrhus, "stadgr.stgrhus", dims)
        End Sub

        Public Sub ParmToObject(pgm As ASNA.DataGate.Client.As400Program, dims As Integer(), index As Integer) Implements IDS2.ParmToObject
            stgrsvf = Convert.ToString(pgm.ParmToObject(GetType(String), "stadgr.stgrsvf", dims))
            stgrsta = Convert.ToString(pgm.ParmToObject(GetType(String), "stadgr.stgrsta", dims))
            stgrhus = Convert.ToString(pgm.ParmToObject(GetType(String), "stadgr.stgrhus", dims))
        End Sub
    End Class

#End Region

#Region "Skráarklasar"

    ''' <summary>
    ''' Binds the runtime's AM0001P record buffer to the form's AT* fields. The runtime calls the
    ''' populate methods to copy values between them on reads and writes.
    ''' </summary>
    Private Class TalnefenStofn_f
        Inherits Global.ASNA.VisualRPG.Runtime.DBFile

        Private buffer As a.AM0001P
        Private parent As HreyfingarEinn
        ''' <summary>
        ''' Key object that btnLeita_Click fills and passes to ChainKey.
        ''' </summary>
        Public KeyAM0001P1 As a.AM0001P.AM0001P1.Key
        Public KezAM0001P1 As a.AM0001P.AM0001P1.Key

        Public Sub New(parent As HreyfingarEinn, asFileName As String, forFmtName As String, blockingFactor As Integer, opnaDB2file As String, readOnly_CAN_LEAVE As Boolean, apartIsolation As Integer, uKey1 As String, uKey2 As String, sortFile As String, apIsALIAS As Boolean, create As Boolean, f As System.Action)
            MyBase.New("TalnefenStofn", asFileName, forFmtName, blockingFactor, opnaDB2file, readOnly_CAN_LEAVE, apartIsolation, uKey1, uKey2, sortFile, apIsALIAS, create, f)
            Me.parent = parent
        End Sub

        ''' <summary>
        ''' Creates the record buffer together with both key objects and returns the buffer to the
        ''' runtime.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As Global.ASNA.DataGate.Client.AdgDataSet
            buffer = New a.AM0001P
            KeyAM0001P1 = New a.AM0001P.AM0001P1.Key
            KezAM0001P1 = New a.AM0001P.AM0001P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Copies every AT* field of the form into the record buffer.
        ''' </summary>
        Protected Overrides Sub populateBuffer(format As String)
            With buffer.RecordAM0001P1
                .ATEINK = parent.ATEINK
                .ATKENN = parent.ATKENN
                .ATNAFN = parent.ATNAFN
                .ATRANA = parent.ATRANA
                .ATHEIM = parent.ATHEIM
                .ATHEIT = parent.ATHEIT
                .ATPONR = parent.ATPONR
                .ATFDAG = parent.ATFDAG
                .ATFMAN = parent.ATFMAN
                .ATFART = parent.ATFART
                .ATKYN = parent.ATKYN
                .ATFJSK = parent.ATFJSK
                .ATHJU = parent.ATHJU
                .ATMAKI = parent.ATMAKI
                .ATUMBM = parent.ATUMBM
                .ATSOKN = parent.ATSOKN
                .ATBANN = parent.ATBANN
                .ATKEVI = parent.ATKEVI
                .ATBTIL = parent.ATBTIL
                .ATAFDR = parent.ATAFDR
                .ATDAGS = parent.ATDAGS
                .ATSVFE = parent.ATSVFE
                .ATREKF = parent.ATREKF
                .ATREK2 = parent.ATREK2
                .ATSEMI = parent.ATSEMI
                .ATPOHO = parent.ATPOHO
                .ATPOPO = parent.ATPOPO
                .ATSVF2 = parent.ATSVF2
                .ATSVF3 = parent.ATSVF3
                .ATAVGR = parent.ATAVGR
                .ATISAT = parent.ATISAT
                .ATVASK = parent.ATVASK
                .ATDABR = parent.ATDABR
                .ATADSE = parent.ATADSE
                .ATSILO = parent.ATSILO
                .ATL112 = parent.ATL112
                .ATNYSK = parent.ATNYSK
                .ATNYRA = parent.ATNYRA
                .ATKDAG = parent.ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Upper-cases the caller's field names in place, so matching is case-insensitive and the
        ''' caller's array is changed. It then copies only the AT* fields whose names appear in the
        ''' list; fields not named keep their buffer values.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(format As String, flds() As String)
            With buffer.RecordAM0001P1
                Dim i As Integer = 0
                Do
                    flds(i) = flds(i).ToUpper()
                    i += 1
                Loop While i < flds.Length
                If Array.IndexOf(flds, "ATEINK") >= 0 Then
                    .ATEINK = parent.ATEINK
                End If
                If Array.IndexOf(flds, "ATKENN") >= 0 Then
                    .ATKENN = parent.ATKENN
                End If
                If Array.IndexOf(flds, "ATNAFN") >= 0 Then
                    .ATNAFN = parent.ATNAFN
                End If
                If Array.IndexOf(flds, "ATRANA") >= 0 Then
                    .ATRANA = parent.ATRANA
                End If
                If Array.IndexOf(flds, "ATHEIM") >= 0 Then
                    .ATHEIM = parent.ATHEIM
                End If
                If Array.IndexOf(flds, "ATHEIT") >= 0 Then
                    .ATHEIT = parent.ATHEIT
                End If
                If Array.IndexOf(flds, "ATPONR") >= 0 Then
                    .ATPONR = parent.ATPONR
                End If
                If Array.IndexOf(flds, "ATFDAG") >= 0 Then
                    .ATFDAG = parent.ATFDAG
                End If
                If Array.IndexOf(flds, "ATFMAN") >= 0 Then
                    .ATFMAN = parent.ATFMAN
                End If
                If Array.IndexOf(flds, "ATFART") >= 0 Then
                    .ATFART = parent.ATFART
                End If
                If Array.IndexOf(flds, "ATKYN") >= 0 Then
                    .ATKYN = parent.ATKYN
                End If
                If Array.IndexOf(flds, "ATFJSK") >= 0 Then
                    .ATFJSK = parent.ATFJSK
                End If
                If Array.IndexOf(flds, "ATHJU") >= 0 Then
                    .ATHJU = parent.ATHJU
                End If
                If Array.IndexOf(flds, "ATMAKI") >= 0 Then
                    .ATMAKI = parent.ATMAKI
                End If
                If Array.IndexOf(flds, "ATUMBM") >= 0 Then
                    .ATUMBM = parent.ATUMBM
                End If
                If Array.IndexOf(flds, "ATSOKN") >= 0 Then
                    .ATSOKN = parent.ATSOKN
                End If
                If Array.IndexOf(flds, "ATBANN") >= 0 Then
                    .ATBANN = parent.ATBANN
                End If
                If Array.IndexOf(flds, "ATKEVI") >= 0 Then
                    .ATKEVI = parent.ATKEVI
                End If
                If Array.IndexOf(flds, "ATBTIL") >= 0 Then
                    .ATBTIL = parent.ATBTIL
                End If
                If Array.IndexOf(flds, "ATAFDR") >= 0 Then
                    .ATAFDR = parent.ATAFDR
                End If
                If Array.IndexOf(flds, "ATDAGS") >= 0 Then
                    .ATDAGS = parent.ATDAGS
                End If
                If Array.IndexOf(flds, "ATSVFE") >= 0 Then
                    .ATSVFE = parent.ATSVFE
                End If
                If Array.IndexOf(flds, "ATREKF") >= 0 Then
                    .ATREKF = parent.ATREKF
                End If
                If Array.IndexOf(flds, "ATREK2") >= 0 Then
                    .ATREK2 = parent.ATREK2
                End If
                If Array.IndexOf(flds, "ATSEMI") >= 0 Then
                    .ATSEMI = parent.ATSEMI
                End If
                If Array.IndexOf(flds, "ATPOHO") >= 0 Then
                    .ATPOHO = parent.ATPOHO
                End If
                If Array.IndexOf(flds, "ATPOPO") >= 0 Then
                    .ATPOPO = parent.ATPOPO
                End If
                If Array.IndexOf(flds, "ATSVF2") >= 0 Then
                    .ATSVF2 = parent.ATSVF2
                End If
                If Array.IndexOf(flds, "ATSVF3") >= 0 Then
                    .ATSVF3 = parent.ATSVF3
                End If
                If Array.IndexOf(flds, "ATAVGR") >= 0 Then
                    .ATAVGR = parent.ATAVGR
                End If
                If Array.IndexOf(flds, "ATISAT") >= 0 Then
                    .ATISAT = parent.ATISAT
                End If
                If Array.IndexOf(flds, "ATVASK") >= 0 Then
                    .ATVASK = parent.ATVASK
                End If
                If Array.IndexOf(flds, "ATDABR") >= 0 Then
                    .ATDABR = parent.ATDABR
                End If
                If Array.IndexOf(flds, "ATADSE") >= 0 Then
                    .ATADSE = parent.ATADSE
                End If
                If Array.IndexOf(flds, "ATSILO") >= 0 Then
                    .ATSILO = parent.ATSILO
                End If
                If Array.IndexOf(flds, "ATL112") >= 0 Then
                    .ATL112 = parent.ATL112
                End If
                If Array.IndexOf(flds, "ATNYSK") >= 0 Then
                    .ATNYSK = parent.ATNYSK
                End If
                If Array.IndexOf(flds, "ATNYRA") >= 0 Then
                    .ATNYRA = parent.ATNYRA
                End If
                If Array.IndexOf(flds, "ATKDAG") >= 0 Then
                    .ATKDAG = parent.ATKDAG
                End If
            End With
        End Sub

        ''' <summary>
        ''' Copies the record buffer into the form's AT* fields after a read that found a record.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.RecordAM0001P1
                parent.ATEINK = .ATEINK
                parent.ATKENN = .ATKENN
                parent.ATNAFN = .ATNAFN
                parent.ATRANA = .ATRANA
                parent.ATHEIM = .ATHEIM
                parent.ATHEIT = .ATHEIT
                parent.ATPONR = .ATPONR
                parent.ATFDAG = .ATFDAG
                parent.ATFMAN = .ATFMAN
                parent.ATFART = .ATFART
                parent.ATKYN = .ATKYN
                parent.ATFJSK = .ATFJSK
                parent.ATHJU = .ATHJU
                parent.ATMAKI = .ATMAKI
                parent.ATUMBM = .ATUMBM
                parent.ATSOKN = .ATSOKN
                parent.ATBANN = .ATBANN
                parent.ATKEVI = .ATKEVI
                parent.ATBTIL = .ATBTIL
                parent.ATAFDR = .ATAFDR
                parent.ATDAGS = .ATDAGS
                parent.ATSVFE = .ATSVFE
                parent.ATREKF = .ATREKF
                parent.ATREK2 = .ATREK2
                parent.ATSEMI = .ATSEMI
                parent.ATPOHO = .ATPOHO
                parent.ATPOPO = .ATPOPO
                parent.ATSVF2 = .ATSVF2
                parent.ATSVF3 = .ATSVF3
                parent.ATAVGR = .ATAVGR
                parent.ATISAT = .ATISAT
                parent.ATVASK = .ATVASK
                parent.ATDABR = .ATDABR
                parent.ATADSE = .ATADSE
                parent.ATSILO = .ATSILO
                parent.ATL112 = .ATL112
                parent.ATNYSK = .ATNYSK
                parent.ATNYRA = .ATNYRA
                parent.ATKDAG = .ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' ATKENN is reset to 0 only when clearKeyParts is False. All other AT* fields go to blanks
        ''' or 0 no matter how either flag is set.
        ''' </summary>
        Friend Sub ClearAM0001P1(clearKeyParts As Boolean, clearNonKeyFields As Boolean)
            With parent
                If Not clearKeyParts Then
                    .ATKENN = 0
                End If
                .ATEINK = " "
                .ATNAFN = "                               "
                .ATRANA = "                               "
                .ATHEIM = "                     "
                .ATHEIT = "                     "
                .ATPONR = 0
                .ATFDAG = 0
                .ATFMAN = 0
                .ATFART = 0
                .ATKYN = " "
                .ATFJSK = 0
                .ATHJU = " "
                .ATMAKI = 0
                .ATUMBM = 0
                .ATSOKN = "   "
                .ATBANN = " "
                .ATKEVI = 0
                .ATBTIL = "                               "
                .ATAFDR = "    "
                .ATDAGS = 0
                .ATSVFE = "    "
                .ATREKF = " "
                .ATREK2 = "  "
                .ATSEMI = "                "
                .ATPOHO = 0
                .ATPOPO = 0
                .ATSVF2 = "    "
                .ATSVF3 = "    "
                .ATAVGR = 0
                .ATISAT = "     "
                .ATVASK = "          "
                .ATDABR = 0
                .ATADSE = "            "
                .ATSILO = "            "
                .ATL112 = "            "
                .ATNYSK = 0
                .ATNYRA = " "
                .ATKDAG = 0
            End With
        End Sub

    End Class

    ''' <summary>
    ''' Binds the ip0000p record buffer to the form's IP* fields, the same way TalnefenStofn_f does
    ''' for AM0001P.
    ''' </summary>
    Private Class ip0000p_f
        Inherits Global.ASNA.VisualRPG.Runtime.DBFile

        Private buffer As ColNameWrk.HreyfingarEinn_ip0000p
        Private parent As HreyfingarEinn
        ''' <summary>
        ''' Key object whose IPKTAL and KeyPartCount btnLeita_Click sets before Seek and before each
        ''' ReadEqualKey.
        ''' </summary>
        Public KeyIP0000P1 As ColNameWrk.HreyfingarEinn_ip0000p.IP0000P1.Key
        Public KezIP0000P1 As ColNameWrk.HreyfingarEinn_ip0000p.IP0000P1.Key

        Public Sub New(parent As HreyfingarEinn, asFileName As String, forFmtName As String, blockingFactor As Integer, opnaDB2file As String, readOnly_CAN_LEAVE As Boolean, apartIsolation As Integer, uKey1 As String, uKey2 As String, sortFile As String, apIsALIAS As Boolean, create As Boolean, f As System.Action)
            MyBase.New("ip0000p", asFileName, forFmtName, blockingFactor, opnaDB2file, readOnly_CAN_LEAVE, apartIsolation, uKey1, uKey2, sortFile, apIsALIAS, create, f)
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As Global.ASNA.DataGate.Client.AdgDataSet
            buffer = New ColNameWrk.HreyfingarEinn_ip0000p
            KeyIP0000P1 = New ColNameWrk.HreyfingarEinn_ip0000p.IP0000P1.Key
            KezIP0000P1 = New ColNameWrk.HreyfingarEinn_ip0000p.IP0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Copies all IP* fields into the record buffer.
        ''' </summary>
        Protected Overrides Sub populateBuffer(format As String)
            With buffer.RecIP0000P1
                .IPKTAL = parent.IPKTAL
                .IPHEIM = parent.IPHEIM
                .IPPONR = parent.IPPONR
                .IPSVFE = parent.IPSVFE
                .IPSVFV = parent.IPSVFV
                .IPSTGR = parent.IPSTGR
                .IPBRAA = parent.IPBRAA
                .IPBRMM = parent.IPBRMM
                .IPBRDD = parent.IPBRDD
                .IPTEGU = parent.IPTEGU
                .IPSTAA = parent.IPSTAA
                .IPSTMM = parent.IPSTMM
                .IPSTDD = parent.IPSTDD
            End With
        End Sub

        ''' <summary>
        ''' Same name handling as TalnefenStofn_f: the caller's names are upper-cased in place, then
        ''' only the named IP* fields are copied.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(format As String, flds() As String)
            With buffer.RecIP0000P1
                Dim i As Integer = 0
                Do
                    flds(i) = flds(i).ToUpper()
                    i += 1
                Loop While i < flds.Length
                If Array.IndexOf(flds, "IPKTAL") >= 0 Then
                    .IPKTAL = parent.IPKTAL
                End If
                If Array.IndexOf(flds, "IPHEIM") >= 0 Then
                    .IPHEIM = parent.IPHEIM
                End If
                If Array.IndexOf(flds, "IPPONR") >= 0 Then
                    .IPPONR = parent.IPPONR
                End If
                If Array.IndexOf(flds, "IPSVFE") >= 0 Then
                    .IPSVFE = parent.IPSVFE
                End If
                If Array.IndexOf(flds, "IPSVFV") >= 0 Then
                    .IPSVFV = parent.IPSVFV
                End If
                If Array.IndexOf(flds, "IPSTGR") >= 0 Then
                    .IPSTGR = parent.IPSTGR
                End If
                If Array.IndexOf(flds, "IPBRAA") >= 0 Then
                    .IPBRAA = parent.IPBRAA
                End If
                If Array.IndexOf(flds, "IPBRMM") >= 0 Then
                    .IPBRMM = parent.IPBRMM
                End If
                If Array.IndexOf(flds, "IPBRDD") >= 0 Then
                    .IPBRDD = parent.IPBRDD
                End If
                If Array.IndexOf(flds, "IPTEGU") >= 0 Then
                    .IPTEGU = parent.IPTEGU
                End If
                If Array.IndexOf(flds, "IPSTAA") >= 0 Then
                    .IPSTAA = parent.IPSTAA
                End If
                If Array.IndexOf(flds, "IPSTMM") >= 0 Then
                    .IPSTMM = parent.IPSTMM
                End If
                If Array.IndexOf(flds, "IPSTDD") >= 0 Then
                    .IPSTDD = parent.IPSTDD
                End If
            End With
        End Sub

        ''' <summary>
        ''' Refills the IP* fields from the record buffer; this is where each loop pass in
        ''' btnLeita_Click gets its values.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.RecIP0000P1
                parent.IPKTAL = .IPKTAL
                parent.IPHEIM = .IPHEIM
                parent.IPPONR = .IPPONR
                parent.IPSVFE = .IPSVFE
                parent.IPSVFV = .IPSVFV
                parent.IPSTGR = .IPSTGR
                parent.IPBRAA = .IPBRAA
                parent.IPBRMM = .IPBRMM
                parent.IPBRDD = .IPBRDD
                parent.IPTEGU = .IPTEGU
                parent.IPSTAA = .IPSTAA
                parent.IPSTMM = .IPSTMM
                parent.IPSTDD = .IPSTDD
            End With
        End Sub

        ''' <summary>
        ''' With clearKeyParts False, IPKTAL, the three IPBR date parts and IPHEIM are reset. The
        ''' remaining IP* fields are reset in either case.
        ''' </summary>
        Friend Sub ClearIP0000P1(clearKeyParts As Boolean, clearNonKeyFields As Boolean)
            With parent
                If Not clearKeyParts Then
                    .IPKTAL = 0
                    .IPBRAA = 0
                    .IPBRMM = 0
                    .IPBRDD = 0
                    .IPHEIM = "                     "
                End If
                .IPPONR = 0
                .IPSVFE = "    "
                .IPSVFV = "    "
                .IPSTGR = "        "
                .IPTEGU = " "
                .IPSTAA = 0
                .IPSTMM = 0
                .IPSTDD = 0
            End With
        End Sub

    End Class

    ''' <summary>
    ''' Binds the memory file's row format MemFileFmt1 to the form's m* fields. Strings are trimmed
    ''' going in and padded to fixed widths coming out.
    ''' </summary>
    Private Class MemFileEinn_f
        Inherits Global.ASNA.VisualRPG.Runtime.MemoryFile

        Private buffer As MemWrk.HreyfingarEinn_MemFileEinn
        Private parent As HreyfingarEinn

        Public Sub New(parent As HreyfingarEinn)
            MyBase.New("MemFileEinn")
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As Global.ASNA.DataGate.Client.AdgDataSet
            buffer = New MemWrk.HreyfingarEinn_MemFileEinn
            Return buffer
        End Function

        ''' <summary>
        ''' Stores each string without trailing blanks, so the grid shows "Finnst ekki", for
        ''' example, rather than the full 31 characters of mNafn. mRRN1 is stored as is.
        ''' </summary>
        Protected Overrides Sub populateBuffer(format As String)
            With buffer.RecMemFileFmt1
                .mKtal = parent.mKtal.TrimEnd()
                .mNafn = parent.mNafn.TrimEnd()
                .mHeim = parent.mHeim.TrimEnd()
                .mPonr = parent.mPonr.TrimEnd()
                .mIbud = parent.mIbud.TrimEnd()
                .mSvfe = parent.mSvfe.TrimEnd()
                .mStadgr = parent.mStadgr.TrimEnd()
                .mSvfv = parent.mSvfv.TrimEnd()
                .mBrdags = parent.mBrdags.TrimEnd()
                .mTegund = parent.mTegund.TrimEnd()
                .mKdag = parent.mKdag.TrimEnd()
                .mFjolsk = parent.mFjolsk.TrimEnd()
                .mKyn = parent.mKyn.TrimEnd()
                .mRfang = parent.mRfang.TrimEnd()
                .mRRN1 = parent.mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Same upper-casing of the caller's names as the database file classes. Only the named m*
        ''' fields are copied, trimmed as in populateBuffer.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(format As String, flds() As String)
            With buffer.RecMemFileFmt1
                Dim i As Integer = 0
                Do
                    flds(i) = flds(i).ToUpper()
                    i += 1
                Loop While i < flds.Length
                If Array.IndexOf(flds, "MKTAL") >= 0 Then
                    .mKtal = parent.mKtal.TrimEnd()
                End If
                If Array.IndexOf(flds, "MNAFN") >= 0 Then
                    .mNafn = parent.mNafn.TrimEnd()
                End If
                If Array.IndexOf(flds, "MHEIM") >= 0 Then
                    .mHeim = parent.mHeim.TrimEnd()
                End If
                If Array.IndexOf(flds, "MPONR") >= 0 Then
                    .mPonr = parent.mPonr.TrimEnd()
                End If
                If Array.IndexOf(flds, "MIBUD") >= 0 Then
                    .mIbud = parent.mIbud.TrimEnd()
                End If
                If Array.IndexOf(flds, "MSVFE") >= 0 Then
                    .mSvfe = parent.mSvfe.TrimEnd()
                End If
                If Array.IndexOf(flds, "MSTADGR") >= 0 Then
                    .mStadgr = parent.mStadgr.TrimEnd()
                End If
                If Array.IndexOf(flds, "MSVFV") >= 0 Then
                    .mSvfv = parent.mSvfv.TrimEnd()
                End If
                If Array.IndexOf(flds, "MBRDAGS") >= 0 Then
                    .mBrdags = parent.mBrdags.TrimEnd()
                End If
                If Array.IndexOf(flds, "MTEGUND") >= 0 Then
                    .mTegund = parent.mTegund.TrimEnd()
                End If
                If Array.IndexOf(flds, "MKDAG") >= 0 Then
                    .mKdag = parent.mKdag.TrimEnd()
                End If
                If Array.IndexOf(flds, "MFJOLSK") >= 0 Then
                    .mFjolsk = parent.mFjolsk.TrimEnd()
                End If
                If Array.IndexOf(flds, "MKYN") >= 0 Then
                    .mKyn = parent.mKyn.TrimEnd()
                End If
                If Array.IndexOf(flds, "MRFANG") >= 0 Then
                    .mRfang = parent.mRfang.TrimEnd()
                End If
                If Array.IndexOf(flds, "MRRN1") >= 0 Then
                    .mRRN1 = parent.mRRN1
                End If
            End With
        End Sub

        ''' <summary>
        ''' Pads each stored string back to its declared width, so a row read by ChainRRN reaches
        ''' the form in the same fixed-width shape it had before populateBuffer trimmed it.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.RecMemFileFmt1
                parent.mKtal = FixedString.AdjustRightLength(.mKtal, 11)
                parent.mNafn = FixedString.AdjustRightLength(.mNafn, 31)
                parent.mHeim = FixedString.AdjustRightLength(.mHeim, 21)
                parent.mPonr = FixedString.AdjustRightLength(.mPonr, 3)
                parent.mIbud = FixedString.AdjustRightLength(.mIbud, 6)
                parent.mSvfe = FixedString.AdjustRightLength(.mSvfe, 4)
                parent.mStadgr = FixedString.AdjustRightLength(.mStadgr, 9)
                parent.mSvfv = FixedString.AdjustRightLength(.mSvfv, 4)
                parent.mBrdags = FixedString.AdjustRightLength(.mBrdags, 10)
                parent.mTegund = FixedString.AdjustRightLength(.mTegund, 1)
                parent.mKdag = FixedString.AdjustRightLength(.mKdag, 10)
                parent.mFjolsk = FixedString.AdjustRightLength(.mFjolsk, 11)
                parent.mKyn = FixedString.AdjustRightLength(.mKyn, 1)
                parent.mRfang = FixedString.AdjustRightLength(.mRfang, 2)
                parent.mRRN1 = .mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Nothing changes unless clearNonKeyFields is True. In that case every m* field, including
        ''' the row number mRRN1, is reset to blanks or 0.
        ''' </summary>
        Friend Sub ClearMemFileFmt1(clearKeyParts As Boolean, clearNonKeyFields As Boolean)
            With parent
                If clearNonKeyFields Then
                    .mKtal = "           "
                    .mNafn = "                               "
                    .mHeim = "                     "
                    .mPonr = "   "
                    .mIbud = "      "
                    .mSvfe = "    "
                    .mStadgr = "         "
                    .mSvfv = "    "
                    .mBrdags = "          "
                    .mTegund = " "
                    .mKdag = "          "
                    .mFjolsk = "           "
                    .mKyn = " "
                    .mRfang = "  "
                    .mRRN1 = 0
                End If
            End With
        End Sub

    End Class

#End Region

End Class
End Namespace
