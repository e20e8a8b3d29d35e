Public Class frmGedEditL

    Private Sub FrmGedEditL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblMsg.Text = ""
        ' Starts as cancelled, so closing by Cancel or the window's X counts as cancel; only
        ' Return2Sync clears it.
        GedDup.boEditCancel = True

    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        lblMsg.Text = ""
        Me.Close()

    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        lblMsg.Text = ""
        If Is_GedData_Ok() Then
            Return2Sync()
        Else
            ' Verlasse Editieren nicht
        End If

    End Sub
    Private Sub Return2Sync()

        GedDup.boEditCancel = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Blocks codes 9 through 31; Backspace (8) still works.
    ''' </summary>
    Private Sub TxtEditNeu_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEditNeu.KeyPress
        ' Kein Zeilenvorschub erlaubt.  Chr(13) = Enter; Chr(10) = Zeilenvorschub
        If Asc(e.KeyChar) >= Asc(vbTab) And Asc(e.KeyChar) <= 31 Then
            ' Damit verschluckt man Tab, Enter, Shift-Enter, usw.
            e.Handled = True
        End If

    End Sub

    Private Function GetPointer(sDat() As String) As ArrayList

        'Array Liste aller Pointer lesen,   #LOCAL

        Dim sWert As String
        Dim aPoint As New ArrayList

        'Listen löschen
        aPoint.Clear()

        ' ID pointer des ersten Records
        aPoint.Add(GedDup.Base.GetIdNo(sDat(0)))

        ' weitere Id pointer sammeln
        For i As Integer = 1 To sDat.Length - 1

            sWert = GedDup.Base.GetIdNo(sDat(i))
            ' Nur wenn > 2 (leer), und nicht doppelt, dann einfügen: 
            If sWert.Length > 2 Then
                If aPoint.IndexOf(sWert) < 0 Then
                    aPoint.Add(sWert)
                End If
            End If

        Next

        Return aPoint
    End Function

    Private Function Is_GedData_Ok() As Boolean

        Dim boReturn As Boolean = False
        Dim sId As String

        ' === GedDat 1 prüfen  for new Record (add new data) =======================
        lblMsg.Text = ""
        sId = GedDup.Base.GetIdNo(txtEditNeu.Text)

        ' An ID of two characters or fewer is treated as no pointer and accepted unchecked.
        If sId.Length > 2 Then
            ' Neue ID-No. Eingabe:
            If GedDup.boEditL Then
                ' BinarySearch needs aAllId kept sorted; a negative result means the ID is not
                ' listed, so the message stays and the dialog stays open.
                If GedDup.aAllId.BinarySearch(sId) < 0 Then
                    ' Not found
                    lblMsg.Text = GedDup.Base.InsDat(GedDup.lMs(263), sId, "", "", "")
                Else
                    boReturn = True
                End If
            Else
                ' The same check against aAllId2 when boEditL is False; it also needs that list
                ' sorted.
                If GedDup.aAllId2.BinarySearch(sId) < 0 Then
                    ' Not found
                    lblMsg.Text = GedDup.Base.InsDat(GedDup.lMs(263), sId, "", "", "")
                Else
                    boReturn = True
                End If

            End If
        Else
            boReturn = True
        End If
        Return boReturn

    End Function

    Private Sub CmdClearNeu_Click(sender As Object, e As EventArgs) Handles cmdClearNeu.Click
        txtEditNeu.Text = ""
    End Sub
End Class
