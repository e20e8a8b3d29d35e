' The marriage line: sign, date and place, then the further data (source, note) of the marriage;
' the marriage statistics read the marriage date (family column 10 as the statistics fill it).
<Collection("OFB")>
Public Class MarriageTests
    <Fact>
    Public Sub MarriageLine_DateBeforeFurtherData_AndMarriageAges()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8", "0 @S1@ SOUR", "1 TITL Standesamt Würzburg"}
        For i As Integer = 1 To 12
            g.AddRange({"0 @I" & i & "@ INDI", "1 NAME P" & i & " /Maier/", "1 SEX " & If(i Mod 2 = 1, "M", "F"), "1 BIRT", "2 DATE 1 JAN " & (1790 + i)})
            g.Add(If(i <= 8, "1 FAMS @F" & (i + 1) \ 2 & "@", "1 FAMC @F" & i - 8 & "@"))
        Next
        For k As Integer = 1 To 4
            g.AddRange({"0 @F" & k & "@ FAM", "1 HUSB @I" & 2 * k - 1 & "@", "1 WIFE @I" & 2 * k & "@", "1 CHIL @I" & k + 8 & "@",
                        "1 MARR", "2 DATE 10 MAY " & (1820 + k), "2 PLAC Würzburg", "2 SOUR @S1@"})
            If k Mod 2 = 0 Then g.Add("2 NOTE Trauzeuge Georg " & k)
        Next
        g.Add("0 TRLR")
        File.WriteAllLines(OfbTests.GedPath(), g)
        Dim sOut As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(sOut)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", sOut)
        OFB.DfOpt.chkGesamtDat.Checked = True : OFB.StFrm.chkAltM.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        OFB.StFrm.chkAltM.Checked = False
        Dim book As String = File.ReadAllText(Path.Combine(sOut, "dorf_1.htm"))
        Assert.Contains("alt=""oo""> 10.05.1821 Würzburg, <span class=""fn"">Quelle:</span>Standesamt Würzburg</td>", book)
        Assert.Contains("alt=""oo""> 10.05.1822 Würzburg, <span class=""fn"">Quelle:</span>Standesamt Würzburg, <span", book)
        Assert.DoesNotContain("Würzburg, </td>", book)
        ' Ages at marriage of the 4 women and 4 men (26-30 years), all in the period 1820-1839.
        Assert.Contains("<tr><td>1820 bis 1839</td><td>0</td><td>4</td><td>0</td><td>0</td><td>0</td><td>0</td><td>4</td>", File.ReadAllText(Path.Combine(sOut, "s07_dorf.htm")))
    End Sub
End Class
