''' <summary>
''' A .gdz run that selects nobody ends with the program's box (no archive, no crash);
''' "liste DATE Freitext" lists the free-text dates in the log; "Unterdrücke DATE Fehler in Datei" keeps the date errors out of it.
''' </summary>
<Collection("GedRed")>
Public Class GdzDateListTests

    <Fact>
    Public Sub GdzInput_NobodySelected_EndsWithTheBox()
        Dim d As String = Fx.Dir()
        Directory.CreateDirectory(Path.Combine(d, "z")) : File.Copy(Path.Combine(d, "test.ged"), Path.Combine(d, "z", "test.ged"))
        Compression.ZipFile.CreateFromDirectory(Path.Combine(d, "z"), Path.Combine(d, "test.gdz"))
        Using t As New Timer With {.Interval = 300}
            AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList.ForEach(Sub(x) x.DialogResult = DialogResult.OK)
            t.Start()
            Assert.Equal("", Fx.Redu(d, "GedFile=" & Path.Combine(d, "test.gdz"), "SelectLoc=10000000000¤1Xdorf¤1"))
        End Using
        Assert.False(File.Exists(Path.Combine(d, "test_red.gdz")))
    End Sub

    ' The log of a reduction with Anna's birth date as free text and her death date without a year, dates shortened to years.
    Private Function Log(sOpt As String) As String
        Dim d As String = Fx.Dir(), g As String = Path.Combine(d, "test.ged")
        File.WriteAllText(g, File.ReadAllText(g).Replace("2 DATE 1855", "2 DATE (um 1855)").Replace("2 DATE 1930", "2 DATE unbekannt"))
        Fx.Redu(d, "Option=" & sOpt & ";0;00000;0000010;10;000")
        Return File.ReadAllText(Path.Combine(d, "test_red.log"))
    End Function

    <Fact>
    Public Sub DateListTxt_ListsFreeTextDatesInLog()
        Assert.DoesNotContain("@I2@ -> 2 DATE (um 1855)", Log("000;10100"))
        Dim s As String = Log("000;10101")
        Assert.Contains(GedRed.lMb(55) & "-----", s)
        Assert.Contains("     22: @I2@ -> 2 DATE (um 1855)", s)
    End Sub

    <Fact>
    Public Sub SuppDateInLog_KeepsDateErrorsOutOfLog()
        Assert.Contains(GedRed.lMs(134), Log("000;10100"))
        Assert.DoesNotContain(GedRed.lMs(134), Log("001;10100"))
    End Sub
End Class
