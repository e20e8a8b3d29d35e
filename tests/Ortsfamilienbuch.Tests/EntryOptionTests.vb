' Entry content by the options of the main window and the data-field window: defaults of a new
' project, name prefix/suffix, the main person's dates under data exclusion, the protection list.
<Collection("OFB")>
Public Class EntryOptionTests
    Shared Out As String

    ' Johann with prefix, suffix and cause of death; Tom (born 1998, living) heads family F8.
    Private Shared Function Setup() As OFB
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g(g.IndexOf("1 NAME Johann /Müller/")) = "1 NAME Johann /Müller/ jr."
        g.Insert(g.IndexOf("1 NAME Johann /Müller/ jr.") + 1, "2 NPFX Dr.")
        g.Insert(g.IndexOf("2 DATE 3 JAN 1870") + 1, "2 CAUS Fieber")
        g.InsertRange(g.Count - 1, {"0 @I6@ INDI", "1 NAME Tom /Berger/", "1 SEX M", "1 BIRT", "2 DATE 1 JAN 1998", "2 PLAC Altdorf", "1 OCCU Arzt", "1 FAMS @F8@",
                                    "0 @F8@ FAM", "1 HUSB @I6@", "1 WIFE @I4@"})
        File.WriteAllLines(OfbTests.GedPath(), g)
        Out = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(Out)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath())
        OFB.Ofd.TransOfdData("OutPath", Out)
        OFB.DfOpt.chkGesamtDat.Checked = True
        Return f
    End Function

    ' The defaults "0¤30¤110¤80¤001¤0" of a new project: no protection option on, 30 years after
    ' death, method 3; a short field does not shift the later ones.
    <Fact>
    Public Sub NewProject_ShortFieldsKeepTheirPlace()
        Dim f As OFB = OfbTests.Setup()
        Assert.True(f.rdbDs3.Checked)
        Assert.False(f.chkDpr1Vnam.Checked Or f.chkDprDateYr.Checked)
        Assert.Equal(30D, f.nudTod.Value)
        Assert.Equal(110D, f.nudGeburt.Value)
    End Sub

    <Fact>
    Public Sub NameForm_PrefixAndSuffixSpaced()
        Dim f As OFB = Setup()
        f.cmbFormName.SelectedIndex = 1
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim book As String = File.ReadAllText(Path.Combine(Out, "dorf_1.htm"))
        Assert.Contains("Dr. Johann <span style=""font-weight:bold;"">Müller</span>  jr.", book)
        Assert.DoesNotContain("&quot;", book)
        Assert.Contains("Todesursache:</span>Fieber", book)
    End Sub

    <Fact>
    Public Sub NoChildren_Type1WithoutChildSection()
        Dim f As OFB = Setup()
        OFB.DfOpt.chkNoChild.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.DoesNotContain("Kinder:", File.ReadAllText(Path.Combine(Out, "dorf_1.htm")))
        OFB.DfOpt.chkNoChild.Checked = False
    End Sub

    ' "unterdrücke optionale Datenfelder" leaves the main person's dates of life; "... und Ort" keeps
    ' the place out of the places section too; the protection list also names the persons that
    ' "unterdr. Person" removes.
    <Fact>
    Public Sub DataProtection_MainPersonDatesAndRemovedPersonsListed()
        Dim f As OFB = Setup()
        f.rdbDs1.Checked = True : f.nudGeburt.Value = 100 : f.chkDprSupOption.Checked = True : f.chkDprLoc.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim book As String = File.ReadAllText(Path.Combine(Out, "dorf_1.htm"))
        Assert.Contains("> 01.01.1998", book)
        Assert.DoesNotContain("Arzt", book)
        Assert.DoesNotContain("Altdorf", book)
        f.chkDprSupIndi.Checked = True : f.chkDprList.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.DoesNotContain("Berger", File.ReadAllText(Path.Combine(Out, "dorf_1.htm")))
        Assert.Contains(File.ReadAllLines(OFB.sDsFile), Function(l) l.StartsWith("Berger, Tom") AndAlso l.Contains(vbTab & "I6" & vbTab))
    End Sub

    ' With data protection the index lists hide what the entries hide: Tom's dates, place and occupation.
    <Fact>
    Public Sub DataProtection_ListsHideWhatTheEntriesHide()
        Dim f As OFB = Setup()
        f.rdbDs1.Checked = True : f.chkDprRepDate.Checked = True : f.chkDprLoc.Checked = True : f.chkDprSupOption.Checked = True
        Dim c() As CheckBox = {f.chkDokGeburtDatum, f.chkDokJahrTag, f.chkDokPerson, f.chkDokBeruf, f.chkDokOrtsNam}
        For Each x As CheckBox In c : x.Checked = True : Next
        Assert.True(f.AusgabeStart(), OFB.TssText())
        For Each x As CheckBox In c : x.Checked = False : Next
        Dim lists As String = String.Concat(Directory.GetFiles(Out, "vo1_*.htm").Select(Function(p) File.ReadAllText(p)))
        Assert.Contains("Berger, Tom", lists)
        For Each s As String In {"1998", "Altdorf", "Arzt"} : Assert.DoesNotContain(s, lists) : Next
    End Sub
End Class
