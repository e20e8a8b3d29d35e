' Sync window: log footer and to-do list.
Partial Public Class frmSync
    Inherits System.Windows.Forms.Form

    Public Sub SyncLiFuss()
        Try
            oFiSyn.WriteLine("")
            oFiSyn.WriteLine(lMs(137))
            oFiSyn.WriteLine(InsDat(lMs(197), Now))
            oFiSyn.Close()
            boSyncFile = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills aTodo with the to-do file written so far, or with its head line for a new file, so that
    ''' frmTodo can append and rewrite the whole file.
    ''' </summary>
    Public Sub InitTodo()
        aTodo.Clear()
        If File.Exists(sTodoFile) Then
            For Each s As String In File.ReadAllLines(sTodoFile, Encoding.Default)
                If Not s.StartsWith(lMb(40)) Then aTodo.Add(s)
            Next
            Do While aTodo.Count > 0 AndAlso CStr(aTodo(aTodo.Count - 1)) = ""
                aTodo.RemoveAt(aTodo.Count - 1)
            Loop
        Else
            aTodo.Add(InsDat(lMs(112), sGedFile & IIf(boComp2Ged, " + " & sGedFile2, "")))
            aTodo.Add("")
        End If
    End Sub
End Class
