' Logs any exception that nothing else caught, then asks the user in German and English whether to
' quit. The exception is written with a timestamp to OfbErr.log before the dialog appears, so the
' file exists while the user reads where to find it.
Namespace My
    Partial Class MyApplication
        'Add this event code through: Project > Properties > Application > View Application Events  
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim s1 As String = """" + e.Exception.Message + """" + vbCrLf + vbCrLf + "Details dazu sind in Datei ""C:\_OfbErr\OfbErr.log"" gespeichert." +
                               vbCrLf + "Überprüfen Sie vom Startzentrum ob ein neuer Update verfügbar ist." +
                               vbCrLf + "Sonst senden Sie diese Datei per Email bitte an ""support@mail.example"" ." +
                               vbCrLf + "Danach können Sie das Verzeichnis ""C:\_OfbErr"" mit der Datei löschen.     " +
                               vbCrLf + vbCrLf + "Details are saved to file ""C:\_OfbErr\OfbErr.log"" ." +
                               vbCrLf + "Check by the Start Center if a new update is available." +
                               vbCrLf + "Otherwise please send this file by email to ""support@mail.example"" ." +
                               vbCrLf + "Thereafter you may delete folder ""C:\_OfbErr"" including the file." +
                               vbCrLf + vbCrLf + "Wollen Sie OFB beenden ?  /  Exit the OFB ?"
            Dim s2 As String = "C:\_OfbErr\"
            ' Without a C: drive (Mono on Linux) the log goes to the temp folder.
            If IO.Path.DirectorySeparatorChar <> "\"c Then s2 = IO.Path.Combine(IO.Path.GetTempPath(), "_OfbErr") & IO.Path.DirectorySeparatorChar
            If Not System.IO.Directory.Exists(s2) Then
                System.IO.Directory.CreateDirectory(s2)
            End If
            ' The False argument overwrites the file, so the log only ever holds the latest
            ' exception.
            Dim sw As New IO.StreamWriter(s2 & "OfbErr.log", False, System.Text.Encoding.Default)
            sw.WriteLine(Now())
            ' ToString includes the type, the message and the stack trace, unlike the Message
            ' property quoted in the dialog.
            sw.WriteLine(e.Exception.ToString)
            sw.Close()
            ' Only Yes ends the program; No keeps it running after the error.
            Select Case MessageBox.Show(s1, "Fehler im OFB / Error in OFB", MessageBoxButtons.YesNo, MessageBoxIcon.Stop)
                Case Windows.Forms.DialogResult.Yes : e.ExitApplication = True
                Case Else : e.ExitApplication = False
            End Select
        End Sub
    End Class
End Namespace
