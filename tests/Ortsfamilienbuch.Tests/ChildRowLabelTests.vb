' Left over from the adoption and relation texts of the type-1 book (Paul, child of Hans and Eva in F1, with his own F2):
' an adoption without text under date suppression, a relation row after a row naming both parents, the mother as entry person.
<Collection("OFB")>
Public Class ChildRowLabelTests
    Private Shared Function Book(meth As String, indi() As String, chil() As String, Optional opt As Action(Of OFB) = Nothing, Optional fam1 As String = "1 HUSB @I1@") As String
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Eva /Berg/", "1 SEX F", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Paul /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 1830", "1 FAMS @F2@", "1 FAMC @F1@"}
        g.AddRange(indi) : g.AddRange({"0 @F2@ FAM", "1 HUSB @I3@", "0 @F1@ FAM", fam1, "1 WIFE @I2@", "1 CHIL @I3@"})
        g.AddRange(chil) : g.Add("0 TRLR")
        Dim out As String = OfbTests.UseGed(g), ogp As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000000000011000", "grpAdopMeth=" & meth, "grpStdDef=1110"})
        OFB.Ofd.TransOfdData("GedProfFile", ogp)
        OFB.DfOpt.chkKiElBez.Checked = True : OFB.DfOpt.chkKiAdop.Checked = True : f.cmbOfbTyp.SelectedIndex = 0
        If opt IsNot Nothing Then opt(f)
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Return File.ReadAllText(Path.Combine(out, "dorf_1.htm"))
    End Function

    ' Dates of protected persons suppressed: Ute's adoption (by her own parents, only a date) has no text, so no label.
    <Fact>
    Public Sub SuppressedDate_AdoptionWithoutText_NoLabel()
        Dim b As String = Book("0100", {"0 @I4@ INDI", "1 NAME Ute /Alt/", "1 SEX F", "1 BIRT", "2 DATE 1995", "1 FAMC @F1@", "2 PEDI foster",
            "1 ADOP", "2 DATE 1996", "2 FAMC @F1@", "3 ADOP BOTH"}, {"1 CHIL @I4@"},
            Sub(f)
                f.rdbDs1.Checked = True : f.nudGeburt.Value = 100 : f.chkDprSupDate.Checked = True
            End Sub)
        Assert.Contains("<img src=""fra1.gif"" alt=""w"">, <span class=""fn"">foster</span></span></td>", b)
        Assert.DoesNotContain("Adoption:", b)
    End Sub

    ' Paul's foster parents Otto and Rita (F5, method 1) named in one row; his own parents' "birth" (method 2) follows after ", ".
    <Fact>
    Public Sub WordAloneAfterRowWithBothParents_NoDanglingUnd()
        Dim b As String = Book("0110", {"1 FAMC @F5@", "2 PEDI foster", "0 @I8@ INDI", "1 NAME Otto /Roth/", "1 SEX M", "1 FAMS @F5@",
            "0 @I9@ INDI", "1 NAME Rita /Roth/", "1 SEX F", "1 FAMS @F5@", "0 @F5@ FAM", "1 HUSB @I8@", "1 WIFE @I9@", "1 CHIL @I3@"}, {"2 _FREL birth", "2 _MREL birth"})
        Assert.Contains("und Rita Roth  <a href=""dorf_1.htm#i3""><span class=""ref"">3</span></a> , <span class=""fn"">birth</span>", b)
        Assert.DoesNotContain("und <span class=""fn"">birth</span>,", b)
    End Sub

    ' F1 without father: Eva's entry names her, Paul's adoptive mother, as "(diese Person)".
    <Fact>
    Public Sub MotherIsEntryPerson_DieserPerson()
        Dim b As String = Book("0010", {}, {"2 _MREL adopted"}, fam1:="1 _X")
        Assert.Contains("1830, <span class=""fn"">adopted</span>  (diese Person)", b)
    End Sub
End Class
