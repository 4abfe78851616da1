Option Strict Off
Option Explicit On


Namespace PelsaTix.FileBuffers

<System.Serializable(),  _
System.ComponentModel.ToolboxItem(False)>  _
Public Class Hreyfingar_ip0001L
    Inherits ASNA.DataGate.Client.AdgDataSet
    
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/ibfil%2Fip0001L.xsd"" xmlns:mstns=""http://www.tempuri.org/ibfil%2Fip0001L.xsd"" xmlns=""http://www.tempuri.org/ibfil%2Fip0001L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IP0000P1"" msprop:formatID=""ChuYJmsLT8oDP7RE+rGflEuvb6k="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IP0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IP0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IP0000P1_key&quot; msprop:formatID=&quot;ChuYJmsLT8oDP7RE+rGflEuvb6k=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IP0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPSTAA&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPSTMM&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;2&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPSTDD&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;2&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPKTAL&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;10&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IP0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IPKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IPHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""21"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IPPONR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IPSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IPSVFV"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IPSTGR"" msprop:length=""8"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""        "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""8"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IPBRAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IPBRMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IPBRDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IPTEGU"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""1"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IPSTAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IPSTMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IPSTDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"
    
    Public lw As IP0000P1
    
    Public Sub New()
        MyBase.New("Hreyfingar_ip0001L")
    End Sub
    
    Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
        MyBase.New(e, i)
    End Sub
    
    Public Overrides Sub InitializeFormats()
        Me.lw = New IP0000P1(Me.Tables("IP0000P1"), Me)
    End Sub
    
    Public Overrides Sub Initialize()
        Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
        Me.InitializeFormats
    End Sub
    
    <System.Serializable()>  _
    Public Class IP0000P1
        Inherits ASNA.DataGate.Client.AdgTable
        
        Public Sub New(ByVal e As System.Data.DataTable, ByVal i As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(e, i)
        End Sub
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(10, 0)>  _
        Public Property IPKTAL() As Decimal
            Get
                Return CType(Me.Row(0),Decimal)
            End Get
            Set
                Me.Row(0) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char]),  _
         ASNA.DataGate.Client.VectorLengthAttribute(21)>  _
        Public Property IPHEIM() As String
            Get
                Return CType(Me.Row(1),String)
            End Get
            Set
                Me.Row(1) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(3, 0)>  _
        Public Property IPPONR() As Decimal
            Get
                Return CType(Me.Row(2),Decimal)
            End Get
            Set
                Me.Row(2) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char]),  _
         ASNA.DataGate.Client.VectorLengthAttribute(4)>  _
        Public Property IPSVFE() As String
            Get
                Return CType(Me.Row(3),String)
            End Get
            Set
                Me.Row(3) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char]),  _
         ASNA.DataGate.Client.VectorLengthAttribute(4)>  _
        Public Property IPSVFV() As String
            Get
                Return CType(Me.Row(4),String)
            End Get
            Set
                Me.Row(4) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char]),  _
         ASNA.DataGate.Client.VectorLengthAttribute(8)>  _
        Public Property IPSTGR() As String
            Get
                Return CType(Me.Row(5),String)
            End Get
            Set
                Me.Row(5) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
        Public Property IPBRAA() As Decimal
            Get
                Return CType(Me.Row(6),Decimal)
            End Get
            Set
                Me.Row(6) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(2, 0)>  _
        Public Property IPBRMM() As Decimal
            Get
                Return CType(Me.Row(7),Decimal)
            End Get
            Set
                Me.Row(7) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(2, 0)>  _
        Public Property IPBRDD() As Decimal
            Get
                Return CType(Me.Row(8),Decimal)
            End Get
            Set
                Me.Row(8) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char]),  _
         ASNA.DataGate.Client.VectorLengthAttribute(1)>  _
        Public Property IPTEGU() As String
            Get
                Return CType(Me.Row(9),String)
            End Get
            Set
                Me.Row(9) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
        Public Property IPSTAA() As Decimal
            Get
                Return CType(Me.Row(10),Decimal)
            End Get
            Set
                Me.Row(10) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(2, 0)>  _
        Public Property IPSTMM() As Decimal
            Get
                Return CType(Me.Row(11),Decimal)
            End Get
            Set
                Me.Row(11) = value
            End Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(2, 0)>  _
        Public Property IPSTDD() As Decimal
            Get
                Return CType(Me.Row(12),Decimal)
            End Get
            Set
                Me.Row(12) = value
            End Set
        End Property
        
        <System.Serializable()>  _
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable
            
            Private Shared keyFormat As System.Data.DataTable
            
            Shared Sub New()
                Dim ds As System.Data.DataSet = New System.Data.DataSet("IP0000P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""IP0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""IP0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IP0000P1_key"" msprop:formatID=""ChuYJmsLT8oDP7RE+rGflEuvb6k="" msprop:iFormat=""0"" msprop:format=""IP0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IPSTAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IPSTMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IPSTDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IPKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"))
                keyFormat = ds.Tables(0)
            End Sub
            
            Public Sub New()
                MyBase.New(keyFormat)
            End Sub
            
            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
             ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
            Public Property IPSTAA() As Decimal
                Get
                    Return CType(Me.Row(0),Decimal)
                End Get
                Set
                    Me.Row(0) = value
                End Set
            End Property
            
            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
             ASNA.DataGate.Client.FixedDecimalAttribute(2, 0)>  _
            Public Property IPSTMM() As Decimal
                Get
                    Return CType(Me.Row(1),Decimal)
                End Get
                Set
                    Me.Row(1) = value
                End Set
            End Property
            
            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
             ASNA.DataGate.Client.FixedDecimalAttribute(2, 0)>  _
            Public Property IPSTDD() As Decimal
                Get
                    Return CType(Me.Row(2),Decimal)
                End Get
                Set
                    Me.Row(2) = value
                End Set
            End Property
            
            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Zoned]),  _
             ASNA.DataGate.Client.FixedDecimalAttribute(10, 0)>  _
            Public Property IPKTAL() As Decimal
                Get
                    Return CType(Me.Row(3),Decimal)
                End Get
                Set
                    Me.Row(3) = value
                End Set
            End Property
        End Class
    End Class
End Class
End Namespace
