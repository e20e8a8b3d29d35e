' Faults a run as a new user found.
<Collection("GedSor")>
Public Class NewUserTests
    ' A second sort in one session logs the records the file holds, not the pass flags of the first run.
    <Fact>
    Public Sub SecondSortLogsTheSameRecordCounts()
        Dim frm As GedSor = GedcomSortTests.Setup("SortRec=1100000000")
        Dim sLog As String = ""
        For i As Integer = 1 To 2
            GedcomSortTests.Run(frm, "CmdSort_Click", Nothing, EventArgs.Empty)
            sLog = File.ReadAllText(CStr(GedcomSortTests.GetF(frm, "sLogFile")))
            Assert.Contains("4 INDI, 2 FAM, 2 NOTE, 0 OBJE, 1 REPO, 2 SOUR, 2 _LOC", sLog)
        Next
        Assert.Contains("DATE -> MULTI", sLog)
    End Sub
End Class
