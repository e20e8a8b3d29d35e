Partial Public Class GedRed

    ''' <summary>
    ''' Status of a person or family in iDaI(i_Status, ) / iDaF(i_Status, ): which data set GedAus
    ''' writes. 0 and 1 full data, 2 reduced (DS2), 3 anonymous (DS3), 4 suppressed (never selected),
    ''' 9 standard data protection (DS9).
    ''' </summary>
    Public Enum satYes As Integer
        Keiner = 0
        Frei = 1
        Reduziert = 2
        Anonym = 3
        Göttin = 4
        Schutz = 9
    End Enum

    ' Row and column indexes of the tables sDaI/iDaI/boDaI and sDaF/iDaF/boDaF (see GedEin).
    Public Const ZERO As Integer = 0, ONE As Integer = 1, TWO As Integer = 2
    Public Const i_Sel As Integer = 1        ' boDaI row: person selected
    Public Const i_Status As Integer = 3     ' iDaI / iDaF row: satYes
    Public Const i_Sex As Integer = 2        ' sDaI: sex "M"/"F"
    Public Const i_Mann As Integer = 1       ' iDaF: husband index + 1
    Public Const i_Frau As Integer = 2       ' iDaF: wife index + 1
    Public Const i_Kind As Integer = 13      ' sDaF: family members, spouses and children (person indexes, "¤")
    Public Const i_Ehem As Integer = 44      ' sDaI: parents (person indexes, ";")
    Public Const iEhem As Integer = i_Ehem
    Public Const iKind As Integer = 45       ' sDaI: children
    Public Const i_Ehep As Integer = 46      ' sDaI: partners
    Public Const iaFams As Integer = 33      ' sDaI: ID of the family as child (FAMC)
    Public Const iiastAss As Integer = 32    ' sDaI: IDs of associated persons (ASSO)
    Public Const iastAss As Integer = 12     ' sDaF: IDs of associated persons (ASSO)
    Public Const TOtdA As Integer = 4        ' rows 0-3 of the additional formula test fields, 4-6 combine

End Class
