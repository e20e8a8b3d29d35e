Partial Class GedDef
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtDsSp5 As System.Windows.Forms.TextBox
    Friend WithEvents lblDsSp5 As System.Windows.Forms.Label
    Friend WithEvents txtDsSp51 As System.Windows.Forms.TextBox
    Friend WithEvents lstDsSp5 As System.Windows.Forms.ListBox
    Friend WithEvents cmdDelDef As System.Windows.Forms.Button
    Friend WithEvents cmdHome As System.Windows.Forms.Button
    Friend WithEvents cmdEditDef As System.Windows.Forms.Button
    Friend WithEvents cmdHilfe As System.Windows.Forms.Button
    Friend WithEvents cmdSchliessen As System.Windows.Forms.Button
    Friend WithEvents grpGxpdDatei As System.Windows.Forms.GroupBox
    Friend WithEvents txtGxpdDatei As System.Windows.Forms.TextBox
    Friend WithEvents cmdGxpdSpeicher As System.Windows.Forms.Button
    Friend WithEvents cmdGxpdLade As System.Windows.Forms.Button
    Friend WithEvents cmdGxpdInit As System.Windows.Forms.Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCopyR As System.Windows.Forms.Label
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents fileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents fileLade As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblMain As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssLabelB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblGedRmrk0 As System.Windows.Forms.Label
    Friend WithEvents rdbChrBapm As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
