Namespace a


<Serializable(), _
 System.ComponentModel.ToolboxItem(False)> _
Public Class Kjorskra_IK0000P
    Inherits ASNA.DataGate.Client.AdgDataSet

    Public Overrides Sub InitializeFormats()
        IK0000P1Record = New IK0000P1(Me.Tables("IK0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    Public Sub New()
        MyBase.New("Kjorskra_IK0000P")
    End Sub
    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

    ' =======================================================
    ' ==== IK0000P1 (AdgTable) ==============================
    ' =======================================================
    <Serializable()> _
    Public Class IK0000P1
        Inherits ASNA.DataGate.Client.AdgTable

        <ASNA.DataGate.Client.FixedDecimal(4, 0), _
         ASNA.DataGate.Client.Direction(6), _
         ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Zoned)> _
        Public Property IKKJOR As Decimal
            Get
                Return CDec(Row.Item(0))
            End Get
            Set
                Row.Item(0) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLength(31), _
         ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Char), _
         ASNA.DataGate.Client.Direction(6)> _
        Public Property IKKJOH As String
            Get
                Return CStr(Row.Item(1))
            End Get
            Set
                Row.Item(1) = value
            End Set
        End Property

        Public Sub New(dt As System.Data.DataTable, ds As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(dt, ds)
        End Sub

        ' ======================================================
        ' ===== Key of the IK0000P1 format.
        ' ======================================================
        <Serializable()> _
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            Private Shared keyFormat As System.Data.DataTable

            Shared Sub New()
                Dim dsKeySchema As DataSet = New DataSet("IK0000P1_key")
                dsKeySchema.ReadXmlSchema(New System.IO.StringReader( _
                    "<?xml version=""1.0"" encoding=""utf-16""?>" + vbNewLine + _
                    "<xs:schema id=""IK0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSc" & _
                    "hema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:s" & _
                    "chemas-microsoft-com:xml-msprop"">" + vbNewLine + _
                    "  <xs:element name=""IK0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLoc" & _
                    "ale=""true"">" + vbNewLine + _
                    "    <xs:complexType>" + vbNewLine + _
                    "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" + vbNewLine + _
                    "        <xs:element name=""IK0000P1_key"" msprop:formatID=""OhRdr3L1NStFb6+1fMfXCOL+ty0="" ms" & _
                    "prop:iFormat=""0"" msprop:format=""IK0000P1"">" + vbNewLine + _
                    "          <xs:complexType>" + vbNewLine + _
                    "            <xs:sequence>" + vbNewLine + _
                    "              <xs:element name=""IKKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" m" & _
                    "sprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal" & _
                    """ default=""0"" />" + vbNewLine + _
                    "            </xs:sequence>" + vbNewLine + _
                    "          </xs:complexType>" + vbNewLine + _
                    "        </xs:element>" + vbNewLine + _
                    "      </xs:choice>" + vbNewLine + _
                    "    </xs:complexType>" + vbNewLine + _
                    "  </xs:element>" + vbNewLine + _
                    "</xs:schema>"))
                keyFormat = dsKeySchema.Tables(0)
            End Sub

            Public Sub New()
                MyBase.New(keyFormat)
            End Sub

            <ASNA.DataGate.Client.Direction(6), _
             ASNA.DataGate.Client.FixedDecimal(4, 0), _
             ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Zoned)> _
            Public Property IKKJOR As Decimal
                Get
                    Return CDec(Row.Item(0))
                End Get
                Set
                    Row.Item(0) = value
                End Set
            End Property

        End Class
    End Class


    Public IK0000P1Record As IK0000P1

    Public Shared ReadOnly xmlStr As String

    Shared Sub New()
        xmlStr = "<?xml version=""1.0"" encoding=""utf-16""?>" + vbNewLine + _
                "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFI" & _
                "L%2FIK0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIK0000P.xsd"" xmlns=""" & _
                "http://www.tempuri.org/IBFIL%2FIK0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLS" & _
                "chema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:sc" & _
                "hemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDef" & _
                "ault=""qualified"">" + vbNewLine + _
                "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurr" & _
                "entLocale=""true"" msprop:cFormats=""1"">" + vbNewLine + _
                "    <xs:complexType>" + vbNewLine + _
                "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" + vbNewLine + _
                "        <xs:element name=""IK0000P1"" msprop:formatID=""OhRdr3L1NStFb6+1fMfXCOL+ty0="" msp" & _
                "rop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-" & _
                "16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IK0000P1_key&quot; xmlns=&quot;&quot; " & _
                "xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-" & _
                "microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msp" & _
                "rop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IK0000P1_key&quot; msdata:IsData" & _
                "Set=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:co" & _
                "mplexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unboun" & _
                "ded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IK0000P1_key&quot; msprop:form" & _
                "atID=&quot;OhRdr3L1NStFb6+1fMfXCOL+ty0=&quot; msprop:iFormat=&quot;0&quot; msprop:fo" & _
                "rmat=&quot;IK0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;" & _
                "            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IKKJOR&q" & _
                "uot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&" & _
                "quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;" & _
                "xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#" & _
                "xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;" & _
                "      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:elemen" & _
                "t&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IK0000P1"">" + vbNewLine + _
                "          <xs:complexType>" + vbNewLine + _
                "            <xs:sequence>" + vbNewLine + _
                "              <xs:element name=""IKKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop" & _
                ":fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""" & _
                "0"" />" + vbNewLine + _
                "              <xs:element name=""IKKJOH"" msprop:length=""31"" msprop:fieldType=""Char"" msp" & _
                "rop:direction=""6"" default=""" & "                               " & """>" + vbNewLine + _
                "                <xs:simpleType>" + vbNewLine + _
                "                  <xs:restriction base=""xs:string"">" + vbNewLine + _
                "                    <xs:maxLength value=""31"" />" + vbNewLine + _
                "                  </xs:restriction>" + vbNewLine + _
                "                </xs:simpleType>" + vbNewLine + _
                "              </xs:element>" + vbNewLine + _
                "            </xs:sequence>" + vbNewLine + _
                "          </xs:complexType>" + vbNewLine + _
                "        </xs:element>" + vbNewLine + _
                "      </xs:choice>" + vbNewLine + _
                "    </xs:complexType>" + vbNewLine + _
                "  </xs:element>" + vbNewLine + _
                "</xs:schema>"
    End Sub
End Class
End Namespace
