' Runs as a new user. Part of ConvTests, which shares the form's default instance.
Partial Public Class ConvTests

    ' Empty records found in one run are not taken as empty in the next run of the session.
    <Fact>
    Public Sub EmptyRecords_FoundAnewEachRun()
        Convert("empty1", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 NOTE @N1@|0 @N1@ NOTE|0 TRLR", "OthOpt1=0001")
        Dim s() As String = Convert("empty2", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 NOTE @N1@|0 @N1@ NOTE Text|0 TRLR", "OthOpt1=0001")
        Assert.Equal({"0 @I1@ INDI", "1 NOTE @N1@", "0 @N1@ NOTE Text", "0 TRLR"}, s.Skip(4).ToArray)
    End Sub

End Class
