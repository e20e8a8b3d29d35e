' Moves text-conversion definitions back and forth between shared two-dimensional string arrays
' and the form's list boxes, and lays out the text-definition panel for the chosen group. A group
' number selects one sConv array, and bCntO holds its used column count. FillLstBox writes those
' columns into lstTextDef as rows joined by PairSeparator, and TransLiBo2Arr splits the rows back
' into a newly dimensioned array and resets the count from the list. The move-text, move-tag and
' exchange-text lists make the same round trip with their own arrays and counters. The delete
' handlers reset an array and then read the emptied list back, so array, count and list agree.
Partial Public Class GedcomConverterForm
    Inherits System.Windows.Forms.Form

#Region "Variablendefinitionen"
    ''' <summary>
    ''' Number of used entries (columns) per text group, indexed by group number up to iCntTxt,
    ''' which is itself the group stored in sConvSlO; an array may hold more columns than this
    ''' count, e.g. after a reset it has one empty column and a count of 0.
    ''' </summary>
    Public Shared bCntO(iCntTxt) As Int32

    ''' <summary>
    ''' Joins key and value in each list row; the readers replace it with "¤" before splitting, so a
    ''' "¤" typed into the text also acts as a split point.
    ''' </summary>
    Private Const PairSeparator As String = " |=| "                     'Trenner in ListBoxen

    ''' <summary>
    ''' Arrays are indexed (row, entry): row 0 is the search text and row 1 the replacement for
    ''' two-row groups, while single-row groups use row 0 only; sConvXO has four rows; which array
    ''' belongs to which group is fixed by InitTextDefinit and TransFrm2Arr.
    ''' </summary>
    Public Shared sConvDO(,) As String, sConvPO(,) As String, sConvNO(,) As String, sConvOO(,) As String, sConvLO(,) As String,
        sConvMO(,) As String, sConvQO(,) As String, sConvTO(,) As String, sConvTbO(,) As String, sConvLeO(,) As String,
        sConvMGO(,) As String, sConvTmO(,) As String, sConvTvO(,) As String, sConvSlO(,) As String, sConvXO(,) As String,
        sConvEO(,) As String, sConvZeO(,) As String, sConvBO(,) As String, sConvBeO(,) As String, sConvBtO(,) As String,
        sConvMtO(,) As String, sConvStO(,) As String, sConvEtO(,) As String, sConvTgO(,) As String

    Public Shared Messages() As String
    Public Shared FieldLabels() As String
    ''' <summary>
    ''' Groups whose arrays carry only row 0; membership is tested with grp.ToString, so the entries
    ''' must be the plain decimal text of the group number.
    ''' </summary>
    Public Shared EliminatedGroups() As String = {"4", "6", "8", "11", "12", "13", "15", "17"}
    ''' <summary>
    ''' Maps the selected index of cmbTextGrp to a group number, one to one.
    ''' </summary>
    Public Shared idx2grp() As Int32 = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20}

    ''' <summary>
    ''' Sets the captions for grp, fills lstTextDef from the first bCntO(grp) columns of arr, then
    ''' adjusts layout and reports the row count in the status line.
    ''' </summary>
    Private Sub FillLstBox(ByVal arr(,) As String, ByVal grp As Byte)
        'LKoe = Laenge Konvertendendfeld
        Dim z As Int32, sLKoe As Int32 = bCntO(grp), isEliGrp As Boolean = (Array.IndexOf(EliminatedGroups, grp.ToString) >= 0)

        ' A default colour is set first because the cases below switch it to Highlight for only
        ' some groups.
        lblNamExp4.ForeColor = SystemColors.ControlText                     'Textgruppen-Feldnamen
        ' First pass of captions; the If chain further down overrides some of them, e.g. group 17
        ' replaces lblNamExp5 and lblNamExp4.
        Select Case grp
            Case 9 : lblNamExp5.Text = FieldLabels(16)
            Case 2 : lblNamExp5.Text = FieldLabels(25)
            Case 7 : lblNamExp5.Text = FieldLabels(30)
            Case 0 : lblNamExp5.Text = FieldLabels(15)
            Case Else : lblNamExp5.Text = ""
        End Select
        EliminateLabel.Text = ""
        Select Case grp
            Case 8 : lblNamExp4.Text = FieldLabels(13) : EliminateLabel.Text = FieldLabels(14)
            Case 9 : lblNamExp4.Text = FieldLabels(12)                      'ZUSAETZLICH, Eliminieren
            Case 15
                lblNamExp4.ForeColor = SystemColors.Highlight
                lblNamExp4.Text = FieldLabels(22) : EliminateLabel.Text = FieldLabels(21)
            Case 16
                lblNamExp4.ForeColor = SystemColors.Highlight
                lblNamExp4.Text = FieldLabels(24) : EliminateLabel.Text = FieldLabels(23)
            Case 18 : lblNamExp4.Text = FieldLabels(29)                     'ZUSAETZLICH, Eliminieren
            Case Else
                lblNamExp4.ForeColor = SystemColors.Highlight : lblNamExp4.Text = FieldLabels(10)
                EliminateLabel.Text = FieldLabels(11)
        End Select

        If grp = 9 Then                                                     'Transponieren von Vorname+Name
            NameLabel1.Text = FieldLabels(7) & ":"                          'Nachname, wird zu Vorname und umgekehrt
            NameLabel2.Text = FieldLabels(8) & ":"
            lblNamExp1.Text = Base.InsDat(FieldLabels(18), FieldLabels(7), FieldLabels(8), "", "")
            ' FieldLabels(iCntTxt) is appended as an extra hint after the built text, here and for
            ' group 18.
            lblNamExp2.Text = Base.InsDat(FieldLabels(17), FieldLabels(7), FieldLabels(8), "", "") & FieldLabels(iCntTxt) 'Klammerhinweis
        ElseIf grp = 16 Then
            lblNamExp1.Text = Base.InsDat(FieldLabels(18), FieldLabels(2), FieldLabels(3), "", "")
            lblNamBlockText1.Text = FieldLabels(37)
            lblNamBlockText2.Text = FieldLabels(38)
        ElseIf grp = 17 Then
            lblNamExp2.Text = FieldLabels(25)                               'Hinweis Warnung bei Suchtext "*"
            lblNamExp5.Text = FieldLabels(28)
            lblNamExp4.ForeColor = SystemColors.Highlight
            lblNamExp4.Text = FieldLabels(27)
            EliminateLabel.Text = FieldLabels(26)
        ElseIf grp = 18 Then
            NameLabel1.Text = FieldLabels(9) & ":"                          'Nachname
            NameLabel2.Text = FieldLabels(7) & ":"
            lblNamExp1.Text = Base.InsDat(FieldLabels(18), FieldLabels(9), FieldLabels(7), "", "")
            lblNamExp2.Text = Base.InsDat(FieldLabels(17), FieldLabels(9), FieldLabels(7), "", "") & FieldLabels(iCntTxt)
        ElseIf grp = iCntTxt Then
            EliminateLabel.Text = FieldLabels(23)
            lblNamExp1.Text = Base.InsDat(FieldLabels(18), FieldLabels(41), FieldLabels(42), "", "") 'Pfad der Suchdatei
            lblNamBlockText1.Text = FieldLabels(35)
            lblNamBlockText2.Text = FieldLabels(36)
        Else
            NameLabel1.Text = FieldLabels(4) & ":"                          'Suchtext
            NameLabel2.Text = FieldLabels(5) & ":"
            lblNamExp1.Text = Base.InsDat(FieldLabels(18), FieldLabels(4), FieldLabels(5), "", "")
            lblNamExp2.Text = Base.InsDat(FieldLabels(17), FieldLabels(4), FieldLabels(5), "", "")
        End If

        lstTextDef.Items.Clear()
        ' The loop is bounded by the stored count, not by arr's upper bound, so a freshly reset
        ' array with one empty column adds no rows.
        If sLKoe > 0 Then
            ' BeginUpdate/EndUpdate suppress redrawing while many rows are added.
            lstTextDef.BeginUpdate()
            For z = 0 To sLKoe - 1
                ' Single-row groups show just the search text; the others show "key |=| value",
                ' which TransLiBo2Arr later splits again.
                If isEliGrp Then
                    lstTextDef.Items.Add(arr(0, z))
                Else
                    lstTextDef.Items.Add(arr(0, z) & PairSeparator & arr(1, z))
                End If
            Next
            lstTextDef.EndUpdate()
        End If

        ' Layout must follow the label texts so the visibility flags apply to the current group.
        Visibility(grp)
        WriteTss(Base.InsDat(Messages(63), CStr(lstTextDef.Items.Count), "", "", "")) 'Anzahl der Definitionen
    End Sub

    ''' <summary>
    ''' Rebuilds lstMovText from the first bCntMO columns of sConvMO as "key |=| value" rows.
    ''' </summary>
    Private Sub FillLstBoxMoveText()
        Dim i As Byte

        lstMovText.Items.Clear()
        If bCntMO > 0 Then
            lstMovText.BeginUpdate()
            For i = 0 To bCntMO - 1
                lstMovText.Items.Add(sConvMO(0, i) & PairSeparator & sConvMO(1, i))
            Next
            lstMovText.EndUpdate()
        End If

    End Sub

    ''' <summary>
    ''' Same as the move-text list, using sConvMGO and _moveTagCount.
    ''' </summary>
    Private Sub FillLstBoxMoveTag()
        Dim i As Byte

        lstMovTag.Items.Clear()
        If _moveTagCount > 0 Then
            lstMovTag.BeginUpdate()
            For i = 0 To _moveTagCount - 1
                lstMovTag.Items.Add(sConvMGO(0, i) & PairSeparator & sConvMGO(1, i))
            Next
            lstMovTag.EndUpdate()
        End If

    End Sub

    ''' <summary>
    ''' Each row shows all four rows of one sConvXO column, joined by PairSeparator, in the order
    ''' TransLiBoXchText2Arr reads them back.
    ''' </summary>
    Private Sub FillLstBoxXchText()
        Dim i As Byte

        lstXchText.Items.Clear()
        If _exchangeTextCount > 0 Then
            lstXchText.BeginUpdate()
            For i = 0 To _exchangeTextCount - 1
                lstXchText.Items.Add(sConvXO(0, i) & PairSeparator & sConvXO(1, i) & PairSeparator & sConvXO(2, i) & PairSeparator & sConvXO(3, i))
            Next
            lstXchText.EndUpdate()
        End If

    End Sub

    ''' <summary>
    ''' Picks one of three layouts: single-row groups and group 16 get a short list with an edit
    ''' field below it, group iCntTxt gets three edit fields, and all others get a tall list with
    ''' sort buttons and two fields to the right.
    ''' </summary>
    Private Sub Visibility(ByVal grp As Byte)
        ' At first this flag only marks single-row groups; further down it is reused with the
        ' opposite meaning.
        Dim isNameExpanded As Boolean = Array.IndexOf(EliminatedGroups, grp.ToString) >= 0

        ' Controls that only some layouts use are reset first, so nothing from the previous group
        ' stays visible.
        txtNam3.Visible = False
        lblNamExp4.Visible = True
        lblNamExp6.Visible = False
        lblSplitLine1.Visible = False
        lblSplitLine2.Visible = False
        txtNam1.Width = 154
        If isNameExpanded OrElse grp = 16 Then
            lstTextDef.Width = 280
            lstTextDef.Height = 147
            lstTextDef.Location = New Point(8, 38)
            cmdIn2Lb.Location = New Point(294, 90)
            cmdLb2In.Location = New Point(294, 108)
            cmdLstLoe.Location = New Point(294, 126)
            EliminateLabel.Visible = True
            ' Group 16 uses both fields side by side under the list, whereas single-row groups use
            ' only txtNam2 at full width.
            If grp = 16 Then
                txtNam1.Location = New Point(8, 224)
                txtNam2.Location = New Point(170, 224)
                txtNam2.Width = 346
                lblNamBlockText2.Location = New Point(170, 208)
            Else
                txtNam2.Location = New Point(8, 224)
                txtNam2.Width = 277
            End If

        ElseIf grp = iCntTxt Then
            lstTextDef.Width = 280
            lstTextDef.Height = 147
            lstTextDef.Location = New Point(8, 38)
            cmdIn2Lb.Location = New Point(294, 90)
            cmdLb2In.Location = New Point(294, 108)
            cmdLstLoe.Location = New Point(294, 126)
            EliminateLabel.Visible = True
            lblNamBlockText2.Location = New Point(282, 189)
            txtNam1.Location = New Point(8, 224)
            txtNam1.Width = 280
            lblSplitLine1.Visible = True
            lblSplitLine2.Visible = True
            txtNam2.Location = New Point(312, 204)
            txtNam2.Width = 204
            txtNam3.Visible = True
        Else
            lstTextDef.Width = 240
            lstTextDef.Height = 199
            lstTextDef.Location = New Point(8, 38)
            cmdIn2Lb.Location = New Point(260, 102)
            cmdLb2In.Location = New Point(260, 120)
            cmdLstLoe.Location = New Point(260, 138)
            SortFirstButton.Location = New Point(260, 159)
            SortUpButton.Location = New Point(260, 176)
            SortDownButton.Location = New Point(260, 193)
            cmdSrtLst.Location = New Point(260, 210)
            txtNam1.Location = New Point(350, 51)
            txtNam1.Width = 151
            txtNam2.Location = New Point(350, 74)
            txtNam2.Width = 151
            EliminateLabel.Visible = False
        End If

        ' From here the flag is true only for ordinary two-row groups; e.g. grp 8 gives False
        ' (sort buttons and txtNam1 hidden), while grp 5 gives True.
        isNameExpanded = Not isNameExpanded AndAlso grp <> 16 AndAlso grp <> iCntTxt
        SortFirstButton.Visible = isNameExpanded
        SortUpButton.Visible = isNameExpanded
        SortDownButton.Visible = isNameExpanded
        cmdSrtLst.Visible = isNameExpanded
        cmdLoeText.Visible = isNameExpanded
        lblNamExp1.Visible = isNameExpanded
        lblNamExp2.Visible = isNameExpanded
        txtNam1.Visible = isNameExpanded
        NameLabel1.Visible = isNameExpanded
        NameLabel2.Visible = isNameExpanded

        ' Groups 16 and iCntTxt also lose txtNam1 through the flag above, so it is shown again
        ' here along with its caption.
        If grp = 16 Then
            txtNam1.Visible = True
            lblNamExp1.Visible = True
            lblNamExp5.Visible = False
            lblNamBlockText1.Visible = True
            lblNamBlockText2.Visible = True

        ElseIf grp = iCntTxt Then
            txtNam1.Visible = True
            lblNamExp1.Visible = True
            lblNamExp4.Visible = False
            lblNamExp6.Visible = True
            lblNamBlockText1.Visible = True
            lblNamBlockText2.Visible = True

        Else
            lblNamExp5.Visible = True
            lblNamBlockText1.Visible = False
            lblNamBlockText2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Empties the array of one group, or of all groups when grp is 99, sets its count to 0 and
    ''' calls TransArr2Frm for that group.
    ''' </summary>
    Public Sub InitTextDefinit(ByVal grp As Byte)
        'Initialisierung der Text-Konvertierungsarrays

        If grp = 99 OrElse grp = 1 Then
            ' (1, 0) gives two rows and one column, which stays unused because the count is 0;
            ' single-row groups use (0, 0) instead.
            ReDim sConvQO(1, 0) : bCntO(1) = 0
            TransArr2Frm(1)
        End If
        If grp = 99 OrElse grp = 2 Then
            ReDim sConvPO(1, 0) : bCntO(2) = 0
            TransArr2Frm(2)
        End If
        If grp = 99 OrElse grp = 3 Then
            ReDim sConvLO(1, 0) : bCntO(3) = 0
            TransArr2Frm(3)
        End If
        If grp = 99 OrElse grp = 4 Then
            ReDim sConvEO(0, 0) : bCntO(4) = 0
            TransArr2Frm(4)
        End If
        If grp = 99 OrElse grp = 5 Then
            ReDim sConvTO(1, 0) : bCntO(5) = 0
            TransArr2Frm(5)
        End If
        If grp = 99 OrElse grp = 6 Then
            ReDim sConvBO(0, 0) : bCntO(6) = 0
            TransArr2Frm(6)
        End If
        If grp = 99 OrElse grp = 7 Then
            ReDim sConvNO(1, 0) : bCntO(7) = 0
            TransArr2Frm(7)
        End If
        If grp = 99 OrElse grp = 8 Then
            ReDim sConvMtO(0, 0) : bCntO(8) = 0
            TransArr2Frm(8)
        End If
        If grp = 99 OrElse grp = 9 Then
            ReDim sConvTbO(0, 0) : bCntO(9) = 0
            TransArr2Frm(9)
        End If
        If grp = 99 OrElse grp = 10 Then
            ReDim sConvOO(1, 0) : bCntO(10) = 0
            TransArr2Frm(10)
        End If
        If grp = 99 OrElse grp = 11 Then
            ReDim sConvStO(0, 0) : bCntO(11) = 0
            TransArr2Frm(11)
        End If
        If grp = 99 OrElse grp = 12 Then
            ReDim sConvZeO(0, 0) : bCntO(12) = 0
            TransArr2Frm(12)
        End If
        If grp = 99 OrElse grp = 13 Then
            ReDim sConvBeO(0, 0) : bCntO(13) = 0
            TransArr2Frm(13)
        End If
        If grp = 99 OrElse grp = 14 Then
            ReDim sConvLeO(1, 0) : bCntO(14) = 0
            TransArr2Frm(14)
        End If
        If grp = 99 OrElse grp = 15 Then
            ReDim sConvEtO(0, 0) : bCntO(15) = 0
            TransArr2Frm(15)
        End If
        If grp = 99 OrElse grp = 16 Then
            ReDim sConvBtO(1, 0) : bCntO(16) = 0
            TransArr2Frm(16)
        End If
        If grp = 99 OrElse grp = 17 Then
            ReDim sConvTgO(0, 0) : bCntO(17) = 0
            TransArr2Frm(17)
        End If
        If grp = 99 OrElse grp = 18 Then
            ReDim sConvTmO(1, 0) : bCntO(18) = 0
            TransArr2Frm(18)
        End If
        If grp = 99 OrElse grp = 19 Then
            ReDim sConvTvO(1, 0) : bCntO(19) = 0
            TransArr2Frm(19)
        End If
        If grp = 99 OrElse grp = iCntTxt Then
            ReDim sConvSlO(1, 0) : bCntO(iCntTxt) = 0
            TransArr2Frm(iCntTxt)
        End If
        ' Group 0 is handled last, so with grp 99 the TransArr2Frm call for group 0 comes after
        ' all the others.
        If grp = 99 OrElse grp = 0 Then
            ReDim sConvDO(1, 0) : bCntO(0) = 0
            TransArr2Frm(0)
        End If
    End Sub

    ''' <summary>
    ''' Empties sConvMO and bCntMO; since the count is 0, the refill leaves lstMovText empty.
    ''' </summary>
    Public Sub InitMoveTextDefinit()
        'Initialisierung der Text-Konvertierungsarrays MoveText Prosa, der Text "Eintraege" leer

        ReDim sConvMO(1, 0) : bCntMO = 0
        FillLstBoxMoveText()
    End Sub

    Public Sub InitMoveTagDefinit()
        'Initialisierung der Text-Konvertierungsarrays MoveText Text, die Tag "Eintraege" leer

        ReDim sConvMGO(1, 0) : _moveTagCount = 0
        FillLstBoxMoveTag()
    End Sub

    ''' <summary>
    ''' Four rows, matching the four fields of each exchange-text row.
    ''' </summary>
    Public Sub InitXchTextDefinit()
        'Initialisierung der Text-Konvertierungsarrays

        ReDim sConvXO(3, 0) : _exchangeTextCount = 0
        FillLstBoxXchText()
    End Sub

    ''' <summary>
    ''' Copies the current lstTextDef rows into the array that belongs to group bD and updates its
    ''' count.
    ''' </summary>
    Private Sub TransFrm2Arr(ByVal bD As Byte)  'EINGABE, S=Schlüssel, Ü=Ersetzung
        Select Case bD
            Case 0 : TransLiBo2Arr(sConvDO, bD)
            Case 1 : TransLiBo2Arr(sConvQO, bD)
            Case 2 : TransLiBo2Arr(sConvPO, bD)
            Case 3 : TransLiBo2Arr(sConvLO, bD)
            Case 4 : TransLiBo2Arr(sConvEO, bD)
            Case 5 : TransLiBo2Arr(sConvTO, bD)
            Case 6 : TransLiBo2Arr(sConvBO, bD)
            Case 7 : TransLiBo2Arr(sConvNO, bD)

            ' Group 8 is also sorted on row 0 over its used entries, and the list is refilled so
            ' it shows the sorted order.
            Case 8 : TransLiBo2Arr(sConvMtO, bD)
                Base.SortStringZbu(sConvMtO, 0, bCntO(8) - 1, 0)
                FillLstBox(sConvMtO, 8)

            Case 9 : TransLiBo2Arr(sConvTbO, bD)
            Case 10 : TransLiBo2Arr(sConvOO, bD)
            Case 11 : TransLiBo2Arr(sConvStO, bD)
            Case 12 : TransLiBo2Arr(sConvZeO, bD)
            Case 13 : TransLiBo2Arr(sConvBeO, bD)
            Case 14 : TransLiBo2Arr(sConvLeO, bD)
            Case 15 : TransLiBo2Arr(sConvEtO, bD)
            Case 16 : TransLiBo2Arr(sConvBtO, bD)
            Case 17 : TransLiBo2Arr(sConvTgO, bD)
            Case 18 : TransLiBo2Arr(sConvTmO, bD)
            Case 19 : TransLiBo2Arr(sConvTvO, bD)
            ' iCntTxt serves as a case label here as well, so it must differ from 0–19 for this
            ' branch to be reached.
            Case iCntTxt : TransLiBo2Arr(sConvSlO, bD)
        End Select
    End Sub

    ''' <summary>
    ''' ByRef lets the ReDim replace the caller's shared array; any previous contents are discarded,
    ''' not preserved.
    ''' </summary>
    Private Sub TransLiBo2Arr(ByRef arr(,) As String, ByVal grp As Byte)
        Dim bDim As Int32, tLe As String, iEl As Int32, sLKU As Int32 = lstTextDef.Items.Count,
            isEliGrp As Boolean = Array.IndexOf(EliminatedGroups, grp.ToString) >= 0

        ' Upper row bound 0 for single-row groups and 1 otherwise; bDim is reused as the loop
        ' index after the ReDim.
        bDim = IIf(isEliGrp, 0, 1)
        ' With an empty list this gives a second dimension of length zero, and the count becomes
        ' 0.
        ReDim arr(bDim, sLKU - 1)
        If sLKU > 0 Then
            For bDim = 0 To sLKU - 1
                ' Example: "Muller |=| Müller" becomes "Muller¤Müller" and splits into row 0
                ' "Muller" and row 1 "Müller"; only the first "¤" splits, so any later separator
                ' stays as "¤" in row 1.
                tLe = lstTextDef.Items(bDim).ToString.Replace(PairSeparator, "¤") 'Separator wird ersetzt
                ' Empty rows leave both slots of that column unset (Nothing).
                If tLe.Length > 0 Then
                    iEl = tLe.IndexOf("¤")
                    If iEl >= 0 AndAlso Not isEliGrp Then
                        arr(0, bDim) = tLe.Substring(0, iEl)
                        arr(1, bDim) = tLe.Substring(iEl + 1)
                    ElseIf Not isEliGrp Then
                        arr(0, bDim) = tLe
                        arr(1, bDim) = ""
                    Else
                        ' Single-row groups keep the whole text, including any separator in it.
                        arr(0, bDim) = tLe                                  'ganze tLe
                    End If
                End If
            Next
        End If
        ' The count always equals the number of list rows, empty rows included.
        bCntO(grp) = sLKU
    End Sub

    ''' <summary>
    ''' Two-row reader for lstMovText into sConvMO, setting bCntMO; it splits rows the same way as
    ''' TransLiBo2Arr.
    ''' </summary>
    Private Sub TransLiBoMoveText2Arr(ByRef arr(,) As String)
        'aehnlich "TransLiBoMoveTag2Arr"

        Dim bDim As Byte = 1, tLe As String, iEl As Int32, sLKU As Byte = lstMovText.Items.Count

        ReDim arr(bDim, sLKU - 1)
        If sLKU > 0 Then
            For bDim = 0 To sLKU - 1
                tLe = lstMovText.Items(bDim).ToString.Replace(PairSeparator, "¤") 'Separator wird ersetzt
                If tLe.Length > 0 Then
                    iEl = tLe.IndexOf("¤")
                    If iEl >= 0 Then
                        arr(0, bDim) = tLe.Substring(0, iEl)
                        arr(1, bDim) = tLe.Substring(iEl + 1)
                    Else
                        arr(0, bDim) = tLe
                        arr(1, bDim) = ""
                    End If
                End If
            Next
        End If
        bCntMO = sLKU
    End Sub

    ''' <summary>
    ''' Two-row reader for lstMovTag into sConvMGO, setting _moveTagCount.
    ''' </summary>
    Private Sub TransLiBoMoveTag2Arr(ByRef arr(,) As String)
        'aehnlich "TransLiBoMoveText2Arr"
        Dim bDim As Byte = 1, tLe As String, iEl As Int32, sLKU As Byte = lstMovTag.Items.Count

        ReDim arr(bDim, sLKU - 1)
        If sLKU > 0 Then
            For bDim = 0 To sLKU - 1
                tLe = lstMovTag.Items(bDim).ToString.Replace(PairSeparator, "¤") 'Separator wird ersetzt
                If tLe.Length > 0 Then
                    iEl = tLe.IndexOf("¤")
                    If iEl >= 0 Then
                        arr(0, bDim) = tLe.Substring(0, iEl)
                        arr(1, bDim) = tLe.Substring(iEl + 1)
                    Else
                        arr(0, bDim) = tLe
                        arr(1, bDim) = ""
                    End If
                End If
            Next
        End If
        _moveTagCount = sLKU
    End Sub

    ''' <summary>
    ''' Splits each exchange row at every separator and stores the parts in rows 0–3 in order; rows
    ''' with fewer parts leave the remaining slots unset.
    ''' </summary>
    Private Sub TransLiBoXchText2Arr(ByRef arr(,) As String)
        Dim ix As Int32, bDim As Byte = 3, tLe As String, sAry() As String, sLKU As Byte = lstXchText.Items.Count

        ReDim arr(bDim, sLKU - 1)
        If sLKU > 0 Then
            For bDim = 0 To sLKU - 1
                tLe = lstXchText.Items(bDim).ToString.Replace(PairSeparator, "¤") 'Separator wird ersetzt
                If tLe.Length > 0 Then
                    ' Example: "a |=| b |=| c |=| d" yields the four parts a, b, c and d.
                    sAry = tLe.Split("¤"c)
                    For ix = 0 To sAry.Length - 1
                        arr(ix, bDim) = sAry(ix)                            'Standard Quelle, Ziel, undefiniert, Bedingung in Quelle
                    Next
                End If

            Next
        End If
        _exchangeTextCount = sLKU
    End Sub

#End Region

#Region "Events"
    ''' <summary>
    ''' Resets the group selected in the combo box, then copies the list back into the array of
    ''' _currentDataType so array and count match what the list shows.
    ''' </summary>
    Private Sub CmdLoeGrp_Click(sender As Object, e As EventArgs) Handles cmdLoeGrp.Click
        txtNam1.Text = "" : txtNam2.Text = ""                               'Textloeschgruppe einlesen
        InitTextDefinit(CByte(idx2grp(cmbTextGrp.SelectedIndex)))

        WriteTss(Base.InsDat(Messages(63), CStr(lstTextDef.Items.Count), "", "", "")) 'Anzahl der Definitionen
        TransFrm2Arr(_currentDataType)
        SetTextOptColor("L"c)
    End Sub

    Private Sub CmdLoeText_Click(sender As Object, e As EventArgs) Handles cmdLoeText.Click
        txtNam1.Text = "" : txtNam2.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the move-text definitions and then reads the empty list back, so sConvMO ends up with
    ''' no columns and bCntMO is 0.
    ''' </summary>
    Private Sub CmdMtLoeGrp_Click(sender As Object, e As EventArgs) Handles cmdMtLoeGrp.Click
        ClearLiBoMt()
        ' Red marks the move-text option as changed.
        chkMoveText.ForeColor = Color.Red
        InitMoveTextDefinit()
        TransLiBoMoveText2Arr(sConvMO)
    End Sub

    ''' <summary>
    ''' Same sequence as for move text, applied to sConvMGO and _moveTagCount.
    ''' </summary>
    Private Sub CmdMtagLoeGrp_Click(sender As Object, e As EventArgs) Handles cmdMtagLoeGrp.Click
        ClearLiBoMtag()
        chkMoveTag.ForeColor = Color.Red
        InitMoveTagDefinit()
        TransLiBoMoveTag2Arr(sConvMGO)
    End Sub

    ''' <summary>
    ''' Resets the exchange-text definitions, reports the new row count and then reads the list back
    ''' into sConvXO.
    ''' </summary>
    Private Sub CmdXtLoeGrp_Click(sender As Object, e As EventArgs) Handles cmdXtLoeGrp.Click
        ClearLiBoXt()
        InitXchTextDefinit()
        SetXchTextColor("L"c)
        WriteTss(Base.InsDat(Messages(63), CStr(lstXchText.Items.Count), "", "", "")) 'Anzahl der Definitionen
        TransLiBoXchText2Arr(sConvXO)
    End Sub
#End Region

End Class
