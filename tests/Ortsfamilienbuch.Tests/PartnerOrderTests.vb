' "KEINE Sortierung der Kinder" keeps the CHIL lines' order (Gustav, Hanna, Ida; records Hanna,
' Gustav, Ida; by birth Hanna, Ida, Gustav); in types 7/8 a child's partner after one with parents starts a new line;
' Maria's family with an unknown partner (F5) is left out of her further partnerships.
<Collection("OFB")>
Public Class PartnerOrderTests
    ''' <summary>
    ''' ticks receives DfOpt and returns the boxes to tick before output; they are unticked in
    ''' Finally and the book type is reset to index 0.
    ''' </summary>
    Private Shared Function Book(typ As Integer, ticks As Func(Of FrmDatenfelder, CheckBox())) As String
        Dim f As OFB = OfbTests.Setup(), tick() As CheckBox = ticks(OFB.DfOpt)
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8"}
        ' Fields: id, given name, sex, birth year or "-", FAMS list or "-", FAMC or "-". For
        ' example, "4 Gustav M 1830 F2,F3 F1" gives I4, Gustav, born 1830, partner in F2 and F3,
        ' child of F1. Every surname is X.
        For Each s As String In {"1 Adam M - F1 -", "2 Berta F - F1 -", "3 Hanna F - - F1", "4 Gustav M 1830 F2,F3 F1", "5 Ida F 1826 - F1",
                                 "6 Julia F - F2 F4", "7 Karl M - F4 -", "8 Maria F - F3,F5 -", "9 Vera F 1860 - F2", "10 Otto M - - F5"}
            Dim w() As String = s.Split(" "c)
            g.AddRange({"0 @I" & w(0) & "@ INDI", "1 NAME " & w(1) & " /X/", "1 SEX " & w(2)})
            If w(3) <> "-" Then g.AddRange({"1 BIRT", "2 DATE " & w(3)})
            If w(4) <> "-" Then For Each x As String In w(4).Split(","c) : g.Add("1 FAMS @" & x & "@") : Next
            If w(5) <> "-" Then g.Add("1 FAMC @" & w(5) & "@")
        Next
        ' F1's CHIL order is Gustav, Hanna, Ida, unlike record order (I3, I4, I5) and birth order
        ' (Hanna has no date, Ida 1826, Gustav 1830). F5 has only a WIFE, Maria, so her partner
        ' there is unknown.
        g.AddRange({"0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I4@", "1 CHIL @I3@", "1 CHIL @I5@", "0 @F2@ FAM", "1 HUSB @I4@", "1 WIFE @I6@",
                    "1 MARR", "2 DATE 1855", "1 CHIL @I9@", "0 @F3@ FAM", "1 HUSB @I4@", "1 WIFE @I8@", "1 MARR", "2 DATE 1858", "0 @F4@ FAM", "1 HUSB @I7@", "1 CHIL @I6@",
                    "0 @F5@ FAM", "1 WIFE @I8@", "1 CHIL @I10@", "0 TRLR"})
        Dim out As String = OfbTests.UseGed(g)
        ' The combo index is the type minus 1; the book is written as dorf_<type>.htm.
        f.cmbOfbTyp.SelectedIndex = typ - 1
        If typ = 7 Then ProbandTypeTests.Proband("vera", "x")
        For Each c As CheckBox In tick : c.Checked = True : Next
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            For Each c As CheckBox In tick : c.Checked = False : Next
            f.cmbOfbTyp.SelectedIndex = 0
        End Try
        Return File.ReadAllText(Path.Combine(out, "dorf_" & typ & ".htm"))
    End Function

    <Fact>
    Public Sub NoSortOfChildren_ChilLineOrder()
        For Each typ As Integer In {1, 2}
            Dim b As String = Book(typ, Function(D) {D.chkSortK})
            ' The names are matched with the surrounding ">" and " <" so that each one is found
            ' where it stands as a name in the book.
            Assert.True(b.IndexOf(">Gustav <") < b.IndexOf(">Hanna <") AndAlso b.IndexOf(">Hanna <") < b.IndexOf(">Ida <"), b)
        Next
    End Sub

    <Fact>
    Public Sub Type1_FurtherPartnershipWithUnknownPartner_LeftOut()
        ' Only Maria's F3 marriage, 1858, appears among the further partnerships; F5 with its
        ' unknown partner does not.
        Assert.Contains("<img src=""hei1.gif"" alt=""oo""> 1858</td>", Book(1, Function(D) {D.chkWeitPart}))
    End Sub

    <Fact>
    Public Sub Type7_PartnerAfterParentsOfThePartnerOnNewLine()
        ' Karl is Julia's father through F4; Maria, Gustav's other partner, must start a new line
        ' after Karl.
        Assert.Contains("Karl <span style=""font-weight:bold;"">X</span><br>Maria", Book(7, Function(D) {D.chkPartChil7, D.chkEltern, D.chkEltPartKind}))
    End Sub
End Class
