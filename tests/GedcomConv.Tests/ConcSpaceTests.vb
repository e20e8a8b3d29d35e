' Part of ConvTests, which shares the form's default instance.
Partial Public Class ConvTests

    ' The multiple-blanks rule keeps the leading blank of a CONC value and reduces the other runs of blanks.
    <Fact>
    Public Sub MultSpace_ConcLeadingBlank_Stays()
        Dim s() As String = Convert("conc", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 NAME Hans  /Meier/|1 NOTE Notiz.|" &
            "2 CONC  Dritte  Zeile|2 CONC    Vierte|0 TRLR", "StruktOpt121=0¤0¤0¤1")
        Assert.Equal({"1 NAME Hans /Meier/", "1 NOTE Notiz.", "2 CONC  Dritte Zeile", "2 CONC  Vierte"}, s.Skip(5).Take(4).ToArray)
    End Sub

End Class
