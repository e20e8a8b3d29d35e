' Event handlers for the statistics form. Each reset button calls InitStat with its section number
' to restore that section's default values, and each section checkbox enables or disables the
' group holding that section's options. IsHeimCheckedErr sets the shared flag OFB.boHeim from the
' section checkboxes and their paired H boxes, then requires a place name of at least two
' characters; TxtOrtHeim_TextChanged reads the stored flag again. Two buttons delete generated
' HTML or CSV statistics after confirmation, and other handlers keep linked inputs consistent.
Option Explicit On

Imports System.IO

Partial Public Class FrmStatistik
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when some chosen statistic needs a place name but txtOrtHeim holds fewer than
    ''' two characters. On that error it shows message 225 in the status text, switches to the tab
    ''' holding the field and focuses it. It always stores the recomputed flag in OFB.boHeim, which
    ''' TxtOrtHeim_TextChanged reads later without recomputing it.
    ''' </summary>
    Public Function IsHeimCheckedErr() As Boolean
        ' AndAlso binds tighter than OrElse, so each line is one pair, and any single pair with
        ' both boxes checked is enough. Ticking only chkTwinBH gives False for that pair, because
        ' the box that turns the section on is not checked. chkOrtBPart is the exception: its
        ' first term needs no H box, so checking chkOrtBPart alone makes boHeim True.
        OFB.boHeim =
            chkVnBint.Checked AndAlso chkVnBintH.Checked OrElse
            chkNnBint.Checked AndAlso chkNnBintH.Checked OrElse
            chkReliB.Checked AndAlso chkReliBH.Checked OrElse
            chkTwinB.Checked AndAlso chkTwinBH.Checked OrElse
            chkVnB.Checked AndAlso chkVnBH.Checked OrElse
            chkVnC.Checked AndAlso chkVnCH.Checked OrElse
            chkNnB.Checked AndAlso chkNnBH.Checked OrElse
            chk1ChiB.Checked AndAlso chk1ChiBH.Checked OrElse
            chkKiPer.Checked AndAlso chkKiPerBH.Checked OrElse
            chkBirMon.Checked AndAlso chkBirMonH.Checked OrElse
            chkAltPartM.Checked AndAlso chkAltPartMH.Checked OrElse
            chkAltM.Checked AndAlso chkAltMH.Checked OrElse
            chkKiPaa.Checked AndAlso chkKiPaaMH.Checked OrElse
            chkMarMon.Checked AndAlso chkMarMonH.Checked OrElse
            chkOrtBPart.Checked OrElse
            chkOrtBPart.Checked AndAlso (chkOrtBPartH.Checked OrElse chkOrtBPart1H.Checked) OrElse
            chkMarTag.Checked AndAlso chkMarTagH.Checked OrElse
            chkMultM.Checked AndAlso chkMultMH.Checked OrElse
            chkAltDifPart.Checked AndAlso chkAltDifPartH.Checked OrElse
            chk1ChiM.Checked AndAlso chk1ChiMH.Checked OrElse
            chkDcaus.Checked AndAlso chkDcausH.Checked OrElse
            chkDold.Checked AndAlso chkDoldH.Checked OrElse
            chkDmon.Checked AndAlso chkDmonH.Checked OrElse
            chkInfaD.Checked AndAlso chkInfaDH.Checked OrElse
            chkMothD.Checked AndAlso chkMothDH.Checked OrElse
            chkChilD.Checked AndAlso chkChilDH.Checked OrElse
            chkAltD.Checked AndAlso chkAltDH.Checked OrElse
            chkOccu.Checked AndAlso chkOccuH.Checked OrElse
            chkEmig.Checked AndAlso chkEmigH.Checked OrElse
            chkBMD.Checked AndAlso chkBMDH.Checked

        ' Example: boHeim True with "A" typed gives length 1, so the label turns red. An empty box
        ' with boHeim False gives no error, because no place name is needed then.
        Dim hasNoOrt As Boolean = txtOrtHeim.Text.Length < 2 AndAlso OFB.boHeim
        ' IIf returns Object, so the result is cast back to Color. Both colour arguments are
        ' evaluated, which costs nothing here.
        lblOrtAuswaert.ForeColor = CType(IIf(hasNoOrt, Color.Red, System.Drawing.SystemColors.ControlText), Color)
        If hasNoOrt Then
            ' The order of the next steps matters: the outer tab must be selected before the inner
            ' tab, or the text box cannot take focus. Otherwise Focus has no effect on a control
            ' that is not visible.
            OFB.WriteTss(OFB.lMs(225))
            tabStatAll.SelectTab(tabDetStd)
            tabStandard.SelectTab(tabStd3)
            txtOrtHeim.Focus()
        End If
        Return hasNoOrt
    End Function
    ''' <summary>
    ''' Passes OFB.Ofd the key "StatBase" and a mode string that depends on chkStatNn. It sends "0"
    ''' when the box is checked and the long string of flags when it is not.
    ''' </summary>
    Private Sub CmdBaseEinAus_Click(sender As Object, e As EventArgs) _
        Handles cmdBaseEinAus.Click
        OFB.Ofd.TransOfdData("StatBase",
                         CType(IIf(chkStatNn.Checked, "0", "1111111111111111111111111"), String))
    End Sub
    ''' <summary>
    ''' Works like CmdBaseEinAus_Click with the key "StatDeta". Here chk1ChiB selects between "0"
    ''' and the longer flag string.
    ''' </summary>
    Private Sub CmdDetEinAus_Click(sender As Object, e As EventArgs) _
        Handles cmdDetEinAus.Click
        OFB.Ofd.TransOfdData("StatDeta",
                         CType(IIf(chk1ChiB.Checked, "0", "1111111011111111111111111111111"), String))
    End Sub
    ''' <summary>
    ''' Each reset button below only passes a fixed section number to InitStat. The number chosen
    ''' must match the If block in InitStat that resets the controls of that button's section.
    ''' </summary>
    Private Sub CmdDetStd_Click(sender As Object, e As EventArgs) _
        Handles cmdDetStd.Click
        InitStat(0)
    End Sub
    Private Sub CmdKBneu_Click(sender As Object, e As EventArgs) _
        Handles cmdKBneu.Click
        InitStat(1)
    End Sub
    Private Sub CmdTwinB_Click(sender As Object, e As EventArgs) _
        Handles cmdTwinB.Click
        InitStat(2)
    End Sub
    Private Sub Cmd1ChiB_Click(sender As Object, e As EventArgs) _
        Handles cmd1ChiB.Click
        InitStat(3)
    End Sub
    Private Sub CmdVnB_Click(sender As Object, e As EventArgs) _
        Handles cmdVnB.Click
        InitStat(4)
    End Sub
    Private Sub CmdNnB_Click(sender As Object, e As EventArgs) _
        Handles cmdNnB.Click
        InitStat(5)
    End Sub
    Private Sub CmdAltPartM_Click(sender As Object, e As EventArgs) _
        Handles cmdAltPartM.Click
        InitStat(6)
    End Sub
    Private Sub CmdAltM_Click(sender As Object, e As EventArgs) _
        Handles cmdAltM.Click
        InitStat(7)
    End Sub
    Private Sub CmdAltDifPart_Click(sender As Object, e As EventArgs) _
        Handles cmdAltDifPart.Click
        InitStat(8)
    End Sub
    Private Sub CmdOrtBPart_Click(sender As Object, e As EventArgs) _
        Handles cmdOrtBPart.Click
        InitStat(9)
    End Sub
    Private Sub CmdMultM_Click(sender As Object, e As EventArgs) _
        Handles cmdMultM.Click
        InitStat(10)
    End Sub
    Private Sub CmdDcaus_Click(sender As Object, e As EventArgs) _
        Handles cmdDcaus.Click
        InitStat(11)
    End Sub
    Private Sub CmdDold_Click(sender As Object, e As EventArgs) _
        Handles cmdDold.Click
        InitStat(12)
    End Sub
    Private Sub CmdInfaD_Click(sender As Object, e As EventArgs) _
        Handles cmdInfaD.Click
        InitStat(13)
    End Sub
    Private Sub CmdMothD_Click(sender As Object, e As EventArgs) _
        Handles cmdMothD.Click
        InitStat(14)
    End Sub
    Private Sub CmdChild_Click(sender As Object, e As EventArgs) _
        Handles cmdChildD.Click
        InitStat(15)
    End Sub
    Private Sub CmdAltD_Click(sender As Object, e As EventArgs) _
        Handles cmdAltD.Click
        InitStat(16)
    End Sub
    Private Sub CmdOccu_Click(sender As Object, e As EventArgs) _
        Handles cmdOccu.Click
        InitStat(17)
    End Sub
    Private Sub CmdEmig_Click(sender As Object, e As EventArgs) _
        Handles cmdEmig.Click
        InitStat(18)
    End Sub
    Private Sub CmdBMD_Click(sender As Object, e As EventArgs) _
        Handles cmdBMD.Click
        InitStat(19)
    End Sub
    Private Sub CmdDetStd2_Click(sender As Object, e As EventArgs) _
        Handles cmdDetStd2.Click
        InitStat(20)
    End Sub
    Private Sub CmdBaseStd_Click(sender As Object, e As EventArgs) _
        Handles cmdBaseStd.Click
        InitStat(21)
    End Sub
    Private Sub CmdVnBint_Click(sender As Object, e As EventArgs) _
        Handles cmdVnBint.Click
        InitStat(22)
    End Sub
    Private Sub CmdMarMon_Click(sender As Object, e As EventArgs) _
        Handles cmdMarMon.Click
        InitStat(23)
    End Sub
    Private Sub CmdNnBint_Click(sender As Object, e As EventArgs) _
        Handles cmdNnBint.Click
        InitStat(24)
    End Sub
    Private Sub CmdBirMon_Click(sender As Object, e As EventArgs) _
        Handles cmdBirMon.Click
        InitStat(25)
    End Sub
    Private Sub CmdVnC_Click(sender As Object, e As EventArgs) _
        Handles cmdVnC.Click
        InitStat(26)
    End Sub
    Private Sub CmdKiPerB_Click(sender As Object, e As EventArgs) _
        Handles cmdKiPerB.Click
        InitStat(27)
    End Sub
    Private Sub CmdKiPaaM_Click(sender As Object, e As EventArgs) _
        Handles cmdKiPaaM.Click
        InitStat(28)
    End Sub
    Private Sub CmdMarTag_Click(sender As Object, e As EventArgs) _
        Handles cmdMarTag.Click
        InitStat(29)
    End Sub
    Private Sub Cmd1ChiM_Click(sender As Object, e As EventArgs) _
        Handles cmd1ChiM.Click
        InitStat(30)
    End Sub
    Private Sub CmdAhnGen_Click(sender As Object, e As EventArgs) _
        Handles cmdAhnGen.Click
        InitStat(31)
    End Sub
    Private Sub CmdDmon_Click(sender As Object, e As EventArgs) _
        Handles cmdDmon.Click
        InitStat(32)
    End Sub
    Private Sub CmdReliB_Click(sender As Object, e As EventArgs) _
        Handles cmdReliB.Click
        InitStat(33)
    End Sub
    ''' <summary>
    ''' typ 99 resets every section, and 0 to 33 reset the one section whose button passes that
    ''' number. Any other value changes nothing.
    ''' </summary>
    Public Sub InitStat(typ As Integer)
        ' The sections are tested one after another rather than with Select Case, so that 99 can
        ' fall into every block. Each assigned value must lie within the Minimum and Maximum of
        ' its NumericUpDown, or setting Value throws ArgumentOutOfRangeException.
        If typ = 99 OrElse typ = 0 Then
            ' Setting either of these two controls fires NudDetStd_ValueChanged. B is assigned
            ' before V, so at that moment the handler compares the new B against the old V. If the
            ' old V is at or above the current year, B is raised to the old V plus 10, and setting
            ' V to 1200 afterwards does not lower it again.
            nudDetStdB.Value = Today.Year
            nudDetStdV.Value = 1200
            nudDetStdInt.Value = 20
            nudDetStdTop2.Value = 10
            chkCsv.Checked = False
            chkDetStd0Int.Checked = False
        End If
        If typ = 99 OrElse typ = 1 Then
            ' The year range starts at 1600 and ends at 1900, and both text filters are cleared.
            ' Of the three checkboxes, two start checked and one unchecked, so chkKiBuLueckKomb
            ' ends up enabled by ChkKiBuLueck_CheckedChangedX.
            nudKiBuLueckB.Value = 1900
            nudKiBuLueckV.Value = 1600
            txtKiBuLueckRel.Text = ""
            nudKiBuLueck2.Value = 50
            nudKiBuLueck3.Value = 100
            txtKiBuLueckOrt.Text = ""
            chkKiBuLueckBC.Checked = True
            chkKiBuLueckDB.Checked = True
            chkKiBuLueckM.Checked = False
        End If
        If typ = 99 OrElse typ = 2 Then
            chkTwinBdat.Checked = False
            chkTwinBDdat.Checked = False
            chkTwinBH.Checked = False
        End If
        If typ = 99 OrElse typ = 3 Then
            nud1ChiBV.Value = 20
            nud1ChiBB.Value = 50
            nud1ChiB2.Value = 10
            chk1ChiBH.Checked = False
        End If
        If typ = 99 OrElse typ = 4 Then
            nudVnB2.Value = 0
            nudVnB3.Value = 0
            chkVnBH.Checked = False
        End If
        If typ = 99 OrElse typ = 5 Then
            nudNnB2.Value = 0
            nudNnB3.Value = 0
            chkNnBH.Checked = False
        End If
        If typ = 99 OrElse typ = 6 Then
            nudAltPartM2.Value = 0
            chkAltPartMausw.Checked = False
            chkAltPartMH.Checked = False
        End If
        If typ = 99 OrElse typ = 7 Then
            nudAltMV.Value = 20
            nudAltMB.Value = 50
            nudAltM2.Value = 0
            nudAltM3.Value = 10
            chkAltMH.Checked = False
        End If
        If typ = 99 OrElse typ = 8 Then
            nudAltDifPart2.Value = 0
            nudAltDifPart3.Value = 20
            nudAltDifPart4.Value = 2
            chkAltDifPartH.Checked = False
        End If
        If typ = 99 OrElse typ = 9 Then
            nudOrtBPart2.Value = 0
            nudOrtBPart3.Value = 0
            chkOrtBPart1H.Checked = False
            chkOrtBPartH.Checked = False
        End If
        If typ = 99 OrElse typ = 10 Then
            nudMultM2.Value = 0
            chkMultMH.Checked = False
        End If
        If typ = 99 OrElse typ = 11 Then
            nudDcaus3.Value = 0
            chkDcausH.Checked = False
        End If
        If typ = 99 OrElse typ = 12 Then
            nudDold3.Value = 0
            chkDoldDat.Checked = False
            chkDoldH.Checked = False
        End If
        If typ = 99 OrElse typ = 13 Then
            nudInfaD2.Value = 0
            nudInfaD3.Value = 12
            nudInfaD4.Value = 1
            chkInfaDH.Checked = False
        End If
        If typ = 99 OrElse typ = 14 Then
            nudMothD2.Value = 0
            nudMothD3.Value = 7
            nudMothD4.Value = 1
            chkMothDH.Checked = False
        End If
        If typ = 99 OrElse typ = 15 Then
            nudChilD2.Value = 0
            nudChilD3.Value = 5
            nudChilD4.Value = 1
            chkChilDH.Checked = False
        End If
        If typ = 99 OrElse typ = 16 Then
            nudAltD2.Value = 0
            nudAltD3.Value = 80
            nudAltD4.Value = 10
            chkAltDH.Checked = False
        End If
        If typ = 99 OrElse typ = 17 Then
            nudOccu2.Value = 0
            nudOccu3.Value = 0
            chkOccuH.Checked = False
        End If
        If typ = 99 OrElse typ = 18 Then
            nudEmig2.Value = 0
            nudEmig3.Value = 0
            chkEmigH.Checked = False
        End If
        If typ = 99 OrElse typ = 19 Then
            nudBMD2.Value = 0
            nudNnB3.Value = 0
            chkBMDH.Checked = False
            chkBMDunehe.Checked = False
        End If
        If typ = 99 OrElse typ = 20 Then
            txtSkipNameTextVN.Text = ""
            txtSkipNameTextNN.Text = ""
            ' Clearing txtOrtHeim fires TxtOrtHeim_TextChanged. If OFB.boHeim is still True, that
            ' handler marks the label red and writes message 225.
            txtOrtHeim.Text = ""
            chkDelVn2C.Checked = False
            chkDelNn2C.Checked = False
            chkPlac1Komma.Checked = False
        End If
        If typ = 99 OrElse typ = 21 Then
            nudBaseStdYrs.Value = 80
            nudBaseStdTop2.Value = 3
            nudLinCo.Value = 8
        End If
        If typ = 99 OrElse typ = 22 Then
            nudVnBint2.Value = 0
            nudVnBint3.Value = 0
            chkVnBintH.Checked = False
        End If
        If typ = 99 OrElse typ = 23 Then
            nudMarMon2.Value = 0
            chkMarMonH.Checked = False
        End If
        If typ = 99 OrElse typ = 24 Then
            nudNnBint2.Value = 0
            nudNnBint3.Value = 0
            chkNnBintH.Checked = False
        End If
        If typ = 99 OrElse typ = 25 Then
            nudBirMon2.Value = 0
            chkBirMonH.Checked = False
        End If
        If typ = 99 OrElse typ = 26 Then
            nudVnC2.Value = 0
            chkVnCH.Checked = False
        End If
        If typ = 99 OrElse typ = 27 Then
            nudKiPerB2.Value = 0
            nudKiPerB3.Value = 12
            chkKiPerBH.Checked = False
        End If
        If typ = 99 OrElse typ = 28 Then
            nudKiPaaM2.Value = 0
            nudKiPaaM3.Value = 12
            chkKiPaaMH.Checked = False
        End If
        If typ = 99 OrElse typ = 29 Then
            nudMarTag2.Value = 0
            chkMarTagH.Checked = False
        End If
        If typ = 99 OrElse typ = 30 Then
            nud1ChiM2.Value = 0
            nud1ChiM3.Value = 12
            nud1ChiM4.Value = 1
            chk1ChiMH.Checked = False
        End If
        If typ = 99 OrElse typ = 31 Then
            nudAhnGen2.Value = 0
            nudAhnGen3.Value = 10
        End If
        If typ = 99 OrElse typ = 32 Then
            nudDmon.Value = 0
            chkDmonH.Checked = False
        End If
        If typ = 99 OrElse typ = 33 Then
            nudReliB2.Value = 0
            nudReliB3.Value = 0
            chkReliBH.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' chkKiBuLueck also has a second handler, ChkKiBuLueck_CheckedChangedX. The handlers that
    ''' follow all follow the same pattern: a section's option group is editable only while its
    ''' checkbox is checked.
    ''' </summary>
    Private Sub ChkKiBuLueck_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkKiBuLueck.CheckedChanged
        grpKiBuLueck.Enabled = chkKiBuLueck.Checked
    End Sub
    ''' <summary>
    ''' The handler also fires on EnabledChanged, so the group is disabled whenever the checkbox
    ''' itself is disabled, even if it stays checked.
    ''' </summary>
    Private Sub ChkAhnGen_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkAhnGen.CheckedChanged, chkAhnGen.EnabledChanged
        grpAhnGen.Enabled = chkAhnGen.Checked AndAlso chkAhnGen.Enabled
    End Sub
    Private Sub ChkVnB_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkVnB.CheckedChanged
        grpVnB.Enabled = chkVnB.Checked
    End Sub
    Private Sub ChkVnBint_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkVnBint.CheckedChanged
        grpVnBint.Enabled = chkVnBint.Checked
    End Sub
    Private Sub ChkNnBint_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkNnBint.CheckedChanged
        grpNnBint.Enabled = chkNnBint.Checked
    End Sub
    Private Sub ChkReliB_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkReliB.CheckedChanged
        grpReliB.Enabled = chkReliB.Checked
    End Sub
    Private Sub ChkTwinB_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkTwinB.CheckedChanged
        grpTwinB.Enabled = chkTwinB.Checked
    End Sub
    Private Sub ChkAltPartM_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkAltPartM.CheckedChanged
        grpAltPartM.Enabled = chkAltPartM.Checked
    End Sub
    Private Sub ChkOccu_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkOccu.CheckedChanged
        grpOccu.Enabled = chkOccu.Checked
    End Sub
    Private Sub ChkEmig_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkEmig.CheckedChanged
        grpEmig.Enabled = chkEmig.Checked
    End Sub
    Private Sub ChkBMD_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkBMD.CheckedChanged
        grpBMD.Enabled = chkBMD.Checked
    End Sub
    Private Sub ChkAltM_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkAltM.CheckedChanged
        grpAltM.Enabled = chkAltM.Checked
    End Sub
    Private Sub ChkAltDifPart_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkAltDifPart.CheckedChanged
        grpAltDifPart.Enabled = chkAltDifPart.Checked
    End Sub
    Private Sub ChkOrtBPart_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkOrtBPart.CheckedChanged
        ' Only this section checkbox recomputes OFB.boHeim in this file. Its checkbox alone is
        ' enough to set the flag, so a change here can add or remove the place-name requirement.
        grpOrtBPart.Enabled = chkOrtBPart.Checked
        ' When no error remains, the status text is cleared. This removes a message 225 that an
        ' earlier check may have left showing.
        If Not IsHeimCheckedErr() Then
            OFB.WriteTss("")
        End If
    End Sub
    Private Sub ChkMultM_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkMultM.CheckedChanged
        grpMultM.Enabled = chkMultM.Checked
    End Sub
    Private Sub ChkMarMon_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkMarMon.CheckedChanged
        grpMarMon.Enabled = chkMarMon.Checked
    End Sub
    Private Sub ChkInfaD_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkInfaD.CheckedChanged
        grpInfaD.Enabled = chkInfaD.Checked
    End Sub
    Private Sub ChkMothD_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkMothD.CheckedChanged
        grpMothD.Enabled = chkMothD.Checked
    End Sub
    Private Sub ChkChilD_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkChilD.CheckedChanged
        grpChilD.Enabled = chkChilD.Checked
    End Sub
    Private Sub ChkAltD_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkAltD.CheckedChanged
        grpAltD.Enabled = chkAltD.Checked
    End Sub
    Private Sub ChkDold_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkDold.CheckedChanged
        grpDold.Enabled = chkDold.Checked
    End Sub
    Private Sub ChkDcaus_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkDcaus.CheckedChanged
        grpDcaus.Enabled = chkDcaus.Checked
    End Sub
    Private Sub Chk1ChiB_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chk1ChiB.CheckedChanged
        grp1ChiB.Enabled = chk1ChiB.Checked
    End Sub
    Private Sub ChkNnB_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkNnB.CheckedChanged
        grpNnB.Enabled = chkNnB.Checked
    End Sub
    Private Sub ChkBirMon_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkBirMon.CheckedChanged
        grpBirMon.Enabled = chkBirMon.Checked
    End Sub
    Private Sub ChkVnC_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkVnC.CheckedChanged
        grpVnC.Enabled = chkVnC.Checked
    End Sub
    Private Sub ChkKiPer_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkKiPer.CheckedChanged
        grpKiPerB.Enabled = chkKiPer.Checked
    End Sub
    Private Sub ChkMarTag_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkMarTag.CheckedChanged
        grpMarTag.Enabled = chkMarTag.Checked
    End Sub
    Private Sub Chk1ChiM_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chk1ChiM.CheckedChanged
        grp1ChiM.Enabled = chk1ChiM.Checked
    End Sub
    Private Sub ChkKiPaa_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkKiPaa.CheckedChanged
        grpKiPaaM.Enabled = chkKiPaa.Checked
    End Sub
    Private Sub ChkDmon_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkDmon.CheckedChanged
        grpDmon.Enabled = chkDmon.Checked
    End Sub
    Private Sub CmdStatFilesDelHtm_Click(sender As Object, e As EventArgs) _
        Handles cmdStatFilesDelHtm.Click
        Try
            ' A missing output folder makes DirectoryInfo.GetFiles throw. The empty Catch discards
            ' that exception and any later one, so the user sees no message.
            Dim verz As New DirectoryInfo(OFB.sAusPath)
            ' The same pattern is passed to OFB.Base.DeleteFiles below, so the count in the prompt
            ' covers the same set of files that is deleted. When nothing matches, no prompt
            ' appears at all.
            Dim dtis As FileInfo() = verz.GetFiles("s??_*.htm*")
            Dim itot As Integer = dtis.Length
            If itot > 0 Then
                ' Message 127 is filled with the file count and the folder path through InsDat.
                ' Message 126 serves as the caption.
                Dim result As DialogResult = MessageBox.Show(OFB.Base.InsDat(OFB.lMs(127), CStr(itot), OFB.sAusPath, "", ""),
                                                             OFB.lMs(126),
                                                             MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = System.Windows.Forms.DialogResult.Yes Then
                    ' The output button stays disabled during the deletion so no new output is
                    ' started while files are being removed. It is enabled again only when
                    ' DeleteFiles returns normally.
                    OFB.cmdAusgabeErstell.Enabled = False
                    OFB.WriteTss(OFB.Base.InsDat(OFB.lMs(129), CStr(itot), "", "", ""))
                    ' Refresh repaints the form, so the status text shows before the synchronous
                    ' deletion blocks the UI thread.
                    Refresh()
                    ' Statistikdateien löschen
                    If dtis.Length > 0 Then
                        OFB.Base.DeleteFiles(OFB.sAusPath, "s??_*.htm*")
                    End If
                    OFB.cmdAusgabeErstell.Enabled = True
                    OFB.WriteTss(OFB.lMs(128))
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clears the CSV output folder and then removes the folder itself. If the folder does not
    ''' exist, nothing happens, and the output button is not touched.
    ''' </summary>
    Private Sub CmdStatFilesDelCsv_Click(sender As Object, e As EventArgs) _
        Handles cmdStatFilesDelCsv.Click
        If Directory.Exists(OFB.sCsvPath) Then
            OFB.cmdAusgabeErstell.Enabled = False
            Try
                Dim verz As New DirectoryInfo(OFB.sCsvPath)
                Dim dtis As FileInfo() = verz.GetFiles("*.csv")
                Dim itot As Integer = dtis.Length
                If itot > 0 Then
                    ' The arguments are passed in a different order than in the HTML variant: path
                    ' first, then count. So message 227 expects its placeholders in that order.
                    Dim result As DialogResult = MessageBox.Show(OFB.Base.InsDat(OFB.lMs(227), OFB.sCsvPath, CStr(itot), "", ""),
                                                                 OFB.lMs(226),
                                                                 MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If result = System.Windows.Forms.DialogResult.Yes Then
                        OFB.WriteTss(OFB.Base.InsDat(OFB.lMs(129), OFB.lMs(131), "", "", ""))
                        Refresh()
                        If dtis.Length > 0 Then
                            OFB.Base.DeleteFiles(OFB.sCsvPath, "*.csv")
                        End If
                        ' Directory.Delete without the recursive flag throws when the folder still
                        ' holds other files or subfolders. The Catch below swallows that, so the
                        ' folder simply remains.
                        Directory.Delete(OFB.sCsvPath)
                        OFB.WriteTss(OFB.lMs(128))
                    End If
                Else
                    ' With no CSV files, the folder is deleted at once without a prompt. Any
                    ' non-CSV content makes this call throw, and the Catch swallows it.
                    Directory.Delete(OFB.sCsvPath)
                End If
            Catch ex As Exception
            End Try
            ' This line sits after the Try block, so the output button is enabled again even when
            ' a deletion step threw.
            OFB.cmdAusgabeErstell.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Keeps the upper year B at least 11 above... rather, strictly above V: whenever B is at or
    ''' below V, B becomes V plus 10. Example: with V at 1200 and B changed to 1150, B becomes 1210.
    ''' Raising V to 2000 with B at 1990 gives B as 2010. Setting B inside the handler fires it
    ''' again, but the condition is then False, so there is no loop. If V plus 10 exceeds B's
    ''' Maximum, the assignment throws.
    ''' </summary>
    Private Sub NudDetStd_ValueChanged(sender As Object, e As EventArgs) _
        Handles nudDetStdV.ValueChanged, nudDetStdB.ValueChanged
        If nudDetStdB.Value <= nudDetStdV.Value Then
            nudDetStdB.Value = 10 + nudDetStdV.Value
        End If
    End Sub
    Private Sub ChkKiBuLueck_CheckedChangedX(sender As Object, e As EventArgs) _
        Handles chkKiBuLueck.CheckedChanged, chkKiBuLueckBC.CheckedChanged, chkKiBuLueckDB.CheckedChanged, chkKiBuLueckM.CheckedChanged
        ' chkKiBuLueckKomb is enabled only when at least two of the three options BC, DB and M are
        ' checked. Example: BC and DB checked gives 1 + 1 + 0 = 2, which is greater than 1, so it
        ' is enabled. With BC alone the sum is 1, so it is disabled. IIf yields Object, so the sum
        ' and the comparison are late bound.
        chkKiBuLueckKomb.Enabled =
            1 < IIf(chkKiBuLueckBC.Checked, 1, 0) +
                IIf(chkKiBuLueckDB.Checked, 1, 0) +
                IIf(chkKiBuLueckM.Checked, 1, 0)
    End Sub
    Private Sub TxtOrtHeim_TextChanged(sender As Object, e As EventArgs) _
        Handles txtOrtHeim.TextChanged
        ' Uses OFB.boHeim exactly as IsHeimCheckedErr last stored it. Unlike that method, it does
        ' not change tabs or focus, and it clears the status text once the error is gone.
        Dim hasNoOrt As Boolean = txtOrtHeim.Text.Length < 2 AndAlso OFB.boHeim
        lblOrtAuswaert.ForeColor = CType(IIf(hasNoOrt, Color.Red, System.Drawing.SystemColors.ControlText), Color)
        OFB.WriteTss(CType(IIf(hasNoOrt, OFB.lMs(225), ""), String))
    End Sub
    Private Sub ChkLinCo_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkLinCo.CheckedChanged
        pnlLinCo.Enabled = chkLinCo.Checked
    End Sub
    ''' <summary>
    ''' Enables the options of the unmarried-births variant. When it is switched on with none of E,
    ''' M and BvM chosen, E is checked by default, so at least one choice is active.
    ''' </summary>
    Private Sub ChkBMDunehe_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkBMDunehe.CheckedChanged
        pnlBMDunehe.Enabled = chkBMDunehe.Checked
        If chkBMDunehe.Checked AndAlso Not chkBMDuneheE.Checked AndAlso Not chkBMDuneheM.Checked AndAlso Not chkBMDuneheBvM.Checked Then
            chkBMDuneheE.Checked = True
        End If
    End Sub
    Private Sub ChkBMDuneheE_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkBMDuneheE.CheckedChanged
        ' E and M exclude each other: checking one clears the other. Clearing M this way fires
        ' ChkBMDuneheM_CheckedChanged, which does nothing because M is then unchecked.
        If chkBMDuneheE.Checked Then
            chkBMDuneheM.Checked = False
        End If
    End Sub
    Private Sub ChkBMDuneheM_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkBMDuneheM.CheckedChanged
        If chkBMDuneheM.Checked Then
            chkBMDuneheE.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Unchecking BvM while E and M are also unchecked falls back to checking E. Checking BvM
    ''' leaves E and M as they are.
    ''' </summary>
    Private Sub ChkBMDuneheBvM_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkBMDuneheBvM.CheckedChanged
        If Not chkBMDuneheBvM.Checked AndAlso Not chkBMDuneheE.Checked AndAlso Not chkBMDuneheM.Checked Then
            chkBMDuneheE.Checked = True
        End If
    End Sub
    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) _
        Handles cmdSchliessen.Click
        ' Close raises the form's normal closing events. No settings are reset here.
        Close()
    End Sub
End Class
