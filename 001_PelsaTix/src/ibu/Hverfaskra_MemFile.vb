' Defines an in-memory record set with one record format of three fields: a four-digit packed
' number, a 31-character text field and a five-digit zoned number. Initialize reads the shared
' schema text and then InitializeFormats wraps the resulting MemFileFmt table in a MemFileFmt
' object held in MemFileFmtData. Each property of that wrapper reads or writes one column of the
' base Row by fixed position, matching the schema's attribute order.
Option Explicit On

Namespace MemoryDataSets
<System.Serializable()> _
<System.ComponentModel.ToolboxItem(False)> _
Public Class Hverfaskra_MemFile
    Inherits ASNA.DataGate.Client.AdgDataSet

    ''' <summary>
    ''' Schema read by Initialize. Its attribute order sets the columns: 0 is mNumer (packed,
    ''' precision 4), 1 is mLysing (at most 31 characters), and 2 is mRRN1 (zoned, precision 5), all
    ''' with scale 0 and all required. The element name MemFileFmt must match the lookup in
    ''' InitializeFormats.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<xs:schema id=""MemFile"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-ms" & _
        "prop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  <xs:element name=""MemFile"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" ms" & _
        "prop:cFormats=""1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      <xs:choice minOccurs=""0"" maxOccurs=""u" & _
        "nbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <xs:element name=""MemFileFmt"" msprop:format=""MemFileFmt"" msprop:iFormat=""" & _
        "0"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mNumer""" & _
        " msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msp" & _
        "rop:precision=""4"" type=""xs:decimal"" use=""required"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mLysing"" msprop:direction=""6"" msprop:" & _
        "length=""31"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength valu" & _
        "e=""31"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mRRN1"" msprop:dgtype=""Zoned"" msprop:direc" & _
        "tion=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:decimal"" " & _
        "use=""required"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</xs:schema>"

    ''' <summary>
    ''' Typed wrapper for the table. It is Nothing until InitializeFormats runs, and each run
    ''' replaces it.
    ''' </summary>
    Public MemFileFmtData As MemFileFmt

    Public Sub New()
        MyBase.New("Hverfaskra_MemFile")
        Return
    End Sub 'New

    ''' <summary>
    ''' Deserialization constructor. It passes the state to the base only, so MemFileFmtData is not
    ''' assigned here.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
        Return
    End Sub 'New

    Public Overrides Sub InitializeFormats()
        ' The name must equal the element name in xmlStr, and the table only exists after the
        ' schema has been read.
        MemFileFmtData = New MemFileFmt(Tables("MemFileFmt"), Me)
        Return
    End Sub 'InitializeFormats

    Public Overrides Sub Initialize()
        ' Reads the schema before wrapping, because InitializeFormats depends on the table it
        ' creates.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        Me.InitializeFormats()
        Return
    End Sub 'Initialize

    <System.Serializable()> _
    Public Class MemFileFmt
        Inherits ASNA.DataGate.Client.AdgTable

        Public Sub New(ByVal dataTable As System.Data.DataTable, ByVal dataSet As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(dataTable, dataSet)
            Return
        End Sub 'New

        ''' <summary>
        ''' Column 0, a packed number with precision 4 and scale 0, so whole numbers of up to four
        ''' digits, with 9999 the widest. The getter's DirectCast needs a boxed Decimal.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Packed)> <ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> Public Property mNumer() As Decimal
            Get
                Return DirectCast(Row(0), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(0) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 1. The getter requires a String in the row, and the setter does not enforce the
        ''' 31-character limit.
        ''' </summary>
        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> <ASNA.DataGate.Client.VectorLengthAttribute(31)> <ASNA.DataGate.Client.DirectionAttribute(6)> Public Property mLysing() As String
            Get
                Return DirectCast(Row(1), String)
            End Get
            Set(ByVal value As String)
                Row(1) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 2, a zoned number with precision 5 and scale 0, so at most 99999. This is
        ''' narrower than the seven-digit mRRN1 in Husaskra_MemFileHus, so a value like 1234567 fits
        ''' there but exceeds this definition.
        ''' </summary>
        <ASNA.DataGate.Client.FixedDecimalAttribute(5, 0)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)> Public Property mRRN1() As Decimal
            Get
                Return DirectCast(Row(2), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(2) = value
                Return
            End Set
        End Property
    End Class 'MemFileFmt
End Class 'Hverfaskra_MemFile
End Namespace
