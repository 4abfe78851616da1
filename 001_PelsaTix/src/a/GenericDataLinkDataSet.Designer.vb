Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client
Imports System.Runtime.Serialization


Namespace a

<Serializable(), System.ComponentModel.ToolboxItem(False)> _
Public Class Urvinnslur_IL0000P
    Inherits AdgDataSet

    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIL0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIL0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIL0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IL0000P1"" msprop:formatID=""m9ML/x13D0iQ8dnpR0oJu7Zuras="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IL0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IL0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IL0000P1_key&quot; msprop:formatID=&quot;m9ML/x13D0iQ8dnpR0oJu7Zuras=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IL0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ILHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IL0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""ILHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""ILHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"

    Public arr As IL0000P1

    Public Sub New()
        MyBase.New("Urvinnslur_IL0000P")
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)
    End Sub

    Public Overrides Sub InitializeFormats()
        Me.arr = New IL0000P1(MyBase.Tables("IL0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        MyBase.ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    <Serializable()> _
    Public Class IL0000P1
        Inherits AdgTable

        Public Sub New(ByVal table As DataTable, ByVal parentDS As AdgDataSet)
            MyBase.New(table, parentDS)
        End Sub

        <FixedDecimal(4, 0), FieldType(DataTypes.Zoned), Direction(6)> _
        Public Property ILHVER() As Decimal
            Get
                Return CDec(Me.Row.Item(0))
            End Get
            Set(ByVal value As Decimal)
                Me.Row.Item(0) = value
            End Set
        End Property

        <FieldType(DataTypes.Char), Direction(6), VectorLength(31)> _
        Public Property ILHVEH() As String
            Get
                Return CStr(Me.Row.Item(1))
            End Get
            Set(ByVal value As String)
                Me.Row.Item(1) = value
            End Set
        End Property

        <Serializable()> _
        Public Class Key
            Inherits AdgKeyTable

            Private Shared keyFormat As DataTable
            Shared Sub New()
                Dim ds As New DataSet("IL0000P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""IL0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""IL0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IL0000P1_key"" msprop:formatID=""m9ML/x13D0iQ8dnpR0oJu7Zuras="" msprop:iFormat=""0"" msprop:format=""IL0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""ILHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"))
                keyFormat = ds.Tables(0)
            End Sub
            Public Sub New()
                MyBase.New(keyFormat)
            End Sub

            <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
            Public Property ILHVER() As Decimal
                Get
                    Return CDec(Row.Item(0))
                End Get
                Set(ByVal value As Decimal)
                    Row.Item(0) = value
                End Set
            End Property

        End Class
    End Class
End Class
<Serializable(), System.ComponentModel.ToolboxItem(False)> _
Public Class Urvinnslur_IS0000P
    Inherits AdgDataSet

    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IS0000P1"" msprop:formatID=""sLEm8PwcSVVAqyBvpYYaGyMlWVI="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IS0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IS0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IS0000P1_key&quot; msprop:formatID=&quot;sLEm8PwcSVVAqyBvpYYaGyMlWVI=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IS0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ISHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IS0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""ISHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""ISHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"

    Public ars As IS0000P1

    Public Sub New()
        MyBase.New("Urvinnslur_IS0000P")
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)
    End Sub

    Public Overrides Sub InitializeFormats()
        Me.ars = New IS0000P1(MyBase.Tables("IS0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        MyBase.ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    <Serializable()> _
    Public Class IS0000P1
        Inherits AdgTable

        Public Sub New(ByVal table As DataTable, ByVal parentDS As AdgDataSet)
            MyBase.New(table, parentDS)
        End Sub

        <FieldType(DataTypes.Zoned), FixedDecimal(4, 0), Direction(6)> _
        Public Property ISHVER() As Decimal
            Get
                Return CDec(Me.Row.Item(0))
            End Get
            Set(ByVal value As Decimal)
                Me.Row.Item(0) = value
            End Set
        End Property

        <Direction(6), FieldType(DataTypes.Char), VectorLength(31)> _
        Public Property ISHVEH() As String
            Get
                Return CStr(Me.Row.Item(1))
            End Get
            Set(ByVal value As String)
                Me.Row.Item(1) = value
            End Set
        End Property

        <Serializable()> _
        Public Class Key
            Inherits AdgKeyTable

            Private Shared keyFormat As DataTable
            Shared Sub New()
                Dim ds As New DataSet("IS0000P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""IS0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""IS0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IS0000P1_key"" msprop:formatID=""sLEm8PwcSVVAqyBvpYYaGyMlWVI="" msprop:iFormat=""0"" msprop:format=""IS0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""ISHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"))
                keyFormat = ds.Tables(0)
            End Sub
            Public Sub New()
                MyBase.New(keyFormat)
            End Sub

            <FieldType(DataTypes.Zoned), Direction(6), FixedDecimal(4, 0)> _
            Public Property ISHVER() As Decimal
                Get
                    Return CDec(Row.Item(0))
                End Get
                Set(ByVal value As Decimal)
                    Row.Item(0) = value
                End Set
            End Property

        End Class
    End Class
End Class
<Serializable(), System.ComponentModel.ToolboxItem(False)> _
Public Class Urvinnslur_IQ0000P
    Inherits AdgDataSet

    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIQ0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIQ0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIQ0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IQ0000P1"" msprop:formatID=""TOcB3hc2FN907Sp4jC2Elob4QYo="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IQ0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IQ0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IQ0000P1_key&quot; msprop:formatID=&quot;TOcB3hc2FN907Sp4jC2Elob4QYo=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IQ0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IQHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IQ0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IQHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IQHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"

    Public art As IQ0000P1

    Public Sub New()
        MyBase.New("Urvinnslur_IQ0000P")
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)
    End Sub

    Public Overrides Sub InitializeFormats()
        Me.art = New IQ0000P1(MyBase.Tables("IQ0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        MyBase.ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    <Serializable()> _
    Public Class IQ0000P1
        Inherits AdgTable

        Public Sub New(ByVal table As DataTable, ByVal parentDS As AdgDataSet)
            MyBase.New(table, parentDS)
        End Sub

        <FieldType(DataTypes.Zoned), Direction(6), FixedDecimal(4, 0)> _
        Public Property IQHVER() As Decimal
            Get
                Return CDec(Me.Row.Item(0))
            End Get
            Set(ByVal value As Decimal)
                Me.Row.Item(0) = value
            End Set
        End Property

        <VectorLength(31), Direction(6), FieldType(DataTypes.Char)> _
        Public Property IQHVEH() As String
            Get
                Return CStr(Me.Row.Item(1))
            End Get
            Set(ByVal value As String)
                Me.Row.Item(1) = value
            End Set
        End Property

        <Serializable()> _
        Public Class Key
            Inherits AdgKeyTable

            Private Shared keyFormat As DataTable
            Shared Sub New()
                Dim ds As New DataSet("IQ0000P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""IQ0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""IQ0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IQ0000P1_key"" msprop:formatID=""TOcB3hc2FN907Sp4jC2Elob4QYo="" msprop:iFormat=""0"" msprop:format=""IQ0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IQHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"))
                keyFormat = ds.Tables(0)
            End Sub
            Public Sub New()
                MyBase.New(keyFormat)
            End Sub

            <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
            Public Property IQHVER() As Decimal
                Get
                    Return CDec(Row.Item(0))
                End Get
                Set(ByVal value As Decimal)
                    Row.Item(0) = value
                End Set
            End Property

        End Class
    End Class
End Class
End Namespace
