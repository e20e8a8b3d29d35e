' Stand-in for the suite's setup program (ofb-setup.exe), which the update site serves and the start
' centre starts after a download. It installs nothing: it only shows that it was started, by a line
' on the console and the file <exe name>-started.txt beside itself (ofb-setup-started.txt).
Module OfbSetup
    Sub Main(args As String())
        Dim sMark As String = Path.ChangeExtension(Environment.GetCommandLineArgs()(0), Nothing) & "-started.txt"
        File.WriteAllText(sMark, "started " & DateTime.Now.ToString("s") & " " & String.Join(" ", args) & Environment.NewLine)
        Console.WriteLine("ofb-setup stand-in started: " & sMark)
    End Sub
End Module
