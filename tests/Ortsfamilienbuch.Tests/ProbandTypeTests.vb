' Person selection, proband choice, type names and book types 2, 4-9 on three
' generations (Georg and Eva; Johann, Maria married, Anna single; Georg jr married, Barbara and
' Jakob single).
<Collection("OFB")>
Public Class ProbandTypeTests
    ''' <summary>
    ''' Output folder returned by UseGed in Setup and read by Page. It is shared by all tests in the
    ''' class, so each test calls Setup before reading pages.
    ''' </summary>
    Shared Out As String
    ''' <summary>
    ''' Nothing until the first Proband call, which lets Proband attach the VisibleChanged handler
    ''' only once. After that it holds the pending answer, and AnswerProband empties it.
    ''' </summary>
    Shared Answer As String()

    Private Shared Function Setup() As OFB
        Dim f As OFB = OfbTests.Setup()
        ' Each string holds given name, surname, sex, birth year and occupation, with "-" meaning
        ' no occupation. Split breaks on spaces, so no field may contain one.
        Dim p() As String = {"Georg Müller M 1800 Bauer", "Eva Weber F 1804 -", "Johann Müller M 1826 Schmied", "Katharina Bauer F 1829 -",
                             "Maria Müller F 1828 -", "Peter Schmidt M 1825 -", "Anna Müller F 1830 Magd", "Georg Müller M 1851 Lehrer",
                             "Elisabeth Klein F 1853 -", "Barbara Müller F 1853 -", "Jakob Schmidt M 1853 Knecht"}
        ' Each row lists the husband and wife ids and then the children's ids, all 1-based. For
        ' example, {3, 4, 8, 10} is Johann oo Katharina with Georg jr and Barbara.
        Dim fam()() As Integer = {New Integer() {1, 2, 3, 5, 7}, New Integer() {3, 4, 8, 10}, New Integer() {6, 5, 11}, New Integer() {8, 9}}
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8"}
        For i As Integer = 0 To p.Length - 1
            Dim w() As String = p(i).Split(" "c), id As Integer = i + 1
            g.AddRange({"0 @I" & id & "@ INDI", "1 NAME " & w(0) & " /" & w(1) & "/", "1 SEX " & w(2), "1 BIRT", "2 DATE 1 MAR " & w(3), "2 PLAC Oberdorf"})
            If w(4) <> "-" Then g.Add("1 OCCU " & w(4))
            ' Only Anna (id 7) gets a death, which the type-9 test finds as 02.12.1890.
            If id = 7 Then g.AddRange({"1 DEAT", "2 DATE 2 DEC 1890"})
            For k As Integer = 0 To fam.Length - 1
                ' The first two ids of a row are the spouses and get FAMS; the rest are children
                ' and get FAMC.
                If fam(k).Take(2).Contains(id) Then g.Add("1 FAMS @F" & k + 1 & "@")
                If fam(k).Skip(2).Contains(id) Then g.Add("1 FAMC @F" & k + 1 & "@")
            Next
        Next
        For k As Integer = 0 To fam.Length - 1
            ' Family k is written as F(k+1) with marriage year 1825 + 25k, so F1 is 1825 and F4 is
            ' 1900.
            g.AddRange({"0 @F" & k + 1 & "@ FAM", "1 HUSB @I" & fam(k)(0) & "@", "1 WIFE @I" & fam(k)(1) & "@", "1 MARR", "2 DATE 1 MAY " & (1825 + 25 * k)})
            For Each c As Integer In fam(k).Skip(2) : g.Add("1 CHIL @I" & c & "@") : Next
        Next
        g.Add("0 TRLR")
        Out = OfbTests.UseGed(g)
        Return f
    End Function

    Private Shared Function Page(name As String) As String
        Return File.ReadAllText(Path.Combine(Out, name))
    End Function

    ' Answers the next proband window as a user does: given name, surname, optional hit number; no argument cancels it.
    Friend Shared Sub Proband(ParamArray a() As String)
        ' The handler stays attached for the rest of the run. BeginInvoke posts AnswerProband so
        ' it runs after the visibility change has been handled, not inside it.
        If Answer Is Nothing Then AddHandler OFB.PsFrm.VisibleChanged, Sub() If OFB.PsFrm.Visible Then OFB.PsFrm.BeginInvoke(New MethodInvoker(AddressOf AnswerProband))
        Answer = a
    End Sub

    Private Shared Sub AnswerProband()
        Dim p As FrmProbSuch = OFB.PsFrm, a() As String = Answer
        ' Clearing before answering means a later showing with no new Proband call finds an empty
        ' answer and cancels.
        Answer = {}
        If a.Length = 0 Then OfbTests.Click(p, "CmdAbbruch_Click") : Return
        p.txtVorName.Text = a(0) : p.txtNachName.Text = a(1) : OfbTests.Click(p, "CmdSuch_Click")
        ' The third argument picks the hit by index; without it the first hit (0) is taken.
        p.lstProband.SelectedIndex = If(a.Length > 2, CInt(a(2)), 0)
        ' Closes the window only if the search and selection have not already hidden it.
        If p.Visible Then OfbTests.Click(p, "CmdSchliessen_Click")
    End Sub

    <Fact>
    Public Sub PersonSelection_OpenedByItsButtonActsOnTheBook()
        Dim f As OFB = Setup()
        Dim pa As FrmPersAusw = OFB.PaFrm
        Dim h As EventHandler = Sub()
                                    ' Index 2 is "Nachname" in the field list that
                                    ' SelectionListTests asserts, so this selects on surname
                                    ' "schmidt".
                                    pa.cmbDf0.SelectedIndex = 2 : pa.txtDf0.Text = "schmidt" : pa.cmdSchliessen.PerformClick()
                                End Sub
        AddHandler pa.Shown, h
        OfbTests.Click(f, "CmdPersAusw_Click")
        RemoveHandler pa.Shown, h
        ' The test expects the button text to turn red once a selection has been set.
        Assert.Equal(System.Drawing.Color.Red, f.cmdPersAusw.ForeColor)
        f.cmbOfbTyp.SelectedIndex = 1
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.StartsWith("Familienbuch mit 1 Einträgen", OFB.TssText())
        Assert.Contains("Peter <span style=""font-weight:bold;"">Schmidt</span>", Page("dorf_2.htm"))
        ' Clears the selection and restores type 1 so the shared form state does not carry into
        ' other tests.
        pa.cmdNeu.PerformClick() : pa.CheckFormel() : f.cmbOfbTyp.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub Types4To8_FromTheChosenProbandWithTheirTitles_CancelWritesNothing()
        Dim f As OFB = Setup()
        ' Index 3 is type 4. Proband() with no arguments cancels the window, so no book is written
        ' and the status shows message 26 without its leading "!".
        f.cmbOfbTyp.SelectedIndex = 3 : Proband()
        Assert.False(f.AusgabeStart())
        Assert.Equal(OFB.lMb(26).TrimStart("!"c), OFB.TssText())
        Assert.False(File.Exists(Path.Combine(Out, "dorf_4.htm")))
        ' Georg jr (second hit) for the ancestors, Georg sr (first) for the descendants.
        Dim t() As String = {"Vorfahren von Georg Müller", "Spitzenahnen von Georg Müller", "Nachkommen von Georg Müller",
                             "Väterliche Stammlinie: Vorfahren von Georg Müller", "Väterliche Stammlinie: Nachkommen von Georg Müller"}
        For k As Integer = 0 To 4
            ' k runs 0 to 4 for types 4 to 8, and k = 2 and k = 4 are types 6 and 8.
            f.cmbOfbTyp.SelectedIndex = k + 3 : Proband("georg", "müller", If(k = 2 OrElse k = 4, "0", "1"))
            Assert.True(f.AusgabeStart(), OFB.TssText())
            Assert.Contains(t(k), Page("dorf_" & k + 4 & ".htm"))
        Next
        ' Katharina is Georg jr's mother, so she appears among his ancestors.
        Assert.Contains("Katharina", Page("dorf_4.htm"))
        ' The father line belongs to types 7-8 only: type 6 keeps the daughters and their children.
        Assert.Contains("Jakob", Page("dorf_6.htm"))
        Assert.DoesNotContain("Jakob", Page("dorf_8.htm"))
        f.cmbOfbTyp.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub Type9_ChildrenWithBirthAndDeathInRowsOfTheirOwn()
        Dim f As OFB = Setup()
        ' Index 8 is type 9.
        f.cmbOfbTyp.SelectedIndex = 8
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim b As String = Page("dorf_9.htm")
        Assert.Contains("<tr><td><a href=""#top"">1</a></td><td class=""gps"">", b)
        Assert.Contains("Anna <span style=""font-weight:bold;"">Müller</span>", b)
        Assert.Contains("02.12.1890", b)
        Assert.Contains("Jakob <span style=""font-weight:bold;"">Schmidt</span>", b)
        f.cmbOfbTyp.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub Type2_SingleChildrenInTheListsMarriedDaughterLinked()
        Dim f As OFB = Setup()
        ' Index 1 is type 2. Occupation and person lists are turned on for the vo2_ files checked
        ' below.
        f.cmbOfbTyp.SelectedIndex = 1 : f.chkDokBeruf.Checked = True : f.chkDokPerson.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.Contains("Müller, Anna", Page("vo2_per.htm"))
        Assert.Contains("Knecht", Page("vo2_occ.htm"))
        ' The pattern allows any text on the same line between Maria's name and the link.
        Assert.Matches("Maria <span style=""font-weight:bold;"">Müller</span>[^\n]*?<a href=""dorf_2.htm#i4"">", Page("dorf_2.htm"))
        f.cmbOfbTyp.SelectedIndex = 0
    End Sub
End Class
