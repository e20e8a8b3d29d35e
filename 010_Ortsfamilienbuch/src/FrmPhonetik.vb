' User defined phonetic surname groups (PhFrm): the rules of sort order 3 of cmbPhonNN, kept in
' a .opd file. Each list holds one rule per line; pairs are written "old>new", name groups
' "name;name;...".
Public Class FrmPhonetik
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkNameUnch, chkNameXfer, chkNameXferAdd, chkNameAll, chkNameAllSkip, chkTextUnchEnd, chkTextUnchAny As CheckBox
    Friend WithEvents chkTextPhrAny, chkTextPhrEnd, chkTextPhrMid, chkDelMultChar, chkDelNonAlpha, chkKeepBlank As CheckBox
    Friend WithEvents cmdPhGroupEinAus, cmdPhonIn2Lb, cmdPhonLade, cmdPhonLb2In, cmdPhonLoeEin, cmdPhonLoeGrp, cmdPhonSpeicher, cmdSchliessen As Button
    Friend WithEvents cmdSrtDwn, cmdSrtFst, cmdSrtLst, cmdSrtUp As Button
    Friend WithEvents grpPhonDat As GroupBox
    Friend WithEvents cmbPhonLst As ComboBox
    Friend WithEvents lstPhon As ListBox
    Friend WithEvents txtPhonIn As TextBox
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each key's position is also the index of its list in aLst and of its entry in cmbPhonLst, so
    ''' all three must keep the same order.
    ''' </summary>
    Private ReadOnly sKey() As String = {"NameUnch", "TextUnchEnd", "TextUnchAny", "PhrDel", "PhrAny", "PhrEnd", "PhrMid", "NameXfer", "NameAll"}
    ''' <summary>
    ''' Nine rule lists, one per key in sKey, each holding the raw text of its rules as the user
    ''' typed them.
    ''' </summary>
    Private aLst(8) As List(Of String)
    ''' <summary>
    ''' Index of the list shown in lstPhon; every edit handler works on aLst(iLst).
    ''' </summary>
    Private iLst As Integer = 0
    ''' <summary>
    ''' The 13 option boxes in the order of the characters in the .opd "Options=" line.
    ''' </summary>
    Private chk() As CheckBox

    Public Sub New()
        components = New System.ComponentModel.Container()
        ToolTip1 = New ToolTip(components)
        Dim n() As String = {"chkNameUnch", "chkNameXfer", "chkNameXferAdd", "chkNameAll", "chkNameAllSkip", "chkTextUnchEnd", "chkTextUnchAny", "chkTextPhrAny", "chkTextPhrEnd", "chkTextPhrMid", "chkDelMultChar", "chkDelNonAlpha", "chkKeepBlank"}
        chk = New CheckBox(12) {}
        ' Boxes are stacked 22 pixels apart, and each caption is the control name without its
        ' "chk" prefix.
        For i As Integer = 0 To 12
            chk(i) = New CheckBox With {.Name = n(i), .Text = n(i).Substring(3), .Location = New Point(10, 10 + 22 * i), .AutoSize = True}
            Controls.Add(chk(i))
        Next
        chkNameUnch = chk(0) : chkNameXfer = chk(1) : chkNameXferAdd = chk(2) : chkNameAll = chk(3) : chkNameAllSkip = chk(4)
        chkTextUnchEnd = chk(5) : chkTextUnchAny = chk(6) : chkTextPhrAny = chk(7) : chkTextPhrEnd = chk(8) : chkTextPhrMid = chk(9)
        chkDelMultChar = chk(10) : chkDelNonAlpha = chk(11) : chkKeepBlank = chk(12)
        grpPhonDat = New GroupBox With {.Name = "grpPhonDat", .Location = New Point(200, 5), .Size = New Size(330, 300)}
        cmbPhonLst = New ComboBox With {.Name = "cmbPhonLst", .Location = New Point(8, 18), .Width = 280, .DropDownStyle = ComboBoxStyle.DropDownList}
        cmbPhonLst.Items.AddRange(sKey)
        txtPhonIn = New TextBox With {.Name = "txtPhonIn", .Location = New Point(8, 46), .Width = 245}
        cmdPhonIn2Lb = New Button With {.Name = "cmdPhonIn2Lb", .Text = "+", .Location = New Point(258, 44), .Width = 30}
        lstPhon = New ListBox With {.Name = "lstPhon", .Location = New Point(8, 74), .Size = New Size(245, 215)}
        cmdPhonLb2In = New Button With {.Name = "cmdPhonLb2In", .Text = "^", .Location = New Point(258, 74), .Width = 30}
        cmdSrtFst = New Button With {.Name = "cmdSrtFst", .Text = "|<", .Location = New Point(258, 104), .Width = 30}
        cmdSrtUp = New Button With {.Name = "cmdSrtUp", .Text = "<", .Location = New Point(258, 134), .Width = 30}
        cmdSrtDwn = New Button With {.Name = "cmdSrtDwn", .Text = ">", .Location = New Point(258, 164), .Width = 30}
        cmdSrtLst = New Button With {.Name = "cmdSrtLst", .Text = ">|", .Location = New Point(258, 194), .Width = 30}
        cmdPhonLoeEin = New Button With {.Name = "cmdPhonLoeEin", .Text = "-", .Location = New Point(258, 224), .Width = 30}
        cmdPhonLoeGrp = New Button With {.Name = "cmdPhonLoeGrp", .Text = "X", .Location = New Point(258, 254), .Width = 30}
        grpPhonDat.Controls.AddRange(New Control() {cmbPhonLst, txtPhonIn, cmdPhonIn2Lb, lstPhon, cmdPhonLb2In, cmdSrtFst, cmdSrtUp, cmdSrtDwn, cmdSrtLst, cmdPhonLoeEin, cmdPhonLoeGrp})
        cmdPhGroupEinAus = New Button With {.Name = "cmdPhGroupEinAus", .Text = "<>", .Location = New Point(10, 305), .Width = 40}
        cmdPhonLade = New Button With {.Name = "cmdPhonLade", .Text = "Laden", .Location = New Point(200, 310), .Width = 80}
        cmdPhonSpeicher = New Button With {.Name = "cmdPhonSpeicher", .Text = "Speichern", .Location = New Point(285, 310), .Width = 80}
        cmdSchliessen = New Button With {.Name = "cmdSchliessen", .Text = "OK", .Location = New Point(450, 310), .Width = 80}
        Controls.AddRange(New Control() {grpPhonDat, cmdPhGroupEinAus, cmdPhonLade, cmdPhonSpeicher, cmdSchliessen})
        Name = "FrmPhonetik"
        ClientSize = New Size(540, 345)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ' The lists must exist before SelectedIndex is set, because that raises
        ' SelectedIndexChanged, whose ShowList reads aLst(iLst).
        For i As Integer = 0 To 8 : aLst(i) = New List(Of String) : Next
        cmbPhonLst.SelectedIndex = 0
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ' Reads a .opd file: "Options=" 13 flags, then one "Key=rule|rule|..." line per list.
    Public Sub LoadOpd(ByVal sFile As String)
        ' Clearing first means an empty or missing file name leaves every list empty but keeps the
        ' option boxes as they were.
        For i As Integer = 0 To 8 : aLst(i).Clear() : Next
        If sFile.Length > 0 AndAlso IO.File.Exists(sFile) Then
            For Each line As String In IO.File.ReadAllLines(sFile, System.Text.Encoding.UTF8)
                Dim p As Integer = line.IndexOf("=")
                ' Lines starting with "//" are skipped, including the header that SaveOpd writes.
                ' So are lines with no "=" or an empty key.
                If line.StartsWith("//") OrElse p < 1 Then Continue For
                Dim k As String = line.Substring(0, p), v As String = line.Substring(p + 1)
                If k = "Options" Then
                    ' A short value leaves the remaining boxes unchecked; for example "101" checks
                    ' boxes 0 and 2 and clears boxes 1 to 12.
                    For i As Integer = 0 To 12 : chk(i).Checked = i < v.Length AndAlso v(i) = "1"c : Next
                Else
                    Dim j As Integer = Array.IndexOf(sKey, k)
                    ' Unknown keys are ignored, a repeated key appends to its list, and "a||b"
                    ' yields two rules because empty entries are dropped.
                    If j >= 0 Then aLst(j).AddRange(v.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries))
                End If
            Next
        End If
        ShowList()
        Trans2Arrays()
    End Sub

    Public Sub SaveOpd(ByVal sFile As String)
        ' The file is overwritten. Its layout matches what LoadOpd reads: a "//" header, the
        ' Options line, then one line per key in sKey order.
        Dim sw As New IO.StreamWriter(sFile, False, System.Text.Encoding.UTF8)
        sw.WriteLine("// OFB, Version " & OFB.PgmVers)
        Dim s As String = ""
        For i As Integer = 0 To 12 : s &= If(chk(i).Checked, "1", "0") : Next
        sw.WriteLine("Options=" & s)
        For i As Integer = 0 To 8 : sw.WriteLine(sKey(i) & "=" & String.Join("|", aLst(i))) : Next
        sw.Close()
    End Sub

    ' Builds the rule lists that AusVl.Conv2UserPhon applies.
    Public Sub Trans2Arrays()
        ' The NameUnch list is sorted in OFB, while aLst(0) keeps the user's order.
        OFB.aPhonLN.Clear() : OFB.aPhonLN.AddRange(aLst(0)) : OFB.aPhonLN.Sort()
        OFB.aPhonLE.Clear() : OFB.aPhonLE.AddRange(aLst(1))
        OFB.aPhonLA.Clear() : OFB.aPhonLA.AddRange(aLst(2))
        Dim ao() As ArrayList = {OFB.aPhonCDo, OFB.aPhonCAo, OFB.aPhonCEo, OFB.aPhonCMo, OFB.aPhonNXa}
        Dim ae() As ArrayList = {OFB.aPhonCDe, OFB.aPhonCAe, OFB.aPhonCEe, OFB.aPhonCMe, OFB.aPhonNXb}
        ' Lists 3 to 7 are pair rules. Each rule splits at its first ">" into parallel old and new
        ' lists; for example "ph>f" adds "ph" and "f", and "a>b>c" adds "a" and "b>c".
        For j As Integer = 0 To 4
            ao(j).Clear() : ae(j).Clear()
            For Each r As String In aLst(3 + j)
                Dim p As Integer = r.IndexOf(">")
                ' A rule without ">" or starting with ">" gives p < 1 and is skipped, so the two
                ' lists stay the same length.
                If p > 0 Then ao(j).Add(r.Substring(0, p)) : ae(j).Add(r.Substring(p + 1))
            Next
        Next
        ' The NameXfer rules are also kept whole, with the ">" still in them.
        OFB.sPhonNX = aLst(7).ToArray
        OFB.aPhonNAlist.Clear() : OFB.aPhonNAref.Clear()
        ' One row with a column per group. With no groups the upper bound is -1, which gives an
        ' empty array.
        OFB.sPhonNA = New String(0, aLst(8).Count - 1) {}
        For g As Integer = 0 To aLst(8).Count - 1
            ' Leading and trailing semicolons are removed; for example ";Maier;Meyer;" becomes
            ' "Maier;Meyer".
            OFB.sPhonNA(0, g) = aLst(8)(g).Trim(";"c)
            For Each n As String In OFB.sPhonNA(0, g).Split(";"c)
                ' Each name goes into aPhonNAlist with its group index at the same position in
                ' aPhonNAref. Empty names from ";;" are skipped.
                If n.Length > 0 Then OFB.aPhonNAlist.Add(n) : OFB.aPhonNAref.Add(g)
            Next
        Next
    End Sub

    Private Sub ShowList()
        lstPhon.Items.Clear()
        lstPhon.Items.AddRange(aLst(iLst).ToArray)
    End Sub

    Private Sub CmbPhonLst_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPhonLst.SelectedIndexChanged
        ' Math.Max keeps iLst at 0 if no item is selected.
        iLst = Math.Max(0, cmbPhonLst.SelectedIndex) : ShowList()
    End Sub

    Private Sub CmdPhonIn2Lb_Click(sender As Object, e As EventArgs) Handles cmdPhonIn2Lb.Click
        Dim s As String = txtPhonIn.Text.Trim
        If s.Length = 0 Then Exit Sub
        ' Tag holds the text that CmdPhonLb2In copied into the box. If the selected item still has
        ' that text, the edit replaces it in place; otherwise the input is appended.
        If lstPhon.SelectedIndex >= 0 AndAlso aLst(iLst)(lstPhon.SelectedIndex) = CStr(lstPhon.Tag) Then
            aLst(iLst)(lstPhon.SelectedIndex) = s
        Else
            aLst(iLst).Add(s)
        End If
        ' Tag is cleared so the next "+" appends unless "^" is pressed again.
        lstPhon.Tag = Nothing : txtPhonIn.Text = "" : ShowList()
    End Sub

    Private Sub CmdPhonLb2In_Click(sender As Object, e As EventArgs) Handles cmdPhonLb2In.Click
        If lstPhon.SelectedIndex < 0 Then Exit Sub
        ' The text is remembered so CmdPhonIn2Lb can tell an edit of this entry from a new one.
        txtPhonIn.Text = CStr(lstPhon.SelectedItem) : lstPhon.Tag = txtPhonIn.Text
    End Sub

    Private Sub CmdPhonLoeEin_Click(sender As Object, e As EventArgs) Handles cmdPhonLoeEin.Click
        If lstPhon.SelectedIndex < 0 Then Exit Sub
        aLst(iLst).RemoveAt(lstPhon.SelectedIndex) : ShowList()
    End Sub

    Private Sub CmdPhonLoeGrp_Click(sender As Object, e As EventArgs) Handles cmdPhonLoeGrp.Click
        ' The whole current list is removed at once, without asking first.
        aLst(iLst).Clear() : ShowList()
    End Sub

    Private Sub MoveEntry(sender As Object, e As EventArgs) Handles cmdSrtFst.Click, cmdSrtUp.Click, cmdSrtDwn.Click, cmdSrtLst.Click
        Dim i As Integer = lstPhon.SelectedIndex, l As List(Of String) = aLst(iLst)
        If i < 0 Then Exit Sub
        Dim s As String = l(i), j As Integer
        ' The target index is computed before the entry is removed. For a, b, c with a selected,
        ' ">" gives j = 1 and the result b, a, c; ">|" gives j = Count - 1, which is still a valid
        ' insert position after removal.
        If sender Is cmdSrtFst Then j = 0 Else If sender Is cmdSrtLst Then j = l.Count - 1 Else If sender Is cmdSrtUp Then j = Math.Max(0, i - 1) Else j = Math.Min(l.Count - 1, i + 1)
        ' The moved entry is selected again so repeated clicks keep moving it.
        l.RemoveAt(i) : l.Insert(j, s) : ShowList() : lstPhon.SelectedIndex = j
    End Sub

    Private Sub CmdPhGroupEinAus_Click(sender As Object, e As EventArgs) Handles cmdPhGroupEinAus.Click
        grpPhonDat.Visible = Not grpPhonDat.Visible
    End Sub

    Private Sub CmdPhonLade_Click(sender As Object, e As EventArgs) Handles cmdPhonLade.Click
        Dim d As New OpenFileDialog With {.Filter = "OFB Phonetik (*.opd)|*.opd", .InitialDirectory = OFB.sDefDir}
        ' OFB.sOpdFile is set before loading, so a later save suggests the same name.
        If d.ShowDialog = DialogResult.OK Then OFB.sOpdFile = d.FileName : LoadOpd(d.FileName)
    End Sub

    Private Sub CmdPhonSpeicher_Click(sender As Object, e As EventArgs) Handles cmdPhonSpeicher.Click
        Dim d As New SaveFileDialog With {.Filter = "OFB Phonetik (*.opd)|*.opd", .InitialDirectory = OFB.sDefDir, .FileName = IO.Path.GetFileName(OFB.sOpdFile)}
        If d.ShowDialog = DialogResult.OK Then OFB.sOpdFile = d.FileName : SaveOpd(d.FileName)
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        ' Edits are pushed into OFB through Trans2Arrays, which runs here and in LoadOpd.
        Trans2Arrays() : Close()
    End Sub
End Class
