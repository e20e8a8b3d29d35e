Partial Public Class AusVl


  ''' <summary>
  ''' Einen Umlaut-Buchstaben durch den ohne Umlaut ersetzen.
  ''' Liefert den umgewandelten Buchstaben zurück
  ''' </summary>
  ''' <param name="c">Buchstabe, der potientiell ein Umlaut war und gewandelt wurde, falls es sich nur um einen solchen handelt</param>
  Private Function Umlaut2Char(c As Char) As Char

    ' VL-Standard
    Select Case c
      ' Ligatures such as Æ and Œ keep only their first letter, so the result is always exactly
      ' one Char.
      Case "À"c, "Á"c, "Â"c, "Ã"c, "Ä"c, "Å"c, "Æ"c
        c = "A"c
      Case "Ò"c, "Ó"c, "Ô"c, "Õ"c, "Ö"c, "Ø"c, "Œ"c
        c = "O"c
      Case "Ù"c, "Ú"c, "Û"c, "Ü"c
        c = "U"c
      Case "Ð"c
        c = "D"c
      Case "È"c, "É"c, "Ê"c, "Ë"c
        c = "E"c
      Case "Ì"c, "Í"c, "Î"c, "Ï"c
        c = "I"c
      Case "Ç"c
        c = "C"c
      Case "Ñ"c
        c = "N"c
      Case "Þ"c
        c = "P"c
      Case "Ý"c
        c = "Y"c
      ' Latin Extended-A capitals follow. A base letter may appear in two Case groups, but each
      ' Char is listed only once.
      Case "Ă"c, "Ą"c
        c = "A"c
      Case "Ć"c, "Ĉ"c, "Ċ"c, "Č"c
        c = "C"c
      Case "Ď"c
        c = "D"c
      Case "Ę"c, "Ě"c
        c = "E"c
      Case "Ĝ"c, "Ğ"c, "Ġ"c
        c = "G"c
      Case "Ĥ"c, "Ħ"c
        c = "H"c
      Case "İ"c
        c = "I"c
      Case "Ĵ"c
        c = "J"c
      Case "Ĺ"c, "Ľ"c, "Ł"c
        c = "L"c
      Case "Ń"c, "Ň"c
        c = "N"c
      Case "Ŕ"c, "Ř"c
        c = "R"c
      Case "Ś"c, "Ŝ"c, "Ş"c, "Š"c
        c = "S"c
      Case "Ţ"c, "Ť"c
        c = "T"c
      Case "Ů"c, "Ű"c
        c = "U"c
      Case "Ÿ"c
        c = "Y"c
      Case "Ź"c, "Ż"c, "Ž"c
        c = "Z"c

    End Select

    ' Lowercase letters and any unlisted character come back unchanged, so only capitals are
    ' folded.
    Return c
  End Function


End Class
