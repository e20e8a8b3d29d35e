' Converts text and numbers into other forms and reorders tabular data in place. Umlaut2Duden and
' Conv2Roman turn a string or an integer into a spelled-out form, and the Conv helpers move values
' between ArrayList, String array and delimiter-separated string. The Sort routines change their
' ByRef arguments directly. Two-dimensional tables are treated as records: the first index selects
' a field and the second a record, so every swap moves all fields of a record together. The
' SortData routines sort a key collection and move a parallel collection along with it, with no
' state kept between calls.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System.Text
Imports System.IO.IsolatedStorage
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Security.Cryptography

Namespace OFB_Base
Partial Public Class OFB_Base

  ''' <summary>
  ''' Maps accented Latin letters to a base letter followed by "_", so "Café" becomes "Cafe_" and
  ''' "straße" becomes "strass_e". Only ä, ö, ü, Ä, Ö, Ü lose their mark without a marker, e.g.
  ''' "Mädchen" gives "Madchen". An empty input gives "".
  ''' </summary>
  Public Shared Function Umlaut2Duden(ByVal sOri As String) As String
    Dim sErg As String
    Dim j As Integer

    sErg = ""
    For j = 0 To sOri.Length - 1
      Select Case sOri(j)
        ' Printable ASCII is tested first, so plain letters, digits and punctuation never reach
        ' the accent cases below; the space lies below "!" and is copied by Case Else.
        Case "!"c To "~"c            ' normal ASCII-Code
          sErg &= sOri(j)
        Case "ß"                     ' ß
          sErg &= "ss_"
        Case "à"c, "á"c, "â"c, "ã"c, "ä"c, "å"c      ' a
          ' Inside the shared a-group the umlaut is split off again, so it yields a bare "a" while
          ' à, á, â, ã, å yield "a_"; the o, u, A, O and U groups follow the same pattern.
          If sOri(j) = "ä" Then
            sErg &= "a"
          Else
            sErg &= "a_"
          End If
        Case "æ"                     ' ae
          sErg &= "ae_"
        Case "ò"c, "ó"c, "ô"c, "õ"c, "ö"c, "ø"c      ' o
          If sOri(j) = "ö" Then
            sErg &= "o"
          Else
            sErg &= "o_"
          End If
        Case "œ"                     ' oe
          sErg &= "oe_"
        Case "ù"c, "ú"c, "û"c, "ü"c  ' u
          If sOri(j) = "ü" Then
            sErg &= "u"
          Else
            sErg &= "u_"
          End If
        Case "ð"                     ' d
          sErg &= "d_"
        Case "è"c, "é"c, "ê"c, "ë"c  ' e
          sErg &= "e_"
        Case "ì"c, "í"c, "î"c, "ï"c  ' i
          sErg &= "i_"
        Case "ç"                     ' c
          sErg &= "c_"
        Case "ñ"                     ' n
          sErg &= "n_"
        Case "þ"                     ' p
          sErg &= "p_"
        Case "ý", "ÿ"                ' y
          sErg &= "y_"
        Case "À"c, "Á"c, "Â"c, "Ã"c, "Ä"c, "Å"c      ' A
          If sOri(j) = "Ä" Then
            sErg &= "A"
          Else
            sErg &= "A_"
          End If
        Case "Æ"                     ' AE
          sErg &= "AE_"
        Case "Ò"c, "Ó"c, "Ô"c, "Õ"c, "Ö"c, "Ø"c      ' O
          If sOri(j) = "Ö" Then
            sErg &= "O"
          Else
            sErg &= "O_"
          End If
        Case "Œ"                     ' OE
          sErg &= "OE_"
        Case "Ù"c, "Ú"c, "Û"c, "Ü"c  ' U
          If sOri(j) = "Ü" Then
            sErg &= "U"
          Else
            sErg &= "U_"
          End If
        Case "Ð"                     ' D  
          sErg &= "D_"
        Case "Ë"c, "È"c, "É"c, "Ê"c  ' E
          sErg &= "E_"
        Case "Ï"c, "Ì"c, "Í"c, "Î"c  ' I
          sErg &= "I_"
        Case "Ç"                     ' C
          sErg &= "C_"
        Case "Ñ"                     ' N
          sErg &= "N_"
        Case "Þ"                     ' P
          sErg &= "P_"
        Case "Ý"                     ' Y
          sErg &= "Y_"

          ' Polnisch:
        Case "ą", "ă"                ' a 
          sErg &= "a_"
        Case "ć", "č", "ĉ", "ċ"      ' c 
          sErg &= "c_"
        Case "ď"                     ' d (dh: d_)
          sErg &= "d_"
        Case "ę", "ě"                ' e 
          sErg &= "e_"
        Case "ğ", "ġ", "ĝ"           ' g 
          sErg &= "g_"
        Case "ħ", "ĥ"                ' h 
          sErg &= "h_"
        Case "ı"                     ' i 
          sErg &= "i_"
        Case "ĵ"                     ' j 
          sErg &= "j_"
        Case "ł", "ľ", "ĺ"           ' l (ll: l_)
          sErg &= "l_"
        Case "ń", "ň"                ' n 
          sErg &= "n_"
        Case "ŕ", "ř"                ' r 
          sErg &= "r_"
        Case "ś", "ş", "š", "ŝ"      ' s 
          sErg &= "s_"
        Case "ť", "ţ"                ' t 
          sErg &= "t_"
        Case "ů", "ű"                ' u 
          sErg &= "u_"
        Case "ź", "ż", "ž"           ' z 
          sErg &= "z_"
        Case "Ą", "Ă"                ' A 
          sErg &= "A_"
        Case "Ć", "Č", "Ĉ", "Ċ"      ' C 
          sErg &= "C_"
        Case "Ď"                     ' D 
          sErg &= "D_"
        Case "Ę", "Ě"                ' E 
          sErg &= "E_"
        Case "Ğ", "Ġ", "Ĝ"           ' G 
          sErg &= "G_"
        Case "Ħ", "Ĥ"                ' H 
          sErg &= "H_"
        Case "İ"                     ' I 
          sErg &= "I_"
        Case "Ĵ"                     ' J 
          sErg &= "J_"
        Case "Ł", "Ľ", "Ĺ"           ' L
          sErg &= "L_"
        Case "Ń", "Ň"                ' N 
          sErg &= "N_"
        Case "Ŕ", "Ř"                ' R 
          sErg &= "R_"
        Case "Ś", "Ş", "Š", "Ŝ"      ' S
          sErg &= "S_"
        Case "Ť", "Ţ"                ' T
          sErg &= "T_"
        Case "Ů", "Ű"                ' U 
          sErg &= "U_"
        Case "Ÿ"                     ' Y 
          sErg &= "Y_"
        Case "Ź", "Ż", "Ž"           ' Z
          sErg &= "Z_"
        ' Characters outside every listed group, such as the tab or letters of other scripts, pass
        ' through unchanged.
        Case Else
          sErg &= sOri(j)
      End Select
    Next j
    Umlaut2Duden = sErg
  End Function

  ''' <summary>
  ''' Builds the numeral from the ones digit upwards, putting each new group in front so the result
  ''' reads left to right. Worked: 1994 gives 4 → "IV", then 9 tens → "XC" &amp; "IV", then 9
  ''' hundreds → "CM" &amp; "XCIV", leaving 1 for "M", so "MCMXCIV". Zero returns "0", negatives get
  ''' a leading "-", and Abs throws an OverflowException for Integer.MinValue.
  ''' </summary>
  Public Shared Function Conv2Roman(ByVal n As Integer) As String
    Dim nn As Integer ' 1. Betrag von n bilden
    Dim sErg As String ' 2. Ergebnis ist nach Voreinstellung " "
    Dim l As Integer ' 3. Zeichenposition mit 1 initialisieren
    Dim ziff As Char ' 4. Einer-Ziffer von n % 10 bestimmen und
    Dim wz As Integer ' 5. Wert der Ziffer bestimmen
    Dim WS As String
    If n = 0 Then
      Conv2Roman = "0"
    Else
      nn = System.Math.Abs(n) ' 1.
      sErg = "" ' 2.
      ' l takes the values 1, 3 and 5, pointing at the unit letter for ones (I), tens (X) and
      ' hundreds (C) in "IVXLCDM"; l + 1 is the matching five letter and l + 2 the next unit,
      ' which is used for 9.
      For l = 1 To 5 Step 2 ' 3. (siehe Text)
        wz = nn Mod 10 ' 4.
        nn = nn \ 10 ' 4.
        Select Case wz ' 5.
          Case 0 To 3 ' 6.
            ' Padding to wz plus the current length adds exactly wz unit letters in front, e.g. 3
            ' ones give "III"; with wz = 0 nothing changes.
            sErg = sErg.PadLeft(wz + Len(sErg), Mid("IVXLCDM", l, 1))
          Case 4 ' 7.
            sErg = Mid("IVXLCDM", l, 2) & sErg
          Case 5 To 8 ' 8.
            ' For 5 to 8 the unit letters are padded first and the five letter is put before them,
            ' so 7 tens give "L" & "XX" = "LXX".
            sErg = Mid("IVXLCDM", l + 1, 1) &
                   sErg.PadLeft(wz - 5 + Len(sErg), Mid("IVXLCDM", l, 1))
          Case 9 ' 9.
            sErg = Mid("IVXLCDM", l, 1) & Mid("IVXLCDM", l + 2, 1) & sErg
        End Select
      Next l ' 10.

      ' Whatever is left after three digits counts thousands, written as that many "M" with no
      ' upper bound, so 5000 gives "MMMMM".
      sErg = sErg.PadLeft(nn + Len(sErg), "M")
      If n < 0 Then sErg = "-" & sErg ' 13.
      Conv2Roman = sErg ' 14.
    End If
  End Function

  ''' <summary>
  ''' Returns each element's ToString in list order. An empty list gives an empty array through
  ''' ReDim with upper bound -1, and a Nothing element throws.
  ''' </summary>
  Public Shared Function ConvAL2SA(ByVal arr As ArrayList) As String()
    Dim m As Integer
    Dim i As Integer
    Dim sErg() As String

    m = arr.Count - 1
    ReDim sErg(m)
    For i = 0 To m
      sErg(i) = arr.Item(i).ToString
    Next i
    ConvAL2SA = sErg
  End Function
  ''' <summary>
  ''' Puts the delimiter before every element and then drops the first character, so ("a","b") with
  ''' ";" gives ";a;b" and then "a;b". An empty list leaves "", and Substring(1) then throws.
  ''' </summary>
  Public Shared Function ConvAL2ST(ByVal arr As ArrayList, ByVal cDel As Char) As String
    Dim m As Integer
    Dim i As Integer
    Dim sErg As String

    m = arr.Count - 1
    sErg = ""
    For i = 0 To m
      sErg &= cDel & arr.Item(i).ToString
    Next i
    ConvAL2ST = sErg.Substring(1)
  End Function
  ''' <summary>
  ''' Copies the array entries into a new list in the same order.
  ''' </summary>
  Public Shared Function ConvSA2AL(ByVal sTxt() As String) As ArrayList
    Dim m As Integer
    Dim i As Integer
    Dim arr As New ArrayList
    Dim sErg As String

    m = sTxt.Length - 1
    arr.Clear()
    For i = 0 To m
      arr.Add(sTxt(i))
    Next i
    ConvSA2AL = arr
  End Function
  ''' <summary>
  ''' Uses the same joining scheme as ConvAL2ST for a string array, and throws the same way on an
  ''' empty array.
  ''' </summary>
  Public Shared Function ConvSA2ST(ByVal sTxt() As String, ByVal cDel As Char) As String
    Dim m As Integer
    Dim i As Integer
    Dim sErg As String

    m = sTxt.Length - 1
    sErg = ""
    For i = 0 To m
      sErg &= cDel & sTxt(i)
    Next i
    ConvSA2ST = sErg.Substring(1)
  End Function
  ''' <summary>
  ''' TrimEnd removes every trailing delimiter before splitting, so "a;b;;" gives "a" and "b". Inner
  ''' and leading empty fields stay, e.g. "a;;b" gives three items, and an empty input gives one
  ''' empty string.
  ''' </summary>
  Public Shared Function ConvST2AL(ByVal sTxt As String, ByVal cDel As Char) As ArrayList
    Dim arrS() As String = sTxt.TrimEnd(cDel).Split(cDel)
    Dim m As Integer
    Dim i As Integer
    Dim arr As New ArrayList
    Dim sErg As String

    m = arrS.Length - 1
    arr.Clear()
    For i = 0 To m
      arr.Add(arrS(i))
    Next i
    ConvST2AL = arr
  End Function
  ''' <summary>
  ''' Splits by the same rule as ConvST2AL, so joining the result with ConvSA2ST does not restore
  ''' trailing empty fields.
  ''' </summary>
  Public Shared Function ConvST2SA(ByVal sTxt As String, ByVal cDel As Char) As String()
    Return sTxt.TrimEnd(cDel).Split(cDel)
  End Function

  ''' <summary>
  ''' Sorts the keys in aArr and moves the matching records of sTxt, indexed as sTxt(field, record),
  ''' to the keys' new positions. Each key's new position comes from BinarySearch on the sorted
  ''' list, which returns one index per value, so the old-to-new mapping is one-to-one only when all
  ''' keys are distinct. sTxt needs at least aArr.Count records.
  ''' </summary>
  Public Shared Sub SortData_AL_SA(ByRef aArr As ArrayList, ByRef sTxt(,) As String)
    Dim m As Integer
    Dim i, j As Integer
    Dim ub As Integer
    Dim arrOri As New ArrayList
    Dim sTxtOri(,) As String

    m = aArr.Count
    ' The unsorted copy is what links each record to its key once Sort has reordered aArr in
    ' place.
    arrOri = aArr.Clone()
    aArr.Sort()
    ub = sTxt.GetLength(0) - 1
    ' The copy keeps the original records readable while sTxt is being overwritten.
    sTxtOri = sTxt.Clone()
    ' Clears the target records first, so any slot that no key maps to ends up as "".
    For i = 0 To m - 1
      For j = 0 To ub
        sTxt(j, i) = ""
      Next j
    Next i
    For i = 0 To m - 1
      j = aArr.BinarySearch(arrOri(i))
      For l = 0 To ub
        sTxt(l, j) = sTxtOri(l, i)
      Next l
    Next i
  End Sub
  ''' <summary>
  ''' Applies the same key-driven reordering to a one-dimensional array parallel to aArr.
  ''' </summary>
  Public Shared Sub SortData_AL_SA(ByRef aArr As ArrayList, ByRef sTxt() As String)
    Dim m As Integer
    Dim i, j As Integer
    Dim ub As Integer
    Dim arrOri As New ArrayList
    Dim sTxtOri() As String

    m = aArr.Count
    sTxtOri = sTxt.Clone()
    arrOri = aArr.Clone()
    aArr.Sort()
    For i = 0 To m - 1
      sTxt(i) = ""
    Next i
    For i = 0 To m - 1
      j = aArr.BinarySearch(arrOri(i))
      sTxt(j) = sTxtOri(i)
    Next i
  End Sub
  ''' <summary>
  ''' Applies the same reordering to a second list parallel to aArr; aArrId must hold at least
  ''' aArr.Count items.
  ''' </summary>
  Public Shared Sub SortData_AL_AL(ByRef aArr As ArrayList, ByRef aArrId As ArrayList)
    Dim m As Integer
    Dim i, j As Integer
    Dim arrOri As New ArrayList
    Dim arrIdOri As New ArrayList

    m = aArr.Count
    arrOri = aArr.Clone()
    arrIdOri = aArrId.Clone()
    aArr.Sort()
    For i = 0 To m - 1
      aArrId(i) = ""
    Next i
    For i = 0 To m - 1
      j = aArr.BinarySearch(arrOri(i))
      aArrId(j) = arrIdOri(i)
    Next i
  End Sub
  ''' <summary>
  ''' Pairs each value with its original index in a 2 × n table, with row 0 holding the index and
  ''' row 1 the value, and passes it to SortInt_2Z with row 1 as the first key and row 0 as the
  ''' second. Afterwards row 1 is written back to iVal, and row 0 tells which original record of
  ''' sTxt goes into each position.
  ''' </summary>
  Public Shared Sub SortData_IA_SA(ByRef iVal() As Integer, ByRef sTxt(,) As String)
    Dim m As Integer
    Dim i, j As Integer
    Dim ub As Integer
    Dim iTmp(,) As Integer
    Dim sTxtOri(,) As String

    m = iVal.Length - 1
    ReDim iTmp(1, m)
    ub = sTxt.GetLength(0) - 1
    sTxtOri = sTxt.Clone()
    For i = 0 To m
      iTmp(0, i) = i
      iTmp(1, i) = iVal(i)
    Next i
    SortInt_2Z(iTmp, 0, m, 1, 0, True)
    For i = 0 To m
      iVal(i) = iTmp(1, i)
      For j = 0 To ub
        sTxt(j, i) = sTxtOri(j, iTmp(0, i))
      Next j
    Next i
  End Sub
  ''' <summary>
  ''' Bubble sort over records von2 to bis2 by the field in row Para, ascending. Each outer pass
  ''' moves the largest remaining key to position z + 1. Only strictly greater keys are swapped, so
  ''' equal keys keep their order, and each swap exchanges every field of the two records.
  ''' </summary>
  Public Shared Sub SortStringZbu(ByRef SrtArr(,) As String, ByVal von2 As Integer, ByVal bis2 As Integer, ByVal Para As Integer)
    Dim X As Integer, j As Integer, Tmp As String, ub As Integer, lb As Integer
    ub = UBound(SrtArr, 1) : lb = LBound(SrtArr, 1)
    For z = bis2 - 1 To von2 Step -1
      For X = von2 To z
        If SrtArr(Para, X) > SrtArr(Para, X + 1) Then
          For j = lb To ub
            Tmp = SrtArr(j, X)
            SrtArr(j, X) = SrtArr(j, X + 1)
            SrtArr(j, X + 1) = Tmp
          Next
        End If
      Next
    Next
  End Sub
  ''' <summary>
  ''' Runs the same ascending bubble sort on an Integer array between von and bis.
  ''' </summary>
  Public Shared Sub SortInt_1Dbu(ByRef SrtArr() As Integer, ByVal von As Integer, ByVal bis As Integer)
    Dim X As Integer, j As Integer, Arr As Integer
    For z = bis - 1 To von Step -1
      For X = von To z
        If SrtArr(X) > SrtArr(X + 1) Then
          j = SrtArr(X)
          SrtArr(X) = SrtArr(X + 1)
          SrtArr(X + 1) = j
        End If
      Next
    Next
  End Sub
  ''' <summary>
  ''' Runs the same bubble sort on a String array, using the VB string comparison operator.
  ''' </summary>
  Public Shared Sub SortString_1Dbu(ByRef SrtArr() As String, ByVal von As Integer, ByVal bis As Integer)
    Dim X As Integer, j As String
    For z = bis - 1 To von Step -1
      For X = von To z
        If SrtArr(X) > SrtArr(X + 1) Then
          j = SrtArr(X)
          SrtArr(X) = SrtArr(X + 1)
          SrtArr(X + 1) = j
        End If
      Next
    Next
  End Sub

  ''' <summary>
  ''' Recursive quicksort of records First to Last by the field PriSrt, ascending or descending. The
  ''' pivot value is copied from the middle record, so swaps do not move it, and both scans stop at
  ''' it at the latest, which keeps i and j inside the range. After the loop, records up to j do not
  ''' come after the pivot and records from i on do not come before it, and each side is sorted
  ''' recursively.
  ''' </summary>
  Public Shared Sub SortString_1Z(ByRef SrtArr(,) As String, ByVal First As Long, ByVal Last As Long, ByVal PriSrt As Integer, ByVal Ascending As Boolean)
    Dim i As Long, j As Long, z As Long, Pivot As String, ub As Integer, lb As Integer, Temp() As String
    lb = LBound(SrtArr, 1) : ub = UBound(SrtArr, 1)
    ReDim Temp(ub)
    ' (First + Last) / 2 is a floating division converted to Long with banker's rounding: 0 and 3
    ' give 1.5 and index 2, and 1 and 4 give 2.5 and index 2. The index always lies within the
    ' range.
    i = First : j = Last : Pivot = SrtArr(PriSrt, (First + Last) / 2)
    Do
      If Ascending Then
        While SrtArr(PriSrt, i) < Pivot : i = i + 1 : End While
        While SrtArr(PriSrt, j) > Pivot : j = j - 1 : End While
      Else
        While SrtArr(PriSrt, i) > Pivot : i = i + 1 : End While
        While SrtArr(PriSrt, j) < Pivot : j = j - 1 : End While
      End If
      ' A swap when i equals j changes nothing but moves both indexes past the pivot, so the loop
      ' ends.
      If i <= j Then
        For z = lb To ub : Temp(z) = SrtArr(z, i) : Next
        For z = lb To ub : SrtArr(z, i) = SrtArr(z, j) : Next
        For z = lb To ub : SrtArr(z, j) = Temp(z) : Next
        i = i + 1 : j = j - 1
      End If
    Loop Until i > j
    If First < j Then SortString_1Z(SrtArr, First, j, PriSrt, Ascending)
    If i < Last Then SortString_1Z(SrtArr, i, Last, PriSrt, Ascending)
  End Sub
  ''' <summary>
  ''' Same quicksort with SecSrt breaking ties on PriSrt, and both pivot values come from the same
  ''' middle record. A record counts as smaller only if its primary is smaller, or the primaries
  ''' match and its secondary is smaller.
  ''' </summary>
  Public Shared Sub SortString_2Z(ByRef SrtArr(,) As String, ByVal First As Long, ByVal Last As Long, ByVal PriSrt As Integer, ByVal SecSrt As Integer, ByVal Ascending As Boolean)
    Dim i As Long, j As Long, z As Long, Pivot As String, ub As Integer, lb As Integer, Pivot2 As String, Temp() As String
    ub = UBound(SrtArr, 1) : lb = LBound(SrtArr, 1)
    ReDim Temp(ub)
    i = First : j = Last : Pivot = SrtArr(PriSrt, (First + Last) / 2) : Pivot2 = SrtArr(SecSrt, (First + Last) / 2)
    Do
      If Ascending Then
        While SrtArr(PriSrt, i) < Pivot OrElse (SrtArr(PriSrt, i) = Pivot AndAlso SrtArr(SecSrt, i) < Pivot2) : i = i + 1 : End While
        While SrtArr(PriSrt, j) > Pivot OrElse (SrtArr(PriSrt, j) = Pivot AndAlso SrtArr(SecSrt, j) > Pivot2) : j = j - 1 : End While
      Else
        While SrtArr(PriSrt, i) > Pivot OrElse (SrtArr(PriSrt, i) = Pivot AndAlso SrtArr(SecSrt, i) > Pivot2) : i = i + 1 : End While
        While SrtArr(PriSrt, j) < Pivot OrElse (SrtArr(PriSrt, j) = Pivot AndAlso SrtArr(SecSrt, j) < Pivot2) : j = j - 1 : End While
      End If
      If i <= j Then
        For z = lb To ub : Temp(z) = SrtArr(z, i) : Next
        For z = lb To ub : SrtArr(z, i) = SrtArr(z, j) : Next
        For z = lb To ub : SrtArr(z, j) = Temp(z) : Next
        i = i + 1 : j = j - 1
      End If
    Loop Until i > j
    If First < j Then SortString_2Z(SrtArr, First, j, PriSrt, SecSrt, Ascending)
    If i < Last Then SortString_2Z(SrtArr, i, Last, PriSrt, SecSrt, Ascending)
  End Sub
  ''' <summary>
  ''' Same quicksort with three keys compared in the order PriSrt, SecSrt, TriSrt; each later key is
  ''' consulted only when all earlier keys equal the pivot's.
  ''' </summary>
  Public Shared Sub SortString_3Z(ByRef SrtArr(,) As String, ByVal First As Long, ByVal Last As Long, ByVal PriSrt As Integer, ByVal SecSrt As Integer, ByVal TriSrt As Integer, ByVal Ascending As Boolean)
    Dim i As Long, j As Long, z As Long, Pivot As String, ub As Integer, lb As Integer, Pivot2 As String, Pivot3 As String, Temp() As String
    ub = UBound(SrtArr, 1) : lb = LBound(SrtArr, 1)
    ReDim Temp(ub)
    i = First : j = Last : Pivot = SrtArr(PriSrt, (First + Last) / 2) : Pivot2 = SrtArr(SecSrt, (First + Last) / 2) : Pivot3 = SrtArr(TriSrt, (First + Last) / 2)
    Do
      If Ascending Then
        While SrtArr(PriSrt, i) < Pivot OrElse (SrtArr(PriSrt, i) = Pivot AndAlso SrtArr(SecSrt, i) < Pivot2) OrElse (SrtArr(PriSrt, i) = Pivot AndAlso SrtArr(SecSrt, i) = Pivot2 AndAlso SrtArr(TriSrt, i) < Pivot3) : i = i + 1 : End While
        While SrtArr(PriSrt, j) > Pivot OrElse (SrtArr(PriSrt, j) = Pivot AndAlso SrtArr(SecSrt, j) > Pivot2) OrElse (SrtArr(PriSrt, j) = Pivot AndAlso SrtArr(SecSrt, j) = Pivot2 AndAlso SrtArr(TriSrt, j) > Pivot3) : j = j - 1 : End While
      Else
        While SrtArr(PriSrt, i) > Pivot OrElse (SrtArr(PriSrt, i) = Pivot AndAlso SrtArr(SecSrt, i) > Pivot2) OrElse (SrtArr(PriSrt, i) = Pivot AndAlso SrtArr(SecSrt, i) = Pivot2 AndAlso SrtArr(TriSrt, i) > Pivot3) : i = i + 1 : End While
        While SrtArr(PriSrt, j) < Pivot OrElse (SrtArr(PriSrt, j) = Pivot AndAlso SrtArr(SecSrt, j) < Pivot2) OrElse (SrtArr(PriSrt, j) = Pivot AndAlso SrtArr(SecSrt, j) = Pivot2 AndAlso SrtArr(TriSrt, j) < Pivot3) : j = j - 1 : End While
      End If
      If i <= j Then
        For z = lb To ub : Temp(z) = SrtArr(z, i) : Next
        For z = lb To ub : SrtArr(z, i) = SrtArr(z, j) : Next
        For z = lb To ub : SrtArr(z, j) = Temp(z) : Next
        i = i + 1 : j = j - 1
      End If
    Loop Until i > j
    If First < j Then SortString_3Z(SrtArr, First, j, PriSrt, SecSrt, TriSrt, Ascending)
    If i < Last Then SortString_3Z(SrtArr, i, Last, PriSrt, SecSrt, TriSrt, Ascending)
  End Sub
End Class
End Namespace
