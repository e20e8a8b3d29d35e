' A dialog for adding a note to the to-do list or deleting the list file. On confirm, the typed
' lines are appended to the shared in-memory list aTodo under a header line, and the file is
' rewritten from that list with a closing line.
Imports System.IO
Imports System.Text

Public Class frmTodo

    Dim oFiWTodo As StreamWriter

    Private Sub FrmTodo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblLfdNr.Text = lMs(34) & Sync.txtZielDup.Text
        cmdDelList.Enabled = File.Exists(sTodoFile)
        ToolTip1.SetToolTip(lblInfo, lMs(110) & sTodoFile)
    End Sub

    Private Sub CmdDelList_Click(sender As Object, e As EventArgs) Handles cmdDelList.Click
        If File.Exists(sTodoFile) Then
            File.Delete(sTodoFile)
            ' Clearing aTodo keeps memory in step with the deleted file, so the next save goes
            ' through Sync.InitTodo again.
            aTodo.Clear()
            cmdDelList.Enabled = False
        End If
    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub CmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        ' Empty text or the placeholder lMs(111) is not saved, but the dialog still closes.
        If txtTodo.Text.Length > 0 AndAlso txtTodo.Text <> lMs(111) Then
            If aTodo.Count = 0 Then
                Sync.InitTodo()
            End If
            If Directory.Exists(sDupliPath) = False Then Directory.CreateDirectory(sDupliPath)
            aTodo.Add("***" & lblLfdNr.Text & "  -  " & Now)
            ' Line breaks become "¤" so Split can use one character, and each typed line becomes
            ' its own list entry.
            Dim aTextlines() As String = txtTodo.Text.Replace(vbNewLine, "¤").Split("¤"c)
            aTodo.AddRange(aTextlines)
            ' False means overwrite, so the file is replaced with the whole current contents of
            ' aTodo.
            oFiWTodo = New StreamWriter(sTodoFile, False, Encoding.Default)
            For i As Integer = 0 To aTodo.Count - 1
                oFiWTodo.WriteLine(aTodo(i))
            Next
            oFiWTodo.WriteLine("")
            oFiWTodo.WriteLine(lMb(40) & Now)
            oFiWTodo.Close()
        End If
        Close()
    End Sub

End Class
