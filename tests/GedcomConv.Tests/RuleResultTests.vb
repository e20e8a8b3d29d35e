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

    ' A person record with only its level-0 line, a bare CONC after an event and a date range with a
    ' one-digit end are converted; each stopped the run with an exception.
    <Fact>
    Public Sub ShortRecordLineAndDate_AreConverted()
        Dim s() As String = Convert("short", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|0 @I2@ INDI|1 EVEN Feier|2 CONC|1 BIRT|" &
            "2 DATE 12-5|0 TRLR", "DateOpt=100¤0010¤000¤-_¤30|StruktOpt34=00000000000001000001")
        Assert.Equal({"0 @I1@ INDI", "0 @I2@ INDI", "1 EVEN Feier", "1 BIRT", "2 DATE BET 12 AND 5", "0 TRLR"}, s.Skip(4).ToArray)
    End Sub

    ' Link notes over CONC lines become WWW lines, also when two follow each other in a record.
    <Fact>
    Public Sub Note2Www_SeveralLinkNotes_AllConverted()
        Dim s() As String = Convert("www", "0 HEAD|1 CHAR UTF-8|0 @S1@ SOUR|1 NOTE <a href=""http://a.|2 CONC de"">A</a>|" &
            "1 NOTE <a href=""http://b.|2 CONC de"">B</a>|1 TITL T|1 NOTE <a href=""http://c.|2 CONC de"">C</a>|0 TRLR",
            "StruktOpt34=0000000000000000001")
        Assert.Equal({"0 @S1@ SOUR", "1 WWW http://a.de", "1 WWW http://b.de", "1 TITL T", "1 WWW http://c.de", "0 TRLR"},
                     s.Skip(4).ToArray)
    End Sub

    ' A family text moved to a husband whose record has a single level-1 line is put after that line.
    <Fact>
    Public Sub Exchange_FamilyTextToHusbandWithOneLine_AppendedAsNewLine()
        Dim s() As String = Convert("xch", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 NAME Hans /Meier/|0 @F1@ FAM|1 HUSB @I1@|" &
            "1 EVEN Bauer|0 TRLR", "TextOpt1=0¤0¤01|[XchText]|1 EVEN %1¤1 OCCU %1¤F¤H")
        Assert.Equal({"0 @I1@ INDI", "1 NAME Hans /Meier/", "1 OCCU Bauer", "0 @F1@ FAM", "1 HUSB @I1@", "0 TRLR"}, s.Skip(4).ToArray)
    End Sub

    ' A file without trailer whose last person ends in an ASSO block with an event number: the reading
    ' of the associations stopped with an exception, and the last record was left unconverted.
    <Fact>
    Public Sub Evn2Asso_FileWithoutTrailer_LastRecordConverted()
        Dim s() As String = Convert("asso", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 NAME Hans /Meier/|1 BIRT|2 _EVN 1|" &
            "0 @I2@ INDI|1 NAME Karl /Zeuge/|1 ASSO @I1@|2 RELA Zeuge _EVN 1", "StruktOpt121=0¤0¤1")
        Assert.Equal({"0 @I1@ INDI", "1 NAME Hans /Meier/", "1 BIRT", "2 ASSO @I2@", "3 RELA Witness", "0 @I2@ INDI",
                      "1 NAME Karl /Zeuge/", "0 TRLR"}, s.Skip(4).ToArray)
    End Sub

End Class
