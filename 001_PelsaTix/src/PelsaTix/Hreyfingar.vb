' Declares the state of a Windows Forms form whose fields are typed for the ASNA Visual RPG
' runtime: attributes give each field a fixed character length, a digit count with zoned or packed
' storage, or mark it as a one-character indicator. The fields fall into groups: working dates and
' keys, an AT-prefixed packed record layout, an IP-prefixed zoned record layout, and two parallel
' m-prefixed field sets, each beside its own MemoryFile and grid column set. The form also holds
' Excel interop handles and its visible controls. Every field is an instance member, so any method
' of the form reads and writes the same copies.
Imports ASNA.VisualRPG.Runtime

Namespace PelsaTix
Partial Class Hreyfingar
    Inherits System.Windows.Forms.Form

    <IndicatorTypeAttribute()>
    <DimArrayTypeAttribute(New Integer() {100})>
    Protected jn() As Char

    ' The indicator array under the name the search uses; AddVarsTo_Hreyfingar makes it jn.
    Protected Indicators() As Char
    Private EofFlag As Char

    <IndicatorTypeAttribute()>
    Protected jo As Char

    <IndicatorTypeAttribute()>
    Protected jp As Char

    ''' <summary>
    ''' Standard Windows Forms container for components that need disposing along with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Two cell style objects that can be assigned to DataGridView cells or rows. Each is a
    ''' reference, so changing one after it is assigned restyles every cell that uses it.
    ''' </summary>
    Dim BakColorGrar As System.Windows.Forms.DataGridViewCellStyle

    Dim BakcolorHvitur As System.Windows.Forms.DataGridViewCellStyle

    <IndicatorTypeAttribute()>
    Private ekkitil As Char

    ''' <summary>
    ''' This is the only Public field here, so code outside the form can read or set it. All other
    ''' fields are Private, Protected or Dim.
    ''' </summary>
    <DateTimeTypeAttribute2(2, 0, 0)>
    Public wklukkudagur As Date

    ''' <summary>
    ''' Eight characters, the same width as the eight-digit zoned wDagur below. A value can be moved
    ''' between the two without truncation.
    ''' </summary>
    <CharTypeAttribute(8)>
    Private Wklukka As String
    ''' <summary>
    ''' Eight digits with no decimals, so the largest magnitude it can hold is 99,999,999.
    ''' </summary>
    <FixedDecimalType2Attribute(8, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private wDagur As Decimal

    ''' <summary>
    ''' Indicator field, one character wide like jo and jp.
    ''' </summary>
    <IndicatorTypeAttribute()>
    Private wVarGertExcel As Char
    ''' <summary>
    ''' Interop references to an Excel application, workbook, sheet and range. They are COM objects
    ''' held for the life of the form instance.
    ''' </summary>
    Private xlApp As Microsoft.Office.Interop.Excel.Application
    Private xlBook As Microsoft.Office.Interop.Excel.Workbook
    Private xlRange As Microsoft.Office.Interop.Excel.Range
    Private xlSheet As Microsoft.Office.Interop.Excel.Worksheet


    Private ln As String
    ''' <summary>
    ''' Thirty-character text field.
    ''' </summary>
    <CharTypeAttribute(30)>
    Private Wtimi As String
    ''' <summary>
    ''' Tfra and Ttil carry the same date-time attribute arguments, so both are declared with the
    ''' same format.
    ''' </summary>
    <DateTimeTypeAttribute2(0, 4, 0)>
    Private Tfra As Date
    <DateTimeTypeAttribute2(0, 4, 0)>
    Private Ttil As Date

    ''' <summary>
    ''' hreyfar, hreyfman and hreyfdag are 4, 2 and 2 characters wide. Together that is 8, matching
    ''' the width of Wklukka and wDagur.
    ''' </summary>
    <CharTypeAttribute(4)>
    Private hreyfar As String
    <CharTypeAttribute(2)>
    Private hreyfman As String
    <CharTypeAttribute(2)>
    Private hreyfdag As String
    ''' <summary>
    ''' Ten characters, the same as Ktala10 and the ten-digit IPKTAL.
    ''' </summary>
    <CharTypeAttribute(10)>
    Private wwktal As String

    ''' <summary>
    ''' Skja_TilDagur, Skja_FraDagur and Skra_Dagur share the 8-digit zoned layout of wDagur. Values
    ''' can be copied among them unchanged.
    ''' </summary>
    <FixedDecimalType2Attribute(8, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private Skja_TilDagur As Decimal
    <FixedDecimalType2Attribute(8, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private Skja_FraDagur As Decimal
    <FixedDecimalType2Attribute(8, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private Skra_Dagur As Decimal
    ''' <summary>
    ''' WArFra, WManFra and WdagFra have 4, 2 and 2 digits. Their total of 8 digits matches
    ''' Skja_FraDagur.
    ''' </summary>
    <FixedDecimalType2Attribute(4, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private WArFra As Decimal
    <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private WManFra As Decimal
    <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private WdagFra As Decimal
    <CharTypeAttribute(10)>
    Private Ktala10 As String

    ''' <summary>
    ''' The AT-prefixed block mixes fixed-length text with packed decimals. Packed storage holds two
    ''' digits per byte plus a sign, so ATKENN with 10 digits takes 6 bytes, where the zoned IPKTAL
    ''' takes 10.
    ''' </summary>
    <CharTypeAttribute(1)>
    Private ATEINK As String
    ''' <summary>
    ''' Ten-digit packed numeric. Its digit count matches IPKTAL and the ten-character Ktala10.
    ''' </summary>
    <FixedDecimalType2Attribute(10, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATKENN As Decimal
    <CharTypeAttribute(31)>
    Private ATNAFN As String
    <CharTypeAttribute(31)>
    Private ATRANA As String
    <CharTypeAttribute(21)>
    Private ATHEIM As String
    <CharTypeAttribute(21)>
    Private ATHEIT As String
    <FixedDecimalType2Attribute(3, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATPONR As Decimal
    <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATFDAG As Decimal
    <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATFMAN As Decimal
    <FixedDecimalType2Attribute(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATFART As Decimal
    <CharTypeAttribute(1)>
    Private ATKYN As String
    <FixedDecimalType2Attribute(10, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATFJSK As Decimal
    <CharTypeAttribute(1)>
    Private ATHJU As String
    <FixedDecimalType2Attribute(10, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATMAKI As Decimal
    <FixedDecimalType2Attribute(10, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATUMBM As Decimal
    <CharTypeAttribute(3)>
    Private ATSOKN As String
    <CharTypeAttribute(1)>
    Private ATBANN As String
    <FixedDecimalType2Attribute(10, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATKEVI As Decimal
    <CharTypeAttribute(31)>
    Private ATBTIL As String
    <CharTypeAttribute(4)>
    Private ATAFDR As String
    ''' <summary>
    ''' Six-digit packed numeric. Packed storage gives (6 + 1) / 2 rounded up, which is 4 bytes.
    ''' ATDABR, ATNYSK and ATKDAG use the same layout.
    ''' </summary>
    <FixedDecimalType2Attribute(6, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATDAGS As Decimal
    <CharTypeAttribute(4)>
    Private ATSVFE As String
    <CharTypeAttribute(1)>
    Private ATREKF As String
    <CharTypeAttribute(2)>
    Private ATREK2 As String
    <CharTypeAttribute(16)>
    Private ATSEMI As String
    <FixedDecimalType2Attribute(5, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATPOHO As Decimal
    <FixedDecimalType2Attribute(3, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATPOPO As Decimal
    <CharTypeAttribute(4)>
    Private ATSVF2 As String
    <CharTypeAttribute(4)>
    Private ATSVF3 As String
    <FixedDecimalType2Attribute(3, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATAVGR As Decimal
    <CharTypeAttribute(5)>
    Private ATISAT As String
    <CharTypeAttribute(10)>
    Private ATVASK As String
    <FixedDecimalType2Attribute(6, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATDABR As Decimal
    <CharTypeAttribute(12)>
    Private ATADSE As String
    <CharTypeAttribute(12)>
    Private ATSILO As String
    <CharTypeAttribute(12)>
    Private ATL112 As String
    <FixedDecimalType2Attribute(6, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATNYSK As Decimal
    <CharTypeAttribute(1)>
    Private ATNYRA As String
    <FixedDecimalType2Attribute(6, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATKDAG As Decimal

    ''' <summary>
    ''' A TalnefenStofn_f instance held by the form. Its behaviour is defined by that type.
    ''' </summary>
    Private TalnefenStofn As TalnefenStofn_f


    ''' <summary>
    ''' The IP-prefixed block uses zoned storage, one digit per byte. IPKTAL therefore needs 10
    ''' bytes for 10 digits, unlike the packed AT fields.
    ''' </summary>
    <FixedDecimalType2Attribute(10, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private IPKTAL As Decimal
    <CharTypeAttribute(21)>
    Private IPHEIM As String
    <FixedDecimalType2Attribute(3, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private IPPONR As Decimal
    <CharTypeAttribute(4)>
    Private IPSVFE As String
    <CharTypeAttribute(4)>
    Private IPSVFV As String
    <CharTypeAttribute(8)>
    Private IPSTGR As String
    ''' <summary>
    ''' IPBRAA, IPBRMM and IPBRDD have 4, 2 and 2 digits. IPSTAA, IPSTMM and IPSTDD repeat that
    ''' split.
    ''' </summary>
    <FixedDecimalType2Attribute(4, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private IPBRAA As Decimal
    <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private IPBRMM As Decimal
    <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private IPBRDD As Decimal
    <CharTypeAttribute(1)>
    Private IPTEGU As String
    <FixedDecimalType2Attribute(4, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private IPSTAA As Decimal
    <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private IPSTMM As Decimal
    <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private IPSTDD As Decimal
    Private ip0001L As ip0001L_f
    Private ip0002L As ip0002L_f
    ''' <summary>
    ''' First of two parallel field sets. Every m-field here has a twin ending in 2 below with the
    ''' same width. Keep the two sets in step when changing a length.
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
    ''' <summary>
    ''' Ten characters: two more than the 4 + 2 + 2 digits of IPBRAA, IPBRMM and IPBRDD.
    ''' </summary>
    <CharTypeAttribute(10)>
    Private mBrdags As String
    <CharTypeAttribute(1)>
    Private mTegund As String
    <CharTypeAttribute(10)>
    Private mKdag As String
    ''' <summary>
    ''' Eleven characters, one more than the ten-digit IPKTAL and ATFJSK.
    ''' </summary>
    <CharTypeAttribute(11)>
    Private mFjolsk As String
    <CharTypeAttribute(1)>
    Private mKyn As String
    <CharTypeAttribute(2)>
    Private mRfang As String
    ''' <summary>
    ''' Five-digit zoned numeric, so it stops at 99,999.
    ''' </summary>
    <FixedDecimalType2Attribute(5, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private mRRN1 As Decimal
    ''' <summary>
    ''' MemoryFile paired with the first m-field set.
    ''' </summary>
    Private MemFileHreyf As MemoryFile
    ''' <summary>
    ''' Second set, field for field the same widths as the first, from 11-character mKtal2 to
    ''' 5-digit mRRN2.
    ''' </summary>
    <CharTypeAttribute(11)>
    Private mKtal2 As String
    <CharTypeAttribute(31)>
    Private mNafn2 As String
    <CharTypeAttribute(21)>
    Private mHeim2 As String
    <CharTypeAttribute(3)>
    Private mPonr2 As String
    <CharTypeAttribute(6)>
    Private mIbud2 As String
    <CharTypeAttribute(4)>
    Private mSvfe2 As String
    <CharTypeAttribute(9)>
    Private mStadgr2 As String
    <CharTypeAttribute(4)>
    Private mSvfv2 As String
    <CharTypeAttribute(10)>
    Private mBrdags2 As String
    <CharTypeAttribute(1)>
    Private mTegund2 As String
    <CharTypeAttribute(10)>
    Private mKdag2 As String
    <CharTypeAttribute(11)>
    Private mFjolsk2 As String
    <CharTypeAttribute(1)>
    Private mKyn2 As String
    <CharTypeAttribute(2)>
    Private mRfang2 As String
    <FixedDecimalType2Attribute(5, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private mRRN2 As Decimal
    ''' <summary>
    ''' MemoryFile paired with the second m-field set.
    ''' </summary>
    Private MemfileHreyf2 As MemoryFile


    Private St As St_DS
    Private St2 As St2_DS
    Private Sk As Sk_DS
    Private dagsDMY As dagsDMY_DS
    Private stadgr As stadgr_DS

    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a Tick handler can touch controls
    ''' directly. A long-running handler blocks the form while it runs.
    ''' </summary>
    Private WithEvents timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Grid columns for the second set, each named after the m-field ending in 2 with the same
    ''' stem.
    ''' </summary>
    Private WithEvents wKtal2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wNafn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wHeim2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wPonr2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wIbud2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wSvfe2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wStadgr2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wSvfv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wbrdags2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wTegund2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wKdag2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wFjolsk2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wKyn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRfang2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRRN2 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Grid columns for the first set, named after the m-fields with the same stem.
    ''' </summary>
    Private WithEvents wKtal As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wNafn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wHeim As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wPonr As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wIbud As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wSvfe As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wStadgr As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wSvfv As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wbrdags As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wTegund As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wKdag As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wFjolsk As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wKyn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRfang As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wRRN1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' WithEvents lets methods of the form attach to this grid's events through Handles clauses.
    ''' The same holds for the label, button, timer and date picker declared here.
    ''' </summary>
    Private WithEvents dataGridView2 As System.Windows.Forms.DataGridView
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents lblTeljari2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Button control. Its Click event can be handled through a Handles clause because it is
    ''' declared WithEvents.
    ''' </summary>
    Private WithEvents btnLeita As System.Windows.Forms.Button
    ''' <summary>
    ''' Date picker whose Value is a DateTime. It must be converted before it goes into the 8-digit
    ''' zoned date fields above.
    ''' </summary>
    Private WithEvents dateTimePickerTil As System.Windows.Forms.DateTimePicker

End Class
End Namespace
