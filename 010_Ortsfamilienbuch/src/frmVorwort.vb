' Lets the user choose a preface file, keeps its path in the shared OFB.sPrefFile, shows it
' shortened in a text box and reports status on a two-label status strip. Loading, choosing a file
' and resetting all end in CheckHtmxFile, which reads OFB.sPrefFile, so that path must be set
' first.
Option Explicit On

Public Class FrmVorwort

    Private Sub FrmPreface_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Form1 Load

        If OFB.sPrefFile.Length = 0 Then
            InitPreface()
        ElseIf Not IO.File.Exists(OFB.sPrefFile) Then
            ' A stored path whose file is gone is kept as it is; only a status message built from
            ' three OFB.lMb entries is shown.
            WriteTss(OFB.lMb(52) & OFB.lMb(53) & OFB.lMb(50))
        Else
            CheckHtmxFile()
        End If

    End Sub
    Private Sub CmdPrefLade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrefLade.Click
        ' Vorwort lesen

        If OFB.sPrefFile.Length > 0 Then
            ' Preselect the stored file and its folder; with no stored path, start in OFB.sDefDir
            ' with an empty name.
            fileLade.FileName = OFB.sPrefFile
            fileLade.InitialDirectory = IO.Path.GetDirectoryName(OFB.sPrefFile)
        Else
            fileLade.InitialDirectory = OFB.sDefDir
            fileLade.FileName = ""
        End If
        fileLade.Filter = OFB.lFd(0)
        If fileLade.ShowDialog() = DialogResult.OK Then
            OFB.sPrefFile = fileLade.FileName
            txtPrefDatei.Text = OFB.Base.BuildShortPath(OFB.sPrefFile, txtPrefDatei.Width, txtPrefDatei.Font)
            CheckHtmxFile()
            WriteTss("")
        Else
            ' Cancelling leaves the previous path and checkbox state unchanged.
            WriteTss(OFB.lMb(26))      ' keine Datei gewählt
        End If

    End Sub
    Private Sub CmdSchliessen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSchliessen.Click
        ' Ende

        Me.Close()

    End Sub
    Private Sub CmdNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNeu.Click
        ' Voreinstellungen löschen

        InitPreface()       ' Vorwort löschen
        WriteTss("")        ' Statusmeldung löschen

    End Sub
    Public Sub InitPreface()

        OFB.sPrefFile = ""
        txtPrefDatei.Text = ""
        chkInsCss.Checked = False
        ' With the path cleared, IndexOf returns -1, so the CSS checkbox is disabled.
        CheckHtmxFile()

    End Sub
    Public Sub CheckHtmxFile()

        ' The match is case-sensitive and also hits ".html": "C:\a.htm" gives 4 and enables the
        ' box, while "C:\a.HTM" gives -1 and disables it.
        chkInsCss.Enabled = OFB.sPrefFile.IndexOf(".htm") > 1

    End Sub
    Private Sub TxtPrefDatei_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPrefDatei.SizeChanged
        ' Dateipfad verkürzen

        If OFB.sPrefFile.Length = 0 Then
            txtPrefDatei.Text = ""
        Else
            ' The shortened text depends on the box width, so it is rebuilt on every resize.
            txtPrefDatei.Text = OFB.Base.BuildShortPath(OFB.sPrefFile, txtPrefDatei.Width, txtPrefDatei.Font)
        End If

    End Sub
    Private Sub WriteTss(ByVal sTxt As String)
        ' Status schreiben

        tssLabel.Visible = True
        ' Both labels are reset first, so an empty text clears the status.
        tssLabelB.Visible = False
        tssLabel.Text = ""
        tssLabel.ForeColor = SystemColors.ControlText
        tssLabelB.Text = ""
        tssLabelB.ForeColor = SystemColors.ControlText
        If sTxt.Length > 0 Then
            ' A leading marker picks colour and plain or bold label and is stripped; unmarked text
            ' is shown as plain information.
            If sTxt.StartsWith("!") Then            ' Fehler
                tssLabel.ForeColor = Color.Red
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("?") Then            ' Warnung
                tssLabel.ForeColor = SystemColors.Highlight
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("|") Then            ' Fehler fett
                tssLabel.Visible = False
                tssLabelB.Visible = True
                tssLabelB.ForeColor = Color.Red
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("$") Then            ' Warnung fett
                tssLabel.Visible = False
                tssLabelB.Visible = True
                tssLabelB.ForeColor = SystemColors.Highlight
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            Else                                                    ' Information
                tssLabel.Text = " " & sTxt
            End If
        End If
    End Sub
End Class
