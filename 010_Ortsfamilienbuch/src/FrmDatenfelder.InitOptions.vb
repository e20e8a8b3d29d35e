' Defaults of the data field window and the check of the special sort date.
Partial Public Class FrmDatenfelder

    ' State of every input control as the designer built it, taken at the first InitOptionForm.
    Private dfSnap As Dictionary(Of Control, Object)

    Private Sub SnapWalk(c As Control, restore As Boolean)
        For Each k As Control In c.Controls
            If TypeOf k Is CheckBox OrElse TypeOf k Is RadioButton OrElse TypeOf k Is TextBox OrElse
               TypeOf k Is NumericUpDown OrElse TypeOf k Is ComboBox Then
                If restore Then
                    Dim v As Object = Nothing
                    If dfSnap.TryGetValue(k, v) Then
                        If TypeOf k Is CheckBox Then
                            CType(k, CheckBox).Checked = CBool(v)
                        ElseIf TypeOf k Is RadioButton Then
                            If CBool(v) Then CType(k, RadioButton).Checked = True
                        ElseIf TypeOf k Is TextBox Then
                            k.Text = CStr(v)
                        ElseIf TypeOf k Is NumericUpDown Then
                            CType(k, NumericUpDown).Value = CDec(v)
                        Else
                            Dim cb As ComboBox = CType(k, ComboBox)
                            cb.SelectedIndex = Math.Min(CInt(v), cb.Items.Count - 1)
                        End If
                    End If
                Else
                    If TypeOf k Is CheckBox Then
                        dfSnap(k) = CType(k, CheckBox).Checked
                    ElseIf TypeOf k Is RadioButton Then
                        dfSnap(k) = CType(k, RadioButton).Checked
                    ElseIf TypeOf k Is TextBox Then
                        dfSnap(k) = k.Text
                    ElseIf TypeOf k Is NumericUpDown Then
                        dfSnap(k) = CType(k, NumericUpDown).Value
                    Else
                        dfSnap(k) = CType(k, ComboBox).SelectedIndex
                    End If
                End If
            End If
            If k.HasChildren Then SnapWalk(k, restore)
        Next
    End Sub

    ''' <summary>
    ''' Puts the window back to the defaults of a new project: the designer state plus the data
    ''' fields a family book normally shows (occupation, religion, places, notes, sources, events).
    ''' </summary>
    Public Sub InitOptionForm()
        If dfSnap Is Nothing Then
            dfSnap = New Dictionary(Of Control, Object)
            SnapWalk(Me, False)
        Else
            SnapWalk(Me, True)
        End If
        For Each c As CheckBox In {chkAusbild, chkBeruf, chkBuergOrt, chkDivers, chkFamName, chkKommEhe, chkKommPers, chkLebensOrt,
                                   chkQuelleP, chkQuelleE, chkKomEEven, chkKomPEven, chkReligion, chkTodesUrsache, chkStdAtt, chkStdEveEhe,
                                   chkStdEvePers, chkKommLBo, chkKommBer, chkKommName, chkAdop, chkKommFnam, chkHofname, chkKommHof,
                                   chkPaAusbild, chkPaBeruf, chkPaBuergOrt, chkPaDivers, chkPaFamName, chkPaKommEhe, chkPaKommPers,
                                   chkPaLebensOrt, chkPaQuelleP, chkPaQuelleE, chkPaKomEEven, chkPaKomPEven, chkPaReligion, chkPaTodUrsache,
                                   chkPaStdAtt, chkPaStdEveEhe, chkPaStdEvePers, chkPaKommLBo, chkPaKommBer, chkPaKommName, chkPaAdop,
                                   chkPaKommFnam, chkPaHofname, chkPaKommHof,
                                   chkKiZd, chkKiNnam, chkKiAdop, chkKiZn, chkKiTodesUrsache, chkKiOccu,
                                   chkTaufe, chkWeiBez, chkRelaEvent, chkKindKomp, chkPartChil, chkEltern, chkKind, chkPartnership,
                                   chkTrennLinie, chkNaviNmbr, chkResnConf, chkResnPriv, chkPlaces, chkPlacesOsm}
            c.Checked = True
        Next
        For Each cb As ComboBox In {cmbSrt1, cmbSrt2, cmbSrt3, cmbSrt4, cmbSoDat, cmbRufNam, cmbAltName, cmbChilSequNr, cmbLfdNr,
                                    cmbNrSchema, cmbSort, cmbOptHist, cmbOptHistSpec, cmbPlacesUmapSer}
            If cb.Items.Count > 0 Then cb.SelectedIndex = 0
        Next
        ' Standard sort: surname, given name, date.
        If cmbSrt1.Items.Count > 3 Then cmbSrt1.SelectedIndex = 1 : cmbSrt2.SelectedIndex = 2 : cmbSrt3.SelectedIndex = 3
        nudLzHei.Value = Math.Min(nudLzHei.Maximum, 4)
        nudStartZiff.Value = 1
        OFB.sWasZeiFile = "" : txtWasZeiDatei.Text = ""
        OFB.boTypMed = True
        txtSoDat1.Text = "" : txtSoDat2.Text = "" : txtSoDat3.Text = ""
        OFB.InitSortDatAll()
        CheckSrtSoDat(False)
    End Sub

    ''' <summary>
    ''' The special sort field (chkSoDat): a standard field of cmbSoDat or, with "00", the tags of
    ''' txtSoDat1..3 ("TAG value" of level 1, then up to two level-2 tags), one of the sort places
    ''' taking "Sonderfeld". Without a field or tag the option is switched off; with bo True the
    ''' reason is shown. Sets sSrtDef/bAnzSoTag for the reader and the sort keys. Returns whether
    ''' the special field is in use.
    ''' </summary>
    Public Function CheckSrtSoDat(bo As Boolean) As Boolean
        Dim iSpec As Integer = 4 ' "Sonderfeld" in cmbSrt1..4
        Dim cbs() As ComboBox = {cmbSrt1, cmbSrt2, cmbSrt3, cmbSrt4}
        Dim t() As String = {txtSoDat1.Text.Trim, txtSoDat2.Text.Trim, txtSoDat3.Text.Trim}
        Dim boOwn As Boolean = cmbSoDat.SelectedIndex <= 0
        If chkSoDat.Checked AndAlso boOwn AndAlso t(0).Length = 0 Then
            chkSoDat.Checked = False
            If bo Then tssLabel.Text = OFB.lMs(310)
        ElseIf chkSoDat.Checked AndAlso Array.FindIndex(cbs, Function(c) c.SelectedIndex = iSpec) < 0 Then
            ' The special field takes the first empty sort place (or the last one).
            Dim cbE As ComboBox = cmbSrt4
            For Each cb As ComboBox In cbs
                If cb.SelectedIndex <= 0 Then cbE = cb : Exit For
            Next
            If cbE.Items.Count > iSpec Then cbE.SelectedIndex = iSpec
        End If
        If Not chkSoDat.Checked Then
            For Each cb As ComboBox In cbs
                If cb.SelectedIndex = iSpec Then cb.SelectedIndex = 0
            Next
            chkSoDatAus.Checked = False
        End If
        cmbSoDat.Enabled = chkSoDat.Checked : chkSoDatAus.Enabled = chkSoDat.Checked
        For Each tb As TextBox In {txtSoDat1, txtSoDat2, txtSoDat3} : tb.Enabled = chkSoDat.Checked AndAlso boOwn : Next
        OFB.boSrtSoDat = chkSoDat.Checked
        OFB.bSrtStdIdx = If(chkSoDat.Checked AndAlso Not boOwn, CInt(Val(cmbSoDat.Text)), 0)
        OFB.bAnzSoTag = 0
        For i As Integer = 0 To 2
            OFB.sSrtDef(i) = If(i = 0, "1 ", "2 ") & t(i).ToUpper
            If chkSoDat.Checked AndAlso boOwn AndAlso t(i).Length > 0 AndAlso OFB.bAnzSoTag = i Then OFB.bAnzSoTag = i + 1
        Next
        CheckSrtAus()
        Return chkSoDat.Checked
    End Function

End Class
