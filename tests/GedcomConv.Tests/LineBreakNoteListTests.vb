' Part of ConvTests, which shares the form's default instance.
Partial Public Class ConvTests

    ' Lb2In puts an entry back into the fields; fields the entry does not use are left blank.
    <Fact>
    Public Sub Lb2In_ShortEntries_FillFieldsAndBlankTheRest()
        Fresh("lb2in.ged", GED)
        F.txtAlt1.Text = "1 BIRT" : F.txtNeu1.Text = "1 EVEN"
        Run("CmdMtIn2Lb_Click", F, EventArgs.Empty)
        F.txtAltTg0.Text = "INDI" : F.txtAltTg1.Text = "_X" : F.txtNeuTg1.Text = "_Y"
        Run("CmdMtagIn2Lb_Click", F, EventArgs.Empty)
        F.txtI1.Text = "1 OCCU %1" : F.txtF1.Text = "1 EVEN %1" : F.txtF2.Text = "2 TYPE Beruf"
        Run("CmdXtIn2Lb_Click", F, EventArgs.Empty)
        F.txtAlt2.Text = "alt" : F.txtNeuTg4.Text = "alt" : F.txtI3.Text = "alt"

        F.lstMovText.SelectedIndex = 0 : Run("CmdMtLb2In_Click", F, EventArgs.Empty)
        F.lstMovTag.SelectedIndex = 0 : Run("CmdMtagLb2In_Click", F, EventArgs.Empty)
        F.lstXchText.SelectedIndex = 0 : Run("CmdXtLb2In_Click", F, EventArgs.Empty)
        Assert.Equal({"1 BIRT", "", "1 EVEN", ""}, {F.txtAlt1.Text, F.txtAlt2.Text, F.txtNeu1.Text, F.txtNeu2.Text})
        Assert.Equal({"INDI", "_X", "", "_Y", ""}, {F.txtAltTg0.Text, F.txtAltTg1.Text, F.txtNeuTg0.Text, F.txtNeuTg1.Text, F.txtNeuTg4.Text})
        Assert.Equal({"1 OCCU %1", "", "1 EVEN %1", "2 TYPE Beruf"}, {F.txtI1.Text, F.txtI3.Text, F.txtF1.Text, F.txtF2.Text})
        Run("ClearLiBoMt") : Run("ClearLiBoMtag") : Run("ClearLiBoXt")
    End Sub

    ' The NOTE list changes a NOTE record's own text and its CONT/CONC lines; pointers and tags stay.
    <Fact>
    Public Sub NoteList_NoteRecordText_IsChanged()
        Dim s() As String = Convert("note", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 NOTE @N1@|1 NOTE Fehlr Nord|" &
            "0 @N1@ NOTE Fehlr Nord|1 CONT Fehlr|1 CONC Nord|0 TRLR", "TextOpt1=0000001|[NoteText]|Fehlr¤Fehler|N¤n")
        Assert.Equal({"0 @I1@ INDI", "1 NOTE @N1@", "1 NOTE Fehler nord", "0 @N1@ NOTE Fehler nord", "1 CONT Fehler",
                      "1 CONC nord", "0 TRLR"}, s.Skip(4).ToArray)
    End Sub

End Class
