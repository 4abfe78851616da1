Imports PelsaTix

''' <summary>The listings screen: choices from the chosen register and its streets, the listing it writes, shown in UrvinnslurFRH.</summary>
Public Class UrvinnslurTests

    Private Shared Sub Registers()
        NewStore()
        For Each r In {"IH", "IQ", "IS", "IL"}
            WriteData("IBFIL", r & "0000P", r & "0000P1", r & "HVER=1|" & r & "HVEH=Austur", r & "HVER=2|" & r & "HVEH=Vestur")
        Next
        WriteData("IBFIL", "IK0000P", "IK0000P1", "IKKJOR=1|IKKJOH=Austur", "IKKJOR=2|IKKJOH=Vestur")
        WriteData("IBFIL", "IG0000P", "IG0000P1",
                  "IGGATA=Aðalgata|IGSTGR=0100|IGNUMF=0001|IGNUMT=9999|IGFLOK=A|IGHVER=1|IGSKOL=1|IGLEIK=1|IGKJOR=1|IGKOD1=1",
                  "IGGATA=Bakkavegur|IGSTGR=0200|IGNUMF=0001|IGNUMT=0010|IGFLOK=O|IGHVER=2|IGSKOL=2|IGLEIK=2|IGKJOR=2|IGKOD1=2",
                  "IGGATA=Bakkavegur|IGSTGR=0200|IGNUMF=0011|IGNUMT=9999|IGFLOK=A|IGHVER=1|IGSKOL=1|IGLEIK=1|IGKJOR=1|IGKOD1=1",
                  "IGGATA=Dalur|IGSTGR=0300|IGNUMF=0001|IGNUMT=9999|IGFLOK=A|IGHVER=3|IGSKOL=3|IGLEIK=3|IGKJOR=3|IGKOD1=2")
    End Sub

    Private Shared Function Items(c As ComboBox) As String()
        Return c.Items.Cast(Of Object)().Select(Function(o) CStr(o).TrimEnd()).ToArray()
    End Function

    <Theory>
    <InlineData("Hverfi ")>
    <InlineData("Gaggo  ")>
    <InlineData("Skoli  ")>
    <InlineData("Leiksk ")>
    <InlineData("Kjord  ")>
    Public Sub ChoicesFillFromTheRegisterAndItsStreets(listi As String)
        Registers()
        Globals.xglburvinnslur = listi
        Using f = Shown(New Urvinnslur())
            Dim cboListi = Member(Of ComboBox)(f, "CboListi")
            Assert.Equal({"*Allt", "   1 Austur", "   2 Vestur"}, Items(cboListi))
            Assert.Equal(4, Items(Member(Of ComboBox)(f, "CboGotur")).Count(Function(s) s <> "*Allt"))
            cboListi.SelectedIndex = 2
            Assert.Equal(If(listi = "Gaggo  ", {"*Allt", "Bakkavegur", "Dalur"}, {"*Allt", "Bakkavegur"}), Items(Member(Of ComboBox)(f, "CboGotur")))
        End Using
    End Sub

End Class
