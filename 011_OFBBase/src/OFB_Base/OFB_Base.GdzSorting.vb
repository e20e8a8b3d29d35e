' Sorts two-dimensional String, Integer and Long arrays in place by one to four key positions, and
' unpacks and repacks GEDCOM data held in .gdz archives. Each sort is a recursive quicksort over
' the inclusive range First..Last: it partitions around the element in the middle of the range,
' compares keys one after another as tie breakers, and moves whole columns (rows in
' SortString_3S). ExtractGedGdz and CreateGedGdz share a folder named gdztmp next to the data
' file. ExtractGedGdz fills that folder and names the single .ged file in it, and CreateGedGdz
' later zips the folder again, so the extract call has to come first. Both helpers build their
' messages from the caller's sErr array.
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.Conversion
Imports Microsoft.VisualBasic.FileIO

Namespace OFB_Base
Partial Public Class OFB_Base

    '----------------------------------- Sortieren mit 4 Ebenen ------------------------------------------------------------------------------------------------------------------------------
    Public Shared Sub SortString_4Z(ByRef SrtArr(,) As String, ByVal First As Long, ByVal Last As Long, ByVal PriSrt As Integer, ByVal SecSrt As Integer,
                              ByVal TriSrt As Integer, ByVal QuaSrt As Integer, ByVal Ascending As Boolean)
        'Sortiert die erste Dimension des zweidimensionalen Arrays SrtArr mit String-Elementen nach den Ziffern an den Positionen PriSrt, SecSrt, TriSrt, QuaSrt innerhalb von Last und First
        'Ziffern-Reihenfolge: PriSrt > SecSrt > TriSrt > QuaSrt. Aufsteigend Ascending=True, sonst absteigend. Ascending:True oder False
        Dim Dum As Long
        ' Bounds of the first index, which selects the rows. Every column swap below copies all of
        ' these rows, not only the four key rows.
        Dim LBo, UBo As Integer
        UBo = UBound(SrtArr, 1)
        LBo = LBound(SrtArr, 1)
        ' Holds one column while it is being swapped. It is sized from UBo, so it assumes the
        ' first dimension starts at 0 or higher.
        Dim SwapArr(UBo) As String, I, J As Long
        Dim Pivot1, Pivot2, Pivot3, Pivot4 As String
        I = First : J = Last
        ' The pivot is the column at the middle of the range. (First + Last) / 2 is a Double, and
        ' it is rounded when used as an index, e.g. First=2, Last=5 gives 3.5 and the index 4. The
        ' result always lies inside First..Last, and the pivot keys are copied before any swap so
        ' they stay fixed.
        Pivot1 = SrtArr(PriSrt, (First + Last) / 2) : Pivot2 = SrtArr(SecSrt, (First + Last) / 2)
        Pivot3 = SrtArr(TriSrt, (First + Last) / 2) : Pivot4 = SrtArr(QuaSrt, (First + Last) / 2)
        Do
            ' Jumps past the descending scans. The GoTo C after them skips the ascending scans, so
            ' exactly one pair of scans runs in each pass.
            If Ascending Then GoTo A
B:          Do While SrtArr(PriSrt, I) > Pivot1 OrElse (SrtArr(PriSrt, I) = Pivot1 AndAlso SrtArr(SecSrt, I) > Pivot2) OrElse
                 (SrtArr(PriSrt, I) = Pivot1 AndAlso SrtArr(SecSrt, I) = Pivot2 AndAlso SrtArr(TriSrt, I) > Pivot3) OrElse
                 (SrtArr(PriSrt, I) = Pivot1 AndAlso SrtArr(SecSrt, I) = Pivot2 AndAlso SrtArr(TriSrt, I) = Pivot3 AndAlso SrtArr(QuaSrt, I) > Pivot4)
                I = I + 1 : Loop
            ' J moves left over every column that ranks after the pivot. A column equal to the
            ' pivot on all four keys stops both scans, and so does the pivot column itself. This
            ' keeps both indexes inside the range on the first pass.
            Do While SrtArr(PriSrt, J) < Pivot1 OrElse (SrtArr(PriSrt, J) = Pivot1 AndAlso SrtArr(SecSrt, J) < Pivot2) OrElse
                 (SrtArr(PriSrt, J) = Pivot1 AndAlso SrtArr(SecSrt, J) = Pivot2 AndAlso SrtArr(TriSrt, J) < Pivot3) OrElse
                 (SrtArr(PriSrt, J) = Pivot1 AndAlso SrtArr(SecSrt, J) = Pivot2 AndAlso SrtArr(TriSrt, J) = Pivot3 AndAlso SrtArr(QuaSrt, J) < Pivot4)
                J = J - 1 : Loop
            GoTo C
' Ascending scans: the same four-level test with the comparisons reversed. The strings are
' compared with the VB comparison operators, so the Option Compare setting decides case handling.
A:          Do While SrtArr(PriSrt, I) < Pivot1 OrElse (SrtArr(PriSrt, I) = Pivot1 AndAlso SrtArr(SecSrt, I) < Pivot2) OrElse
                 (SrtArr(PriSrt, I) = Pivot1 AndAlso SrtArr(SecSrt, I) = Pivot2 AndAlso SrtArr(TriSrt, I) < Pivot3) OrElse
                 (SrtArr(PriSrt, I) = Pivot1 AndAlso SrtArr(SecSrt, I) = Pivot2 AndAlso SrtArr(TriSrt, I) = Pivot3 AndAlso SrtArr(QuaSrt, I) < Pivot4)
                I = I + 1 : Loop
            Do While SrtArr(PriSrt, J) > Pivot1 OrElse (SrtArr(PriSrt, J) = Pivot1 AndAlso SrtArr(SecSrt, J) > Pivot2) OrElse
                 (SrtArr(PriSrt, J) = Pivot1 AndAlso SrtArr(SecSrt, J) = Pivot2 AndAlso SrtArr(TriSrt, J) > Pivot3) OrElse
                 (SrtArr(PriSrt, J) = Pivot1 AndAlso SrtArr(SecSrt, J) = Pivot2 AndAlso SrtArr(TriSrt, J) = Pivot3 AndAlso SrtArr(QuaSrt, J) > Pivot4)
                J = J - 1 : Loop
C:          If I <= J Then
                For Dum = LBo To UBo : SwapArr(Dum) = SrtArr(Dum, I) : Next Dum
                For Dum = LBo To UBo : SrtArr(Dum, I) = SrtArr(Dum, J) : Next Dum
                For Dum = LBo To UBo : SrtArr(Dum, J) = SwapArr(Dum) : Next Dum
                I = I + 1 : J = J - 1
            End If
        Loop Until I > J
        ' After partitioning, every column in First..J ranks no later than the pivot and every
        ' column in I..Last ranks no earlier. Each part is sorted by a recursive call, and a part
        ' with one element needs no call.
        If First < J Then SortString_4Z(SrtArr, First, J, PriSrt, SecSrt, TriSrt, QuaSrt, Ascending)
        If I < Last Then SortString_4Z(SrtArr, I, Last, PriSrt, SecSrt, TriSrt, QuaSrt, Ascending)
    End Sub
    '-----------------------------------Ende Sortieren mit 4 Ebenen------------------------------------------------------------------------------------------------------------------------------
    '----------------------------------- Sortieren mit drei Ebenen ------------------------------------------------------------------------------------------------------------------------------
    Public Shared Sub SortString_3S(ByRef SrtArr(,) As String, ByVal First As Long, ByVal Last As Long, ByVal PriSrt As Integer,
                             ByVal SecSrt As Integer, ByVal TriSrt As Integer, ByVal Ascending As Boolean)
        'Sortiert die zweite Dimension (mit fester erster Dimension) des zweidimensionalen Arrays SrtArr mit String-Elementen nach den Ziffern an den Positionen PriSrt, SecSrt, TriSrt innerhalb von Last und First
        'Ziffern-Reihenfolge: PriSrt > SecSrt > TriSrt. Aufsteigend Ascending=True, sonst absteigend.Ascending:True oder False
        Dim Dum As Long
        Dim LBo, UBo As Integer
        ' Here the second index selects the key columns. The swap therefore moves whole rows, and
        ' the keys are read as SrtArr(row, column).
        UBo = UBound(SrtArr, 2) : LBo = LBound(SrtArr, 2)
        Dim SwapArr(UBo) As String, I, J As Long
        Dim Pivot1, Pivot2, Pivot3 As String
        I = First : J = Last
        ' The pivot row is the middle of First..Last, rounded in the same way as in SortString_4Z,
        ' and its three key values are copied before partitioning.
        Pivot1 = SrtArr((First + Last) / 2, PriSrt) : Pivot2 = SrtArr((First + Last) / 2, SecSrt) : Pivot3 = SrtArr((First + Last) / 2, TriSrt)
        Do
            If Ascending Then GoTo A
B:          Do While SrtArr(I, PriSrt) > Pivot1 OrElse (SrtArr(I, PriSrt) = Pivot1 AndAlso SrtArr(I, SecSrt) > Pivot2) OrElse
                 (SrtArr(I, PriSrt) = Pivot1 AndAlso SrtArr(I, SecSrt) = Pivot2 AndAlso SrtArr(I, TriSrt) > Pivot3)
                I = I + 1 : Loop
            Do While SrtArr(J, PriSrt) < Pivot1 OrElse (SrtArr(J, PriSrt) = Pivot1 AndAlso SrtArr(J, SecSrt) < Pivot2) OrElse
                 (SrtArr(J, PriSrt) = Pivot1 AndAlso SrtArr(J, SecSrt) = Pivot2 AndAlso SrtArr(J, TriSrt) < Pivot3)
                J = J - 1 : Loop
            GoTo C
A:          Do While SrtArr(I, PriSrt) < Pivot1 OrElse (SrtArr(I, PriSrt) = Pivot1 AndAlso SrtArr(I, SecSrt) < Pivot2) OrElse
                 (SrtArr(I, PriSrt) = Pivot1 AndAlso SrtArr(I, SecSrt) = Pivot2 AndAlso SrtArr(I, TriSrt) < Pivot3)
                I = I + 1 : Loop
            Do While SrtArr(J, PriSrt) > Pivot1 OrElse (SrtArr(J, PriSrt) = Pivot1 AndAlso SrtArr(J, SecSrt) > Pivot2) OrElse
                 (SrtArr(J, PriSrt) = Pivot1 AndAlso SrtArr(J, SecSrt) = Pivot2 AndAlso SrtArr(J, TriSrt) > Pivot3)
                J = J - 1 : Loop
C:          If I <= J Then
                For Dum = LBo To UBo : SwapArr(Dum) = SrtArr(I, Dum) : Next Dum
                For Dum = LBo To UBo : SrtArr(I, Dum) = SrtArr(J, Dum) : Next Dum
                For Dum = LBo To UBo : SrtArr(J, Dum) = SwapArr(Dum) : Next Dum
                I = I + 1 : J = J - 1
            End If
        Loop Until I > J
        ' Recursion on the two partitions, which are First..J and I..Last once the indexes have
        ' crossed.
        If First < J Then SortString_3S(SrtArr, First, J, PriSrt, SecSrt, TriSrt, Ascending)
        If I < Last Then SortString_3S(SrtArr, I, Last, PriSrt, SecSrt, TriSrt, Ascending)
    End Sub
    '-----------------------------------Ende Sortieren mit drei Ebenen------------------------------------------------------------------------------------------------------------------------------

    '----------------------------------- Sortieren von Integer-Zahlen nach Ebene 1 --------------------------------------------------------------------------------------------------------------------
    Public Shared Sub SortInt_1Z(ByRef SrtArr(,) As Integer, ByVal First As Long, ByVal Last As Long, ByVal PriSrt As Integer, ByVal Ascending As Boolean)
        'Sortiert die Spalten des zweidimensionalen Arrays SrtArr mit Integer-Elementen nach der Zahl an der Stelle PriSrt innerhalb von Last und First
        'aufsteigend: Ascending=True, sonst absteigend.
        Dim Dum As Long
        Dim LBo, UBo As Integer
        LBo = LBound(SrtArr, 1)
        UBo = UBound(SrtArr, 1)
        ' The swap buffer covers every row of a column, so a swap moves the whole column as one
        ' record.
        Dim SwapArr(UBo) As Integer, I, J As Long
        Dim Pivot1 As Integer
        I = First : J = Last
        ' The value of the key row in the middle column is the only comparison value for this
        ' pass.
        Pivot1 = SrtArr(PriSrt, (First + Last) / 2)
        Do
            ' Since the scans stop at values equal to the pivot, runs of equal keys are split
            ' between both sides instead of all landing in one partition.
            If Ascending Then
                Do Until SrtArr(PriSrt, I) >= Pivot1 : I = I + 1 : Loop
                Do Until SrtArr(PriSrt, J) <= Pivot1 : J = J - 1 : Loop
            Else
B:              Do Until SrtArr(PriSrt, I) <= Pivot1 : I = I + 1 : Loop
                Do Until SrtArr(PriSrt, J) >= Pivot1 : J = J - 1 : Loop
            End If
' Exchanges the two columns that stopped the scans. Each one sat on the wrong side of the pivot,
' or equalled it.
C:          If I <= J Then
                For Dum = LBo To UBo : SwapArr(Dum) = SrtArr(Dum, I) : Next Dum
                For Dum = LBo To UBo : SrtArr(Dum, I) = SrtArr(Dum, J) : Next Dum
                For Dum = LBo To UBo : SrtArr(Dum, J) = SwapArr(Dum) : Next Dum
                I = I + 1 : J = J - 1
            End If
        Loop Until I > J
        ' Sorts the left part First..J and the right part I..Last separately.
        If First < J Then SortInt_1Z(SrtArr, First, J, PriSrt, Ascending)
        If I < Last Then SortInt_1Z(SrtArr, I, Last, PriSrt, Ascending)
    End Sub
    '-----------------------------------Ende Sortieren von Integer-Zahlen nach Ebene 1--------------------------------------------------------------------------------------------------------------
    '----------------------------------- Sortieren von Integer-Zahlen nach zwei Ebenen ----------------------------------------------------------------------------------------------------------------
    Public Shared Sub SortInt_2Z(ByRef SrtArr(,) As Integer, ByVal First As Long, ByVal Last As Long, ByVal PriSrt As Integer, ByVal SecSrt As Integer, ByVal Ascending As Boolean)
        'Sortiert die Spalten des zweidimensionalen Arrays SrtArr mit Integer-Elementen nach den Zahlen an den Stellen PriSrt und SecSrt innerhalb von Last und First
        'aufsteigend: Ascending=True, sonst absteigend.
        Dim Dum As Long
        Dim LBo, UBo As Integer
        LBo = LBound(SrtArr, 1) : UBo = UBound(SrtArr, 1)
        Dim SwapArr(UBo) As Integer, I, J As Long
        Dim Pivot1, Pivot2 As Integer
        I = First : J = Last
        ' Two keys: the key in row SecSrt decides only when the keys in row PriSrt are equal, e.g.
        ' columns (3,9) and (3,2) compare by 9 against 2.
        Pivot1 = SrtArr(PriSrt, (First + Last) / 2) : Pivot2 = SrtArr(SecSrt, (First + Last) / 2)
        Do
            If Ascending Then GoTo A
' Descending scans. GoTo A skips these when Ascending is True, and GoTo C skips the ascending pair
' after them.
B:          Do While SrtArr(PriSrt, I) > Pivot1 OrElse (SrtArr(PriSrt, I) = Pivot1 AndAlso SrtArr(SecSrt, I) > Pivot2) : I = I + 1 : Loop
            Do While SrtArr(PriSrt, J) < Pivot1 OrElse (SrtArr(PriSrt, J) = Pivot1 AndAlso SrtArr(SecSrt, J) < Pivot2) : J = J - 1 : Loop
            GoTo C
A:          Do While SrtArr(PriSrt, I) < Pivot1 OrElse (SrtArr(PriSrt, I) = Pivot1 AndAlso SrtArr(SecSrt, I) < Pivot2) : I = I + 1 : Loop
            Do While SrtArr(PriSrt, J) > Pivot1 OrElse (SrtArr(PriSrt, J) = Pivot1 AndAlso SrtArr(SecSrt, J) > Pivot2) : J = J - 1 : Loop
' Swaps whole columns so that the rows of a record stay together.
C:          If I <= J Then
                For Dum = LBo To UBo : SwapArr(Dum) = SrtArr(Dum, I) : Next Dum
                For Dum = LBo To UBo : SrtArr(Dum, I) = SrtArr(Dum, J) : Next Dum
                For Dum = LBo To UBo : SrtArr(Dum, J) = SwapArr(Dum) : Next Dum
                I = I + 1 : J = J - 1
            End If
        Loop Until I > J
        ' Recursion with the same keys and direction on each partition.
        If First < J Then SortInt_2Z(SrtArr, First, J, PriSrt, SecSrt, Ascending)
        If I < Last Then SortInt_2Z(SrtArr, I, Last, PriSrt, SecSrt, Ascending)
    End Sub
    '-----------------------------------Ende Sortieren von Integer-Zahlen nach zwei Ebenen ----------------------------------------------------------------------------------------------------------
    '----------------------------------- Sortieren von Long-Integer-Zahlen nach Ebene 1 ----------------------------------------------------------------------------------------------------------------------------------------------------
    Public Shared Sub SortLong_1Z(ByRef SrtArr(,) As Long, ByVal First As Long, ByVal Last As Long, ByVal PriSrt As Integer, ByVal Ascending As Boolean)
        'Sortiert die Spalten des zweidimensionalen Arrays SrtArr mit Long-Integer-Elementen nach der Zahl an der Stelle PriSrt innerhalb von Last und First
        'aufsteigend: Ascending=True, sonst absteigend.
        Dim Dum, LBo, UBo As Long
        ' Bounds of the first dimension, whose rows form one record in each column.
        LBo = LBound(SrtArr, 1) : UBo = UBound(SrtArr, 1)
        ' SwapArr is an array of Long because of the As Long that closes this declaration. It
        ' stores one column during a swap.
        Dim SwapArr(UBo), I, J As Long
        Dim Pivot1 As Long
        I = First : J = Last
        ' The middle column is chosen as in the other routines, and its key value is kept fixed
        ' for the whole pass.
        Pivot1 = SrtArr(PriSrt, (First + Last) / 2)
        Do
            If Ascending Then
                Do Until SrtArr(PriSrt, I) >= Pivot1 : I = I + 1 : Loop
                Do Until SrtArr(PriSrt, J) <= Pivot1 : J = J - 1 : Loop
            Else
B:              Do Until SrtArr(PriSrt, I) <= Pivot1 : I = I + 1 : Loop
                Do Until SrtArr(PriSrt, J) >= Pivot1 : J = J - 1 : Loop
            End If
C:          If I <= J Then
                For Dum = LBo To UBo : SwapArr(Dum) = SrtArr(Dum, I) : Next Dum
                For Dum = LBo To UBo : SrtArr(Dum, I) = SrtArr(Dum, J) : Next Dum
                For Dum = LBo To UBo : SrtArr(Dum, J) = SwapArr(Dum) : Next Dum
                I = I + 1 : J = J - 1
            End If
        Loop Until I > J
        ' Each part is recursed into only while it holds more than one column.
        If First < J Then SortLong_1Z(SrtArr, First, J, PriSrt, Ascending)
        If I < Last Then SortLong_1Z(SrtArr, I, Last, PriSrt, Ascending)
    End Sub
    '-----------------------------------Ende Sortieren von Long-Integer-Zahlen nach Ebene 1 ----------------------------------------------------------------------------------------------------------------------------------------------
    '----------------------------------- Sortieren von Long-Integer-Zahlen nach zwei Ebenen ------------------------------------------------------------------------------------------------------------------------------------------
    Public Shared Sub SortLong_2Z(ByRef SrtArr(,) As Long, ByVal First As Long, ByVal Last As Long, ByVal PriSrt As Integer, ByVal SecSrt As Integer, ByVal Ascending As Boolean)
        'Sortiert die Spalten des zweidimensionalen Arrays SrtArr mit Long-Integer-Elementen nach den Zahlen an den Stellen PriSrt und SecSrt innerhalb von Last und First
        'aufsteigend: Ascending=True, sonst absteigend.
        Dim Dum, LBo, UBo As Long
        LBo = LBound(SrtArr, 1) : UBo = UBound(SrtArr, 1)
        ' SwapArr, the indexes and both pivots are all Long.
        Dim SwapArr(UBo), I, J, Pivot1, Pivot2 As Long
        I = First : J = Last
        ' Both pivot keys come from the same middle column, so the tie break on SecSrt compares
        ' against that same record.
        Pivot1 = SrtArr(PriSrt, (First + Last) / 2) : Pivot2 = SrtArr(SecSrt, (First + Last) / 2)
        Do
            If Ascending Then GoTo A
' Descending order: a column moves to the left side when its first key is greater, or when the
' first keys tie and its second key is greater.
B:          Do While SrtArr(PriSrt, I) > Pivot1 OrElse (SrtArr(PriSrt, I) = Pivot1 AndAlso SrtArr(SecSrt, I) > Pivot2) : I = I + 1 : Loop
            Do While SrtArr(PriSrt, J) < Pivot1 OrElse (SrtArr(PriSrt, J) = Pivot1 AndAlso SrtArr(SecSrt, J) < Pivot2) : J = J - 1 : Loop
            GoTo C
A:          Do While SrtArr(PriSrt, I) < Pivot1 OrElse (SrtArr(PriSrt, I) = Pivot1 AndAlso SrtArr(SecSrt, I) < Pivot2) : I = I + 1 : Loop
            Do While SrtArr(PriSrt, J) > Pivot1 OrElse (SrtArr(PriSrt, J) = Pivot1 AndAlso SrtArr(SecSrt, J) > Pivot2) : J = J - 1 : Loop
' Partition step. It runs after either pair of scans.
C:          If I <= J Then
                For Dum = LBo To UBo : SwapArr(Dum) = SrtArr(Dum, I) : Next Dum
                For Dum = LBo To UBo : SrtArr(Dum, I) = SrtArr(Dum, J) : Next Dum
                For Dum = LBo To UBo : SrtArr(Dum, J) = SwapArr(Dum) : Next Dum
                I = I + 1 : J = J - 1
            End If
        Loop Until I > J
        ' Recursion on First..J and I..Last. Together these cover the whole range, apart from the
        ' columns between them, which already equal the pivot.
        If First < J Then SortLong_2Z(SrtArr, First, J, PriSrt, SecSrt, Ascending)
        If I < Last Then SortLong_2Z(SrtArr, I, Last, PriSrt, SecSrt, Ascending)
    End Sub
    '-----------------------------------Ende Sortieren von Long-Integer-Zahlen nach zwei Ebenen ------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------- Get_Ged_Gdz---------------------------------------------------------------------------------------------------------------
    Public Shared Function ExtractGedGdz(ByVal sDatFile As String, ByRef sGedFile As String, ByRef boGdz As Boolean, ByVal sErr() As String) As String
        'sDatfile kann zip-Datei oder ged-Datei sein.
        'In sDatFile kann GEDCOM-Version-7-Datei stecken. In diesem Fall ist sDatfile keine zip.Datei sondern eine ged-Datei
        'Es wird nur eine GedCom-Datei berücksichtigt. Wenn es mehrere sind, wird eine Fehlermitteilung zurückgegeben
        'Wenn sDatfile zip-Datei mit Gedcom-Datei ist, entpacke die zip-Datei

        Dim sErrVar As String = ""                  'Rückgabewert
        ' Cleared at the start, so a caller finds an empty path whenever no single .ged file was
        ' found.
        sGedFile = ""                               'sGedFile wird hier erzeugt

        ' For an empty path, nothing is done: the result is "", sGedFile stays "", and boGdz keeps
        ' the caller's value.
        If sDatFile.Length > 0 Then
            ' boGdz is set before the existence check, so it reflects the extension even when the
            ' file is missing.
            boGdz = sDatFile.ToLower.EndsWith(".gdz")
            If File.Exists(sDatFile) = True Then

                ' A plain .ged file is used where it lies, and nothing is unpacked.
                If sDatFile.ToLower().EndsWith(".ged") OrElse sDatFile.Length = 0 Then  'GEDCOM-Datei
                    sGedFile = sDatFile
                ElseIf boGdz Then                           'zip-Datei
                    ' The work folder lies beside the archive. CreateGedGdz builds the same path,
                    ' which is how the two calls share their files.
                    Dim sTmpGedFolder As String = Path.GetDirectoryName(sDatFile) & "\gdztmp"
                    Dim GedColl As New Collections.ArrayList
                    Dim sGedStr As String
                    GedColl.Clear()
                    ' ZipFile.ExtractToDirectory throws when a file it would write already exists,
                    ' so an existing folder is removed with its sub folders before unpacking.
                    If Directory.Exists(sTmpGedFolder) Then Directory.Delete(sTmpGedFolder, True)
                    Directory.CreateDirectory(sTmpGedFolder)

                    Try
                        System.IO.Compression.ZipFile.ExtractToDirectory(sDatFile, sTmpGedFolder)

                        ' Only files at the top level of the unpacked folder are searched, so a
                        ' .ged file in a subfolder of the archive is not counted.
                        For Each sGedStr In My.Computer.FileSystem.GetFiles(sTmpGedFolder, FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                            If sGedStr.ToLower.EndsWith(".ged") Then GedColl.Add(sGedStr)
                        Next

                        ' Only exactly one .ged file is accepted. With none or several, sGedFile
                        ' stays "" and the count goes into the message.
                        If GedColl.Count = 1 Then
                            sGedFile = GedColl.Item(0)
                        Else
                            ' Each error result begins with a one-character code from "0" to "3",
                            ' followed by the matching sErr text, so callers can branch on the
                            ' first character.
                            sErrVar = "0" & InsDat(sErr(0), GedColl.Count, "", "", "")
                        End If
                    Catch e As Exception
                        ' Failures while unpacking or listing give code 3 with the exception text
                        ' appended. A failure while deleting or creating the folder is outside the
                        ' Try and reaches the caller.
                        sErrVar = "3" & sErr(3) & e.Message

                    End Try
                Else
                    ' Code 1: the file exists but is neither .ged nor .gdz. The extension is put
                    ' into the sErr(1) text.
                    sErrVar = "1" & InsDat(sErr(1), Path.GetExtension(sDatFile), "", "", "")
                End If
            Else : sErrVar = "2" & sErr(2)
            End If
        End If

        ' An empty string means success. Even then sGedFile can point into gdztmp, which must stay
        ' in place until CreateGedGdz has run.
        Return sErrVar

    End Function
    '---------------------------------------------------------------------------------------------------------------------------
    Public Shared Function CreateGedGdz(ByVal sDatFile As String, ByRef sGedFileO As String, ByRef sGedFileM As String,
                                 ByVal sAddFiNa As String, ByVal sErr() As String) As String
        ' The new archive goes next to the original one with sAddFiNa added to its name, e.g.
        ' a.gdz with "_neu" becomes a_neu.gdz. Because it lies outside gdztmp, it is not packed
        ' into itself.
        Dim sDatFileM As String = Path.GetDirectoryName(sDatFile) & "\" & Path.GetFileNameWithoutExtension(sDatFile) & sAddFiNa & ".gdz"
        ' The same work folder that ExtractGedGdz fills. It has to exist here, since the listings
        ' below are outside the Try.
        Dim sTmpGedFolder As String = Path.GetDirectoryName(sDatFile) & "\" & "gdztmp"
        Dim sGedStr As String
        Dim GedColl As New Collections.ArrayList
        Dim Filecount As Integer = 0
        Dim sErrVar As String = ""

        ' When sGedFileO is the path that ExtractGedGdz returned for an archive, it lies inside
        ' gdztmp, so the copy below puts the edited data into the folder that gets zipped.
        If File.Exists(sGedFileO) Then         ' bearbeitete ged ist im Ausgangsordner

            ' File.Copy without the overwrite flag fails on an existing target, so the old file is
            ' removed first.
            File.Delete(sGedFileO)  'Die alte Ausgangs.ged muss gelöscht werden
            File.Copy(sGedFileM, sGedFileO)  'Die neue Ausgangs.ged muss an diese Stelle kopiert werden

            ' An archive left over from an earlier run is removed first, because
            ' CreateFromDirectory fails when the target file exists.
            If File.Exists(sDatFileM) Then File.Delete(sDatFileM)

            GedColl.Clear()
            ' Counts the top-level .ged files, in the same way as ExtractGedGdz does.
            For Each sGedStr In My.Computer.FileSystem.GetFiles(sTmpGedFolder, FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                If sGedStr.ToLower.EndsWith(".ged") Then GedColl.Add(sGedStr)
            Next
            ' Every returned path is non-empty, so Filecount ends up as the number of all
            ' top-level files. It is only used in the report.
            For Each sGedStr In My.Computer.FileSystem.GetFiles(sTmpGedFolder, FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                If sGedStr.Length > 0 Then Filecount += 1
            Next

            ' Zips only when the folder still holds exactly one .ged file, the same rule that
            ' ExtractGedGdz applied when unpacking.
            If GedColl.Count = 1 Then

                Try
                    ' Packs the whole folder, subfolders included, into the new .gdz file.
                    System.IO.Compression.ZipFile.CreateFromDirectory(sTmpGedFolder, sDatFileM)
                    ' Success also returns text: sErr(0) is filled with the archive path and both
                    ' counts. Unlike ExtractGedGdz, there is no leading code character.
                    sErrVar = InsDat(sErr(0), sDatFileM, Filecount, GedColl.Count, "")
                Catch e As Exception

                    ' On failure the sErr(3) text gets the target and the folder, followed by the
                    ' exception message.
                    sErrVar = InsDat(sErr(3), sDatFileM, sTmpGedFolder, "", "") & e.Message

                End Try
            Else : sErrVar = InsDat(sErr(3), sDatFileM, sTmpGedFolder, "", "") & InsDat(sErr(1), GedColl.Count, "", "", "")
            End If

        Else : sErrVar = InsDat(sErr(3), sDatFileM, sTmpGedFolder, "", "") & InsDat(sErr(2), sGedFileO, "", "", "")
        End If
        ' This result is non-empty in every case. Callers tell success from failure by which sErr
        ' template produced it.
        Return sErrVar
    End Function
    '-------------------------------------------------------------------------------------------------------------------
End Class
End Namespace
