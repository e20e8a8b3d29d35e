' Loads one stored profile entry into the GEDCOM form's controls. TransOgpData receives a key
' naming a control group and the saved value for it, and writes that value into checkboxes, radio
' buttons, text boxes, list boxes and checked list items. Flag values are strings of '0'/'1'
' characters read by position, and text values are fields separated by ';' or '¤'. Some keys are
' passed on to FillArrAdd1 or FillArrAdd2 with a slot number. Each call handles one key; where two
' keys touch the same control, as with the occupation keys, the later call decides the result.
Imports OFB.Base
Imports OFB.Funktionen
Imports OFB.Ged_Base

Partial Public Class FrmGedcom
    Inherits Form

#Region "Aufbereitung der übergebenen Daten des Profiles ..."

    ''' <summary>
    ''' Decodes value u for key s. An empty key does nothing, not even the unknown-key warning. s
    ''' and u must not be Nothing, because s.Length and the string calls on u would throw. A key not
    ''' listed below shows a warning with the key inserted, and no control changes.
    ''' </summary>
    Private Sub TransOgpData(ByVal s As String, ByVal u As String)

        If s.Length > 0 Then
            Select Case s

                Case "grpSpezDefN"
                    ' Padding with '0' lets shorter strings load: missing positions read as
                    ' unchecked, and characters beyond position 14 are ignored. Example: "101"
                    ' becomes "101000000000000", so only chkSpezKartNr and chkSpezBueOrt are
                    ' checked.
                    u = u.PadRight(15, "0")
                    chkSpezKartNr.Checked = ("1" = u(0))
                    chkSpezRel.Checked = ("1" = u(1))
                    chkSpezBueOrt.Checked = ("1" = u(2))
                    chkSpezLebOrt.Checked = ("1" = u(3))
                    chkSpezMarNam.Checked = ("1" = u(4))
                    chkSpezNonMar.Checked = ("1" = u(5))
                    chkSpezDiv.Checked = ("1" = u(6))
                    chkSpezAddr.Checked = ("1" = u(7))
                    chkSpezSpGp.Checked = ("1" = u(8))
                    chkSpezOccu.Checked = ("1" = u(9))
                    chkSpezAdop.Checked = ("1" = u(10))
                    chkSpezRuf.Checked = ("1" = u(11))
                    chkSpezDsSp.Checked = ("1" = u(12))
                    chkSpezName.Checked = ("1" = u(13))
                    chkSpezHofNam.Checked = ("1" = u(14))

                Case "grpKartNrMeth"
                    ' Radio flags are assigned in order. If both characters are 0, neither button
                    ' of the pair ends up selected. With two 1s, the assignment to rdbKartNr2 is
                    ' the last one made.
                    u = u.PadRight(2, "0")
                    rdbKartNr1.Checked = ("1" = u(0))
                    rdbKartNr2.Checked = ("1" = u(1))

                Case "txtKartNr"
                    ' Appending four separators guarantees at least five array elements, so
                    ' indexing never fails on short values. Only the first two fields are used
                    ' here and any further fields are dropped. Example: "12" becomes "12;;;;",
                    ' giving "12" and an empty second text.
                    Dim Feld As String() = (u & ";;;;").Split(";")
                    txtKartNr1.Text = Feld(0)
                    txtKartNr2.Text = Feld(1)

                Case "grpRelMeth"
                    ' Unlike the radio groups, these five flags drive independent checkboxes, so
                    ' any combination loads exactly as stored.
                    u = u.PadRight(5, "0")
                    chkRel1.Checked = ("1" = u(0))
                    chkRel2.Checked = ("1" = u(1))
                    chkRel3.Checked = ("1" = u(2))
                    chkRel4.Checked = ("1" = u(3))
                    chkRel5.Checked = ("1" = u(4))

                Case "txtRel2"
                    txtRel2.Text = u

                Case "grpBueOrtMeth"
                    u = u.PadRight(5, "0")
                    rdbBueOrt1.Checked = ("1" = u(0))
                    rdbBueOrt2.Checked = ("1" = u(1))
                    rdbBueOrt3.Checked = ("1" = u(2))
                    rdbBueOrt4.Checked = ("1" = u(3))
                    rdbBueOrt5.Checked = ("1" = u(4))

                Case "txtBueOrt"
                    ' The five fields fill the five place text boxes in order. A text that itself
                    ' contains ';' cannot round-trip, because it would split into the next box.
                    Dim Feld As String() = (u & ";;;;").Split(";")
                    txtBueOrt1.Text = Feld(0)
                    txtBueOrt2.Text = Feld(1)
                    txtBueOrt3.Text = Feld(2)
                    txtBueOrt4.Text = Feld(3)
                    txtBueOrt5.Text = Feld(4)

                Case "grpLebOrtMeth"
                    ' Six flags here, one per button rdbLebOrt1 to rdbLebOrt6, while the matching
                    ' text key below fills only five boxes.
                    u = u.PadRight(6, "0")
                    rdbLebOrt1.Checked = ("1" = u(0))
                    rdbLebOrt2.Checked = ("1" = u(1))
                    rdbLebOrt3.Checked = ("1" = u(2))
                    rdbLebOrt4.Checked = ("1" = u(3))
                    rdbLebOrt5.Checked = ("1" = u(4))
                    rdbLebOrt6.Checked = ("1" = u(5))

                Case "txtLebOrt"
                    Dim Feld As String() = (u & ";;;;").Split(";")
                    txtLebOrt1.Text = Feld(0)
                    txtLebOrt2.Text = Feld(1)
                    txtLebOrt3.Text = Feld(2)
                    txtLebOrt4.Text = Feld(3)
                    txtLebOrt5.Text = Feld(4)

                Case "grpHofNamMeth"
                    u = u.PadRight(5, "0")
                    rdbHofNam1.Checked = ("1" = u(0))
                    rdbHofNam2.Checked = ("1" = u(1))
                    rdbHofNam3.Checked = ("1" = u(2))
                    rdbHofNam4.Checked = ("1" = u(3))
                    rdbHofNam5.Checked = ("1" = u(4))

                Case "txtHofNam"
                    Dim Feld As String() = (u & ";;;;").Split(";")
                    txtHofNam1.Text = Feld(0)
                    txtHofNam2.Text = Feld(1)
                    txtHofNam3.Text = Feld(2)
                    txtHofNam4.Text = Feld(3)
                    txtHofNam5.Text = Feld(4)

                Case "grpMarNamMeth" '//Superkomplizierung
                    ' The value has two parts separated by ';': four flags for the rdbHeirNam
                    ' buttons, then two flags for the married-name options. Appending one ';'
                    ' ensures Feld(1) exists even when the second part is absent.
                    Dim Feld As String() = (u & ";").Split(";")
                    u = Feld(0).PadRight(4, "0")
                    rdbHeirNam1.Checked = ("1" = u(0))
                    rdbHeirNam2.Checked = ("1" = u(1))
                    rdbHeirNam3.Checked = ("1" = u(2))
                    rdbHeirNam4.Checked = ("1" = u(3))
                    ' A missing second part defaults to "01": chkMarNam unchecked and
                    ' rdbMarNamLast selected. A one-character part such as "1" is padded to "10",
                    ' which checks chkMarNam and selects rdbMarNamFrst.
                    If Feld(1).Length = 0 Then Feld(1) = "01"
                    u = Feld(1).PadRight(2, "0")
                    chkMarNam.Checked = ("1" = u(0))
                    rdbMarNamLast.Checked = ("1" = u(1))
                    ' Setting rdbMarNamFrst to the opposite of rdbMarNamLast keeps exactly one of
                    ' the two selected, whatever the stored characters are.
                    rdbMarNamFrst.Checked = Not rdbMarNamLast.Checked

                Case "txtMarNam"
                    ' Three appended separators give at least four elements. An empty fourth field
                    ' is replaced by "married", so txtHeirNam4 is never left blank on load.
                    ' Example: "a;b" yields "a", "b", "" and "married".
                    Dim Feld As String() = (u & ";;;").Split(";")
                    txtHeirNam1.Text = Feld(0)
                    txtHeirNam2.Text = Feld(1)
                    txtHeirNam3.Text = Feld(2)
                    txtHeirNam4.Text = IIf(Feld(3) = "", "married", Feld(3))

                Case "grpNonMarMeth"
                    u = u.PadRight(4, "0")
                    rdbNonMar1.Checked = ("1" = u(0))
                    rdbNonMar2.Checked = ("1" = u(1))
                    rdbNonMar3.Checked = ("1" = u(2))
                    rdbNonMar4.Checked = ("1" = u(3))

                Case "txtNonMar"
                    Dim Feld As String() = (u & ";;;;").Split(";")
                    txtNonMar1.Text = Feld(0)
                    txtNonMar2.Text = Feld(1)
                    txtNonMar3.Text = Feld(2)
                    ' The fourth and fifth fields fill the two end-text boxes txtNonMarEnd11 and
                    ' txtNonMarEnd12.
                    txtNonMarEnd11.Text = Feld(3)
                    txtNonMarEnd12.Text = Feld(4)

                Case "grpOccuMeth"
                    u = u.PadRight(2, "0")
                    rdbOccu1.Checked = ("1" = u(0))
                    rdbOccu2.Checked = ("1" = u(1))

                Case "txtOccu"
                    ' A value without ';' is taken as a single text: rdbOccu2 is selected and the
                    ' text is copied into both boxes, so "smith" becomes "smith;smith". Because
                    ' this sets rdbOccu2, a grpOccuMeth entry loaded afterwards overrides it,
                    ' while one loaded before is overridden.
                    If -1 = u.IndexOf(";") Then
                        rdbOccu2.Checked = True
                        u = u & ";" & u
                    End If
                    Dim Feld As String() = (u & ";;").Split(";")
                    txtOccu1.Text = Feld(0)
                    txtOccu2.Text = Feld(1)

                Case "grpAddrMeth"
                    ' The first two flags pick one of the two address radio buttons. The remaining
                    ' four set independent checkboxes.
                    u = u.PadRight(6, "0")
                    rdbAddr1.Checked = ("1" = u(0))
                    rdbAddr2.Checked = ("1" = u(1))
                    chkAddrNam.Checked = ("1" = u(2))
                    chkPhon.Checked = ("1" = u(3))
                    chkEF.Checked = ("1" = u(4))
                    chkWU.Checked = ("1" = u(5))

                Case "grpAdopMeth"
                    u = u.PadRight(4, "0")
                    chkAdop1.Checked = ("1" = u(0))
                    chkAdop2.Checked = ("1" = u(1))
                    chkAdop3.Checked = ("1" = u(2))
                    chkAdop4.Checked = ("1" = u(3))

                Case "txtElKiBez"
                    ' This key uses '¤' as separator, and three appended '¤' ensure four elements.
                    ' The split is stored in the class field arrFrm rather than a local, so the
                    ' four texts stay in arrFrm after this call.
                    arrFrm = (u & "¤¤¤").Split("¤")
                    txtKiElA.Text = arrFrm(0)
                    txtKiElB.Text = arrFrm(1)
                    txtKiElU.Text = arrFrm(2)
                    txtKiElF.Text = arrFrm(3)

                Case "grpSpGp"
                    ' Sixteen flags: the first eight set chkPer1 to chkPer8, the next eight set
                    ' chkEhe1 to chkEhe8.
                    u = u.PadRight(16, "0")
                    chkPer1.Checked = ("1" = u(0))
                    chkPer2.Checked = ("1" = u(1))
                    chkPer3.Checked = ("1" = u(2))
                    chkPer4.Checked = ("1" = u(3))
                    chkPer5.Checked = ("1" = u(4))
                    chkPer6.Checked = ("1" = u(5))
                    chkPer7.Checked = ("1" = u(6))
                    chkPer8.Checked = ("1" = u(7))
                    chkEhe1.Checked = ("1" = u(8))
                    chkEhe2.Checked = ("1" = u(9))
                    chkEhe3.Checked = ("1" = u(10))
                    chkEhe4.Checked = ("1" = u(11))
                    chkEhe5.Checked = ("1" = u(12))
                    chkEhe6.Checked = ("1" = u(13))
                    chkEhe7.Checked = ("1" = u(14))
                    chkEhe8.Checked = ("1" = u(15))

                Case "txtSpGp1"
                    ' Two appended separators ensure the three fields indexed here. The same
                    ' layout repeats for each of the eight txtSpGp keys, each filling its own
                    ' three boxes.
                    Dim Feld As String() = (u & ";;").Split(";")
                    txtSpGp11.Text = Feld(0)
                    txtSpGp12.Text = Feld(1)
                    txtSpGp13.Text = Feld(2)
                Case "txtSpGp2"
                    Dim Feld As String() = (u & ";;").Split(";")
                    txtSpGp21.Text = Feld(0)
                    txtSpGp22.Text = Feld(1)
                    txtSpGp23.Text = Feld(2)
                Case "txtSpGp3"
                    Dim Feld As String() = (u & ";;").Split(";")
                    txtSpGp31.Text = Feld(0)
                    txtSpGp32.Text = Feld(1)
                    txtSpGp33.Text = Feld(2)
                Case "txtSpGp4"
                    Dim Feld As String() = (u & ";;").Split(";")
                    txtSpGp41.Text = Feld(0)
                    txtSpGp42.Text = Feld(1)
                    txtSpGp43.Text = Feld(2)
                Case "txtSpGp5"
                    Dim Feld As String() = (u & ";;").Split(";")
                    txtSpGp51.Text = Feld(0)
                    txtSpGp52.Text = Feld(1)
                    txtSpGp53.Text = Feld(2)
                Case "txtSpGp6"
                    Dim Feld As String() = (u & ";;").Split(";")
                    txtSpGp61.Text = Feld(0)
                    txtSpGp62.Text = Feld(1)
                    txtSpGp63.Text = Feld(2)
                Case "txtSpGp7"
                    Dim Feld As String() = (u & ";;").Split(";")
                    txtSpGp71.Text = Feld(0)
                    txtSpGp72.Text = Feld(1)
                    txtSpGp73.Text = Feld(2)
                Case "txtSpGp8"
                    Dim Feld As String() = (u & ";;").Split(";")
                    txtSpGp81.Text = Feld(0)
                    txtSpGp82.Text = Feld(1)
                    txtSpGp83.Text = Feld(2)

                Case "grpStdDef"
                    ' Four independent checkboxes; any characters past the fourth are ignored.
                    u = u.PadRight(4, "0")
                    chkStdIattr.Checked = ("1" = u(0))
                    chkStdIeven.Checked = ("1" = u(1))
                    chkStdFeven.Checked = ("1" = u(2))
                    chkStdLds.Checked = ("1" = u(3))

                Case "SkipTag"
                    ' Split always returns at least one element, so the test below only filters an
                    ' empty value, which would otherwise add one blank entry. Empty fields between
                    ' separators, as in "a;;b", are still added as items.
                    Dim arr As String() = u.Split(";")
                    Dim iArr As Integer = arr.Length
                    lstSkipTag.Items.Clear()               '//Leere Sprungmarkentabelle //
                    ' Because the list was cleared first, the stored entries replace the current
                    ' ones rather than extending them.
                    If iArr > 0 AndAlso (iArr <> 1 OrElse arr(0).Length > 0) Then
                        For i As Integer = 0 To iArr - 1
                            lstSkipTag.Items.Add(arr(i))
                        Next
                    End If

                Case "SkipEtype"
                    ' Same rules as SkipTag, applied to lstSkipEtype.
                    Dim arr As String() = u.Split(";")
                    Dim iArr As Integer = arr.Length
                    lstSkipEtype.Items.Clear()               '//Leere Sprungmarkentabelle //
                    If iArr > 0 AndAlso (iArr <> 1 OrElse arr(0).Length > 0) Then
                        For i As Integer = 0 To iArr - 1
                            lstSkipEtype.Items.Add(arr(i))
                        Next
                    End If

                Case "grpSkipSubTag"
                    ' Each of the 69 positions maps to one item of one checked list box, and the
                    ' position order is not the item order: u(21) sets clbStdGp item 3, between
                    ' u(8) and u(9). Stored strings therefore load into the same items only while
                    ' this table stays as it is. SetItemChecked throws ArgumentOutOfRangeException
                    ' when a list holds fewer items than the index used; for example, clbSour
                    ' needs at least 14 items and clbPlac at least 13.
                    u = u.PadRight(69, "0")
                    clbName.SetItemChecked(0, "1" = u(0))           '//Tag-Level 1
                    clbName.SetItemChecked(1, "1" = u(1))           '//NAME-Level 1
                    clbSour.SetItemChecked(1, "1" = u(2))           '//IDENT-Level 1
                    clbSour.SetItemChecked(5, "1" = u(3))           '//Level 1
                    clbSour.SetItemChecked(6, "1" = u(4))           '//Level 1
                    clbSour.SetItemChecked(8, "1" = u(5))           '//Level 1
                    clbSour.SetItemChecked(11, "1" = u(6))          '//Level 2
                    clbStdGp.SetItemChecked(1, "1" = u(7))          '//Level 2
                    clbStdGp.SetItemChecked(2, "1" = u(8))          '//Level 2
                    clbStdGp.SetItemChecked(3, "1" = u(21))         '//Level 3
                    clbStdGp.SetItemChecked(5, "1" = u(9))          '//Level 2
                    clbStdGp.SetItemChecked(7, "1" = u(10))         '//Level 2
                    clbName.SetItemChecked(2, "1" = u(11))          '//Level 3
                    clbName.SetItemChecked(4, "1" = u(12))          '//Level 3
                    clbBCDBMD.SetItemChecked(1, "1" = u(13))        '//Level 2
                    clbBCDBMD.SetItemChecked(2, "1" = u(14))        '//Level 2
                    clbBCDBMD.SetItemChecked(5, "1" = u(15))        '//Level 3
                    clbBCDBMD.SetItemChecked(7, "1" = u(16))        '//Level 3
                    clbIndFam.SetItemChecked(0, "1" = u(17))        '//Level 2
                    clbIndFam.SetItemChecked(1, "1" = u(18))        '//Level 2
                    clbSour.SetItemChecked(7, "1" = u(19))          '//Level 3
                    clbNote.SetItemChecked(1, "1" = u(20))          '//Level 3
                    clbBCDBMD.SetItemChecked(3, "1" = u(22))        '//Level 2
                    clbPlac.SetItemChecked(1, "1" = u(23))          '//Level 2
                    clbPlac.SetItemChecked(2, "1" = u(24))          '//Level 3
                    clbSour.SetItemChecked(3, "1" = u(25))          '//Level 2
                    clbSour.SetItemChecked(9, "1" = u(26))          '//Level 3
                    clbSour.SetItemChecked(10, "1" = u(27))         '//Level 3
                    clbNote.SetItemChecked(0, "1" = u(28))          '//Level 2
                    clbRepo.SetItemChecked(0, "1" = u(29))          '//<SUBM> Level 1
                    clbRepo.SetItemChecked(1, "1" = u(30))          '//<SUBM> Level 1
                    clbRepo.SetItemChecked(2, "1" = u(31))          '//<SUBM> Level 1
                    clbRepo.SetItemChecked(3, "1" = u(32))          '//<SUBM> Level 1
                    clbObje.SetItemChecked(0, "1" = u(33))          '//<SUBM> Level 1
                    clbObje.SetItemChecked(1, "1" = u(34))          '//<SUBM> Level 1
                    clbObje.SetItemChecked(2, "1" = u(35))          '//<SUBM> Level 1
                    clbBCDBMD.SetItemChecked(0, "1" = u(36))        '//<EVEN> Level 1
                    clbStdGp.SetItemChecked(0, "1" = u(37))         '//<OCCU> Level 3
                    clbName.SetItemChecked(3, "1" = u(38))          '//<ADDR> Level 3
                    clbStdGp.SetItemChecked(4, "1" = u(39))         '//<ADDR> Level 3
                    clbStdGp.SetItemChecked(6, "1" = u(40))         '//<RESI> Level 3
                    clbBCDBMD.SetItemChecked(4, "1" = u(41))        '//<PLAC> Level 2
                    clbBCDBMD.SetItemChecked(6, "1" = u(42))        '//<PLAC> Level 2
                    clbPlac.SetItemChecked(0, "1" = u(43))          '//<PLAC> Level 2
                    clbPlac.SetItemChecked(3, "1" = u(44))          '//<PLAC> Level 2
                    clbPlac.SetItemChecked(4, "1" = u(45))          '//<PLAC> Level 2
                    clbPlac.SetItemChecked(5, "1" = u(46))          '//<PLAC> Level 2
                    clbPlac.SetItemChecked(6, "1" = u(47))          '//<PLAC> Level 2
                    clbPlac.SetItemChecked(7, "1" = u(48))          '//<PLAC> Level 2
                    clbPlac.SetItemChecked(8, "1" = u(49))          '//<PLAC> Level 2
                    clbPlac.SetItemChecked(9, "1" = u(50))          '//<PLAC> Level 2
                    clbPlac.SetItemChecked(10, "1" = u(51))         '//<PLAC> Level 2
                    clbPlac.SetItemChecked(11, "1" = u(52))         '//<PLAC> Level 2
                    clbAsso.SetItemChecked(0, "1" = u(53))          '//<ASSO> Level 1
                    clbAsso.SetItemChecked(1, "1" = u(54))          '//<ASSO> Level 1
                    clbSour.SetItemChecked(2, "1" = u(55))          '//<ASSO> Level 2
                    clbSour.SetItemChecked(0, "1" = u(56))          '//<SOUR> Level 1
                    clbSour.SetItemChecked(4, "1" = u(57))          '//<SOUR> Level 2
                    clbSour.SetItemChecked(12, "1" = u(58))         '//<SOUR> Level 2
                    clbIndi.SetItemChecked(0, "1" = u(59))          '//<> Level 1
                    clbIndi.SetItemChecked(1, "1" = u(60))          '//<> Level 1
                    clbIndFam.SetItemChecked(2, "1" = u(61))        '//<> Level 2
                    clbIndFam.SetItemChecked(3, "1" = u(62))        '//<> Level 2
                    clbSour.SetItemChecked(13, "1" = u(63))         '//<> Level 2
                    clbPlac.SetItemChecked(12, "1" = u(64))         '//<> Level 2
                    clbNote.SetItemChecked(2, "1" = u(65))          '//<> Level 2
                    clbObje.SetItemChecked(3, "1" = u(66))          '//<> Level 2
                    clbRepo.SetItemChecked(4, "1" = u(67))          '//<> Level 2
                    clbFam.SetItemChecked(0, "1" = u(68))           '//<> Level 1

                Case "Tag1AddIattr"
                    ' Level-1 additional tag values go to FillArrAdd1, with a fixed slot from 0 to
                    ' 5 per key.
                    FillArrAdd1(u, 0)
                Case "Tag1AddIeven"
                    FillArrAdd1(u, 1)
                Case "Tag1AddFam"
                    FillArrAdd1(u, 2)
                Case "Tag1AddNote"
                    FillArrAdd1(u, 3)
                Case "Tag1AddRepo"
                    FillArrAdd1(u, 4)
                Case "Tag1AddSour"
                    FillArrAdd1(u, 5)

                Case "Tag2AddStd"
                    ' Level-2 additional tag values go to FillArrAdd2 the same way, with slots 0
                    ' to 5.
                    FillArrAdd2(u, 0)
                Case "Tag2AddName"
                    FillArrAdd2(u, 1)
                Case "Tag2AddBCDB"
                    FillArrAdd2(u, 2)
                Case "Tag2AddMD"
                    FillArrAdd2(u, 3)
                Case "Tag2Add1Tg"
                    FillArrAdd2(u, 4)
                Case "Tag2AddSpec"
                    FillArrAdd2(u, 5)

                Case "grpOpt"
                    ' The value has two parts separated by '¤': ten option characters, then four
                    ' characters for the BCDB options. The appended '¤' guarantees that pArr(1)
                    ' exists.
                    Dim pArr As String() = (u & "¤").Split("¤")
                    u = pArr(0).PadRight(10, "0")
                    chkOptConc.Checked = ("1" = u(0))
                    chkOptMarr.Checked = ("1" = u(1))
                    chkOptName.Checked = ("1" = u(2))
                    ' Position 4 is a single character converted with CDec, so a digit gives a
                    ' value from 0 to 9 and a non-digit makes CDec throw. The value must also lie
                    ' within nudOptPlac's Minimum and Maximum, or the assignment throws.
                    nudOptPlac.Value = CDec(u(4).ToString())
                    ' Position 5 is clamped to the range 0 to 3 for the combo index, so "7"
                    ' selects index 3. The combo therefore needs at least four items.
                    cmbTitlName.SelectedIndex = Math.Max(0, Math.Min(3, CInt(u(5).ToString())))
                    chkOptBapm.Checked = ("1" = u(6))
                    chkSkipNoName.Checked = ("1" = u(7))
                    chkEliEmpCont.Checked = ("1" = u(8))
                    chkOptPlac.Checked = ("1" = u(9))

                    ' A second part shorter than four characters is replaced entirely by "0100",
                    ' which leaves chkOptBCDB unchecked and selects rdbOptFrst. For example, "10"
                    ' does not become "1000".
                    If pArr(1).Length < 4 Then pArr(1) = "0100"
                    u = pArr(1).PadRight(4, "0")
                    chkOptBCDB.Checked = ("1" = u(0))
                    rdbOptFrst.Checked = ("1" = u(1))
                    rdbOptLast.Checked = ("1" = u(2))
                    rdbOptAll.Checked = ("1" = u(3))

                Case "grpRufMeth"
                    u = u.PadRight(3, "0")
                    rdbRuf1.Checked = ("1" = u(0))
                    rdbRuf2.Checked = ("1" = u(1))
                    rdbRuf3.Checked = ("1" = u(2))

                Case "txtRuf"
                    ' Five appended separators ensure six elements, of which five are used; the
                    ' fourth field sets the combo's text rather than a text box.
                    Dim Feld As String() = (u & ";;;;;").Split(";")
                    txtRuf1.Text = Feld(0)
                    txtRuf21.Text = Feld(1)
                    txtRuf22.Text = Feld(2)
                    cmbRuf3.Text = Feld(3)
                    txtRuf3.Text = Feld(4)

                Case "grpDsSpMeth"
                    u = u.PadRight(5, "0")
                    rdbDsSp1.Checked = ("1" = u(0))
                    rdbDsSp2.Checked = ("1" = u(1))
                    rdbDsSp3.Checked = ("1" = u(2))
                    rdbDsSp4.Checked = ("1" = u(3))
                    rdbDsSp5.Checked = ("1" = u(4))

                Case "txtDsSp"
                    ' All six fields are used here, so the five appended separators are exactly
                    ' enough to make an empty value safe.
                    Dim Feld As String() = (u & ";;;;;").Split(";")
                    txtDsSp1.Text = Feld(0)
                    txtDsSp2.Text = Feld(1)
                    txtDsSp3.Text = Feld(2)
                    txtDsSp4.Text = Feld(3)
                    txtDsSp5.Text = Feld(4)
                    txtDsSp51.Text = Feld(5)

                Case "txtDiv1"
                    txtDiv1.Text = u

                Case "grpNameMeth"
                    u = u.PadRight(2, "0")
                    rdbName1.Checked = ("1" = u(0))
                    rdbName2.Checked = ("1" = u(1))

                Case Else
                    ' MessageBox.Show is modal, so each unknown key waits for confirmation before
                    ' the method returns.
                    MessageBox.Show(InsDat(lMb(12), s, "", "", ""), InsDat(lMb(17), "ogp", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        End If
    End Sub
#End Region
End Class
