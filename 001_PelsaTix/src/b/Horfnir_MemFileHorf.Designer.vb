Namespace PelsaTix
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.ToolboxItem(false)>  _
Public Class Horfnir_MemFileHorf
    Inherits ASNA.DataGate.Client.AdgDataSet
    
    Public MemFileFmt1Record As MemFileFmt1
    
    Public Shared ReadOnly xmlStr As String
    
    Shared Sub New()
        xmlStr = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "<xs:schema id=""MemFileHorf"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "  <xs:element name=""MemFileHorf"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "        <xs:element name=""MemFileFmt1"" msprop:format=""MemFileFmt1"" msprop:iFormat=""0"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "            <xs:attribute name=""mKtal"" msprop:direction=""6"" msprop:length=""11"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                  <xs:maxLength value=""11"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "            <xs:attribute name=""mNafn"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                  <xs:maxLength value=""31"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "            <xs:attribute name=""mHeimili"" msprop:direction=""6"" msprop:length=""25"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                  <xs:maxLength value=""25"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "            <xs:attribute name=""mDanard"" msprop:direction=""6"" msprop:length=""10"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                  <xs:maxLength value=""10"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "            <xs:attribute name=""mMaki"" msprop:direction=""6"" msprop:length=""11"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                  <xs:maxLength value=""11"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "            <xs:attribute name=""mRRN1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:decimal"" use=""required"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "</xs:schema>"
    End Sub
    
    Public Sub New()
        MyBase.New("Horfnir_MemFileHorf")
    End Sub
    
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    
    Public Overrides Sub InitializeFormats()
        Me.MemFileFmt1Record = New MemFileFmt1(Me.Tables("MemFileFmt1"), Me)
    End Sub
    
    Public Overloads Overrides Sub Initialize()
        Dim sr As System.IO.StringReader = New System.IO.StringReader(xmlStr)
        ReadXmlSchema(sr)
        InitializeFormats()
    End Sub
    
    <Global.System.Serializable()> _
    Public Class MemFileFmt1
        Inherits ASNA.DataGate.Client.AdgTable
        
        Public Sub New(ByVal table As System.Data.DataTable, ByVal adgDS As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(table, adgDS)
        End Sub
        
        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(11)> _
        Public Property mKtal() As String
            Get
                Return DirectCast(Me.Row.Item(0), String)
            End Get
            Set
                Me.Row.Item(0) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(31)> _
        Public Property mNafn() As String
            Get
                Return DirectCast(Me.Row.Item(1), String)
            End Get
            Set
                Me.Row.Item(1) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(25)> _
        Public Property mHeimili() As String
            Get
                Return DirectCast(Me.Row.Item(2), String)
            End Get
            Set
                Me.Row.Item(2) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(10)> _
        Public Property mDanard() As String
            Get
                Return DirectCast(Me.Row.Item(3), String)
            End Get
            Set
                Me.Row.Item(3) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.VectorLengthAttribute(11)> _
        Public Property mMaki() As String
            Get
                Return DirectCast(Me.Row.Item(4), String)
            End Get
            Set
                Me.Row.Item(4) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FixedDecimalAttribute(5, 0), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)> _
        Public Property mRRN1() As Decimal
            Get
                Return DirectCast(Me.Row.Item(5), Decimal)
            End Get
            Set
                Me.Row.Item(5) = value
            End Set
        End Property
    End Class
End Class
End Namespace
