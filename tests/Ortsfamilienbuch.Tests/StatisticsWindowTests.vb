' The statistics page of the oldest persons shows name, age and
' place (no sort key), the partners' origins end with their sum row (no marker), the start page is written also with "noindex" in the html head, and the
' naming window reports a refused code tag as not taken over.
<Collection("OFB")>
Public Class StatisticsWindowTests
    ''' <summary>
    ''' Output folder, set by Setup and read by each test after its run.
    ''' </summary>
    Shared Out As String

    ''' <summary>
    ''' Writes a four-person GEDCOM and hands over the data file and output folder; each test calls
    ''' ReadGed itself before AusgabeStart.
    ''' </summary>
    Private Shared Function Setup() As OFB
        Dim f As OFB = OfbTests.Setup()
        File.WriteAllLines(OfbTests.GedPath(), {"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Johann /Maier/", "1 SEX M", "1 BIRT", "2 DATE 12 MAR 1801", "2 PLAC Oberdorf", "1 DEAT", "2 DATE 3 JAN 1870", "2 PLAC Oberdorf", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Anna /Maier/", "1 SEX F", "1 BIRT", "2 DATE 4 APR 1805", "2 PLAC Unterdorf", "1 DEAT", "2 DATE 10 JUN 1875", "2 PLAC Unterdorf", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Peter /Maier/", "1 SEX M", "1 BIRT", "2 DATE 5 FEB 1830", "2 PLAC Oberdorf", "1 FAMC @F1@", "1 FAMS @F2@",
            "0 @I4@ INDI", "1 NAME Eva /Huber/", "1 SEX F", "1 BIRT", "2 DATE 7 JUL 1834", "2 PLAC Neustadt", "1 FAMS @F2@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 10 MAY 1828", "1 CHIL @I3@",
            "0 @F2@ FAM", "1 HUSB @I3@", "1 WIFE @I4@", "1 MARR", "2 DATE 8 MAY 1855", "0 TRLR"})
        Out = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(Out)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", Out)
        Return f
    End Function

    <Fact>
    Public Sub OldestPersons_NameAgeAndPlaceWithoutSortKey()
        Dim f As OFB = Setup()
        OFB.StFrm.chkDold.Checked = True
        Assert.True(f.ReadGed()) : Assert.True(f.AusgabeStart(), OFB.TssText())
        OFB.StFrm.chkDold.Checked = False
        Dim page As String = File.ReadAllText(Path.Combine(Out, "s12_" & OFB.sOfbFNam & OFB.sFiEx))
        ' Anna, 4 APR 1805 to 10 JUN 1875, is 70; Johann, 12 MAR 1801 to 3 JAN 1870, has not
        ' reached his birthday and is 68, so she comes first.
        Assert.Contains("<td>Anna Maier - ( 70 ), Unterdorf<br>Johann Maier - ( 68 ), Oberdorf</td>", page)
        Assert.DoesNotContain("µ", page)
    End Sub

    <Fact>
    Public Sub FirstChildByMarriage_ResetButtonResetsItsSection()
        OfbTests.Setup()
        Dim S As FrmStatistik = OFB.StFrm
        S.nud1ChiB2.Value = 20 : S.nud1ChiM3.Value = 24 : S.nud1ChiM4.Value = 2 : S.chk1ChiMH.Checked = True
        OfbTests.Click(S, "Cmd1ChiM_Click")
        ' The value of the other section is read right after the click, then set to 10 before the
        ' asserts so the shared window is reset even if one fails.
        Dim b2 As Decimal = S.nud1ChiB2.Value
        S.nud1ChiB2.Value = 10
        ' The click resets only its own section (12, 1 and the box unchecked) and leaves nud1ChiB2
        ' at 20.
        Assert.Equal({12D, 1D, 20D}, {S.nud1ChiM3.Value, S.nud1ChiM4.Value, b2})
        Assert.False(S.chk1ChiMH.Checked)
    End Sub

    <Fact>
    Public Sub PartnerOrigins_SumRowWithoutMarker()
        Dim f As OFB = Setup()
        ' With home Oberdorf, Anna (born Unterdorf) and Eva (born Neustadt) are the partners born
        ' elsewhere.
        OFB.StFrm.chkOrtBPart.Checked = True : OFB.StFrm.txtOrtHeim.Text = "Oberdorf"
        Assert.True(f.ReadGed()) : Assert.True(f.AusgabeStart(), OFB.TssText())
        OFB.StFrm.chkOrtBPart.Checked = False : OFB.StFrm.txtOrtHeim.Text = ""
        Dim page As String = File.ReadAllText(Path.Combine(Out, "s09_" & OFB.sOfbFNam & OFB.sFiEx))
        Assert.Contains("<tr><td>1</td><td>Unterdorf</td><td>1</td><td>0</td></tr>", page)
        ' The sum row takes its label from OFB.lOu(215) and counts both partners, one in each
        ' column.
        Assert.Contains("<tr><td>2</td><td>" & OFB.lOu(215) & "</td><td>1</td><td>1</td></tr>", page)
    End Sub

    <Fact>
    Public Sub StartPage_WrittenWithNoindexInHead()
        Dim f As OFB = Setup()
        OFB.SetFrm.chkNoIndex.Checked = True
        Assert.True(f.ReadGed()) : Assert.True(f.AusgabeStart(), OFB.TssText())
        OFB.SetFrm.chkNoIndex.Checked = False
        Dim page As String = File.ReadAllText(Path.Combine(Out, OFB.sIdxFiNa))
        Assert.Contains("<meta name=""robots"" content=""noindex"">", page)
        ' An h1 shows that the body of the start page was written, not only its head.
        Assert.Contains("<h1", page)
    End Sub

    <Fact>
    Public Sub NamingWindow_RefusedTagReportedAsNotTakenOver()
        OfbTests.Setup()
        Dim N As FrmNaming = OFB.NaFrm
        N.Show()
        N.txtCodeTag.Text = "PEDI"
        OfbTests.Click(N, "CmdCtIn2Lb_Click")
        Dim s As String = N.tssLabel.Text
        ' The text and the window are cleared before the asserts, after the status text has been
        ' saved in s.
        N.txtCodeTag.Text = "" : N.Hide()
        Assert.DoesNotContain("PEDI", N.lstCodeTag.Items.Cast(Of String)())
        Assert.Equal(" Tag nicht erlaubt: nicht übernommen.", s)
    End Sub
End Class
