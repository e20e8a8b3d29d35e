' Declares the controls and private state fields of a designer-generated partial Form class. Every
' control is a Friend WithEvents field, so handlers in the class can attach through Handles
' clauses, and code in the same assembly can read or set the controls directly. Group boxes,
' panels, tab pages and a tab control organise check boxes, text boxes, buttons, picture boxes,
' combo and numeric fields. The closing private fields hold non-visual state: two string arrays,
' an integer, an integer array with a separate count, and a flag.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDatenfelder
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-bound
    ''' handlers from the old control to the new one, so replace controls through the field itself
    ''' and not through a local copy.
    ''' </summary>
    Friend WithEvents grpWasZeiDatei As System.Windows.Forms.GroupBox
    Friend WithEvents pnlWasZei As System.Windows.Forms.Panel
    Friend WithEvents cmdWasZeiDel As System.Windows.Forms.Button
    Friend WithEvents txtWasZeiDatei As System.Windows.Forms.TextBox
    Friend WithEvents cmdWasZeiLade As System.Windows.Forms.Button
    Friend WithEvents chkRedChilNr As System.Windows.Forms.CheckBox
    Friend WithEvents chkDelChilInd As System.Windows.Forms.CheckBox
    Friend WithEvents pnlChilSequ As System.Windows.Forms.Panel
    Friend WithEvents lblChilSequ As System.Windows.Forms.Label
    Friend WithEvents grpImpress As System.Windows.Forms.GroupBox
    Friend WithEvents txtImpress As System.Windows.Forms.TextBox
    Friend WithEvents cmdImpressDel As System.Windows.Forms.Button
    ''' <summary>
    ''' One ToolTip component can supply hover text for any number of controls, so a single field
    ''' can serve the whole form.
    ''' </summary>
    Friend WithEvents ToolTip4 As System.Windows.Forms.ToolTip
    Friend WithEvents chkLfdNr As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' tabContent holds the TabPage fields TabContent1 and TabContent2; since Visual Basic names
    ''' are case-insensitive, a new field must not reuse tabContent with only different casing.
    ''' </summary>
    Friend WithEvents tabContent As System.Windows.Forms.TabControl
    Friend WithEvents TabContent1 As System.Windows.Forms.TabPage
    Friend WithEvents TabContent2 As System.Windows.Forms.TabPage
    Friend WithEvents grpSuppType As System.Windows.Forms.GroupBox
    Friend WithEvents txtSuppType As System.Windows.Forms.TextBox
    Friend WithEvents lblSuppType As System.Windows.Forms.Label
    Friend WithEvents lblSuppType1 As System.Windows.Forms.Label
    Friend WithEvents lblLfdNr As System.Windows.Forms.Label
    Friend WithEvents cmbLfdNr As System.Windows.Forms.ComboBox
    Friend WithEvents chkFotRestZei As System.Windows.Forms.CheckBox
    Friend WithEvents chkQtxtRestZei As System.Windows.Forms.CheckBox
    Friend WithEvents chkMultSouTxt As System.Windows.Forms.CheckBox
    Friend WithEvents chkNtxtRestZei As System.Windows.Forms.CheckBox
    Friend WithEvents tabPlaces As System.Windows.Forms.TabPage
    Friend WithEvents grpPlacesGov As System.Windows.Forms.GroupBox
    Friend WithEvents chkPlacesHist As System.Windows.Forms.CheckBox
    Friend WithEvents chkPlacesOsm As System.Windows.Forms.CheckBox
    Friend WithEvents chkPlacesGoMap As System.Windows.Forms.CheckBox
    Friend WithEvents chkPlacesGov As System.Windows.Forms.CheckBox
    Friend WithEvents lblPlaces As System.Windows.Forms.Label
    Friend WithEvents pibPlacesGov As System.Windows.Forms.PictureBox
    Friend WithEvents pibPlacesHist As System.Windows.Forms.PictureBox
    Friend WithEvents pibPlacesOsm As System.Windows.Forms.PictureBox
    Friend WithEvents pibPlacesGoMap As System.Windows.Forms.PictureBox
    Friend WithEvents chkPlacesHistSpec As System.Windows.Forms.CheckBox
    Friend WithEvents chkPlacesWiMap As System.Windows.Forms.CheckBox
    Friend WithEvents pibPlacesWiMap As System.Windows.Forms.PictureBox
    Friend WithEvents pibPlacesHistSpec As System.Windows.Forms.PictureBox
    Friend WithEvents grpOptLaLo As System.Windows.Forms.GroupBox
    Friend WithEvents lblOptLaLo As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown reports its Value as Decimal within its Minimum to Maximum range, so code
    ''' reading this field, nudLzHei or nudFontChi gets a Decimal that needs conversion before
    ''' integer use.
    ''' </summary>
    Friend WithEvents nudOptLaLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpPlacesSpec As System.Windows.Forms.GroupBox
    Friend WithEvents grpPlacesStd As System.Windows.Forms.GroupBox
    Friend WithEvents pnlPlaces As System.Windows.Forms.Panel
    Friend WithEvents grpOptHist As System.Windows.Forms.GroupBox
    Friend WithEvents lblOptHist As System.Windows.Forms.Label
    Friend WithEvents lblOptHistReg As System.Windows.Forms.Label
    ''' <summary>
    ''' These four TextBox fields hold free text, so any numeric value must be parsed from Text, and
    ''' parsing can fail on empty or malformed input.
    ''' </summary>
    Friend WithEvents txtHistLoU As System.Windows.Forms.TextBox
    Friend WithEvents txtHistLaU As System.Windows.Forms.TextBox
    Friend WithEvents txtHistLoO As System.Windows.Forms.TextBox
    Friend WithEvents txtHistLaO As System.Windows.Forms.TextBox
    Friend WithEvents lblLati As System.Windows.Forms.Label
    Friend WithEvents chkPlaces As System.Windows.Forms.CheckBox
    Friend WithEvents grpOptHistSpec As System.Windows.Forms.GroupBox
    Friend WithEvents txtHistSpLoU As System.Windows.Forms.TextBox
    Friend WithEvents lblOptHistSpecReg As System.Windows.Forms.Label
    Friend WithEvents chkNoChild As System.Windows.Forms.CheckBox
    Friend WithEvents pnlLzHei As System.Windows.Forms.Panel
    Friend WithEvents nudLzHei As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLzHei1 As System.Windows.Forms.Label
    Friend WithEvents lblLzHei2 As System.Windows.Forms.Label
    Friend WithEvents pnlMedienVerz As System.Windows.Forms.Panel
    Friend WithEvents chkList2Fam As System.Windows.Forms.CheckBox
    Friend WithEvents lblSortPK As System.Windows.Forms.Label
    Friend WithEvents chkSortP As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSortPK As System.Windows.Forms.Panel
    Friend WithEvents chkAgeYonly As System.Windows.Forms.CheckBox
    Friend WithEvents lblKind4 As System.Windows.Forms.Label
    Friend WithEvents chkChMediaAndere As System.Windows.Forms.CheckBox
    Friend WithEvents chkChFoto As System.Windows.Forms.CheckBox
    Friend WithEvents grpSuppPerson As System.Windows.Forms.GroupBox
    Friend WithEvents lblEliExpl4 As System.Windows.Forms.Label
    Friend WithEvents lblEliExpl3 As System.Windows.Forms.Label
    Friend WithEvents lblEliExpl2 As System.Windows.Forms.Label
    Friend WithEvents cmdEli1 As System.Windows.Forms.Button
    Friend WithEvents pnlEli1 As System.Windows.Forms.Panel
    Friend WithEvents txtEliT12 As System.Windows.Forms.TextBox
    Friend WithEvents txtEliT11 As System.Windows.Forms.TextBox
    Friend WithEvents lblEliT1 As System.Windows.Forms.Label
    Friend WithEvents lblEliT2 As System.Windows.Forms.Label
    Friend WithEvents nudFontChi As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFontChi As System.Windows.Forms.Label
    Friend WithEvents chkKiReli As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' In this combined declaration both names become String arrays, not one array and one string;
    ''' each stays Nothing until ReDim or assignment, so indexing it earlier throws
    ''' NullReferenceException.
    ''' </summary>
    Private sOutI(), sOutF() As String                  'Namen der Quelltextdateien
    ''' <summary>
    ''' Starts at 0 before any assignment.
    ''' </summary>
    Private bDatTyp As Integer                          'Datensatztyp
    ''' <summary>
    ''' Nothing until allocated, so it must be sized before any element is read or written.
    ''' </summary>
    Private bArrSrt() As Integer                        'Sortierung
    ''' <summary>
    ''' Kept apart from the length of bArrSrt and starting at 0, so a loop bounded by this count
    ''' must stay within the array's upper bound.
    ''' </summary>
    Private bAnzSrt As Integer                          'Anzahl-Haupsortierungsfelder
    ''' <summary>
    ''' Defaults to False until assigned.
    ''' </summary>
    Private boNoAf As Boolean
End Class
