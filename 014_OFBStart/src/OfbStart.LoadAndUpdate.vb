' Runs the form's startup sequence: it resolves the program, ini and language folders, sets the
' language buttons, loads language and licence data, reads the ini line and checks for updates,
' then prepares the setup file path. TransIniData must run before CheckUpdate because it fills
' sCheckUpdate and iAddUpdate.
Option Explicit On

Imports OFB_Base.OFB_Base
Imports System.IO

Partial Public Class OfbStart
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------------------------
    Private Sub frmOfbMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
        ' Drops the last path segment of sAppDir, e.g. "C:\Prog\bin" becomes "C:\Prog". A path
        ' without "\" or "/" makes Substring throw.
        sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny("\/"))
        Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sOfbIniDir, sLngDir, boIniUsrDir, sOfbLng, "o")
        sLngFile = sLngDir & sOfbLng(0)

        ' The language buttons swap visibility depending on whether the program runs below
        ' ProjectAppDir.
        cmdDe.Visible = sAppDir.StartsWith(ProjectAppDir)
        cmdEn.Visible = cmdDe.Visible
        cmdLang.Visible = Not cmdDe.Visible
        boDevEnv = sAppDir.StartsWith(ProjectAppDir)
        iMaxSpecPgm = IIf(boDevEnv, 55, 17)

        Call GetLngData()

        Call CheckButtons()
        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")
        sDownP = Base.Get1LineFile(sLngDir & "Downloadpage.txt")

        Call GetLizenz()

        sIniFile = sOfbIniDir & "\OfbStart.ini"
        Dim sIniData As String = Base.Get1LineIniFile(sIniFile, sAppDir & "\OfbStart.ini", False)
        Call TransIniData(sIniData)

        sLicInfo = Base.GetLicInfoN(sOfbIniDir, "\ofb.lic", {lMs(22), lMs(23)})
        Call CheckUpdate()
        lblVersion.Text = "Version: 8.2.1"
        ToolTip1.SetToolTip(cmdInfo, Base.InsDat(lMs(21), sAppDir, sOfbIniDir, "", "") & sLicInfo)

        If Directory.Exists(sTempFolderPath) Then
            sDownFolder = sTempFolderPath
        Else
            sDownFolder = "C:\"
        End If
        sSetUpStart = sDownFolder & sDownExe

        Try
            ' A stale setup file is removed; failures are ignored.
            If File.Exists(sSetUpStart) Then File.Delete(sSetUpStart)
        Catch ex As Exception
        End Try
    End Sub

    '-----------------------------------------------------------------------------------------------
    Private sLaufzeit As String = ""   ' licence runtime GetLizenz found ("" = none); LoadLngFile re-appends it to the title
    Private Sub GetLizenz()
        Dim sLzGr() As String = {""}

        Base.GetLizenzGruppe("o", sLzGr)
        sLaufzeit = Base.ChkLizenzDataN(sOfbIniDir, sAppDir, "o", sLzGr)
        ' The title gets lMb(65) when no licence runtime was found, otherwise the runtime text.
        Me.Text &= "  -  " & IIf(sLaufzeit = "", lMb(65), sLaufzeit)
    End Sub

    '-----------------------------------------------------------------------------------------------
    Public Sub TransIniData(ByVal sTxt As String)
        ' IN: 21.12.2011 (Datum letzerUpdate-Suche); 20120111 (
        '     nextCheck-Suche); 4 (Check von x weeks)
        Dim sIn() As String = (sTxt & ";;").Split(";")

        ' An empty first field leaves the previous update settings untouched.
        If sIn(0) <> "" Then
            sLastUpdate = sIn(0)
            sCheckUpdate = sIn(1)
            ' An empty interval becomes 4 weeks; any other text is converted to a number.
            iAddUpdate = IIf(sIn(2) = "", 4, sIn(2))
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------
    Private Sub CheckUpdate()
        Dim sToday As String = Base.Date2YYYYMMDD(Today())

        ' Both dates are YYYYMMDD strings, so text order equals date order; an empty sCheckUpdate
        ' always sorts lower and triggers the check.
        If (sToday > sCheckUpdate) Then
            boCheckUpdate = False
            frmChkUpd.ShowDialog()
            If boCheckUpdate Then
                ' With iAddUpdate = 4, the next check falls 28 days after today.
                sCheckUpdate = Base.Date2YYYYMMDD(DateAdd(DateInterval.Day, 7 * iAddUpdate, CDate(Today)))
                Call PutIniFile()
            End If
        End If
    End Sub

End Class
