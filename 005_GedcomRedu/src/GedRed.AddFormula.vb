' Validates and resets a small formula editor with four condition rows (cmbDf0–cmbDf3) and three
' branch rows (cmbW1x/cmbW2x), whose branch targets must point back to earlier, filled rows.
' Selection handlers reject bad choices at once by resetting the combo to index 0, LoeschFormel
' and InitAddSel clear rows, and CheckFormelAdd walks all seven rows in order to fill bZusIdxF and
' iZusIdxFmax. The boZusDate flags set by the definition text handlers decide whether a condition
' row needs a date range or an operator and value. The same file also builds output file names,
' deletes files with retry, merges record ids and writes the status bar through WriteTss, whose
' prefix characters pick label and colour.
Imports System.IO
Imports GedcomRedu.Base

Partial Public Class GedRed
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index 0 means no selection; index n refers to definition row n, and boZusDate(n-1) rejects
    ''' date definitions here, e.g. n=2 with txtAddT22 = "DATE" resets the combo. Resetting to 0
    ''' raises this event again, which then does nothing because iDx is 0. cmdPrüf turns red so the
    ''' formula must be checked again.
    ''' </summary>
    Private Sub CmbDf3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDf3.SelectedIndexChanged
        Dim iDx As Short

        iDx = cmbDf3.SelectedIndex
        If iDx > 0 Then
            WriteTss()
            If IsSelectedA_Defined(iDx) Then
                If boZusDate(iDx - 1) Then
                    WriteTss(lMs(173))    'Zeile wird ausgewählt, aber kein Datum bei Wenn
                    cmbDf3.SelectedIndex = 0
                End If
            Else
                WriteTss(lMs(171))    'Zeile wird ausgewählt, ist aber nicht definiert
                cmbDf3.SelectedIndex = 0
            End If
        End If
        cmdPrüf.ForeColor = Color.Red
    End Sub
    ''' <summary>
    ''' Index n (1 to 4) is defined when definition row n has a choice in cmbAddn and its first text
    ''' has at least three characters, e.g. cmbAdd2 index 3 with txtAddT21 = "BIRT" gives True for
    ''' 2; 0 and anything above 4 give False.
    ''' </summary>
    Private Function IsSelectedA_Defined(ByVal idx As Integer) As Boolean
        Select Case idx
            Case 1 : Return (cmbAdd1.SelectedIndex > 0 AndAlso txtAddT11.Text.Length > 2)
            Case 2 : Return (cmbAdd2.SelectedIndex > 0 AndAlso txtAddT21.Text.Length > 2)
            Case 3 : Return (cmbAdd3.SelectedIndex > 0 AndAlso txtAddT31.Text.Length > 2)
            Case 4 : Return (cmbAdd4.SelectedIndex > 0 AndAlso txtAddT41.Text.Length > 2)
            Case Else : Return False
        End Select
    End Function
    Private Sub CmdLoe0_Click(sender As Object, e As EventArgs) Handles cmdLoe0.Click
        LoeschFormel(0)
    End Sub
    ''' <summary>
    ''' Works only when rdbObjeT0 is checked and the folder of sGedFiNaM exists. It counts the files
    ''' and asks for confirmation, then removes them and finally the folder itself; cmdStart is
    ''' disabled while deleting, and any exception is shown and re-enables it.
    ''' </summary>
    Private Sub CmdDelGdzFold_Click(sender As Object, e As EventArgs) Handles cmdDelGdzFold.Click
        Dim i, j, k As Integer
        Dim sDir As String = ""
        Dim sdirG As String = Path.GetDirectoryName(sGedFiNaM)

        If rdbObjeT0.Checked AndAlso Directory.Exists(sdirG) Then
            WriteTss()
            Try
                Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(sdirG)

                'DirectoryInfo has many properties for the parent directory
                Dim fiArr As IO.FileInfo() = di.GetFiles("*.*")
                ' sDir stays empty when the folder has no files, so the confirmation step is
                ' skipped; "#,##0" formats 1234 as "1,234" with the culture's group separator.
                If fiArr.Length > 0 Then sDir = fiArr.Length.ToString("#,##0") + lMs(195)      'Dateien
                If sDir <> "" Then
                    Dim dlg As DialogResult =
                        MessageBox.Show(InsDat(lMs(192), sDir, sdirG, "", ""), lMs(191), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If dlg = Windows.Forms.DialogResult.Yes Then
                        cmdStart.Enabled = False
                        WriteTss(InsDat(lMs(194), sDir, "", "", "")) 'lösche alles im Verzeichnis
                        ' Repaints so the status text is visible before the blocking delete
                        ' starts.
                        Refresh()
                        If fiArr.Length > 0 Then DeleteFiles(sdirG, "*.*")
                        cmdStart.Enabled = True
                        WriteTss(lMs(193))    'Verzeichnis gelöscht
                    End If
                End If
                'nur jetzt das Lösch-GdzFold freigeben
                Directory.Delete(sdirG)
            Catch ex As Exception
                MessageBox.Show(lMs(196) + ex.Message, lMs(191), MessageBoxButtons.OK, MessageBoxIcon.Question)     'konnte nicht gelöscht werden:
                cmdStart.Enabled = True
            End Try
        Else
            ' Reached both when the folder is missing and when rdbObjeT0 is not checked; the
            ' message is the same in both cases.
            WriteTss(lMb(96) + " """ + sdirG + """ " + lMb(97))    'Zielverzeichnis "{0}" existiert nicht

        End If
    End Sub
    Private Sub CmdLoe1_Click(sender As Object, e As EventArgs) Handles cmdLoe1.Click
        LoeschFormel(1)
    End Sub
    Private Sub CmdLoe2_Click(sender As Object, e As EventArgs) Handles cmdLoe2.Click
        LoeschFormel(2)
    End Sub
    Private Sub CmdLoe3_Click(sender As Object, e As EventArgs) Handles cmdLoe3.Click
        LoeschFormel(3)
    End Sub
    Private Sub CmdLoeB0_Click(sender As Object, e As EventArgs) Handles cmdLoeB0.Click
        LoeschFormel(4)
    End Sub
    Private Sub CmdLoeB1_Click(sender As Object, e As EventArgs) Handles cmdLoeB1.Click
        LoeschFormel(5)
    End Sub
    Private Sub CmdLoeB2_Click(sender As Object, e As EventArgs) Handles cmdLoeB2.Click
        LoeschFormel(6)
    End Sub
    ''' <summary>
    ''' b selects the row: 0–3 are condition rows, 4–6 branch rows. Rows 0 and 1 also get the full
    ''' date span "0000.00.00" to "9999.12.31", which fits the pattern CheckFormelAdd requires.
    ''' Setting SelectedIndex to 0 raises the combo handlers, which ignore index 0; afterwards the
    ''' status is cleared and cmdPrüf is marked red until the next check.
    ''' </summary>
    Private Sub LoeschFormel(ByVal b As Byte)
        Select Case b
            Case 0
                cmbDf0.SelectedIndex = 0 : cmbDv0.SelectedIndex = 0 : txtDf0.Text = "" : txtVd0.Text = "0000.00.00" : txtBd0.Text = "9999.12.31" : lblF0.Visible = False
            Case 1
                cmbDf1.SelectedIndex = 0 : cmbDv1.SelectedIndex = 0 : txtDf1.Text = "" : txtVd1.Text = "0000.00.00" : txtBd1.Text = "9999.12.31" : lblF1.Visible = False
            Case 2
                cmbDf2.SelectedIndex = 0 : cmbDv2.SelectedIndex = 0 : txtDf2.Text = "" : lblF2.Visible = False
            Case 3
                cmbDf3.SelectedIndex = 0 : cmbDv3.SelectedIndex = 0 : txtDf3.Text = "" : lblF3.Visible = False
            Case 4
                cmbW10.SelectedIndex = 0 : cmbWv0.SelectedIndex = 0 : cmbW20.SelectedIndex = 0 : lblF4.Visible = False
            Case 5
                cmbW11.SelectedIndex = 0 : cmbWv1.SelectedIndex = 0 : cmbW21.SelectedIndex = 0 : lblF5.Visible = False
            Case 6 : cmbW12.SelectedIndex = 0 : cmbWv2.SelectedIndex = 0 : cmbW22.SelectedIndex = 0 : lblF6.Visible = False
        End Select
        WriteTss()
        cmdPrüf.ForeColor = Color.Red
        SetZusatzAuswColor(1)
    End Sub

#Region "Formel"
    ''' <summary>
    ''' The result is kept in boZusNoErr for the rest of the form.
    ''' </summary>
    Private Sub CmdPrüf_Click(sender As Object, e As EventArgs) Handles cmdPrüf.Click
        boZusNoErr = CheckFormelAdd()
        SetZusatzAuswColor(1)
    End Sub
    ''' <summary>
    ''' Rows are checked in order 0 to 6, so bZusIdxF holds the current choice of every earlier row
    ''' by the time a branch row refers to it. A faulty row shows its lblF label and clears Ok, but
    ''' the loop goes on so every faulty row is marked. iZusIdxFmax ends as the highest row that
    ''' passed, or -1 if none did.
    ''' </summary>
    Public Function CheckFormelAdd() As Boolean
        Dim Ok As Boolean = True
        Dim i As Byte
        Dim ix, ix2 As Short

        WriteTss()    'löschen der Meldung
        iZusIdxFmax = -1    'zurücksetzen
        For i = 0 To 6
            Select Case i
                Case 0
                    lblF0.Visible = False
                    ' SelectedIndex is -1 when nothing is chosen; the stored value is then 0, the
                    ' same as "no selection".
                    ix = cmbDf0.SelectedIndex : bZusIdxF(i) = IIf(ix < 0, 0, ix)
                    If ix > 0 Then
                        If IsSelectedA_Defined(ix) Then
                            If boZusDate(0) Then
                                ' Date rows need both bounds in the form 4 digits, dot, 2 digits,
                                ' dot, 2 digits: "1900.01.01" passes, "1900.1.1" does not. Like
                                ' checks only the digit pattern, not calendar values.
                                If Not txtVd0.Text Like "####.##.##" OrElse Not txtBd0.Text Like "####.##.##" Then lblF0.Visible = True : Ok = False Else iZusIdxFmax = i
                            Else
                                ' Rows without a date need an operator choice (index 1 or higher)
                                ' and a non-empty value.
                                If cmbDv0.SelectedIndex < 1 OrElse txtDf0.Text.Length = 0 Then lblF0.Visible = True : Ok = False Else iZusIdxFmax = i
                            End If
                        Else
                            lblF0.Visible = True : Ok = False
                        End If
                    End If
                Case 1
                    lblF1.Visible = False
                    ix = cmbDf1.SelectedIndex : bZusIdxF(i) = IIf(ix < 0, 0, ix)
                    If ix > 0 Then
                        If IsSelectedA_Defined(ix) Then
                            If boZusDate(1) Then
                                If Not txtVd1.Text Like "####.##.##" OrElse Not txtBd1.Text Like "####.##.##" Then lblF1.Visible = True : Ok = False Else iZusIdxFmax = i
                            Else
                                If cmbDv1.SelectedIndex < 1 OrElse txtDf1.Text.Length = 0 Then lblF1.Visible = True : Ok = False Else iZusIdxFmax = i
                            End If
                        Else
                            lblF1.Visible = True : Ok = False
                        End If
                    End If
                Case 2
                    lblF2.Visible = False
                    ix = cmbDf2.SelectedIndex : bZusIdxF(i) = IIf(ix < 0, 0, ix)
                    If ix > 0 Then
                        If IsSelectedA_Defined(ix) Then
                            ' Rows 2 and 3 have no date controls; only definitions 1 and 2 can set
                            ' a boZusDate flag.
                            If cmbDv2.SelectedIndex < 1 OrElse txtDf2.Text.Length = 0 Then lblF2.Visible = True : Ok = False Else iZusIdxFmax = i
                        Else
                            lblF2.Visible = True : Ok = False
                        End If
                    End If
                Case 3
                    lblF3.Visible = False
                    ix = cmbDf3.SelectedIndex : bZusIdxF(i) = IIf(ix < 0, 0, ix)
                    If ix > 0 Then
                        If IsSelectedA_Defined(ix) Then
                            If cmbDv3.SelectedIndex < 1 OrElse txtDf3.Text.Length = 0 Then lblF3.Visible = True : Ok = False Else iZusIdxFmax = i
                        Else
                            lblF3.Visible = True : Ok = False
                        End If
                    End If
                Case 4
                    lblF4.Visible = False
                    ' ix is the first target and ix2 the second, both 1-based row numbers where 1
                    ' means row 0, and so on.
                    ix = cmbW10.SelectedIndex : bZusIdxF(i) = IIf(ix < 0, 0, ix) : ix2 = cmbW20.SelectedIndex
                    If ix > 0 Then
                        If IsSelectedB_Defined(ix) Then
                            If cmbWv0.SelectedIndex < 1 OrElse ix2 < 1 OrElse ix = ix2 Then
                                lblF4.Visible = True : Ok = False
                            ElseIf ix > i OrElse bZusIdxF(ix - 1) <= 0 OrElse ix2 > i OrElse bZusIdxF(ix2 - 1) <= 0 Then
                                lblF4.Visible = True : Ok = False
                            Else : iZusIdxFmax = i
                            End If
                        Else
                            lblF4.Visible = True : Ok = False
                        End If
                    End If
                Case 5
                    lblF5.Visible = False
                    ix = cmbW11.SelectedIndex : bZusIdxF(i) = IIf(ix < 0, 0, ix) : ix2 = cmbW21.SelectedIndex
                    If ix > 0 Then
                        If IsSelectedB_Defined(ix) Then
                            If cmbWv1.SelectedIndex < 1 OrElse ix2 < 1 OrElse ix = ix2 Then
                                lblF5.Visible = True : Ok = False
                            ElseIf ix > i OrElse bZusIdxF(ix - 1) <= 0 OrElse ix2 > i OrElse bZusIdxF(ix2 - 1) <= 0 Then
                                lblF5.Visible = True : Ok = False
                            Else : iZusIdxFmax = i
                            End If
                        Else
                            lblF5.Visible = True : Ok = False
                        End If
                    End If
                Case 6
                    lblF6.Visible = False
                    ix = cmbW12.SelectedIndex : bZusIdxF(i) = IIf(ix < 0, 0, ix) : ix2 = cmbW22.SelectedIndex
                    If ix > 0 Then
                        If IsSelectedB_Defined(ix) Then
                            If cmbWv2.SelectedIndex < 1 OrElse ix2 < 1 OrElse ix = ix2 Then
                                lblF6.Visible = True : Ok = False
                            ElseIf ix > i OrElse bZusIdxF(ix - 1) <= 0 OrElse ix2 > i OrElse bZusIdxF(ix2 - 1) <= 0 Then
                                lblF6.Visible = True : Ok = False
                            Else : iZusIdxFmax = i
                            End If
                        Else
                            lblF6.Visible = True : Ok = False
                        End If
                    End If
            End Select
        Next i

        ' Assigning to the function name sets the return value; the code below still runs.
        CheckFormelAdd = Ok
        If Ok Then
            ' If every row is empty, Ok stays True but iZusIdxFmax is -1, so no success message is
            ' written.
            If iZusIdxFmax >= 0 Then WriteTss(InsDat(lMs(16), sZusCodeF(iZusIdxFmax), "", "", ""))    'Die Zusatzformel {0} ist formal OK 
            cmdPrüf.ForeColor = SystemColors.ControlText
        Else
            WriteTss(lMs(7))    'Die Zusatzformel ist formal nicht OK 
            cmdPrüf.ForeColor = Color.Red
            ' Switches to the tab at index 3 so the marked lblF labels are in view.
            tabContRed.SelectTab(3)
        End If
    End Function
    Private Sub CmdAddNeu_Click(sender As Object, e As EventArgs) Handles cmdAddNeu.Click
        InitAddSel()
        SetZusatzAuswColor(1)
    End Sub
    ''' <summary>
    ''' Clears the date flags of all four definition rows and all seven formula rows. It then shows
    ''' the value controls and hides the date range for rows 0 and 1. The closing check runs on
    ''' empty rows, so it normally returns True with iZusIdxFmax at -1.
    ''' </summary>
    Public Sub InitAddSel()
        Dim i As Integer

        SetFrmAddDef(0) : For i = 0 To 3 : boZusDate(i) = False : Next i
        For i = 0 To 6 : LoeschFormel(i) : Next i
        cmbDv0.Visible = True : txtDf0.Visible = True : txtVd0.Visible = False : txtBd0.Visible = False : lblVd0.Visible = False : lblBd0.Visible = False
        cmbDv1.Visible = True : txtDf1.Visible = True : txtVd1.Visible = False : txtBd1.Visible = False : lblVd1.Visible = False : lblBd1.Visible = False
        cmbDv2.Visible = True : txtDf2.Visible = True
        boZusNoErr = CheckFormelAdd() 'Abfrage nach neuem iZusFrm, dann ist anders vordefniert
        SetZusatzAuswColor(1)
        If boZusNoErr Then WriteTss(lMs(24))    'Eine Zusatzfunktion wurde ausgewählt
    End Sub
    Private Sub TxtAddT1_TextChanged(sender As Object, e As EventArgs) Handles txtAddT12.TextChanged, txtAddT13.TextChanged
        ' True when either the second or the third text of definition row 1 is exactly "DATE",
        ' case-sensitive; read by CheckFormelAdd and the cmbDf handlers to pick date or value
        ' checking.
        boZusDate(0) = (txtAddT12.Text = "DATE" OrElse txtAddT13.Text = "DATE")
    End Sub
    Private Sub TxtAddT2_TextChanged(sender As Object, e As EventArgs) Handles txtAddT22.TextChanged, txtAddT23.TextChanged
        boZusDate(1) = (txtAddT22.Text = "DATE" OrElse txtAddT23.Text = "DATE")
    End Sub
    ''' <summary>
    ''' Definition rows 3 and 4 never set a boZusDate flag; a "DATE" there only produces a warning.
    ''' Otherwise the status line is cleared, which also removes any other message shown.
    ''' </summary>
    Private Sub TxtAddT34_TextChanged(sender As Object, e As EventArgs) Handles txtAddT32.TextChanged, txtAddT33.TextChanged, txtAddT42.TextChanged, txtAddT43.TextChanged
        If txtAddT32.Text = "DATE" OrElse txtAddT33.Text = "DATE" OrElse txtAddT42.Text = "DATE" OrElse txtAddT43.Text = "DATE" Then
            WriteTss(lMs(146))    'Die Verwendung einer Datumstabelle ist nur in für Zeile 1 + 2 möglich
        Else
            WriteTss()
        End If
    End Sub

    ''' <summary>
    ''' The six branch handlers share one rule: a target must be defined per IsSelectedB_Defined and
    ''' must differ from its partner combo. Whether the target lies before the current row is
    ''' checked only in CheckFormelAdd. Resetting to 0 raises the event again, and it is then
    ''' ignored.
    ''' </summary>
    Private Sub CmbW10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbW10.SelectedIndexChanged
        Dim i16 As Int16
        i16 = cmbW10.SelectedIndex
        If i16 > 0 Then
            WriteTss()
            If Not IsSelectedB_Defined(i16) Then
                WriteTss(lMs(147))    'Auf eine nicht vorhandene Zeile kann nicht verzweigt werden!
                cmbW10.SelectedIndex = 0
            ElseIf i16 = cmbW20.SelectedIndex Then
                WriteTss(lMs(148))    'Die Verzweigung kann nicht gleich sein wie SONST!
                cmbW10.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub CmbW20_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbW20.SelectedIndexChanged
        Dim i16 As Int16

        i16 = cmbW20.SelectedIndex
        If i16 > 0 Then
            WriteTss()
            If Not IsSelectedB_Defined(i16) Then
                WriteTss(lMs(147))    'Auf eine nicht vorhandene Zeile kann nicht verzweigt werden!
                cmbW20.SelectedIndex = 0
            ElseIf i16 = cmbW10.SelectedIndex Then
                WriteTss(lMs(148))    'Die Verzweigung kann nicht gleich sein wie SONST!
                cmbW20.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub CmbW11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbW11.SelectedIndexChanged
        Dim i16 As Int16
        i16 = cmbW11.SelectedIndex
        If i16 > 0 Then
            WriteTss()
            If Not IsSelectedB_Defined(i16) Then
                WriteTss(lMs(147))    'Auf eine nicht vorhandene Zeile kann nicht verzweigt werden!
                cmbW11.SelectedIndex = 0
            ElseIf i16 = cmbW21.SelectedIndex Then
                WriteTss(lMs(148))    'Die Verzweigung kann nicht gleich sein wie SONST!
                cmbW11.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub CmbW21_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbW21.SelectedIndexChanged
        Dim i16 As Int16
        i16 = cmbW21.SelectedIndex
        If i16 > 0 Then
            WriteTss()
            If Not IsSelectedB_Defined(i16) Then
                WriteTss(lMs(147))    'Auf eine nicht vorhandene Zeile kann nicht verzweigt werden!
                cmbW21.SelectedIndex = 0
            ElseIf i16 = cmbW11.SelectedIndex Then
                WriteTss(lMs(148))    'Die Verzweigung kann nicht gleich sein wie SONST!
                cmbW21.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub CmbW12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbW12.SelectedIndexChanged
        Dim i16 As Int16
        i16 = cmbW12.SelectedIndex
        If i16 > 0 Then
            WriteTss()
            If Not IsSelectedB_Defined(i16) Then
                WriteTss(lMs(147))    'Auf eine nicht vorhandene Zeile kann nicht verzweigt werden!
                cmbW12.SelectedIndex = 0
            ElseIf i16 = cmbW22.SelectedIndex Then
                WriteTss(lMs(148))    'Die Verzweigung kann nicht gleich sein wie SONST!
                cmbW12.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub CmbW22_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbW22.SelectedIndexChanged
        Dim i16 As Int16

        i16 = cmbW22.SelectedIndex
        If i16 > 0 Then
            WriteTss()
            If Not IsSelectedB_Defined(i16) Then
                WriteTss(lMs(147))    'Auf eine nicht vorhandene Zeile kann nicht verzweigt werden!
                cmbW22.SelectedIndex = 0
            ElseIf i16 = cmbW12.SelectedIndex Then
                WriteTss(lMs(148))    'Die Verzweigung kann nicht gleich sein wie SONST!
                cmbW22.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' idx 1–4 refer to condition rows 0–3. Rows 0 and 1 need only a choice, since as date rows
    ''' they may have no value text; rows 2 and 3 also need value text. idx 5 and 6 refer to branch
    ''' rows 4 and 5, which need both targets; any other idx, including 7, gives False.
    ''' </summary>
    Private Function IsSelectedB_Defined(ByVal idx As Integer) As Boolean
        Select Case idx
            Case 1 : Return (cmbDf0.SelectedIndex > 0)
            Case 2 : Return (cmbDf1.SelectedIndex > 0)
            Case 3 : Return (cmbDf2.SelectedIndex > 0 AndAlso txtDf2.Text.Length > 0)
            Case 4 : Return (cmbDf3.SelectedIndex > 0 AndAlso txtDf3.Text.Length > 0)
            Case 5 : Return (cmbW10.SelectedIndex > 0 AndAlso cmbW20.SelectedIndex > 0)
            Case 6 : Return (cmbW11.SelectedIndex > 0 AndAlso cmbW21.SelectedIndex > 0)
            Case Else : Return False
        End Select
    End Function
#End Region
    ''' <summary>
    ''' Only Dat is lower-cased, so upper-case letters written literally in Arr never match. A
    ''' malformed pattern such as an unclosed "[" or a Nothing Dat raises an exception, which is
    ''' turned into False.
    ''' </summary>
    Private Function CheckPaArr(ByVal Dat As String, ByVal Arr As String) As Boolean    'die Templates untersuchen
        Try
            CheckPaArr = (Dat.ToLower Like Arr)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Retries until File.Delete succeeds; Retry loops again and Cancel executes End, which
    ''' terminates the whole application at once. sMod only names the caller in the message, and a
    ''' missing file is not an error for File.Delete.
    ''' </summary>
    Public Sub DeleteFile(ByVal sFiNa As String, ByVal sMod As String)
        Dim dlg As DialogResult
        Dim boErr As Boolean

        Do
            boErr = False
            Try
                File.Delete(sFiNa)
            Catch ex As Exception
                dlg =
                    MessageBox.Show(InsDat(lMb(6), sMod, sFiNa, "", "") + ex.Message + lMb(7) + lMb(8),
                                    lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                If dlg = Windows.Forms.DialogResult.Cancel Then End Else boErr = True
            End Try
        Loop While boErr
    End Sub

    ''' <summary>
    ''' Appends to arr, keeping what it already holds, every semicolon-separated id from sDaI(idx,
    ''' 0..iRecId-1) and sDaF(idx-20, 0..iRecFd-1), then sorts and removes duplicates. Example:
    ''' entries "b;a" and "a" give a, b, a, sorted a, a, b, reduced to a, b. Empty pieces from ";;"
    ''' survive as one "" entry.
    ''' </summary>
    Public Sub FindAndReduceRecIds(ByVal idx As Integer, ByRef arr As ArrayList)
        Dim i, j As Integer
        Dim ss As String
        Dim sa() As String

        If iRecId > 0 Then
            For i = 0 To iRecId - 1
                If sDaI(idx, i).Length > 0 Then sa = sDaI(idx, i).Split(CChar(";")) : For j = 0 To sa.Length - 1 : arr.Add(sa(j)) : Next j
            Next i
        End If
        If iRecFd > 0 Then
            ' The sDaF table uses a column index 20 lower than sDaI for the same idx; idx is
            ' ByVal, so the caller's value is unchanged.
            idx -= 20
            For i = 0 To iRecFd - 1
                If sDaF(idx, i).Length > 0 Then sa = sDaF(idx, i).Split(CChar(";")) : For j = 0 To sa.Length - 1 : arr.Add(sa(j)) : Next j
            Next i
        End If
        If arr.Count > 1 Then
            arr.Sort()
            ss = CStr(arr(0))

            i = 1
            Do While i < arr.Count
                ' After sorting, equal strings are adjacent, so comparing with the last kept value
                ' is enough; i only advances when nothing was removed.
                If ss = arr(i) Then arr.RemoveAt(i) Else ss = CStr(arr(i)) : i += 1
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Builds folder\name[_grsd]_red.ged from sDatFile; e.g. "C:\g\fam.ged" with rules file
    ''' "rules.txt" in use gives "C:\g\fam_rules_red.ged". It also derives the log (.txt), temporary
    ''' (.ged.part) and two side-file names, deleting old copies so a run starts without them. With
    ''' an empty sDatFile all these names are cleared and "" is returned.
    ''' </summary>
    Public Function GetFiNaM() As String
        Dim sFn As String
        Dim sTmp As String = ""

        If sDatFile.Length > 0 Then
            If chkInsGrsd.Checked AndAlso File.Exists(cmbGrsdDatei.Text) Then sTmp = "_" + Path.GetFileNameWithoutExtension(cmbGrsdDatei.Text)
            sFn = Path.GetDirectoryName(sDatFile) + "\" +
                  Path.GetFileNameWithoutExtension(sDatFile) + sTmp + "_red.ged"
            If Not boGdz AndAlso chkObje.Checked AndAlso chkObjeCopy.Checked AndAlso rdbObjeT0.Checked Then
                ' Inserts rdbObjeT0's caption between the folder and the remaining "\name..." part
                ' of the path.
                sTmp = Path.GetDirectoryName(sFn) : sFn = sTmp + rdbObjeT0.Text + sFn.Substring(sTmp.Length)
            End If
            lblGedNeuFile.Text = BuildShortPath(sFn, txtGedDatei.Width + 24, txtGedDatei.Font)
            rdbObjeT2.Text = "\" + Path.GetFileNameWithoutExtension(sFn)
            ' Replace changes every occurrence of "_red.ged", not only the ending.
            sGedFiNaL = sFn.Replace("_red.ged", "_red.txt")
            ' The previous temporary file is removed before its name is replaced, so it cannot be
            ' left behind unnoticed.
            If sGedFiNaTmp <> "" AndAlso File.Exists(sGedFiNaTmp) Then DeleteFile(sGedFiNaTmp, "GetFiNaM")
            sGedFiNaTmp = sFn + ".part"

            sDsPersFile = sGedFiNaL.Replace("_red.txt", lMs(94) + ".txt")
            If File.Exists(sDsPersFile) Then DeleteFile(sDsPersFile, "GetFiNaM")
            sDsRuleFile = sGedFiNaL.Replace("_red.txt", lMs(95) + ".txt")
            If File.Exists(sDsRuleFile) Then DeleteFile(sDsRuleFile, "GetFiNaM")
        Else
            sFn = "" : sGedFiNaL = "" : sGedFiNaTmp = "" : sDsPersFile = "" : sDsRuleFile = ""
        End If
        Return sFn
    End Function
    Public Sub PrbMainOut(ByVal i As Integer)
        ' Values above Maximum are clamped; DoEvents lets the form repaint during long loops.
        prbMain.Value = Math.Min(i, prbMain.Maximum)
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' The first character selects the output: "!" red and "?" highlight colour on tssLabel, "|"
    ''' red and "$" highlight colour on tssLabelB, which then replaces tssLabel. The prefix is
    ''' dropped and a space added, e.g. "!abc" shows " abc" in red. An empty call only resets both
    ''' labels.
    ''' </summary>
    Public Sub WriteTss(Optional ByVal sTxt As String = "")
        tssLabel.Visible = True : tssLabelB.Visible = False
        tssLabel.Text = "" : tssLabel.ForeColor = SystemColors.ControlText : tssLabelB.Text = "" : tssLabelB.ForeColor = SystemColors.ControlText
        If sTxt.Length > 0 Then
            If sTxt.StartsWith("!") Then tssLabel.ForeColor = Color.Red : tssLabel.Text = " " + sTxt.Remove(0, 1) : Return
            If sTxt.StartsWith("?") Then tssLabel.ForeColor = SystemColors.Highlight : tssLabel.Text = " " + sTxt.Remove(0, 1) : Return
            If sTxt.StartsWith("|") Then
                tssLabel.Visible = False : tssLabelB.Visible = True
                tssLabelB.ForeColor = Color.Red : tssLabelB.Text = " " + sTxt.Remove(0, 1) : Return
            End If
            If sTxt.StartsWith("$") Then
                tssLabel.Visible = False : tssLabelB.Visible = True
                tssLabelB.ForeColor = SystemColors.Highlight : tssLabelB.Text = " " + sTxt.Remove(0, 1) : Return
            End If
            tssLabel.Text = " " + sTxt
        End If
    End Sub
    ''' <summary>
    ''' ListGrsd runs first so sListFile is current before it is opened for editing.
    ''' </summary>
    Private Sub CmdEditDef_Click(sender As Object, e As EventArgs) Handles cmdEditDef.Click
        ListGrsd()
        EditFile(sListFile, sLogTxtEdit, lMb(5), lMb(6))    'Registerkarte Definitionen",Fehler beim Bearbeiten der Grsd-Datei
    End Sub
    ''' <summary>
    ''' Does nothing when no file is set or it is missing; a failed delete is reported and not
    ''' raised further.
    ''' </summary>
    Private Sub CmdDelDef_Click(sender As Object, e As EventArgs) Handles cmdDelDef.Click
        If sListFile.Length > 0 AndAlso File.Exists(sListFile) Then
            Try
                File.Delete(sListFile)
                WriteTss(InsDat(lMb(85), sListFile, "", "", ""))    'Die Grsd-Datei "{0}" wurde gelöscht "
            Catch ex As Exception
                MessageBox.Show(InsDat(lMb(6), "cmdDelList", "File.Delete(" + sListFile + ")", "", "") + ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

End Class
