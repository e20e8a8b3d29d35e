' Applies language-specific tooltip texts to buttons on this form and on the UtFrm and UpdFrm
' forms. Each call handles one line of the language file, split at '=' into a key and a text. A
' Select Case maps the key to one control, or for the close button to three. Unknown keys raise a
' warning only when boDevEnv is True.
Imports System.IO
Imports System.IO.Ports
Imports OFB.DBAccess
Imports OFB.My.Resources

Partial Public Class OfbStart
    Inherits System.Windows.Forms.Form

    '************************ Sprachabhängige Tooltip-Texte auslesen und einsetzen ***********************
    '***************************** Read and insert language-specific tooltip-text ***********************
    Private Sub LngToolTipBuild(ByVal s As String)
        ' s1 receives the key and s2 the tooltip text once the line is split.
        Dim s1, s2 As String
        s1 = ""
        s2 = ""
        ' An empty line sets no tooltip and raises no warning.
        If s.Length > 0 Then
            ' For example, "butHelp=Help" gives the key "butHelp" and sets the cmdHilfe tooltip to
            ' "Help".
            Base.SplitNameText(s1, s2, s, "="c)                                 '-- Text aufspalten /  Split text
            '************************************* Klasse OfbStart ************************************
            Select Case s1
                Case "butHelp" : ToolTip1.SetToolTip(cmdHilfe, s2)
                Case "cmdHome" : ToolTip1.SetToolTip(cmdHome, s2)
                ' One key serves the close buttons on all three forms, so they always show the
                ' same text.
                Case "butClose" : ToolTip1.SetToolTip(cmdEnde, s2)                         '-- Close with Define
                                  UtFrm.ToolTip1.SetToolTip(UtFrm.cmdEnde, s2)          '-- Close & Disable with Transfer
                                  UpdFrm.ToolTip1.SetToolTip(UpdFrm.cmdEnde, s2)        '-- Close & Disable with Update
                Case "butLicense" : ToolTip1.SetToolTip(cmdLizenz, s2)
                Case "butLanguage" : ToolTip1.SetToolTip(cmdLang, s2)
                Case "butProfil" : ToolTip1.SetToolTip(cmdGedPro, s2)
                Case "butColFont" : ToolTip1.SetToolTip(cmdColFnt, s2)
                Case "butRedu" : ToolTip1.SetToolTip(cmdGedRed, s2)
                Case "butSort" : ToolTip1.SetToolTip(cmdGedSrt, s2)
                Case "butAnal" : ToolTip1.SetToolTip(cmdGedAna, s2)
                Case "butValid" : ToolTip1.SetToolTip(cmdGedVal, s2)
                Case "butList" : ToolTip1.SetToolTip(cmdGedList, s2)
                Case "butDupli" : ToolTip1.SetToolTip(cmdGedDup, s2)
                Case "butRenum" : ToolTip1.SetToolTip(cmdGedRen, s2)
                Case "butConvert" : ToolTip1.SetToolTip(cmdGedCon, s2)
                Case "cmdGedDef" : ToolTip1.SetToolTip(cmdGedDef, s2)
                Case "butUsb" : ToolTip1.SetToolTip(cmdUsb, s2)
                Case "butNewVers" : ToolTip1.SetToolTip(cmdNewVers, s2)
                '************************************* USB-Transfer ***************************************
                Case "butStart" : UtFrm.ToolTip1.SetToolTip(UtFrm.cmdStart, s2)           '-- Start Transfer & Rename
                Case "butUsbFold" : UtFrm.ToolTip1.SetToolTip(UtFrm.cmdUsbFold, s2)       '-- Search USB Drive & Folders
                Case "chkLicDat" : UtFrm.ToolTip1.SetToolTip(UtFrm.chkLicDat, s2)         '-- Transfer License.Dat
                '************************************* Update *********************************************
                Case "butCheck" : UpdFrm.ToolTip1.SetToolTip(UpdFrm.cmdCheck, s2)
                Case "butDownload" : UpdFrm.ToolTip1.SetToolTip(UpdFrm.cmdDownload, s2)
                Case "butInstall" : UpdFrm.ToolTip1.SetToolTip(UpdFrm.cmdInstall, s2)
                '*************************************** Fehlerauswertung *********************************
                Case Else
                    ' Outside the development environment an unknown key is silently ignored, so a
                    ' misspelled key leaves that control without a tooltip.
                    If boDevEnv = True Then
                        MessageBox.Show("ToolTip-Wert / Value """ & s1 & """ nicht gefunden / not found",
                        "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
            End Select
        End If
    End Sub

End Class
