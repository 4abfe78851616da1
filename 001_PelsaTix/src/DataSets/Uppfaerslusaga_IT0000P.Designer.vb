Namespace PelsaTix.FileBuffers
<Serializable(), _
    System.ComponentModel.ToolboxItem(False)> _
Public Class Uppfaerslusaga_IT0000P
    Inherits ASNA.DataGate.Client.AdgDataSet
    
    Public Shared ReadOnly xmlStr As String
    Shared Sub New()
        xmlStr = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%"& _
            "2FIT0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIT0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIT0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/"& _
            "XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualifie"& _
            "d"" elementFormDefault=""qualified"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale="& _
            """true"" msprop:cFormats=""1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <xs:element name=""IT0000P1"" msprop:formatI"& _
            "D=""gezQwi6U8l+gbIN9GZdg6fqAyEk="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:sche"& _
            "ma id=&quot;IT0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsof"& _
            "t-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IT0000P1_key&"& _
            "quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:"& _
            "choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IT0000P1_key&quot; msprop:formatID="& _
            "&quot;gezQwi6U8l+gbIN9GZdg6fqAyEk=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IT0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:"& _
            "complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ITARTAL&quot; msprop:dgtype"& _
            "=&quot;Packed&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Packed&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot;"& _
            " type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ITDAGS&quot; msprop:dgtype=&qu"& _
            "ot;Packed&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Packed&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;8&quot"& _
            "; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ITTIMI&quot; msprop:dgtype=&quo"& _
            "t;Packed&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Packed&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;6&quot; typ"& _
            "e=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexT"& _
            "ype&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD"& _
            ";&#xA;&lt;/xs:schema&gt;"" msprop:format=""IT0000P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:element name=""ITARTAL"" msprop:dgtype="& _
            """Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:element name=""ITDAGS"" msprop:dgtype="& _
            """Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""8"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:element name=""ITTIMI"" msprop:dgtype="& _
            """Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""6"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:element name=""ITDAGSC"" msprop:length="& _
            """10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""          "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      "& _
            "            <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <xs:maxLength value=""10"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  </xs:restrictio"& _
            "n>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:element name=""ITFJOLDI"" msprop:dgty"& _
            "pe=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""7"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:"& _
            "sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</xs:schema>"
    End Sub
    Public Sub New()
        MyBase.New("Uppfaerslusaga_IT0000P")
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    Public Overrides Sub InitializeFormats()
        Me.RecIT0000P1 = New IT0000P1(Me.Tables("IT0000P1"), Me)
    End Sub
    Public Overrides Sub Initialize()
        Dim strReader As System.IO.StringReader
        strReader = New System.IO.StringReader(xmlStr)
        ReadXmlSchema(strReader)
        InitializeFormats()
    End Sub
    Public RecIT0000P1 As IT0000P1

    <Serializable()> _
    Public Class IT0000P1
        Inherits ASNA.DataGate.Client.AdgTable
        ' Properties representing fields 
        Public Sub New(ByVal dataTable As System.Data.DataTable, ByVal dataSet As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(dataTable, dataSet)
        End Sub

        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Decimal]), _
            ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
        Public Property ITARTAL() As Decimal
            Get
                Return DirectCast(Me.Row(0), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(0) = value
            End Set
        End Property

        <ASNA.DataGate.Client.FixedDecimalAttribute(8, 0), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Decimal]), _
            ASNA.DataGate.Client.DirectionAttribute(6)> _
        Public Property ITDAGS() As Decimal
            Get
                Return DirectCast(Me.Row(1), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(1) = value
            End Set
        End Property

        <ASNA.DataGate.Client.FixedDecimalAttribute(6, 0), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Decimal]), _
            ASNA.DataGate.Client.DirectionAttribute(6)> _
        Public Property ITTIMI() As Decimal
            Get
                Return DirectCast(Me.Row(2), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(2) = value
            End Set
        End Property

        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[String]), _
            ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.VectorLengthAttribute(10)> _
        Public Property ITDAGSC() As String
            Get
                Return DirectCast(Me.Row(3), String)
            End Get
            Set(ByVal value As String)
                Me.Row(3) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Decimal]), _
            ASNA.DataGate.Client.FixedDecimalAttribute(7, 0)> _
        Public Property ITFJOLDI() As Decimal
            Get
                Return DirectCast(Me.Row(4), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(4) = value
            End Set
        End Property
        <Serializable()> _
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            Private Shared keyFormat As System.Data.DataTable

            Shared Sub New()
                Dim dataSet As New System.Data.DataSet("IT0000P1_key")
                dataSet.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<xs:schema id=""IT0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.o"& _
            "rg/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  <xs:element name=""IT0000P1_key"" msdata:I"& _
            "sDataSet=""true"" msdata:UseCurrentLocale=""true"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      <xs:choice minOccur"& _
            "s=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <xs:element name=""IT0000P1_key"" msprop:formatID=""gezQwi6U8l+gbIN9GZdg6fqAyEk="" msprop:iFormat=""0"" msprop:format=""IT"& _
            "0000P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:elem"& _
            "ent name=""ITARTAL"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        "& _
            "      <xs:element name=""ITDAGS"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""8"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        "& _
            "      <xs:element name=""ITTIMI"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""6"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:sequ"& _
            "ence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</xs:schema>"))
                keyFormat = dataSet.Tables(0)
            End Sub
            Public Sub New()
                MyBase.New(keyFormat)
            End Sub
            <ASNA.DataGate.Client.DirectionAttribute(6), _
                ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Decimal]), _
                ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
            Public Property ITARTAL() As Decimal
                Get
                    Return DirectCast(Me.Row(0), Decimal)
                End Get
                Set(ByVal value As Decimal)
                    Me.Row(0) = value
                End Set
            End Property
            <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Decimal]), _
                ASNA.DataGate.Client.DirectionAttribute(6), _
                ASNA.DataGate.Client.FixedDecimalAttribute(8, 0)> _
            Public Property ITDAGS() As Decimal
                Get
                    Return DirectCast(Me.Row(1), Decimal)
                End Get
                Set(ByVal value As Decimal)
                    Me.Row(1) = value
                End Set
            End Property
            <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Decimal]), _
                ASNA.DataGate.Client.FixedDecimalAttribute(6, 0), ASNA.DataGate.Client.DirectionAttribute(6)> _
            Public Property ITTIMI() As Decimal
                Get
                    Return DirectCast(Me.Row(2), Decimal)
                End Get
                Set(ByVal value As Decimal)
                    Me.Row(2) = value
                End Set
            End Property
        End Class


    End Class
End Class
End Namespace
