' Child-parent relations and adoption of children, "Eltern unterdrücken" per book type.
' Hans oo Eva: Paul (adopted by Hans, no entry of his own) and Lisa (foster child of both, married to Karl).
<Collection("OFB")>
Public Class ChildWithoutEntryTests
    Private Shared Function Setup(ByRef out As String) As OFB
        Dim f As OFB = OfbTests.Setup()
        out = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 1800", "1 FAMC @F3@", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Eva /Berg/", "1 SEX F", "1 BIRT", "2 DATE 1802", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Paul /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 1830", "1 FAMC @F1@", "1 ADOP", "2 DATE 1835", "2 FAMC @F1@", "3 ADOP HUSB",
            "0 @I4@ INDI", "1 NAME Lisa /Kunz/", "1 SEX F", "1 BIRT", "2 DATE 1832", "1 FAMC @F1@", "1 FAMS @F2@",
            "0 @I5@ INDI", "1 NAME Karl /Stein/", "1 SEX M", "1 FAMS @F2@",
            "0 @I6@ INDI", "1 NAME Jakob /Kunz/", "1 SEX M", "1 FAMS @F3@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 1828", "1 CHIL @I3@", "2 _FREL adopted", "2 _MREL birth", "1 CHIL @I4@", "2 _FREL foster", "2 _MREL foster",
            "0 @F2@ FAM", "1 HUSB @I5@", "1 WIFE @I4@", "0 @F3@ FAM", "1 HUSB @I6@", "1 CHIL @I1@", "0 TRLR"})
        Dim ogp As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000000000011000", "grpAdopMeth=1110", "grpStdDef=1110"})
        OFB.Ofd.TransOfdData("GedProfFile", ogp)
        OFB.DfOpt.chkKiElBez.Checked = True
        Return f
    End Function

    Private Shared Function Book(f As OFB, out As String, typ As Integer) As String
        f.cmbOfbTyp.SelectedIndex = typ - 1
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Return File.ReadAllText(Path.Combine(out, "dorf_" & typ & ".htm"))
    End Function

    ' "Kinder ohne Link kompl" (default): Paul, without an entry of his own, keeps relation and adoption.
    <Fact>
    Public Sub ChildWithoutEntry_Complete_RelationAndAdoption()
        Dim out As String = "", f As OFB = Setup(out)
        Assert.Contains("1830, <span class=""fn"">adopted</span>  (diese Person) und <span class=""fn"">birth</span> Eva Berg", Book(f, out, 1))
        Assert.Contains("<span class=""fn"">Adoption:</span>&nbsp;adoptiert von Hans Kunz", Book(f, out, 2))
    End Sub

    ' Both own parents with one word and no note: the word alone.
    <Fact>
    Public Sub SameWordBothParents_WordAlone()
        Dim out As String = "", f As OFB = Setup(out)
        Assert.Contains("1832, <span class=""fn"">foster</span>, <a href=""dorf_1.htm#i3"">", Book(f, out, 1))
        Assert.Contains("<td><span class=""fn"">foster</span></td>", Book(f, out, 9))
    End Sub

    ' "Eltern unterdrücken" ticked for a type-9 book; the type-1 book, which hides the box, keeps Hans's parents line.
    <Fact>
    Public Sub ElternElim_Type9Only()
        Dim out As String = "", f As OFB = Setup(out)
        OFB.DfOpt.chkElternElim.Checked = True
        Dim b9 As String = Book(f, out, 9), b As String = Book(f, out, 1)
        OFB.DfOpt.chkElternElim.Checked = False
        Assert.DoesNotContain("Eltern:", b9)
        Assert.Contains("Jakob <span style=""font-weight:bold;"">Kunz</span>,  <a href=""dorf_1.htm#i2"">", b)
    End Sub
End Class
