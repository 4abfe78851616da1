Option Strict Off

Namespace FileData
    
    <System.ComponentModel.ToolboxItem(false),  _
     System.Serializable()>  _
    Public Class Gotuskra_IK0000P
        Inherits ASNA.DataGate.Client.AdgDataSet
        
        Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIK0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIK0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIK0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "    <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "        <xs:element name=""IK0000P1"" msprop:formatID=""OhRdr3L1NStFb6+1fMfXCOL+ty0="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IK0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IK0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IK0000P1_key&quot; msprop:formatID=&quot;OhRdr3L1NStFb6+1fMfXCOL+ty0=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IK0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IKKJOR&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IK0000P1"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "          <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "            <xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "              <xs:element name=""IKKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "              <xs:element name=""IKKJOH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                <xs:simpleType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                  <xs:restriction base=""xs:string"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                    <xs:maxLength value=""31"" />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                  </xs:restriction>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                </xs:simpleType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "              </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "            </xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "          </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "        </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "      </xs:choice>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "    </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "  </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "</xs:schema>"
        
        Public Record As Gotuskra_IK0000P.IK0000P1
        
        Public Sub New()
            MyBase.New("Gotuskra_IK0000P")
        End Sub
        
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
        
        Public Overrides Sub InitializeFormats()
            Record = New IK0000P1(MyBase.Tables("IK0000P1"), Me)
        End Sub
        
        Public Overrides Sub Initialize()
            MyBase.ReadXmlSchema(New System.IO.StringReader(xmlStr))
            InitializeFormats
        End Sub
        
        <System.Serializable()>  _
        Public Class IK0000P1
            Inherits ASNA.DataGate.Client.AdgTable
            
            Public Sub New(ByVal table As System.Data.DataTable, ByVal dataSet As ASNA.DataGate.Client.AdgDataSet)
                MyBase.New(table, dataSet)
            End Sub
            
            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.FixedDecimalAttribute(4, 0),  _
             ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>  _
            Public Property IKKJOR() As Decimal
                Get
                    Return CType(Me.Row(0),Decimal)
                End Get
                Set
                    Me.Row(0) = value
                End Set
            End Property
            
            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.VectorLengthAttribute(31),  _
             ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[String])>  _
            Public Property IKKJOH() As String
                Get
                    Return CType(Me.Row(1),String)
                End Get
                Set
                    Me.Row(1) = value
                End Set
            End Property
            
            <System.Serializable()>  _
            Public Class Key
                Inherits ASNA.DataGate.Client.AdgKeyTable
                Private Shared keyFormat As System.Data.DataTable
                
                Shared Sub New()
                    Dim KeyDataSet As New System.Data.DataSet("IK0000P1_key")
                    Call KeyDataSet.ReadXmlSchema(New System.IO.StringReader( _
                            "<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "<xs:schema id=""IK0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "  <xs:element name=""IK0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "    <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "        <xs:element name=""IK0000P1_key"" msprop:formatID=""OhRdr3L1NStFb6+1fMfXCOL+ty0="" msprop:iFormat=""0"" msprop:format=""IK0000P1"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "          <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "            <xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "              <xs:element name=""IKKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "            </xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "          </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "        </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "      </xs:choice>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "    </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "  </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "</xs:schema>"))
                    keyFormat = KeyDataSet.Tables(0)
                End Sub
                
                Public Sub New()
                    MyBase.New(keyFormat)
                End Sub
                
                <ASNA.DataGate.Client.DirectionAttribute(6),  _
                 ASNA.DataGate.Client.FixedDecimalAttribute(4, 0),  _
                 ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>  _
                Public Property IKKJOR() As Decimal
                    Get
                        Return CType(Me.Row(0),Decimal)
                    End Get
                    Set
                        Me.Row(0) = value
                    End Set
                End Property
            End Class
        End Class
    End Class
    
    <System.ComponentModel.ToolboxItem(false),  _
     System.Serializable()>  _
    Public Class Gotuskra_IL0000P
        Inherits ASNA.DataGate.Client.AdgDataSet
        
        Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIL0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIL0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIL0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "    <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "        <xs:element name=""IL0000P1"" msprop:formatID=""m9ML/x13D0iQ8dnpR0oJu7Zuras="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IL0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IL0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IL0000P1_key&quot; msprop:formatID=&quot;m9ML/x13D0iQ8dnpR0oJu7Zuras=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IL0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ILHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IL0000P1"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "          <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "            <xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "              <xs:element name=""ILHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "              <xs:element name=""ILHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                <xs:simpleType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                  <xs:restriction base=""xs:string"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                    <xs:maxLength value=""31"" />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                  </xs:restriction>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                </xs:simpleType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "              </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "            </xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "          </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "        </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "      </xs:choice>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "    </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "  </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "</xs:schema>"
        
        Public Record As Gotuskra_IL0000P.IL0000P1
        
        Public Sub New()
            MyBase.New("Gotuskra_IL0000P")
        End Sub
        
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
        
        Public Overrides Sub InitializeFormats()
            Record = New IL0000P1(MyBase.Tables("IL0000P1"), Me)
        End Sub
        
        Public Overrides Sub Initialize()
            MyBase.ReadXmlSchema(New System.IO.StringReader(xmlStr))
            InitializeFormats
        End Sub
        
        <System.Serializable()>  _
        Public Class IL0000P1
            Inherits ASNA.DataGate.Client.AdgTable
            
            Public Sub New(ByVal table As System.Data.DataTable, ByVal dataSet As ASNA.DataGate.Client.AdgDataSet)
                MyBase.New(table, dataSet)
            End Sub
            
            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.FixedDecimalAttribute(4, 0),  _
             ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>  _
            Public Property ILHVER() As Decimal
                Get
                    Return CType(Me.Row(0),Decimal)
                End Get
                Set
                    Me.Row(0) = value
                End Set
            End Property
            
            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.VectorLengthAttribute(31),  _
             ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[String])>  _
            Public Property ILHVEH() As String
                Get
                    Return CType(Me.Row(1),String)
                End Get
                Set
                    Me.Row(1) = value
                End Set
            End Property
            
            <System.Serializable()>  _
            Public Class Key
                Inherits ASNA.DataGate.Client.AdgKeyTable
                Private Shared keyFormat As System.Data.DataTable
                
                Shared Sub New()
                    Dim KeyDataSet As New System.Data.DataSet("IL0000P1_key")
                    Call KeyDataSet.ReadXmlSchema(New System.IO.StringReader( _
                            "<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "<xs:schema id=""IL0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "  <xs:element name=""IL0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "    <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "        <xs:element name=""IL0000P1_key"" msprop:formatID=""m9ML/x13D0iQ8dnpR0oJu7Zuras="" msprop:iFormat=""0"" msprop:format=""IL0000P1"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "          <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "            <xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "              <xs:element name=""ILHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "            </xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "          </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "        </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "      </xs:choice>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "    </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "  </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "</xs:schema>"))
                    keyFormat = KeyDataSet.Tables(0)
                End Sub
                
                Public Sub New()
                    MyBase.New(keyFormat)
                End Sub
                
                <ASNA.DataGate.Client.DirectionAttribute(6),  _
                 ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned),  _
                 ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
                Public Property ILHVER() As Decimal
                    Get
                        Return CType(Me.Row(0),Decimal)
                    End Get
                    Set
                        Me.Row(0) = value
                    End Set
                End Property
            End Class
        End Class
    End Class
    
    <System.ComponentModel.ToolboxItem(false),  _
     System.Serializable()>  _
    Public Class Gotuskra_IS0000P
        Inherits ASNA.DataGate.Client.AdgDataSet
        
        Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "    <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "        <xs:element name=""IS0000P1"" msprop:formatID=""sLEm8PwcSVVAqyBvpYYaGyMlWVI="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IS0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IS0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IS0000P1_key&quot; msprop:formatID=&quot;sLEm8PwcSVVAqyBvpYYaGyMlWVI=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IS0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ISHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IS0000P1"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "          <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "            <xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "              <xs:element name=""ISHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "              <xs:element name=""ISHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                <xs:simpleType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                  <xs:restriction base=""xs:string"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                    <xs:maxLength value=""31"" />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                  </xs:restriction>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                </xs:simpleType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "              </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "            </xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "          </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "        </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "      </xs:choice>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "    </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "  </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "</xs:schema>"
        
        Public Record As Gotuskra_IS0000P.IS0000P1
        
        Public Sub New()
            MyBase.New("Gotuskra_IS0000P")
        End Sub
        
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
        
        Public Overrides Sub InitializeFormats()
            Record = New IS0000P1(MyBase.Tables("IS0000P1"), Me)
        End Sub
        
        Public Overrides Sub Initialize()
            MyBase.ReadXmlSchema(New System.IO.StringReader(xmlStr))
            InitializeFormats
        End Sub
        
        <System.Serializable()>  _
        Public Class IS0000P1
            Inherits ASNA.DataGate.Client.AdgTable
            
            Public Sub New(ByVal table As System.Data.DataTable, ByVal dataSet As ASNA.DataGate.Client.AdgDataSet)
                MyBase.New(table, dataSet)
            End Sub
            
            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.FixedDecimalAttribute(4, 0),  _
             ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>  _
            Public Property ISHVER() As Decimal
                Get
                    Return CType(Me.Row(0),Decimal)
                End Get
                Set
                    Me.Row(0) = value
                End Set
            End Property
            
            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.VectorLengthAttribute(31),  _
             ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[String])>  _
            Public Property ISHVEH() As String
                Get
                    Return CType(Me.Row(1),String)
                End Get
                Set
                    Me.Row(1) = value
                End Set
            End Property
            
            <System.Serializable()>  _
            Public Class Key
                Inherits ASNA.DataGate.Client.AdgKeyTable
                Private Shared keyFormat As System.Data.DataTable
                
                Shared Sub New()
                    Dim KeyDataSet As New System.Data.DataSet("IS0000P1_key")
                    Call KeyDataSet.ReadXmlSchema(New System.IO.StringReader( _
                            "<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "<xs:schema id=""IS0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "  <xs:element name=""IS0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "    <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "        <xs:element name=""IS0000P1_key"" msprop:formatID=""sLEm8PwcSVVAqyBvpYYaGyMlWVI="" msprop:iFormat=""0"" msprop:format=""IS0000P1"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "          <xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "            <xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "              <xs:element name=""ISHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "            </xs:sequence>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "          </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "        </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "      </xs:choice>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "    </xs:complexType>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "  </xs:element>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                            "</xs:schema>"))
                    keyFormat = KeyDataSet.Tables(0)
                End Sub
                
                Public Sub New()
                    MyBase.New(keyFormat)
                End Sub
                
                <ASNA.DataGate.Client.DirectionAttribute(6),  _
                 ASNA.DataGate.Client.FixedDecimalAttribute(4, 0),  _
                 ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>  _
                Public Property ISHVER() As Decimal
                    Get
                        Return CType(Me.Row(0),Decimal)
                    End Get
                    Set
                        Me.Row(0) = value
                    End Set
                End Property
            End Class
        End Class
    End Class
    
End Namespace
