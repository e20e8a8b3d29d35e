' Results of single rules, checked against their labels. Part of ConvTests, which shares the form's default instance.
Partial Public Class ConvTests

    ' Two-digit years of numeric dates get the century; a date the rules leave faulty is logged once.
    <Fact>
    Public Sub DateStructure_TwoDigitYearAndFaultyDate_ConvertedAndLoggedOnce()
        Dim s() As String = Convert("yy", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 BIRT|2 DATE 12.3.50|1 DEAT|2 DATE ca. 1.2.1905|0 TRLR",
                                    "DateOpt=100¤0000000001¤000¤/_¤30")
        Assert.Contains("2 DATE 12 MAR 1950", s)
        Dim sLog As String = File.ReadAllText(Path.Combine(sDir, "yy_con.log"))
        Assert.Equal(1, sLog.Split({"DATE ca. 1.2.1905 =>"}, StringSplitOptions.None).Length - 1)
    End Sub

End Class
