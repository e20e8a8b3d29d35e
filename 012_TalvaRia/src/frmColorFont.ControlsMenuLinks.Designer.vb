Partial Class frmColorFont
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMenuNam1 As System.Windows.Forms.Label
    Friend WithEvents lblMenuC As System.Windows.Forms.Label
    Friend WithEvents lblMenuB3 As System.Windows.Forms.Label
    Friend WithEvents lblMenuB1 As System.Windows.Forms.Label
    Friend WithEvents lblMenuA3 As System.Windows.Forms.Label
    Friend WithEvents lblMenuA2 As System.Windows.Forms.Label
    Friend WithEvents lstNam1 As System.Windows.Forms.ListBox
    Friend WithEvents lstLink1 As System.Windows.Forms.ListBox
    Friend WithEvents lblLink3 As System.Windows.Forms.Label
    Friend WithEvents lstOfbTxt As System.Windows.Forms.ListBox
    Friend WithEvents lblLink2 As System.Windows.Forms.Label
    Friend WithEvents lblLink1 As System.Windows.Forms.Label
    Friend WithEvents lblOfbUtit As System.Windows.Forms.Label
    Friend WithEvents lblMenuA1 As System.Windows.Forms.Label
    Friend WithEvents lblMenu As System.Windows.Forms.Label
    Friend WithEvents lblMenuNam0 As System.Windows.Forms.Label
    Friend WithEvents lblMenuPers As System.Windows.Forms.Label
    Friend WithEvents lblOfbTit As System.Windows.Forms.Label
    Friend WithEvents cmdSchliessen As System.Windows.Forms.Button
    Friend WithEvents grpColFontDatei As System.Windows.Forms.GroupBox
    Friend WithEvents txtColoFontDatei As System.Windows.Forms.TextBox
    Friend WithEvents cmdColFontSpeicher As System.Windows.Forms.Button
    Friend WithEvents cmdNeu As System.Windows.Forms.Button
    Friend WithEvents cmdColFontLade As System.Windows.Forms.Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCopyR As System.Windows.Forms.Label
    Friend WithEvents lblColFont As System.Windows.Forms.Label
    Friend WithEvents chkScrBar As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents fileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents fileLade As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgColFont As System.Windows.Forms.ColorDialog
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents chkButCol As System.Windows.Forms.CheckBox
    Friend WithEvents cmdHome As System.Windows.Forms.Button
    Friend WithEvents lblKomfMenu As System.Windows.Forms.Label
    Friend WithEvents cmbKomfMenu As System.Windows.Forms.ComboBox
    Friend WithEvents cmdFontNavi As System.Windows.Forms.Button

End Class
