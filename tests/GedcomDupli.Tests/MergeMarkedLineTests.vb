' In the merge window a marked line brings only its own sub-lines, for "Ersetze", "Kopiere" and "Lösche".
Public Class MergeMarkedLineTests
    ' I5 is kept, I1 is its duplicate
    Const Ged As String = "0 HEAD|1 CHAR UTF-8|" &
        "0 @I1@ INDI|1 NAME Johann /Müller/|1 BIRT|2 DATE 1 MAY 1870|2 PLAC Jülich|1 DEAT|2 DATE 1930|2 PLAC Köln|" &
        "0 @I5@ INDI|1 NAME Johann /Müller/|1 BIRT|2 DATE 2 MAY 1870|2 PLAC Aachen|1 DEAT|2 DATE 1931|0 TRLR"

    <Fact>
    Public Sub MarkedLineBringsOnlyItsOwnSubLines()
        Dim d As String = ""
        Dim m As frmMerge = MergeFamilyTests.OpenMerge(Ged, d)
        ' Both selections are cleared first so that one line per list is marked; IndexOf takes the
        ' first line with the given text.
        Dim Mark = Sub(sN As String, s2 As String)
                       m.lstIndiN.ClearSelected() : m.lstIndiN.SetSelected(m.lstIndiN.Items.IndexOf(sN), True)
                       m.lstIndi2.ClearSelected() : m.lstIndi2.SetSelected(m.lstIndi2.Items.IndexOf(s2), True)
                   End Sub
        ' Replacing the date line brings only that line, so "2 PLAC Aachen" stays under the kept
        ' birth.
        Mark("2 DATE 2 MAY 1870", "2 DATE 1 MAY 1870") : m.CopyLines(True)
        Mark("2 DATE 1 MAY 1870", "2 DATE 1930") : m.CopyLines(False)
        ' Replacing "1 DEAT" brings its "2 DATE 1930" and "2 PLAC Köln" and drops the kept "2 DATE
        ' 1931".
        Mark("1 DEAT", "1 DEAT") : m.CopyLines(True)
        ' Copying I1's "1 BIRT" brings its date and Jülich with it and places the block after the
        ' NAME line.
        Mark("1 NAME Johann /Müller/", "1 BIRT") : m.CopyLines(False)
        ' Two "2 DATE 1930" lines now exist; IndexOf marks the one the second step copied, so
        ' deleting it leaves the death block's date.
        Mark("2 DATE 1930", "1 BIRT") : m.DeleteLines()
        Assert.Contains("0 @I5@ INDI|1 NAME Johann /Müller/|1 BIRT|2 DATE 1 MAY 1870|2 PLAC Jülich|" &
                        "1 BIRT|2 DATE 1 MAY 1870|2 PLAC Aachen|1 DEAT|2 DATE 1930|2 PLAC Köln|0 TRLR", MergeFamilyTests.SaveAndRead(m, d))
    End Sub
End Class
