' Declares the shared state of this Windows Forms form, which inherits from Form: fixed-length
' character and fixed-decimal buffers, ASNA Visual RPG indicators, DBFile handles, the form's
' controls and working variables. The fields are laid out in groups, and each group of buffers is
' declared just before the DBFile handle or handles it sits beside. Every member is an instance
' field, so every method in any part of this partial class reads and writes the same copies. The
' attributes give each field a fixed RPG length and precision, and any change to them changes the
' values the field can hold.
Imports ASNA.VisualRPG.Runtime

Namespace PelsaTix
Partial Public Class Urvinnslur
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DimArrayType gives the indicator array 100 elements. The two flags below are separate
    ''' indicator fields, not part of the array.
    ''' </summary>
    <DimArrayType(New Integer() {100})> <IndicatorType()> Protected IndicatorArray As Char()
    <IndicatorType()> Protected IndicatorFlag1 As Char
    <IndicatorType()> Protected IndicatorFlag2 As Char

    ''' <summary>
    ''' CharType(n) fixes a character field at n characters. FixedDecimalType2(total, scale, kind)
    ''' fixes the digit count and the decimal places. For example, ATKENN at (10, 0) holds whole
    ''' numbers up to 9,999,999,999. Every decimal in this AT group has scale 0 and kind 1.
    ''' </summary>
    <CharType(1)> Private ATEINK As String
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATKENN As Decimal
    <CharType(31)> Private ATNAFN As String
    <CharType(31)> Private ATRANA As String
    <CharType(21)> Private ATHEIM As String
    <CharType(21)> Private ATHEIT As String
    <FixedDecimalType2(3, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATPONR As Decimal
    <FixedDecimalType2(2, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATFDAG As Decimal
    <FixedDecimalType2(2, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATFMAN As Decimal
    <FixedDecimalType2(4, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATFART As Decimal
    <CharType(1)> Private ATKYN As String
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATFJSK As Decimal
    <CharType(1)> Private ATHJU As String
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATMAKI As Decimal
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATUMBM As Decimal
    <CharType(3)> Private ATSOKN As String
    <CharType(1)> Private ATBANN As String
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATKEVI As Decimal
    <CharType(31)> Private ATBTIL As String
    <CharType(4)> Private ATAFDR As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATDAGS As Decimal
    <CharType(4)> Private ATSVFE As String
    <CharType(1)> Private ATREKF As String
    <CharType(2)> Private ATREK2 As String
    <CharType(16)> Private ATSEMI As String
    <FixedDecimalType2(5, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATPOHO As Decimal
    <FixedDecimalType2(3, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATPOPO As Decimal
    <CharType(4)> Private ATSVF2 As String
    <CharType(4)> Private ATSVF3 As String
    <FixedDecimalType2(3, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATAVGR As Decimal
    <CharType(5)> Private ATISAT As String
    <CharType(10)> Private ATVASK As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATDABR As Decimal
    <CharType(12)> Private ATADSE As String
    <CharType(12)> Private ATSILO As String
    <CharType(12)> Private ATL112 As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATNYSK As Decimal
    <CharType(1)> Private ATNYRA As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATKDAG As Decimal


    ''' <summary>
    ''' Two DBFile handles follow the AT buffers, which end at ATKDAG.
    ''' </summary>
    Private AM0001P As DBFile
    Private AM0106L As DBFile

    ''' <summary>
    ''' The same layout appears five times, for IL, IS, IQ, IK and IH. Each has a 4-digit, kind-2
    ''' decimal (at most 9,999), a 31-character string and one DBFile handle.
    ''' </summary>
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private ILHVER As Decimal
    <CharType(31)> Private ILHVEH As String
    Private IL0000P As DBFile

    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private ISHVER As Decimal
    <CharType(31)> Private ISHVEH As String
    Private IS0000P As DBFile

    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IQHVER As Decimal
    <CharType(31)> Private IQHVEH As String
    Private IQ0000P As DBFile

    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IKKJOR As Decimal
    <CharType(31)> Private IKKJOH As String
    Private IK0000P As DBFile

    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IHHVER As Decimal
    <CharType(31)> Private IHHVEH As String
    Private IH0000P As DBFile

    ''' <summary>
    ''' One set of IG buffers comes before nine handles, IG0002L through IG0010L. Any code that
    ''' reads through more than one of these handles writes into the same fields, so a read replaces
    ''' the values left by an earlier one.
    ''' </summary>
    <CharType(31)> Private IGGATA As String
    <CharType(10)> Private IGGATS As String
    <CharType(4)> Private IGNUMF As String
    <CharType(4)> Private IGNUMT As String
    <CharType(1)> Private IGFLOK As String
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IGHVER As Decimal
    <CharType(4)> Private IGSTGR As String
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IGLEIK As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IGSKOL As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IGKJOR As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IGKOD1 As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IGKOD2 As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IGKOD3 As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IGKOD4 As Decimal
    Private IG0002L As DBFile
    Private IG0003L As DBFile
    Private IG0004L As DBFile
    Private IG0005L As DBFile
    Private IG0006L As DBFile
    Private IG0007L As DBFile
    Private IG0008L As DBFile
    Private IG0009L As DBFile
    Private IG0010L As DBFile


    ''' <summary>
    ''' The IV buffers come before two handles, IV0000P and IV0001P. Most IV decimals here use kind
    ''' 2.
    ''' </summary>
    <CharType(3)> Private IVADG As String
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IVHVER As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IVFJOL As Decimal
    <CharType(4)> Private IVSTGR As String
    <CharType(31)> Private IVGATA As String
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IVFART As Decimal
    <FixedDecimalType2(10, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IVKTAL As Decimal
    <CharType(31)> Private IVNAFN As String
    <CharType(21)> Private IVHEIM As String
    <CharType(7)> Private IVIBUD As String

    <CharType(1)> Private IVKYN As String
    ''' <summary>
    ''' IVFJOLSK uses kind 1 and 10 digits, unlike IVFJOL just above, which uses kind 2 and 4
    ''' digits.
    ''' </summary>
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private IVFJOLSK As Decimal
    Private IV0000P As DBFile
    Private IV0001P As DBFile

    ''' <summary>
    ''' WithEvents lets any part of this partial class handle these controls' events through Handles
    ''' clauses. Renaming a control here breaks those clauses.
    ''' </summary>
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents ioteljari As System.Windows.Forms.Label
    Private WithEvents LblTeljari As System.Windows.Forms.Label
    Private WithEvents lblKjordeild As System.Windows.Forms.Label
    Private WithEvents LblGotur As System.Windows.Forms.Label
    Private WithEvents lblTexti As System.Windows.Forms.Label
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents Msg As System.Windows.Forms.Label
    Private WithEvents BtnUtlistun As System.Windows.Forms.Button
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents CboGotur As System.Windows.Forms.ComboBox
    Private WithEvents CboListi As System.Windows.Forms.ComboBox
    Private WithEvents CboFarTil As System.Windows.Forms.ComboBox
    Private WithEvents cboFarFra As System.Windows.Forms.ComboBox
    Private WithEvents chkGotur As System.Windows.Forms.CheckBox
    Private WithEvents chkHverfi As System.Windows.Forms.CheckBox
    Private WithEvents chkAldur As System.Windows.Forms.CheckBox
    Private WithEvents lblFyrirsogn As System.Windows.Forms.Label
    Private WithEvents lblGeymalit As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the IContainer field that Windows Forms forms use to hold their components.
    ''' </summary>
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' Working variables shared across the class start here. A value set in one method stays until
    ''' another method overwrites it.
    ''' </summary>
    <CharType(1)> Private adgerd As String
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private hverfi As Decimal
    <CharType(31)> Private gata As String
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private tala As Decimal
    ''' <summary>
    ''' afgangur is declared (5, 2), so it holds at most 999.99. It is the only field in the class
    ''' with decimal places, so any arithmetic result stored here is limited to two fractional
    ''' digits.
    ''' </summary>
    <FixedDecimalType2(5, 2, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private afgangur As Decimal
    <FixedDecimalType2(3, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private utkoma As Decimal

    <CharType(1)> Private skrifaokey As String

    ''' <summary>
    ''' xhverfi and athhverfi have the same 4-digit, kind-2 declaration as the IG, IV and IL-style
    ''' decimals such as IGHVER, so values copied between them keep their range.
    ''' </summary>
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private xhverfi As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private athhverfi As Decimal
    ''' <summary>
    ''' teljari and allsfjoldi allow seven digits, up to 9,999,999. doteljari and doteljari1 allow
    ''' five, up to 99,999.
    ''' </summary>
    <FixedDecimalType2(7, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private teljari As Decimal
    <CharType(2)> Private aldur18 As String
    <FixedDecimalType2(3, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private athaldur As Decimal
    <CharType(2)> Private villa As String
    ''' <summary>
    ''' XKennitala has exactly the same declaration as ATKENN, (10, 0) with kind 1.
    ''' </summary>
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private XKennitala As Decimal
    <CharType(12)> Private xLOGHK As String
    <FixedDecimalType2(7, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private allsfjoldi As Decimal
    ''' <summary>
    ''' allsfjoldichar is seven characters wide. That matches the seven digits of allsfjoldi, so its
    ''' largest value, 9,999,999, fits without truncation.
    ''' </summary>
    <CharType(7)> Private allsfjoldichar As String
    <FixedDecimalType2(7, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private fjoldihverfi As Decimal
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private doteljari As Decimal
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private doteljari1 As Decimal

    <FixedDecimalType2(7, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private TestFjoldi As Decimal
    ''' <summary>
    ''' These two indicator fields are separate from IndicatorArray and from the two protected
    ''' flags.
    ''' </summary>
    <IndicatorType()> Private ekkitil2 As Char
    <IndicatorType()> Private ekkitil As Char
    Private MemberName As String
    ''' <summary>
    ''' Dim at class level declares private fields, so these four behave like the Private fields
    ''' above and are shared by all methods of the form.
    ''' </summary>
    Dim athktal As athktal_DS
    Dim athktal4 As athktal4_DS
    Dim dagsidag As dagsidag_DS
    Dim stadgr As stadgr_DS
End Class
End Namespace
