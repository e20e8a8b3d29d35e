' Decides which launcher buttons the form shows and starts the programs behind them. CheckButtons
' runs first: it resolves the fixed tool executables under sAppDir into their path variables, then
' calls SetSpecButton. SetSpecButton fills the shared sSpecBut/iSpecBut tables from
' _start-prog.txt and the built-in sSpecButton list, styles each used slot through the second
' SetButton overload, and sets iButMax, which fixes the form's minimum height. The click handlers
' read those path variables and table rows, so they depend on CheckButtons having run. PutIniFile
' separately saves the update settings as one semicolon-separated line.
Option Explicit On
Imports System
Imports System.IO
Imports System.Diagnostics
Imports System.Text
Partial Public Class OfbStart
  Inherits Form

  ''' <summary>
  ''' Replaces the content of sIniFile with the single line "sLastUpdate;sCheckUpdate;iAddUpdate".
  ''' Any exception while opening or writing is shown in an error box and not passed on, so callers
  ''' carry on regardless.
  ''' </summary>
  Public Sub PutIniFile()
    Try
      ' False makes the writer replace the file's content instead of appending to it.
      Dim oWriter As New StreamWriter(sIniFile, False, Encoding.Default)
      oWriter.WriteLine(sLastUpdate & ";" & sCheckUpdate & ";" & iAddUpdate)
      oWriter.Close()
    Catch ex As Exception
      ' The error text fills the method name and the failed step into the lMb(6) template through
      ' InsDat, then adds the exception message.
      MessageBox.Show(InsDat(lMb(6), "PutIniFile", "New Streamwriter", "", "") & ex.Message & lMb(7), lMb(5),
                      MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub

  ''' <summary>
  ''' Must run before any button is clicked, because it fills the *PgmDir variables and the
  ''' special-button table that the click handlers read. Calling it again rebuilds the
  ''' special-button table from the start-program file.
  ''' </summary>
  Private Sub CheckButtons()
    ' Each fixed tool is looked up under sAppDir. When it is found, its full path replaces the
    ' variable; otherwise the variable keeps the value it already held, and that value decides
    ' whether the button is visible.
    SetButton(cmdOfbMain, sOfbPgmDir, "\OFB.exe")
    SetButton(cmdColFnt, sColPgmDir, "\OFB-ColorFont.exe")
    SetButton(cmdGedPro, sProPgmDir, "\OFB-GedcomProfil.exe")
    SetButton(cmdGedCon, sConPgmDir, "\GedcomConv.exe")
    SetButton(cmdGedRed, sRedPgmDir, "\GedcomRedu.exe")
    SetButton(cmdGedSrt, sSrtPgmDir, "\GedcomSort.exe")
    SetButton(cmdGedAna, sAnaPgmDir, "\GedcomAnaly.exe")
    SetButton(cmdGedVal, sValPgmDir, "\GedcomValid.exe")
    SetButton(cmdGedRen, sRenPgmDir, "\GedcomRenum.exe")
    SetButton(cmdGedList, sLstPgmDir, "\GedcomList.exe")
    SetButton(cmdGedDup, sDupPgmDir, "\GedcomDupli.exe")
    SetButton(cmdGedDef, sDefPgmDir, "\BRITETIX-GedcomProfil.exe")

    ' aSpecPgmDir is refilled by SetSpecButton. Without clearing it, paths left from an earlier
    ' call would still block built-in entries as duplicates.
    aSpecPgmDir.Clear()
    aSpecButName.Clear()
    aSpecButCol.Clear()
    ' SetSpecButton reads this path, so it has to be set before the call.
    sStartProgFile = sOfbIniDir & "\_start-prog.txt"
    ' Sets iButMax, which the height choice below depends on.
    SetSpecButton()

    ' The minimum height grows by 23 pixels for each further row of six buttons, e.g. iButMax = 20
    ' gives 549; more than 54 gives 687.
    If iButMax > 54 Then
      Me.MinimumSize = New Size(540, 687)
    ElseIf iButMax > 48 Then
      Me.MinimumSize = New Size(540, 664)
    ElseIf iButMax > 42 Then
      Me.MinimumSize = New Size(540, 641)
    ElseIf iButMax > 36 Then
      Me.MinimumSize = New Size(540, 618)
    ElseIf iButMax > 30 Then
      Me.MinimumSize = New Size(540, 595)
    ElseIf iButMax > 24 Then
      Me.MinimumSize = New Size(540, 572)
    ElseIf iButMax > 18 Then
      Me.MinimumSize = New Size(540, 549)
    ElseIf iButMax > 12 Then
      Me.MinimumSize = New Size(540, 526)
    ElseIf iButMax > 6 Then
      Me.MinimumSize = New Size(540, 503)
    Else
      Me.MinimumSize = New Size(540, 480)
    End If
  End Sub

  ''' <summary>
  ''' Builds the special-button table. Slot m (0-based) holds caption, program path, fore colour,
  ''' font style, back colour and quoted arguments in columns 0 to 5; iSpecBut(m) is m+1 when the
  ''' slot is used and 0 when it is free. Entries from the start-program file take the slot given by
  ''' their number, then built-in entries fill free slots. iButMax ends as the highest used 1-based
  ''' position.
  ''' </summary>
  Private Sub SetSpecButton()

    Dim sPgm() As String
    Dim sDatei() As String
    Dim sData() As String
    Dim sPath As String
    Dim m As Integer
    Dim idx As Integer = 0
    Dim bActivBut As Boolean = True

    ' Every cell is set to "" after the ReDim. This lets StartProc test column 5 with .Length even
    ' for entries that never set arguments.
    ReDim sSpecBut(iMaxSpecPgm, iSpecButCol)
    ReDim iSpecBut(iMaxSpecPgm)
    ' iButMax starts again from zero and stays 0 when no entry is found, which gives the smallest
    ' form height.
    iButMax = 0
    For i = 0 To iMaxSpecPgm
      For j = 0 To iSpecButCol
        sSpecBut(i, j) = ""
      Next j
      iSpecBut(i) = 0
    Next i

    If File.Exists(sStartProgFile) Then
      sData = GetMultiLineIniFile(sStartProgFile, "")
      ' A missing file and a file with only one line are both ignored. In every pass, lines
      ' starting with "//" count as comments.
      If sData.Length > 1 Then
        ' The first pass stores the largest field count of any non-comment line in idx.
        For j = 0 To sData.Length - 1
          If Not sData(j).StartsWith("//") Then
            sDatei = sData(j).Split(CChar(";"))
            idx = Math.Max(idx, sDatei.Length)
          End If
        Next

        ' A largest count of three means the lines carry no leading position number. Each
        ' non-comment line is numbered 1, 2, 3… in file order, with idx reused as the counter, so
        ' "Editor;x.exe;r" becomes "1;Editor;x.exe;r". Only the lines in memory are changed, and a
        ' notice naming the file is shown.
        If idx = 3 Then
          idx = 1
          For j = 0 To sData.Length - 1
            If Not sData(j).StartsWith("//") Then
              sData(j) = idx.ToString & ";" & sData(j)
              idx += 1
            End If
          Next
          MessageBox.Show(InsDat(lMs(37), sStartProgFile, "", "", ""), lMs(36), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        For j = 0 To sData.Length - 1
          If Not sData(j).StartsWith("//") Then
            ' A line starting with "X" creates no button. It switches off the built-in entries
            ' added in the second loop, wherever it appears in the file.
            If sData(j).StartsWith("X") Then
              bActivBut = False
            Else
              ' Appending ";;" lets lines that leave out the trailing font and back-colour fields
              ' pass the length check. For example, "2;Editor;C:\x.exe;r" splits into 6 fields,
              ' and the last two are empty.
              sDatei = (sData(j) & ";;").Split(CChar(";"))
              ' sSpecBut is indexed up to column 5, so iSpecButCol is at least 5, and passing this
              ' check guarantees that sDatei(5) exists. Shorter lines are skipped silently.
              If sDatei.Length > iSpecButCol Then
                Try
                  ' A position that is not a number becomes 0, so the range check below drops the
                  ' line.
                  idx = CInt(sDatei(0))
                Catch ex As Exception
                  idx = 0
                End Try
                ' Positions are 1-based and may reach iMaxSpecPgm+1, which is the slot count.
                If idx > 0 AndAlso idx <= iMaxSpecPgm + 1 Then
                  ' Field 2 has the form "program[,arguments]". Quotes around the program are
                  ' stripped, and only the text up to a second comma is kept as arguments.
                  sPgm = sDatei(2).Split(CChar(","))
                  sPgm(0) = sPgm(0).Trim(CChar(""""))
                  ' A bare file name is taken as relative to sAppDir.
                  If Path.GetDirectoryName(sPgm(0)).Length = 0 Then sPgm(0) = sAppDir & "\" & sPgm(0)
                  ' Entries whose program file does not exist are skipped. Addresses starting with
                  ' "http" are kept without any check.
                  If File.Exists(sPgm(0)) OrElse (sPgm(0).StartsWith("http")) Then
                    iButMax = Math.Max(iButMax, idx)
                    ' If a later line uses the same position, it overwrites the earlier entry in
                    ' slot m, while both paths stay in aSpecPgmDir.
                    m = idx - 1
                    iSpecBut(m) = idx
                    sSpecBut(m, 0) = sDatei(1)
                    sSpecBut(m, 1) = sPgm(0)
                    sSpecBut(m, 2) = sDatei(3)
                    sSpecBut(m, 3) = sDatei(4)
                    sSpecBut(m, 4) = sDatei(5)
                    ' The arguments are wrapped in one pair of quotes, so a value with spaces
                    ' reaches the program as a single argument. Without a comma, column 5 stays
                    ' "".
                    If sPgm.Length > 1 Then sSpecBut(m, 5) = """" & sPgm(1).Trim(CChar("""")) & """"
                    ' Recording the path here keeps the built-in pass below from adding the same
                    ' program a second time.
                    aSpecPgmDir.Add(sPgm(0))
                  End If
                End If
              End If
            End If
          End If
        Next
      End If
    End If

    ' A built-in entry from sSpecButton, whose path is relative to sAppDir, is added only when
    ' three conditions hold: its file exists, the start-program file did not list the same path,
    ' and no "X" line was seen. It takes the first free slot. For example, with slots 0 and 2
    ' taken from the file, the first built-in entry lands in slot 1 as button 2. When no slot is
    ' free, the entry is dropped. Built-in entries get no arguments.
    For i = 0 To iMaxSpecPgm
      sPath = sAppDir & sSpecButton(i, 1)
      If File.Exists(sPath) Then
        If aSpecPgmDir.IndexOf(sPath) < 0 Then
          If bActivBut Then
            For j = 0 To iMaxSpecPgm
              ' A slot is free when its iSpecBut value is 0; filling it stores the 1-based
              ' position j+1.
              If iSpecBut(j) = 0 Then
                iSpecBut(j) = j + 1
                sSpecBut(j, 0) = sSpecButton(i, 0)
                sSpecBut(j, 1) = sPath
                sSpecBut(j, 2) = sSpecButton(i, 2)
                sSpecBut(j, 3) = sSpecButton(i, 3)
                sSpecBut(j, 4) = sSpecButton(i, 4)
                iButMax = Math.Max(iButMax, j + 1)
                Exit For
              End If
            Next
          End If
        End If
      End If
    Next i

    ' Walks the slots up to the highest used one. A free slot holds 0, which matches no case, so
    ' its button is left as it was. Only 56 special buttons exist, so any position above 56 also
    ' matches nothing.
    For i = 0 To Math.Min(iMaxSpecPgm, iButMax - 1)
      Select Case iSpecBut(i)
        Case 1
          SetButton(cmdSpec1, 1)
        Case 2
          SetButton(cmdSpec2, 2)
        Case 3
          SetButton(cmdSpec3, 3)
        Case 4
          SetButton(cmdSpec4, 4)
        Case 5
          SetButton(cmdSpec5, 5)
        Case 6
          SetButton(cmdSpec6, 6)
        Case 7
          SetButton(cmdSpec7, 7)
        Case 8
          SetButton(cmdSpec8, 8)
        Case 9
          SetButton(cmdSpec9, 9)
        Case 10
          SetButton(cmdSpec10, 10)
        Case 11
          SetButton(cmdSpec11, 11)

        Case 12
          SetButton(cmdSpec12, 12)
        Case 13
          SetButton(cmdSpec13, 13)
        Case 14
          SetButton(cmdSpec14, 14)
        Case 15
          SetButton(cmdSpec15, 15)
        Case 16
          SetButton(cmdSpec16, 16)
        Case 17
          SetButton(cmdSpec17, 17)
        Case 18
          SetButton(cmdSpec18, 18)
        Case 19
          SetButton(cmdSpec19, 19)
        Case 20
          SetButton(cmdSpec20, 20)
        Case 21
          SetButton(cmdSpec21, 21)
        Case 22
          SetButton(cmdSpec22, 22)
        Case 23
          SetButton(cmdSpec23, 23)
        Case 24
          SetButton(cmdSpec24, 24)
        Case 25
          SetButton(cmdSpec25, 25)
        Case 26
          SetButton(cmdSpec26, 26)
        Case 27
          SetButton(cmdSpec27, 27)
        Case 28
          SetButton(cmdSpec28, 28)
        Case 29
          SetButton(cmdSpec29, 29)
        Case 30
          SetButton(cmdSpec30, 30)
        Case 31
          SetButton(cmdSpec31, 31)
        Case 32
          SetButton(cmdSpec32, 32)
        Case 33
          SetButton(cmdSpec33, 33)
        Case 34
          SetButton(cmdSpec34, 34)
        Case 35
          SetButton(cmdSpec35, 35)

        Case 36
          SetButton(cmdSpec36, 36)
        Case 37
          SetButton(cmdSpec37, 37)
        Case 38
          SetButton(cmdSpec38, 38)
        Case 39
          SetButton(cmdSpec39, 39)
        Case 40
          SetButton(cmdSpec40, 40)
        Case 41
          SetButton(cmdSpec41, 41)
        Case 42
          SetButton(cmdSpec42, 42)
        Case 43
          SetButton(cmdSpec43, 43)
        Case 44
          SetButton(cmdSpec44, 44)
        Case 45
          SetButton(cmdSpec45, 45)
        Case 46
          SetButton(cmdSpec46, 46)
        Case 47
          SetButton(cmdSpec47, 47)
        Case 48
          SetButton(cmdSpec48, 48)
        Case 49
          SetButton(cmdSpec49, 49)
        Case 50
          SetButton(cmdSpec50, 50)
        Case 51
          SetButton(cmdSpec51, 51)
        Case 52
          SetButton(cmdSpec52, 52)
        Case 53
          SetButton(cmdSpec53, 53)
        Case 54
          SetButton(cmdSpec54, 54)
        Case 55
          SetButton(cmdSpec55, 55)
        Case 56
          SetButton(cmdSpec56, 56)

      End Select
    Next
  End Sub

  ''' <summary>
  ''' ByRef writes the found executable path back into the caller's *PgmDir variable, which the
  ''' matching click handler later starts. An existing file under sAppDir wins over any value the
  ''' variable already held. If the file is not found and the variable is empty, the button stays
  ''' hidden.
  ''' </summary>
  Private Sub SetButton(ByRef cmdBut As Button, ByRef sDir As String, ByVal sExe As String)
    Dim sTmp As String

    sTmp = sAppDir & sExe
    If File.Exists(sTmp) Then sDir = sTmp
    If sDir.Length > 0 Then
      cmdBut.Visible = True
    Else
      cmdBut.Visible = False
    End If
  End Sub

  ''' <summary>
  ''' Styles one special button from row idx-1 of sSpecBut; idx is 1-based, like the button number.
  ''' The colour and style codes are single letters. An unknown or empty colour code gives
  ''' MediumBlue text and the system control background.
  ''' </summary>
  Private Sub SetButton(ByRef cmdBut As Button, ByVal idx As Integer)
    idx -= 1
    cmdBut.Visible = True
    cmdBut.Text = sSpecBut(idx, 0)
    Select Case sSpecBut(idx, 2)
      Case "b"
        cmdBut.ForeColor = Color.Brown
      Case "g"
        cmdBut.ForeColor = Color.Green
      Case "r"
        cmdBut.ForeColor = Color.Red
      Case "o"
        cmdBut.ForeColor = Color.Olive
      Case "m"
        cmdBut.ForeColor = Color.Magenta
      Case "k"
        cmdBut.ForeColor = Color.Black
      Case Else
        cmdBut.ForeColor = Color.MediumBlue
    End Select

    Select Case sSpecBut(idx, 3)
      Case "B"
        cmdBut.Font = New Font(cmdBut.Font, FontStyle.Bold)
      Case "I"
        cmdBut.Font = New Font(cmdBut.Font, FontStyle.Italic)
      Case "X"
        cmdBut.Font = New Font(cmdBut.Font, FontStyle.Bold Or FontStyle.Italic)
    End Select

    Select Case sSpecBut(idx, 4)
      Case "b"
        cmdBut.BackColor = Color.SkyBlue
      Case "c"
        cmdBut.BackColor = Color.Cyan
      Case "g"
        cmdBut.BackColor = Color.Gold
      Case "l"
        cmdBut.BackColor = Color.Lime
      Case "o"
        cmdBut.BackColor = Color.Orange
      Case "p"
        cmdBut.BackColor = Color.Pink
      Case "s"
        cmdBut.BackColor = Color.Silver
      Case "y"
        cmdBut.BackColor = Color.Yellow
      Case Else
        cmdBut.BackColor = SystemColors.Control
    End Select
  End Sub

#Region " Klick-Ereignis"

  ''' <summary>
  ''' The fixed-tool handlers start whatever path CheckButtons left in the matching variable.
  ''' Exceptions from Process.Start are not caught in these handlers.
  ''' </summary>
  Private Sub cmdOfbMain_Click(sender As Object, e As EventArgs) Handles cmdOfbMain.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sOfbPgmDir
    oProc.Start()
  End Sub

  Private Sub cmdGedPro_Click(sender As Object, e As EventArgs) Handles cmdGedPro.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sProPgmDir
    oProc.Start()
  End Sub

  Private Sub cmdColFnt_Click(sender As Object, e As EventArgs) Handles cmdColFnt.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sColPgmDir
    oProc.Start()
  End Sub

  Private Sub cmdGedCon_Click(sender As Object, e As EventArgs) Handles cmdGedCon.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sConPgmDir
    oProc.Start()
  End Sub

  Private Sub cmdGedRed_Click(sender As Object, e As EventArgs) Handles cmdGedRed.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sRedPgmDir
    oProc.Start()
  End Sub

  Private Sub cmdGedSrt_Click(sender As Object, e As EventArgs) Handles cmdGedSrt.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sSrtPgmDir
    oProc.Start()
  End Sub

  Private Sub cmdGedAna_Click(sender As Object, e As EventArgs) Handles cmdGedAna.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sAnaPgmDir
    oProc.Start()
  End Sub

  Private Sub cmdValid_Click(sender As Object, e As EventArgs) Handles cmdGedVal.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sValPgmDir
    oProc.Start()
  End Sub

  Private Sub cmdGedRen_Click(sender As Object, e As EventArgs) Handles cmdGedRen.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sRenPgmDir
    oProc.Start()
  End Sub

  Private Sub cmdGedList_Click(sender As Object, e As EventArgs) Handles cmdGedList.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sLstPgmDir
    oProc.Start()
  End Sub

  Private Sub cmdGedDup_Click(sender As Object, e As EventArgs) Handles cmdGedDup.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sDupPgmDir
    oProc.Start()
  End Sub

  Private Sub cmdGedDef_Click(sender As Object, e As EventArgs) Handles cmdGedDef.Click
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sDefPgmDir
    oProc.Start()
  End Sub

  ''' <summary>
  ''' Each special button N passes its 0-based slot N-1 to StartProc. This is the same row that
  ''' SetButton used to style the button.
  ''' </summary>
  Private Sub cmdSpec1_Click(sender As Object, e As EventArgs) Handles cmdSpec1.Click
    StartProc(0)
  End Sub

  Private Sub cmdSpec2_Click(sender As Object, e As EventArgs) Handles cmdSpec2.Click
    StartProc(1)
  End Sub

  Private Sub cmdSpec3_Click(sender As Object, e As EventArgs) Handles cmdSpec3.Click
    StartProc(2)
  End Sub

  Private Sub cmdSpec4_Click(sender As Object, e As EventArgs) Handles cmdSpec4.Click
    StartProc(3)
  End Sub

  Private Sub cmdSpec5_Click(sender As Object, e As EventArgs) Handles cmdSpec5.Click
    StartProc(4)
  End Sub

  Private Sub cmdSpec6_Click(sender As Object, e As EventArgs) Handles cmdSpec6.Click
    StartProc(5)
  End Sub

  Private Sub cmdSpec7_Click(sender As Object, e As EventArgs) Handles cmdSpec7.Click
    StartProc(6)
  End Sub

  Private Sub cmdSpec8_Click(sender As Object, e As EventArgs) Handles cmdSpec8.Click
    StartProc(7)
  End Sub

  Private Sub cmdSpec9_Click(sender As Object, e As EventArgs) Handles cmdSpec9.Click
    StartProc(8)
  End Sub

  Private Sub cmdSpec10_Click(sender As Object, e As EventArgs) Handles cmdSpec10.Click
    StartProc(9)
  End Sub

  Private Sub cmdSpec11_Click(sender As Object, e As EventArgs) Handles cmdSpec11.Click
    StartProc(10)
  End Sub

  Private Sub cmdSpec12_Click(sender As Object, e As EventArgs) Handles cmdSpec12.Click
    StartProc(11)
  End Sub

  Private Sub cmdSpec13_Click(sender As Object, e As EventArgs) Handles cmdSpec13.Click
    StartProc(12)
  End Sub

  Private Sub cmdSpec14_Click(sender As Object, e As EventArgs) Handles cmdSpec14.Click
    StartProc(13)
  End Sub

  Private Sub cmdSpec15_Click(sender As Object, e As EventArgs) Handles cmdSpec15.Click
    StartProc(14)
  End Sub

  Private Sub cmdSpec16_Click(sender As Object, e As EventArgs) Handles cmdSpec16.Click
    StartProc(15)
  End Sub

  Private Sub cmdSpec17_Click(sender As Object, e As EventArgs) Handles cmdSpec17.Click
    StartProc(16)
  End Sub

  Private Sub cmdSpec18_Click(sender As Object, e As EventArgs) Handles cmdSpec18.Click
    StartProc(17)
  End Sub

  Private Sub cmdSpec19_Click(sender As Object, e As EventArgs) Handles cmdSpec19.Click
    StartProc(18)
  End Sub

  Private Sub cmdSpec20_Click(sender As Object, e As EventArgs) Handles cmdSpec20.Click
    StartProc(19)
  End Sub

  Private Sub cmdSpec21_Click(sender As Object, e As EventArgs) Handles cmdSpec21.Click
    StartProc(20)
  End Sub

  Private Sub cmdSpec22_Click(sender As Object, e As EventArgs) Handles cmdSpec22.Click
    StartProc(21)
  End Sub

  Private Sub cmdSpec23_Click(sender As Object, e As EventArgs) Handles cmdSpec23.Click
    StartProc(22)
  End Sub

  Private Sub cmdSpec24_Click(sender As Object, e As EventArgs) Handles cmdSpec24.Click
    StartProc(23)
  End Sub

  Private Sub cmdSpec25_Click(sender As Object, e As EventArgs) Handles cmdSpec25.Click
    StartProc(24)
  End Sub

  Private Sub cmdSpec26_Click(sender As Object, e As EventArgs) Handles cmdSpec26.Click
    StartProc(25)
  End Sub

  Private Sub cmdSpec27_Click(sender As Object, e As EventArgs) Handles cmdSpec27.Click
    StartProc(26)
  End Sub

  Private Sub cmdSpec28_Click(sender As Object, e As EventArgs) Handles cmdSpec28.Click
    StartProc(27)
  End Sub

  Private Sub cmdSpec29_Click(sender As Object, e As EventArgs) Handles cmdSpec29.Click
    StartProc(28)
  End Sub

  Private Sub cmdSpec30_Click(sender As Object, e As EventArgs) Handles cmdSpec30.Click
    StartProc(29)
  End Sub

  Private Sub cmdSpec31_Click(sender As Object, e As EventArgs) Handles cmdSpec31.Click
    StartProc(30)
  End Sub

  Private Sub cmdSpec32_Click(sender As Object, e As EventArgs) Handles cmdSpec32.Click
    StartProc(31)
  End Sub

  Private Sub cmdSpec33_Click(sender As Object, e As EventArgs) Handles cmdSpec33.Click
    StartProc(32)
  End Sub

  Private Sub cmdSpec34_Click(sender As Object, e As EventArgs) Handles cmdSpec34.Click
    StartProc(33)
  End Sub

  Private Sub cmdSpec35_Click(sender As Object, e As EventArgs) Handles cmdSpec35.Click
    StartProc(34)
  End Sub

  Private Sub cmdSpec36_Click(sender As Object, e As EventArgs) Handles cmdSpec36.Click
    StartProc(35)
  End Sub

  Private Sub cmdSpec37_Click(sender As Object, e As EventArgs) Handles cmdSpec37.Click
    StartProc(36)
  End Sub

  Private Sub cmdSpec38_Click(sender As Object, e As EventArgs) Handles cmdSpec38.Click
    StartProc(37)
  End Sub

  Private Sub cmdSpec39_Click(sender As Object, e As EventArgs) Handles cmdSpec39.Click
    StartProc(38)
  End Sub

  Private Sub cmdSpec40_Click(sender As Object, e As EventArgs) Handles cmdSpec40.Click
    StartProc(39)
  End Sub

  Private Sub cmdSpec41_Click(sender As Object, e As EventArgs) Handles cmdSpec41.Click
    StartProc(40)
  End Sub

  Private Sub cmdSpec42_Click(sender As Object, e As EventArgs) Handles cmdSpec42.Click
    StartProc(41)
  End Sub

  Private Sub cmdSpec43_Click(sender As Object, e As EventArgs) Handles cmdSpec43.Click
    StartProc(42)
  End Sub

  Private Sub cmdSpec44_Click(sender As Object, e As EventArgs) Handles cmdSpec44.Click
    StartProc(43)
  End Sub

  Private Sub cmdSpec45_Click(sender As Object, e As EventArgs) Handles cmdSpec45.Click
    StartProc(44)
  End Sub

  Private Sub cmdSpec46_Click(sender As Object, e As EventArgs) Handles cmdSpec46.Click
    StartProc(45)
  End Sub

  Private Sub cmdSpec47_Click(sender As Object, e As EventArgs) Handles cmdSpec47.Click
    StartProc(46)
  End Sub

  Private Sub cmdSpec48_Click(sender As Object, e As EventArgs) Handles cmdSpec48.Click
    StartProc(47)
  End Sub

  Private Sub cmdSpec49_Click(sender As Object, e As EventArgs) Handles cmdSpec49.Click
    StartProc(48)
  End Sub

  Private Sub cmdSpec50_Click(sender As Object, e As EventArgs) Handles cmdSpec50.Click
    StartProc(49)
  End Sub

  Private Sub cmdSpec51_Click(sender As Object, e As EventArgs) Handles cmdSpec51.Click
    StartProc(50)
  End Sub

  Private Sub cmdSpec52_Click(sender As Object, e As EventArgs) Handles cmdSpec52.Click
    StartProc(51)
  End Sub

  Private Sub cmdSpec53_Click(sender As Object, e As EventArgs) Handles cmdSpec53.Click
    StartProc(52)
  End Sub

  Private Sub cmdSpec54_Click(sender As Object, e As EventArgs) Handles cmdSpec54.Click
    StartProc(53)
  End Sub

  Private Sub cmdSpec55_Click(sender As Object, e As EventArgs) Handles cmdSpec55.Click
    StartProc(54)
  End Sub

  Private Sub cmdSpec56_Click(sender As Object, e As EventArgs) Handles cmdSpec56.Click
    StartProc(55)
  End Sub

  ''' <summary>
  ''' Starts the program or http address stored in column 1 of the slot. Column 5, when it is not
  ''' empty, already holds the quoted argument string.
  ''' </summary>
  Private Sub StartProc(ByVal idx As Integer)
    Dim oProc As Process = New Process()
    oProc.StartInfo.FileName = sSpecBut(idx, 1)
    If sSpecBut(idx, 5).Length > 0 Then
      oProc.StartInfo.Arguments = sSpecBut(idx, 5)
    End If
    oProc.Start()
  End Sub

  ''' <summary>
  ''' The help file name comes from the message table through InsDat. A copy in sOfbIniDir is
  ''' preferred over the one in sAppDir. When neither exists, a warning names the file and
  ''' sOfbIniDir.
  ''' </summary>
  Private Sub cmdHilfe_Click(sender As Object, e As EventArgs) Handles cmdHilfe.Click
    Dim sHelpFile As String = InsDat(lMb(2), 1, "", "", "")
    Dim sSrcFile As String = sAppDir & "\" & sHelpFile
    Dim sHelpDir As String = sOfbIniDir
    Dim sDstFile As String = sHelpDir & "\" & sHelpFile
    If File.Exists(sDstFile) Then
      Process.Start(sDstFile)
    ElseIf File.Exists(sSrcFile) Then
      Process.Start(sSrcFile)
    Else
      MessageBox.Show(InsDat(lMb(1), sHelpFile, sHelpDir, "", ""), lMb(0), MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End If
  End Sub

  ''' <summary>
  ''' The address is sHomeP followed by the page part taken from lMb(4). A failed start is reported
  ''' in an error box with the address and the error text, not passed on.
  ''' </summary>
  Private Sub cmdHome_Click(sender As Object, e As EventArgs) Handles cmdHome.Click
    Dim sUrl As String = sHomeP & lMb(4)
    Try
      Process.Start(sUrl)
    Catch ex As Exception
      MessageBox.Show(InsDat(lMb(6), "Browser", "Process.Start(" & sUrl & ")", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

#End Region ' Klick-Ereignis

End Class
