' Handles media-object entries during import. GetMediaTyp sets the shared flags boFot and boInet,
' and GetObjeFiNa turns the raw name into a full path or URL, clearing it when the file or URL
' cannot be found. TransObje2MedX buffers each entry in sMedX/iMedX, and TransObjeMedX2IF reorders
' that buffer and hands each entry to TransObjeIFSL, which stores it in per-type arrays that grow
' as needed. The flags read by the later steps come from the earlier calls, so GetMediaTyp must
' run first. The network probe runs only once, because boNetConTest stays set after it. The
' remaining methods join event, fact, source and tag output fragments into strings and crop
' images.
Option Strict Off
Option Explicit On

Imports System
Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Diagnostics.FileVersionInfo
Imports Ortsfamilienbuch.OFB

Partial Public Class GedEin

    ''' <summary>
    ''' Set when TransOutFa2Dat appends fact text to a column of sOutIa; boTagIe and sOutIe do the
    ''' same for events in TransOutEv2Dat.
    ''' </summary>
    Private boTagIa As Boolean
    Private boTagIe As Boolean
    Private sOutIa() As String
    Private sOutIe() As String

    ''' <summary>
    ''' Number of leading entries of bOutSoD that TransSour2Dat reads for type "D".
    ''' </summary>
    Private bOutSD As Int32
    ''' <summary>
    ''' Order tables: entry i holds the index of the sOutSD/sOutSU/sOutSE slot to emit in position
    ''' i.
    ''' </summary>
    Private bOutSoD() As Byte
    Private bOutSoU() As Byte
    Private bOutSoE() As Byte
    Private sOutSD() As String
    ''' <summary>
    ''' Media buffer. iRecMedX is the row count and iRecMedXmax the last allocated column. sMedX
    ''' rows hold file, title, text, form and source. iMedX rows hold id, kind (0 photo, 1 other),
    ''' level, primary flag and original position.
    ''' </summary>
    Private iRecMedX As Int32, iRecMedXmax As Int32, sMedX(,) As String, iMedX(,) As Int32

    ''' <summary>
    ''' Searched as plain text for a lowercase extension with its dot; a hit marks a file as a
    ''' picture.
    ''' </summary>
    Private ReadOnly sFiExtPic As String
    ''' <summary>
    ''' Index 0 is the base folder for relative paths; index n is the prefix used when a path starts
    ''' with n "..\" segments.
    ''' </summary>
    Private sFpMed() As String
    Private boNetCon As Boolean
    Private boNetConTest As Boolean
    ''' <summary>
    ''' 0 checks each URL online, 1 accepts every URL without a request, and 2 rejects every URL;
    ''' only CheckURL sets 1 and 2.
    ''' </summary>
    Private bNet As Byte
    ''' <summary>
    ''' Last allocated index of each per-type media array; each grows by E100 once its record
    ''' counter passes it.
    ''' </summary>
    Private iMaxMeI As Int32, iMaxMeF As Int32, iMaxMeS As Int32, iMaxMeL As Int32, iMaxMeImbI As Int32, iMaxMeImbF As Int32

    ''' <summary>
    ''' Appends each event fragment from 0 to shOutEv (inclusive) to the output column tagged
    ''' "EVEN", putting sTr1S between fragments. If no column carries that tag, nothing is written
    ''' and the flag stays unchanged.
    ''' </summary>
    Private Sub TransOutEv2Dat(typ As Char)
        Dim x As Int32, y As Int32
        If typ = "I" Then
            y = Array.IndexOf(sTagIe, "EVEN")
            If y > -1 Then
                boTagIe = True
                For x = 0 To shOutEv
                    sOutIe(y) &= IIf(sOutIe(y).Length = 0, "", sTr1S) & sOutEvTg(x) & sOutEv(x)
                Next
            End If
        Else
            y = Array.IndexOf(sTagFe, "EVEN")
            If y > -1 Then
                boTagFe = True
                For x = 0 To shOutEv
                    sOutFe(y) &= IIf(sOutFe(y).Length = 0, "", sTr1S) & sOutEvTg(x) & sOutEv(x)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as TransOutEv2Dat but for facts: individuals use the "FACT" column of sOutIa, every
    ''' other typ uses sOutFe.
    ''' </summary>
    Private Sub TransOutFa2Dat(typ As Char)
        Dim x As Int32, y As Int32
        If typ = "I" Then
            y = Array.IndexOf(sTagIa, "FACT")
            If y > -1 Then
                boTagIa = True
                For x = 0 To shOutFa
                    sOutIa(y) &= IIf(sOutIa(y).Length = 0, "", sTr1S) & sOutFaTg(x) & sOutFa(x)
                Next
            End If
        Else
            y = Array.IndexOf(sTagFe, "FACT")
            If y > -1 Then
                boTagFe = True
                For x = 0 To shOutFa
                    sOutFe(y) &= IIf(sOutFe(y).Length = 0, "", sTr1S) & sOutFaTg(x) & sOutFa(x)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Joins non-empty source fragments in the order the order tables give. Example: bOutSD=2 and
    ''' bOutSoD={3,1} yields sOutSD(3) followed by sOutSD(1). An unknown cTyp returns "".
    ''' </summary>
    Private Function TransSour2Dat(cTyp As Char) As String
        Dim i As Int32, sOut As String = ""

        Select Case cTyp
            Case "D" : For i = 0 To bOutSD - 1
                    If sOutSD(bOutSoD(i)).Length > 0 Then sOut += sOutSD(bOutSoD(i))
                Next
            Case "U" : For i = 0 To bOutSU - 1
                    If sOutSU(bOutSoU(i)).Length > 0 Then sOut += sOutSU(bOutSoU(i))
                Next
                ' The slot just past the ordered ones is always appended last.
                If sOutSU(bOutSU).Length > 0 Then sOut += sOutSU(bOutSU)
            Case "E" : For i = 0 To bOutSE - 1
                    If sOutSE(bOutSoE(i)).Length > 0 Then sOut += sOutSE(bOutSoE(i))
                Next
                ' For "E", the two slots bOutSE and bOutSE+1 follow the ordered ones.
                For i = bOutSE To bOutSE + 1
                    If sOutSE(i).Length > 0 Then sOut += sOutSE(i)
                Next
        End Select
        Return sOut
    End Function

    ''' <summary>
    ''' bOut2To holds 1-based indices into sOut2T, and 0 skips the entry; the joined text is
    ''' appended to dat.
    ''' </summary>
    Private Sub Trans2Tag2Dat(ByRef dat As String)
        For x As Int32 = 0 To b2Tag - 1
            If bOut2To(x) > 0 Then
                If sOut2T(bOut2To(x) - 1).Length > 0 Then dat += sOut2T(bOut2To(x) - 1)
            End If
        Next
        ' Drops the comma left before a line break when a fragment ends the line.
        dat = dat.Replace(", <br>", "<br>")
    End Sub

    ''' <summary>
    ''' Converts to backslashes and strips one leading ".\" and then one leading "\". Examples:
    ''' "./img/a.jpg" becomes "img\a.jpg" and "/a.jpg" becomes "a.jpg"; an empty name comes back
    ''' unchanged.
    ''' </summary>
    Private Function BuildFileName(att As String)
        If att.Length > 0 Then
            att = att.Replace("/", "\")
            If att.StartsWith(".\") Then att = att.Substring(2)
            If att.StartsWith("\") Then att = att.Substring(1)
        End If
        Return att
    End Function

    Private Function BuildObjeCropFiNa(ByVal sFiNa As String) As String
        ' iCrop holds top, left, width and height in CropFile's argument order; all zero means no
        ' crop, so the original name is returned.
        If iCrop(0) = 0 AndAlso iCrop(1) = 0 AndAlso iCrop(2) = 0 AndAlso iCrop(3) = 0 Then
            Return sFiNa
        Else
            Return CropFile(sFiNa, iCrop(0), iCrop(1), iCrop(2), iCrop(3), sAusVerzTmp)
        End If
    End Function

    ''' <summary>
    ''' When a cropped copy was made, its suffix after the last "-" is added to the title. Example:
    ''' original "ahn" and cropped "ahn-0-2" give sTitC "-0-2", so "Portrait" becomes "Portrait-2".
    ''' This relies on the cropped name starting with the original base name, as CropFile builds it.
    ''' </summary>
    Private Function BuildObjeCropTit(ByVal sTit As String, ByVal sFiNaC As String, ByVal sFiNaO As String) As String
        If sFiNaC = sFiNaO Then
            Return sTit
        Else
            Dim sFnc As String = IO.Path.GetFileNameWithoutExtension(sFiNaC)
            Dim sFno As String = IO.Path.GetFileNameWithoutExtension(sFiNaO)
            Dim sTitC As String = sFnc.Substring(sFno.Length)
            Return sTit + sTitC.Substring(sTitC.LastIndexOf("-"))
        End If
    End Function

    ''' <summary>
    ''' Only when boMedLnkEvt is set: non-photos always become "X", and photos become "X" only with
    ''' boFotLnk; otherwise typ is kept.
    ''' </summary>
    Private Sub CheckMedLinkTyp(ByRef typ As Char)
        If boMedLnkEvt Then
            If boFot Then
                If boFotLnk Then
                    typ = "X"
                End If
            Else
                typ = "X"
            End If
        End If
    End Sub

    Private Function CheckObjeType(sFn As String, typ As String) As String
        Dim l As Int32, sTyp As String = typ
        If typ = "URL" Then
            l = sFn.LastIndexOf("/")
            If l > 2 Then
                Dim sExt As String = sFn.Substring(l).ToLower
                l = sExt.LastIndexOf(".")
                If l > 0 Then
                    Dim sTypOld = sExt.Substring(l)
                    If sFiExtPic.IndexOf(sTypOld) > -1 AndAlso sExt.IndexOf(":") < 0 Then sTyp = sTypOld.Substring(1).ToUpper
                End If
            End If
        End If
        Return sTyp
    End Function

    ''' <summary>
    ''' Returns whether the URL answered. sInetExMsg receives the reason when the request fails.
    ''' </summary>
    Private Function CheckURL(sFn As String) As Boolean
        sFn = sFn.Replace("\", "/")
        Dim server = False : sInetExMsg = ""
        Try
            ' The first call probes connectivity. If offline, a Yes answer treats every URL as
            ' present and switches off boMedCopyInet, while No makes every later check fail.
            If Not boNetConTest Then
                ' Shows a status text and lets the window repaint before the blocking probe.
                OFB.WriteTss(lMs(8))
                Application.DoEvents()
                boNetCon = IsConnectionAvailable() : OFB.WriteTss("") : Application.DoEvents()
                boNetConTest = True
                If Not boNetCon Then
                    Dim dr As DialogResult = MessageBox.Show(lMs(7), lMs(6), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If dr = DialogResult.Yes Then
                        bNet = 1 : boMedCopyInet = False
                    Else
                        bNet = 2
                    End If
                End If
            End If

            Select Case bNet
                Case 0
                    Dim webRequest As WebRequest = WebRequest.Create(New Uri(sFn))
                    Try
                        Dim webResponse As WebResponse = webRequest.GetResponse()
                        server = True : webResponse.Close() : webRequest = Nothing
                    Catch wex As Exception : webRequest = Nothing : sInetExMsg = wex.ToString
                            Dim l As Int32 = sInetExMsg.IndexOf(vbCrLf)
                            If l > -1 Then sInetExMsg = sInetExMsg.Substring(0, l)
                    End Try
                Case 1
                    server = True
                Case 2
            End Select
        Catch ex As Exception
            sInetExMsg = ex.Message
        End Try
        Return server
    End Function

    ''' <summary>
    ''' Writes the cropped region to sOutFolder, which is concatenated directly and so needs a
    ''' trailing separator. The name is root-bTyp-count plus the extension, where count starts at 0
    ''' per base name and rises on each later crop. Example: two crops of "ahn.jpg" give
    ''' "ahn-&lt;bTyp&gt;-0.jpg" and then "ahn-&lt;bTyp&gt;-1.jpg".
    ''' </summary>
    Public Function CropFile(ByVal sFiNa As String, ByVal iTop As Int32, ByVal iLeft As Int32, ByVal iWidth As Int32, ByVal iHeight As Int32, ByVal sOutFolder As String) As String
        Dim sFoNa As String, sExt As String = IO.Path.GetExtension(sFiNa), sFnRoo As String = IO.Path.GetFileNameWithoutExtension(sFiNa), sCnt As String

        ' aCrop and aCropCnt are parallel lists; the counter grows even when the format falls to
        ' Case Else.
        Dim l As Int32 = aCrop.IndexOf(sFnRoo)
        If l < 0 Then
            aCrop.Add(sFnRoo) : aCropCnt.Add(0) : sCnt = "0"
        Else
            aCropCnt(l) = 1 + CType(aCropCnt(l), Int32) : sCnt = aCropCnt(l)
        End If

        sFoNa = sOutFolder & sFnRoo & "-" & bTyp & "-" & sCnt & sExt

        Dim bmpOrinial As New Bitmap(sFiNa, True)
        Dim bmpCropped As New Bitmap(iWidth, iHeight)

        Dim g As Graphics = g.FromImage(bmpCropped)
        ' The source rectangle starts at (iLeft, iTop) in the original, and the target is the
        ' whole new bitmap.
        Dim gS As New Rectangle(iLeft, iTop, iWidth, iHeight), gT As New Rectangle(0, 0, iWidth, iHeight)
        g.DrawImage(bmpOrinial, gT, gS, GraphicsUnit.Pixel)

        ' The extension match ignores case; other extensions keep the original file.
        Select Case sExt.ToLower
            Case ".jpg", ".jpeg" : bmpCropped.Save(sFoNa, Imaging.ImageFormat.Jpeg)
            Case ".gif" : bmpCropped.Save(sFoNa, Imaging.ImageFormat.Gif)
            Case ".bmp" : bmpCropped.Save(sFoNa, Imaging.ImageFormat.Bmp)
            Case ".png" : bmpCropped.Save(sFoNa, Imaging.ImageFormat.Png)
            Case Else : sFoNa = sFiNa
        End Select
        ' Disposing the bitmaps releases the lock on the original file.
        g.Dispose() : bmpCropped.Dispose() : bmpOrinial.Dispose()
        Return sFoNa
    End Function

    Private Sub GetMediaTyp(ByRef sFn As String, boFile As Boolean, boUrl As Boolean)
        boFot = IsObjeFoto(sFn, boUrl)
        boInet = IsObjeInet(sFn, boUrl)
        ' Only local file names are normalised; URLs keep their slashes.
        If boFile AndAlso Not boInet Then sFn = BuildFileName(sFn)
    End Sub

    ''' <summary>
    ''' On success fn holds the full path or URL. On failure fn becomes "" and, when enabled for
    ''' that media kind, the error is logged and boObjeErr set.
    ''' </summary>
    Private Sub GetObjeFiNa(ByRef fn As String, k As Int32, Optional ByVal sLvl As String = "")
        Dim x As Int32 = 0, sFn As String = "", sTag As String = "", boErr As Boolean
        If boInet Then
            sFn = fn
            If sFn.IndexOf("://") < 2 Then sFn = "https://" & sFn
            boErr = Not CheckURL(sFn)
            If boErr Then
                ' One retry with a trailing slash; fn is updated only if that form answers.
                If Not sFn.EndsWith("/") Then
                    sFn += "/" : boErr = Not CheckURL(sFn) : If Not boErr Then fn = sFn
                End If : sFn = ""
            Else
                fn = sFn
            End If
        Else
            ' Each leading "..\" is counted. Example: "..\..\img\a.jpg" gives x=2 and
            ' fn=sFpMed(2)&"img\a.jpg".
            While fn.StartsWith("..\")
                x += 1 : fn = fn.Substring(3)
            End While
            If x > 0 Then fn = sFpMed(x) & fn
            ' "~\" paths are mapped to the "\\psf\home\" share; names without a drive ":\" are
            ' taken relative to sFpMed(0).
            If fn.StartsWith("~\") Then
                fn = "\\psf\home\" & fn.Substring(2)
            Else
                If fn.IndexOf(":\") < 0 Then fn = sFpMed(0) + fn
            End If
            boErr = Not IO.File.Exists(fn)
        End If

        If boErr Then
            ' sFn is passed with the buffered line sBuff(k) to SplitTagMerkmal before being
            ' checked against aTagSkip and Tag_Skip.
            SplitTagMerkmal(sFn, sTag, sBuff(k))
            If 0 > aTagSkip.IndexOf(sFn) OrElse Tag_Skip(sFn) Then
                If boFot AndAlso (boFotPe OrElse boFotPa) OrElse Not boFot AndAlso (boMedPe OrElse boMedPa) Then
                    If boMedAus Then LogWrite(nBuff + k, xRef, sLvl, sBuff(k), "-", True, False) : LogWrite(0, "OBJE.FILE", Base.InsDat(lMb(19), fn, "", "", ""), sInetExMsg, "-", False, False) : sInetExMsg = ""
                    boObjeErr = True
                End If
            End If
            fn = ""
        End If
    End Sub

    ''' <summary>
    ''' One blocking request to a fixed public host; any exception means no connection.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Dim bAvail As Boolean
        Dim webRequest As WebRequest = WebRequest.Create(New Uri("http://www.google.com"))
        Try
            Dim webResponse As WebResponse = webRequest.GetResponse()
            webResponse.Close()
            bAvail = True
        Catch ex As Exception
            bAvail = False
        End Try
        Return bAvail
    End Function

    Private Function IsObjeFoto(sFn As String, boUrl As Boolean) As Boolean
        Dim r As Boolean = False, l As Int32 = sFn.LastIndexOf(".")
        ' Only the text after the last dot is checked, lowercased. URLs, names of two characters
        ' or fewer, and names whose only dot is first never count as photos.
        If sFn.Length > 2 AndAlso l > 0 AndAlso Not boUrl Then r = sFiExtPic.IndexOf(sFn.Substring(l).ToLower) > -1
        Return r
    End Function

    Public Function IsObjeInet(sFn As String, boUrl As Boolean) As Boolean
        Dim r As Boolean = False, l As Int32 = sFn.IndexOf(":")
        If sFn.Length > 2 AndAlso l > 0 Then r = sUrl.IndexOf(":" + sFn.Substring(0, l + 1).ToLower) > -1
        r = r OrElse boUrl
        Return r
    End Function

    ''' <summary>
    ''' Buffers one entry. Its kind comes from the current boFot, and it is stored in column
    ''' iRecMedX.
    ''' </summary>
    Private Sub TransObje2MedX(cLvl As Char, boPrim As Boolean, iD As Int32, fn As String, tit As String, txt As String, frm As String, sou As String)
        Dim bTyp As Byte = IIf(boFot, 0, 1)

        ' Grows by 10 columns once the count passes the last allocated column.
        If iRecMedX > iRecMedXmax Then
            ReDim Preserve sMedX(4, iRecMedXmax + 10), iMedX(4, iRecMedXmax + 10) : iRecMedXmax += 10
        End If

        If boInet Then fn = fn.Replace("\", "/") Else fn = fn.Replace("/", "\")

        sMedX(0, iRecMedX) = fn : sMedX(1, iRecMedX) = tit
        sMedX(2, iRecMedX) = txt : sMedX(3, iRecMedX) = frm : sMedX(4, iRecMedX) = sou
        iMedX(0, iRecMedX) = iD : iMedX(1, iRecMedX) = bTyp
        ' The primary flag is 0 only for a primary entry with boFotPrim set. Position 4 keeps the
        ' insert order for the reordering in TransObjeMedX2IF.
        iMedX(2, iRecMedX) = cLvl.ToString : iMedX(3, iRecMedX) = IIf(boPrim AndAlso boFotPrim, 0, 1) : iMedX(4, iRecMedX) = iRecMedX : iRecMedX += 1
    End Sub

    ''' <summary>
    ''' Routes one entry into the individual, family, "S" or "L" arrays and recomputes boInet first.
    ''' A bTypX of 9 means the kind is taken from boFot; an unknown typ stores nothing.
    ''' </summary>
    Private Sub TransObjeIFSL(typ As Char, iD As Int32, fn As String, tit As String, txt As String, frm As String, sou As String, bTypX As Byte)
        boInet = IsObjeInet(fn, frm = "URL")
        If bTypX = 9 Then bTypX = IIf(boFot, 0, 1)
        ' Local paths and URLs keep their case: the name links to and copies the file (case-sensitive file system).
        If boInet Then fn = fn.Replace("\", "/") Else fn = fn.Replace("/", "\")

        Select Case typ
            Case "I"
                If iRecMeI > iMaxMeI Then
                    ReDim Preserve sMeI(4, iMaxMeI + E100), iMeI(3, iMaxMeI + E100) : iMaxMeI += E100
                End If
                sMeI(0, iRecMeI) = fn : sMeI(1, iRecMeI) = tit
                sMeI(2, iRecMeI) = txt : sMeI(3, iRecMeI) = frm : sMeI(4, iRecMeI) = sou
                iMeI(1, iRecMeI) = bTypX : iMeI(0, iRecMeI) = iD : iRecMeI += 1

            Case "F"
                If iRecMeF > iMaxMeF Then
                    ReDim Preserve sMeF(4, iMaxMeF + E100), iMeF(3, iMaxMeF + E100) : iMaxMeF += E100
                End If
                sMeF(0, iRecMeF) = fn : sMeF(1, iRecMeF) = tit
                sMeF(2, iRecMeF) = txt : sMeF(3, iRecMeF) = frm : sMeF(4, iRecMeF) = sou
                iMeF(1, iRecMeF) = bTypX : iMeF(0, iRecMeF) = iD : iRecMeF += 1

            Case "S"
                If iRecMeS > iMaxMeS Then
                    ReDim Preserve sMeS(4, iMaxMeS + E100), iMeS(3, iMaxMeS + E100) : iMaxMeS += E100
                End If
                sMeS(1, iRecMeS) = tit : sMeS(2, iRecMeS) = txt : sMeS(3, iRecMeS) = frm
                sMeS(4, iRecMeS) = sou : iMeS(1, iRecMeS) = bTypX : sMeS(0, iRecMeS) = fn
                iMeS(0, iRecMeS) = iD : iRecMeS += 1

            Case "L"
                If iRecMeL > iMaxMeL Then
                    ReDim Preserve sMeL(4, iMaxMeL + E100), iMeL(3, iMaxMeL + E100) : iMaxMeL += E100
                End If
                sMeL(1, iRecMeL) = tit : sMeL(2, iRecMeL) = txt : sMeL(3, iRecMeL) = frm
                sMeL(4, iRecMeL) = sou : iMeL(1, iRecMeL) = bTypX : sMeL(0, iRecMeL) = fn
                iMeL(0, iRecMeL) = iD : iRecMeL += 1
        End Select
    End Sub

    ''' <summary>
    ''' Records the file with the current family or individual record number, depending on cRtyp;
    ''' other record types are ignored.
    ''' </summary>
    Private Sub TransObjeImb(fn As String)
        Dim bTyp As Byte = IIf(boFot, 0, 1)
        Select Case cRtyp
            Case "F"
                If iRecMeImbF > iMaxMeImbF Then ReDim Preserve sMeImbF(iMaxMeImbF + E100), iMeImbF(iMaxMeImbF + E100) : iMaxMeImbF += E100
                sMeImbF(iRecMeImbF) = fn : iMeImbF(iRecMeImbF) = iRecFd : iRecMeImbF += 1
            Case "I"
                If iRecMeImbI > iMaxMeImbI Then ReDim Preserve sMeImbI(iMaxMeImbI + E100), iMeImbI(iMaxMeImbI + E100) : iMaxMeImbI += E100
                sMeImbI(iRecMeImbI) = fn : iMeImbI(iRecMeImbI) = iRecId : iRecMeImbI += 1
        End Select
    End Sub

    Private Sub TransObjeMedX2IF(typ As Char)
        ' xyx row 0 holds the sort key and row 1 the original column.
        Dim x As Int32, y As Int32, boOne As Boolean = False, xyx(1, iRecMedX - 1) As Int32

        If iRecMedX > 0 Then
            For x = 0 To iRecMedX - 1
                ' Key = position + flag * count, so primary entries (flag 0) come before the rest
                ' and keep their order within each group. Example: three entries with flags
                ' {1,0,1} give keys {3,1,5}, so the order becomes 1, 0, 2.
                xyx(0, x) = x + iMedX(3, x) * iRecMedX : xyx(1, x) = iMedX(4, x)
            Next
            If iRecMedX > 1 Then Base.SortInt_1Z(xyx, 0, iRecMedX - 1, 0, True)

            For x = 0 To iRecMedX - 1
                y = xyx(1, x)
                ' With boFot1 set and boFotLnk not set, only the first photo in this order is
                ' passed on; non-photos are always passed.
                If boFot1 AndAlso iMedX(1, y) = 0 AndAlso Not boFotLnk Then
                    If Not boOne Then TransObjeIFSL(typ, iMedX(0, y), sMedX(0, y), sMedX(1, y), sMedX(2, y), sMedX(3, y), sMedX(4, y), iMedX(1, y)) : boOne = True
                Else
                    TransObjeIFSL(typ, iMedX(0, y), sMedX(0, y), sMedX(1, y), sMedX(2, y), sMedX(3, y), sMedX(4, y), iMedX(1, y))
                End If
            Next
        End If
    End Sub

End Class
