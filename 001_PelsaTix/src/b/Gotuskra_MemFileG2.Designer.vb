Namespace MemoryData
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.ToolboxItem(False)>
Public Class Gotuskra_MemFileG2
    Inherits ASNA.DataGate.Client.AdgDataSet

    Public Record As MemFileGFmt2

    Public Shared ReadOnly xmlStr As String

    Shared Sub New()
        xmlStr = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "<xs:schema id=""MemFileG2"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  <xs:element name=""MemFileG2"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "        <xs:element name=""MemFileGFmt2"" msprop:format=""MemFileGFmt2"" msprop:iFormat=""0"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGGATA"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                  <xs:maxLength value=""31"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGGATS"" msprop:direction=""6"" msprop:length=""10"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                  <xs:maxLength value=""10"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGNUMF"" msprop:direction=""6"" msprop:length=""4"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                  <xs:maxLength value=""4"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGNUMT"" msprop:direction=""6"" msprop:length=""4"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                  <xs:maxLength value=""4"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGFLOK"" msprop:direction=""6"" msprop:length=""1"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                  <xs:maxLength value=""1"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGSvFe"" msprop:direction=""6"" msprop:length=""4"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                  <xs:maxLength value=""4"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGSTGR"" msprop:direction=""6"" msprop:length=""4"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                  <xs:maxLength value=""4"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" use=""required"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" use=""required"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGSKOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" use=""required"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGGAGG"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" use=""required"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" use=""required"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "            <xs:attribute name=""mRRN1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:decimal"" use=""required"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "</xs:schema>"
    End Sub

    Public Sub New()
        MyBase.New("Gotuskra_MemFileG2")
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

    Public Overrides Sub InitializeFormats()
        Me.Record = New MemFileGFmt2(Me.Tables.Item("MemFileGFmt2"), Me)
    End Sub

    Public Overloads Overrides Sub Initialize()
        Dim sr As System.IO.StringReader = New System.IO.StringReader(xmlStr)
        Me.ReadXmlSchema(sr)
        InitializeFormats()
    End Sub

    <Global.System.Serializable()> _
    Public Class MemFileGFmt2
        Inherits ASNA.DataGate.Client.AdgTable

        Public Sub New(ByVal table As System.Data.DataTable, ByVal adgDS As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(table, adgDS)
        End Sub

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(31)> _
        Public Property mGGATA() As String
            Get
                Return DirectCast(Me.Row.Item(0), String)
            End Get
            Set
                Me.Row.Item(0) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(10)> _
        Public Property mGGATS() As String
            Get
                Return DirectCast(Me.Row.Item(1), String)
            End Get
            Set
                Me.Row.Item(1) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(4)> _
        Public Property mGNUMF() As String
            Get
                Return DirectCast(Me.Row.Item(2), String)
            End Get
            Set
                Me.Row.Item(2) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(4)> _
        Public Property mGNUMT() As String
            Get
                Return DirectCast(Me.Row.Item(3), String)
            End Get
            Set
                Me.Row.Item(3) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(1)> _
        Public Property mGFLOK() As String
            Get
                Return DirectCast(Me.Row.Item(4), String)
            End Get
            Set
                Me.Row.Item(4) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(4)> _
        Public Property mGSvFe() As String
            Get
                Return DirectCast(Me.Row.Item(5), String)
            End Get
            Set
                Me.Row.Item(5) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(4)> _
        Public Property mGSTGR() As String
            Get
                Return DirectCast(Me.Row.Item(6), String)
            End Get
            Set
                Me.Row.Item(6) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
        Public Property mGHVER() As Decimal
            Get
                Return DirectCast(Me.Row.Item(7), Decimal)
            End Get
            Set
                Me.Row.Item(7) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
        Public Property mGLEIK() As Decimal
            Get
                Return DirectCast(Me.Row.Item(8), Decimal)
            End Get
            Set
                Me.Row.Item(8) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
        Public Property mGSKOL() As Decimal
            Get
                Return DirectCast(Me.Row.Item(9), Decimal)
            End Get
            Set
                Me.Row.Item(9) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
        Public Property mGGAGG() As Decimal
            Get
                Return DirectCast(Me.Row.Item(10), Decimal)
            End Get
            Set
                Me.Row.Item(10) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
        Public Property mGKJOR() As Decimal
            Get
                Return DirectCast(Me.Row.Item(11), Decimal)
            End Get
            Set
                Me.Row.Item(11) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.FixedDecimalAttribute(5, 0)> _
        Public Property mRRN1() As Decimal
            Get
                Return DirectCast(Me.Row.Item(12), Decimal)
            End Get
            Set
                Me.Row.Item(12) = value
            End Set
        End Property

    End Class

End Class
End Namespace
