' Part of ConvTests, which shares the form's default instance.
Partial Public Class ConvTests

    ' "Remove NAME text between characters" ticked with its two characters left empty: the option's missing definition is
    ' reported and nothing is converted (the run ended with an exception); with the characters it removes the text.
    <Fact>
    Public Sub EliNameText_EmptyCharacters_Reported()
        Dim sFile As String = Fresh("eliname.ged", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 NAME Lisa (Liese) /Meier/|0 TRLR")
        LoadGcsd(Path.Combine(sDir, "eliname.gcsd"), "BaseOpt=00|GedFile=" & sFile)
        Dim sOut As String = Path.Combine(sDir, "eliname_u.ged")
        If File.Exists(sOut) Then File.Delete(sOut)
        F.chkEliNameText.Checked = True
        Run("StartConvert")
        Assert.Equal(GedcomConverterForm.Messages(150).TrimStart("!"c), F.tssLabel.Text.Trim)
        Assert.False(File.Exists(sOut))
        F.txtEliNameTextA.Text = "(" : F.txtEliNameTextE.Text = ")"
        Run("StartConvert")
        Assert.Contains("1 NAME Lisa /Meier/", File.ReadAllLines(sOut))
        F.chkEliNameText.Checked = False : F.txtEliNameTextA.Text = "" : F.txtEliNameTextE.Text = ""
    End Sub

End Class
