' An EVEN/FACT that the profile marks by its value or its 2 TYPE (home place, living
' place, farm name, occupation, call name) and the address held in a RESI reach the entry and the lists
' as the tag methods do. Johann Müller oo Anna Schmidt; the .ogp lines as OFB-GedcomProfil writes them.
<Collection("OFB")>
Public Class ProfileFieldMethodTests
    Shared Out As String

    ' Type-1 book of Johann's extra GEDCOM lines x with profile lines p; returns his entry's text.
    Private Shared Function Entry(f As OFB, x() As String, ParamArray p() As String) As String
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Johann Paul /Müller/", "1 SEX M", "1 BIRT", "2 DATE 1801", "2 PLAC Oberdorf"}
        g.AddRange(x)
        g.AddRange({"1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Anna /Schmidt/", "1 SEX F", "1 FAMS @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 1828", "0 TRLR"})
        Out = OfbTests.UseGed(g)
        Dim ogp As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5"}.Concat(p).Concat({"grpStdDef=1101"}))
        OFB.Ofd.TransOfdData("GedProfFile", ogp)
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Return File.ReadAllText(Path.Combine(Out, "dorf_1.htm"))
    End Function

    Private Shared Sub InList(name As String, v As String)
        Assert.Contains("<a name=""i1""></a>" & v & "</td>", File.ReadAllText(Path.Combine(Out, name)))
    End Sub

    ' Home place, living place and farm name by "Merkmal 1/2/3" (methods 3-5) in turn; occupation by "Tag 1/2".
    <Fact>
    Public Sub HomeLivingFarmOccupation_MarkedByValueOrType()
        Dim f As OFB = OfbTests.Setup(), D As FrmDatenfelder = OFB.DfOpt
        Dim c() As CheckBox = {D.chkBuergOrt, D.chkLebensOrt, D.chkHofname, D.chkBeruf, f.chkDokBuergOrt, f.chkDokLebOrt, f.chkDokHofNam, f.chkDokBeruf}
        For Each b As CheckBox In c : b.Checked = True : Next
        Dim lay()() As String = {New String() {"1 EVEN {0}", "2 PLAC {1}"}, New String() {"1 FACT {1}", "2 TYPE {0}"}, New String() {"1 EVEN", "2 TYPE {0}", "2 PLAC {1}"}}
        Dim v() As String = {"Heimatort", "Bern", "Lebensort", "Basel", "Hofname", "Meierhof"}, meth() As String = {"00100", "00010", "00001"}
        For m As Integer = 0 To 2
            Dim x As New List(Of String)
            For k As Integer = 0 To 2 : x.AddRange(lay((m + k) Mod 3).Select(Function(s) String.Format(s, v(2 * k), v(2 * k + 1)))) : Next
            x.AddRange(If(m = 1, {"1 FACT", "2 TYPE Beruf", "2 PLAC Bauer"}, {"1 EVEN Bauer", "2 TYPE Beruf"}))
            Dim e As String = Entry(f, x.ToArray, "grpSpezDefN=001100000100001", "grpBueOrtMeth=" & meth(m), "txtBueOrt=_BUERGERORT;_BUERGERORT;Heimatort;Heimatort;Heimatort",
                                    "grpLebOrtMeth=" & meth((m + 1) Mod 3) & "0", "txtLebOrt=_LEBORT;_LEBORT;Lebensort;Lebensort;Lebensort",
                                    "grpHofNamMeth=" & meth((m + 2) Mod 3), "txtHofNam=_HOFNAME;_HOFNAME;Hofname;Hofname;Hofname", "grpOccuMeth=" & If(m = 1, "01", "10"), "txtOccu=Beruf;Beruf")
            Assert.Contains("Hofname:</span>Meierhof, <span class=""fn"">Lebensort:</span>Basel, <span class=""fn"">Heimatort:</span>Bern, <span class=""fn"">Beruf:</span>Bauer</td>", e)
            InList("vo1_ho.htm", "Bern") : InList("vo1_lo.htm", "Basel") : InList("vo1_hof.htm", "Meierhof") : InList("vo1_occ.htm", "Bauer")
        Next
        For Each b As CheckBox In c : b.Checked = False : Next
    End Sub

    ' Call name method 3: NAME, EVEN or FACT with the call name and 2 TYPE Rufname.
    <Fact>
    Public Sub CallName_Method3_NameEvenFact()
        Dim f As OFB = OfbTests.Setup()
        OFB.DfOpt.chkRufNam.Checked = True : OFB.DfOpt.chkRufSep.Checked = True : f.chkDokRufNam.Checked = True
        For Each t As String In {"NAME", "EVEN", "FACT"}
            Assert.Contains("Rufname:</span>Paul,", Entry(f, {"1 " & t & " Paul", "2 TYPE Rufname"}, "grpSpezDefN=000000000001000", "grpRufMeth=001", "txtRuf=_RUFNAME;_;_;" & t & ";Rufname"))
            InList("vo1_ruf.htm", "Paul")
        Next
        OFB.DfOpt.chkRufNam.Checked = False : OFB.DfOpt.chkRufSep.Checked = False : f.chkDokRufNam.Checked = False
    End Sub

    ' Address method 2: a RESI with ADDR and PHON is the address, as ADDR and PHON are with method 1; its PLAC the living place.
    <Fact>
    Public Sub Address_Method2_ResiAddrPhon()
        Dim f As OFB = OfbTests.Setup()
        OFB.DfOpt.chkAdresse.Checked = True : OFB.DfOpt.chkLebensOrt.Checked = True
        Dim e As String = Entry(f, {"1 RESI", "2 PLAC Basel", "2 ADDR Hauptstraße 5", "3 CITY Oberdorf", "2 PHON 0761 1234"}, "grpSpezDefN=000000010000000", "grpAddrMeth=010100")
        OFB.DfOpt.chkAdresse.Checked = False : OFB.DfOpt.chkLebensOrt.Checked = False
        Assert.Contains("Lebensort:</span>Basel, <span class=""fn"">Adresse:</span>Hauptstraße 5, Oberdorf, <span class=""fn"">Tel:</span>0761 1234</td>", e)
    End Sub
End Class
