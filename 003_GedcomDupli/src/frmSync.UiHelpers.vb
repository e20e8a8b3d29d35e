Option Explicit On
Option Strict On

Imports GedcomDupli.GedDup
Partial Public Class frmSync
    Inherits System.Windows.Forms.Form

    ''' <summary> Selektierte Zeilen im Indi- bzw. FamFenster, die mit " " beginnen freigeben (deselektieren)  </summary>
    Private Sub De_Selected_Blank(ByRef lstD As ListBox)
        Dim p As Integer
        Dim l As Integer = lstD.SelectedItems.Count
        If l > 0 Then
            ' Runs from the last selected entry to the first, because deselecting removes an index
            ' from SelectedIndices and would shift the positions still to be visited.
            For p = l - 1 To 0 Step -1
                If lstD.Items(lstD.SelectedIndices(p)).ToString.StartsWith(" ") Then
                    lstD.SetSelected(lstD.SelectedIndices(p), False)
                End If
            Next
        End If
    End Sub
    ''' <summary> Abgeschnitten wird mit " @ [", der Indexname kann H1[2] oder W1[2] enthalten, </br>
    ''' [2] definiert die Hochzählindex des Indexnamen, siehe H1, W1 dann Index, wie Kx[2] = [Familiennummer]  
    ''' dabei ist H1 H2 dann lfd. nummerierter Code aller Header </br>
    ''' die Gedcomversion kennzeichnet beim ersten Header 5.x oder 7.x  
    ''' später generiert, die Werte 5.x oder 7.x bleiben intern erhalten, für eine spätere Autk.
    ''' </summary>
    Private Function Remove_Hwc_Name(ByVal sTxt As String) As String
        Dim iPosName As Integer = sTxt.IndexOf("@ [")
        ' Keeps the text up to and including the "@" before " [", so "x@ [y" becomes "x@". No
        ' match, or a match at position 0, leaves the text unchanged.
        If iPosName > 0 Then sTxt = sTxt.Substring(0, 1 + iPosName)
        Return sTxt
    End Function

    ''' <summary> Konvertiert die Listbox-Werte des übergebenen Records in einen String-Array </summary>
    Private Function ConvLB2SA(ByVal lstD As ListBox, ByVal cIF As Char) As String()
        Dim i As Integer
        Dim sNewlst As New ArrayList
        sNewlst.Clear()
        For i = 0 To lstD.Items.Count - 1
            If cIF = "I" Then
                ' Lines indented with two blanks are left out of the result.
                If Not lstD.Items(i).ToString.StartsWith("  ") Then
                    sNewlst.Add(lstD.Items(i))
                End If
            Else
                ' Every type other than "I" takes this branch, where all lines are kept and only
                ' shortened.
                sNewlst.Add(Remove_Hwc_Name(CStr(lstD.Items(i))))     ' Im Famrec fällt der Hochzählindex weg
            End If
        Next i
        ' With no kept lines this declares arStr(-1), a zero-length array, and the loop below does
        ' nothing.
        Dim arStr(sNewlst.Count - 1) As String
        For i = 0 To sNewlst.Count - 1
            arStr(i) = CStr(sNewlst(i))
        Next
        Return arStr
    End Function

    ''' <summary> Farbe Button "l1 aktiv", "auto mode" bzw. "optionen-aktiv" </summary>
    Private Sub SetColorButton()
        ' Button Optionen
        If Sopt.chkAutoCopyLines.Checked Then
            grpSyncACo.ForeColor = Color.DarkOrange
        Else
            grpSyncACo.ForeColor = SystemColors.Highlight
        End If
        ' The options button turns green when any of these four options is on.
        If Sopt.chkBufferSave.Checked OrElse
            Sopt.chkCopyLvl1.Checked OrElse
            Sopt.chkEditPtrAll.Checked OrElse
            Sopt.chkActionMsg.Checked Then
            cmdSyncOpt.ForeColor = Color.DarkGreen
        Else
            cmdSyncOpt.ForeColor = SystemColors.ControlText
        End If
        If Sopt.chkCopyLvl1.Checked Then
            grpSyncCop.ForeColor = Color.DarkGreen
        Else
            grpSyncCop.ForeColor = SystemColors.Highlight
        End If
        If Sopt.chkEditPtrAll.Checked Then
            grpSyncEdiRec.ForeColor = Color.DarkGreen
        Else
            grpSyncEdiRec.ForeColor = SystemColors.Highlight
        End If
    End Sub
    ''' <summary> Tagzeile in Tag und Merkmal splitten, AltCode berücksichtigen. </summary>
    Private Sub SplitTagMerkmal(ByRef s1 As String, ByRef s2 As String, ByVal r As String, Optional cAlt As Char = " "c)
        s1 = r.Substring(2)                         ' Zeile in Variable splitten: Das erste Zeichen (Level) entfernen
        ' A CONC line whose value begins with a blank keeps its value untrimmed below, so the
        ' leading blanks of the continued text survive.
        Dim boConc As Boolean = s1.StartsWith("CONC  ")
        Dim i As Integer = s1.IndexOf(" ")          ' Suche erstes Blank in der Zeile
        ' With cAlt set, the tag ends at whichever of blank or cAlt comes first. When no blank is
        ' found after position 0, cAlt alone decides and may leave i at -1.
        If Not cAlt = " " Then
            Dim j As Integer = s1.IndexOf(cAlt)
            If i > 0 Then
                If j > 0 Then i = Math.Min(i, s1.IndexOf(cAlt))
            Else
                i = j
            End If
        End If


        ' With no separator at all, the whole line, level included, becomes the tag and the value
        ' is empty.
        If i < 0 Then                               ' conc-wert ohne blank!!
            s1 = r                                  ' trotzdem is das Merkmal.
            s2 = ""                                 ' s ist konstruiert
            Exit Sub
        End If

        ' i was found in r without its first two characters, so i + 2 ends the tag in r and i + 3
        ' skips the separator. "1 NAME John /Doe/" gives i = 4, s1 = "1 NAME" and s2 = "John
        ' /Doe/".
        s1 = r.Substring(0, i + 2)                  ' erste Stelle, Level is immer 1 stellig.
        If boConc Then
            s2 = r.Substring(i + 3)                 ' Alles nach dem tag 
        Else
            s2 = r.Substring(i + 3).Trim            ' bei Tag-Behandlung un-nötige Blanks entfernen.
        End If
    End Sub

    ''' <summary> Trennt den Zeileninhalt in 2 Teile, abhängig von der Position von cSep </summary>
    Public Sub SplitTag1_2(ByRef s1 As String, ByRef s2 As String, ByVal r As String, cSep As Char)
        Dim i As Integer
        i = r.IndexOf(cSep)                         ' Suche erstes Trennzeichen in der Zeile
        If i < 0 Then                               ' Text ohne Trennzeichen; konstruiert.
            s1 = r                                  ' Als ersten Wert ohne trim einstellen
            s2 = ""                                 ' s ist konstruiert
            Exit Sub
        End If
        ' Only the part before the separator is trimmed, and the rest keeps its blanks. A line
        ' without a separator comes back whole and untrimmed as s1.
        s1 = r.Substring(0, i).Trim
        s2 = r.Substring(1 + i)
    End Sub

#Region "State - Anzeige"
    ''' <summary> SaveRec-Button einfärben wenn manipuliert. </summary>
    Private Sub StateRecModify()
        cmdSaveRec.ForeColor = Color.DarkOrange
        boSaveRec = True
        boChangeRec = True
    End Sub
    ''' <summary> SaveRec einfärben wenn NICHTmanipuliert. </summary>
    Private Sub StateRecInit()
        cmdSaveRec.ForeColor = SystemColors.ControlText
        ' Only the save marker is reset; boChangeRec stays as StateRecModify left it.
        boSaveRec = False
    End Sub
    ''' <summary> Sichtbarkeit bestimmter Buttonklassen einstellen </summary>
    Private Sub VisibilityOfButtons()
        ' Each larger pair of step buttons appears only above a higher iAnzGd threshold: 1, 5, 20,
        ' 100, 500.
        cmdAdd1.Visible = iAnzGd > 1
        cmdSub1.Visible = iAnzGd > 1
        cmdAdd2.Visible = iAnzGd > 5
        cmdSub2.Visible = iAnzGd > 5
        cmdAdd3.Visible = iAnzGd > 20
        cmdSub3.Visible = iAnzGd > 20
        cmdAdd4.Visible = iAnzGd > 100
        cmdSub4.Visible = iAnzGd > 100
        cmdAdd5.Visible = iAnzGd > 500
        cmdSub5.Visible = iAnzGd > 500
    End Sub

    ''' <summary> Info in Statuszeile - optional auch als Meldung angezeigt. </summary>
    Private Sub WriteActionMsg(ByVal sTxt As String)
        WriteTss(sTxt)
        If Sopt.chkActionMsg.Checked Then
            ' Substring(1) drops the marker character that WriteTss expects at the start. sTxt
            ' needs at least one character here, and text without a marker loses its first letter.
            MessageBox.Show(sTxt.Substring(1), lMs(242),
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    ''' <summary> Info in Statuszeile. </summary>
    Private Sub WriteTss(ByVal sTxt As String)
        ' Both labels are reset first so no colour or text from the previous message carries over.
        ' An empty sTxt just clears the status line.
        tssLabel.Visible = True : tssLabelB.Visible = False
        tssLabel.Text = "" : tssLabel.ForeColor = SystemColors.ControlText
        tssLabelB.Text = "" : tssLabelB.ForeColor = SystemColors.ControlText

        If sTxt.Length > 0 Then
            ' The first character selects label and colour: "!" red and "?" highlight in tssLabel,
            ' "|" red and "$" highlight in tssLabelB. The marker is removed from the shown text,
            ' and any other text is shown whole.
            If sTxt.StartsWith("!") Then
                tssLabel.ForeColor = Color.Red : tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("?") Then
                tssLabel.ForeColor = SystemColors.Highlight : tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("|") Then
                tssLabel.Visible = False : tssLabelB.Visible = True
                tssLabelB.ForeColor = Color.Red : tssLabelB.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("$") Then
                tssLabel.Visible = False : tssLabelB.Visible = True
                tssLabelB.ForeColor = SystemColors.Highlight : tssLabelB.Text = " " & sTxt.Remove(0, 1)
            Else
                tssLabel.Text = " " & sTxt
            End If
        End If
    End Sub
#End Region

#Region "GlobClass"
    Private Sub CmdDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDecDup.Click
        ' Nothing is resized while the list is empty. The current size is read from lstIndi1 and
        ' rounded to whole points by CInt.
        If Not lstIndi1.Items.Count > 0 Then Exit Sub
        ListBoxSetup(GedDup.NewFontSize(CInt(lstIndi1.Font.Size), False))
    End Sub

    ''' <summary> 'schriftgröße einstellen </summary>
    Private Sub CmdInc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIncDup.Click
        If Not lstIndi1.Items.Count > 0 Then Exit Sub
        ListBoxSetup(GedDup.NewFontSize(CInt(lstIndi1.Font.Size), True))
    End Sub

    ''' <summary> Listbox-Font setzen </summary>
    Private Sub ListBoxSetup(ByVal sFontSize As Integer)
        lblFontVal.Text = CStr(sFontSize)
        lstIndi1.Font = New Font("Courier New", CSng(sFontSize))
        lstIndi2.Font = New Font("Courier New", CSng(sFontSize))
        ' Each item gets 6 pixels more than the font size, and the list heights are recomputed
        ' from it right after.
        lstIndi1.ItemHeight = sFontSize + 6
        lstIndi2.ItemHeight = sFontSize + 6
        lstIndi1.Height = NewLstHeight(lstIndi1.ItemHeight, pnlIndi.Height, "I"c)
        lstIndi2.Height = lstIndi1.Height
        lstFam1.Font = New Font("Courier New", CSng(sFontSize))
        lstFam2.Font = New Font("Courier New", CSng(sFontSize))
        lstFam1.ItemHeight = sFontSize + 6
        lstFam2.ItemHeight = sFontSize + 6
        lstFam1.Height = NewLstHeight(lstFam1.ItemHeight, pnlFam.Height, "F"c)
        lstFam2.Height = lstFam1.Height

        iFontSize(2) = sFontSize
    End Sub

#End Region


#Region "Fokus"
    ''' <summary> Statusanzeige löschen. </summary>
    Private Sub PnlGedFam_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        lstIndi1.MouseEnter, lstIndi2.MouseEnter, lstFam1.MouseEnter, lstFam2.MouseEnter
        ' The first mouse entry only arms the flag, so a message present at that time stays until
        ' the next entry. Once the flag is set, each entry clears the status line.
        If boMsgClr Then
            WriteTss("")
        Else
            boMsgClr = True
        End If
    End Sub

#End Region

#Region "LayoutNeusetzen"

    ''' <summary> Splitcontainer und Komponenten neu einstellen </summary>   
    Private Sub PnlGed_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlIndi.SizeChanged, pnlFam.SizeChanged
        ' 44 pixels are left for the margins and the gap between the lists. A width of 844 gives
        ' two lists of 400, with the right one at x = 428.
        Dim iListWidth As Integer = CInt((SplitContainer1.Width - 44) / 2)

        lstIndi1.Width = iListWidth
        lstIndi2.Width = iListWidth
        lstIndi1.Height = NewLstHeight(lstIndi1.ItemHeight, pnlIndi.Height, "I"c)
        lstIndi2.Height = lstIndi1.Height
        lstIndi2.Location = New Point(iListWidth + 28, lstIndi1.Location.Y)

        pnlIndi1.Location = New Point(15 + iListWidth - pnlIndi1.Width, 7)
        lblIndi2.Location = New Point(iListWidth + 170, 9)
        pnlFam1.Location = New Point(15 + iListWidth - pnlFam1.Width, 4)
        lblFam2.Location = New Point(iListWidth + 170, 9)

        ' The button panel only shows when the panel is taller than 65 pixels.
        pnlIndiButton.Visible = pnlIndi.Height > 65

        lstFam1.Width = iListWidth
        lstFam2.Width = iListWidth
        lstFam1.Height = NewLstHeight(lstFam1.ItemHeight, pnlFam.Height, "F"c)
        lstFam2.Height = lstFam1.Height
        lstFam2.Location = New Point(iListWidth + 28, lstFam1.Location.Y)

    End Sub
    Private Function NewLstHeight(ByVal iItemHeight As Integer, ByVal iPanelHeight As Integer, ByVal typ As Char) As Integer
        Dim iHeight As Integer
        Dim iKorr = CInt(IIf(typ = "I", 57, 32))
        ' The result is iPanelHeight minus iKorr, rounded down to whole items. With item height
        ' 16, panel 300 and "I", 16 * (243 \ 16) = 240.
        iHeight = iItemHeight * ((iPanelHeight - iKorr) \ iItemHeight)
        Return iHeight
    End Function
#End Region

#Region "Mark-luntag"

    ''' <summary> Werte in ComboBox: Farbe setzen, wenn mehr als 1 </summary>
    Private Sub CmbFam2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFam2.TextChanged
        ' Both labels are recoloured here, though only cmbFam2 raises the event. Orange marks a
        ' combo with more than one entry.
        If cmbFam1.Items.Count > 1 Then lblFam1Sel.ForeColor = Color.DarkOrange Else lblFam1Sel.ForeColor = SystemColors.WindowText
        If cmbFam2.Items.Count > 1 Then lblFam2Sel.ForeColor = Color.DarkOrange Else lblFam2Sel.ForeColor = SystemColors.WindowText
    End Sub

    ''' <summary> Deselektieren aller Records </summary>
    Private Sub CmdMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMark.Click
        ' boProcI decides whether the individual or the family lists are cleared.
        If boProcI Then
            lstIndi1.ClearSelected() : lstIndi2.ClearSelected()
        Else
            lstFam1.ClearSelected() : lstFam2.ClearSelected()
        End If
    End Sub
#End Region

#Region "EditTodo"
    ''' <summary> TodoFile editieren </summary>
    Private Sub CmdEditTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditTodo.Click
        Base.EditFile(sTodoFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub
#End Region

End Class
