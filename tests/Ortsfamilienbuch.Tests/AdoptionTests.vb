' Adoption methods of the profile besides ADOP + PLAC reach the type-1 book (Paul, child of F1, with his own F2).
<Collection("OFB")>
Public Class AdoptionTests
    ''' <summary>
    ''' Writes a type-1 book from a GEDCOM made of three fixed persons plus the caller's lines, with
    ''' a profile whose grpAdopMeth is meth, and returns the text of dorf_1.htm.
    ''' </summary>
    Private Shared Function Book(meth As String, ParamArray lines() As String) As String
        Dim f As OFB = OfbTests.Setup()
        Dim dir As String = Path.GetDirectoryName(OfbTests.GedPath()), out As String = Directory.CreateDirectory(Path.Combine(dir, "out")).FullName
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Eva /Berg/", "1 SEX F", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Paul /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 1830", "1 FAMS @F2@", "1 FAMC @F1@"}
        ' The caller's lines go between the INDI records and F2, so a test can supply F1 with its
        ' own CHIL subrecords; F2 and the trailer always close the file.
        g.AddRange(lines) : g.AddRange({"0 @F2@ FAM", "1 HUSB @I3@", "0 TRLR"})
        File.WriteAllLines(OfbTests.GedPath(), g)
        ' The test below passes "0010" to select the CHIL _FREL/_MREL method alone.
        File.WriteAllLines(Path.Combine(dir, "dorf.ogp"), {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000000000011000", "grpAdopMeth=" & meth, "grpStdDef=1110"})
        OFB.Ofd.TransOfdData("GedProfFile", Path.Combine(dir, "dorf.ogp"))
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", out)
        ' Index 0 of cmbOfbTyp is the type whose book is dorf_1.htm, the file read back below.
        OFB.DfOpt.chkGesamtDat.Checked = True : OFB.DfOpt.chkKiElBez.Checked = True : OFB.DfOpt.chkKiAdop.Checked = True : f.cmbOfbTyp.SelectedIndex = 0
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Return File.ReadAllText(Path.Combine(out, "dorf_1.htm"))
    End Function

    ' CHIL with _FREL/_MREL (profile method 2): the child's entry names the adoptive father.
    <Fact>
    Public Sub ChilFrel_ChildEntryNamesAdoptiveFather()
        Dim b As String = Book("0010", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I3@", "2 _FREL adopted", "2 _MREL birth")
        Assert.Contains("1830, <span class=""fn"">adopted</span> Hans Kunz", b)
    End Sub
End Class
