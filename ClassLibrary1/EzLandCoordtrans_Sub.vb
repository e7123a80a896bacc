''' <summary>
''' Draws land parcels in model space from coordinate text the user enters in the EzLandCoordtrans
''' dialog. EzLandCoordtrans_Main shows the dialog again and again. sEzLand_ChkBigFons filters each
''' accepted text into comma-separated records of parcel, point, X and Y, and sEzLand_DrawSite turns
''' these into point labels, outline lines and a parcel name at each parcel's average point. The
''' dialog and these routines share sEzLand_TextCont. DrawSite draws into Thisdrawing, which Main
''' sets from the active document and clears on exit.
''' </summary>
Module EzLandCoordtrans_Sub

    ''' <summary>
    ''' Written by the dialog's button and read by EzLandCoordtrans_Main after each ShowDialog.
    ''' </summary>
    Public sEzLand_TextCont As String

    Public Sub EzLandCoordtrans_Main()
        Dim frm As EzLandCoordtrans
        Dim iDialogResult As System.Windows.Forms.DialogResult
        Dim isLoop As Boolean
        Dim sEzLand As String


        ' Attaches to the AutoCAD that runs this plug-in.
        AcadApp = Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication
        Thisdrawing = AcadApp.ActiveDocument
        sEzLand_TextCont = ""
        isLoop = True

        ' Runs until the dialog returns Cancel, so the user can enter several lists in one
        ' command; a fresh form is created and disposed on each pass.
        Do While (isLoop = True)
            frm = New EzLandCoordtrans
            iDialogResult = frm.ShowDialog()
            If iDialogResult = Windows.Forms.DialogResult.Cancel Then
                isLoop = False
            ElseIf sEzLand_TextCont <> "" Then
                sEzLand = sEzLand_ChkBigFons(sEzLand_TextCont)
                ' An empty result means no line passed the filter, so nothing is drawn or zoomed.
                If sEzLand <> "" Then
                    sEzLand_DrawSite(sEzLand)
                    Thisdrawing.Application.ZoomExtents()
                End If
            End If
            frm.Dispose()
            frm = Nothing
        Loop

        Thisdrawing = Nothing

    End Sub

    ''' <summary>
    ''' Keeps only lines made of digits, ".", "-" and exactly three separators; each space or comma
    ''' counts as one separator and becomes a comma. "5 12 100.5 200.25" becomes
    ''' "5,12,100.5,200.25", but "5, 12, 100, 200" (six separators) is dropped, as is a line with a
    ''' trailing space, a letter or a tab.
    ''' </summary>
    Private Function sEzLand_ChkBigFons(ByVal sS1 As String) As String
        Dim iL, iCtr, iAs As Integer
        Dim sTmp, sLin As String
        Dim bNotNum As Boolean

        sTmp = ""
        sLin = ""
        bNotNum = False

        iCtr = 0
        For iL = 1 To Len(sS1)
            Select Case Asc(Mid$(sS1, iL, 1))
                Case 32, 44     '空白、逗號
                    sTmp = sTmp & ","   '換成逗號
                    iCtr = iCtr + 1
                ' The CR of a CRLF line stays in the record, because sEzLand_DrawSite ends each
                ' record at a CR.
                Case 13
                    sTmp = sTmp & Mid$(sS1, iL, 1)
                Case 10         '換行

                    ' A line is checked only when its LF is reached; the counters are reset
                    ' whether or not the line was kept.
                    If bNotNum = False And iCtr = 3 Then
                        sLin = sLin & sTmp & vbLf
                    End If
                    sTmp = ""
                    iCtr = 0
                    bNotNum = False
                Case 46
                    sTmp = sTmp & "."
                Case 45
                    sTmp = sTmp & "-"
                Case Else
                    iAs = Asc(Mid$(sS1, iL, 1))
                    If iAs > 47 And iAs < 58 Then
                        sTmp = sTmp & Mid$(sS1, iL, 1)
                    Else
                        bNotNum = True
                    End If
            End Select
        Next
        ' The last line has no LF, so it is checked here and given a CR to end its record.
        If Len(sTmp) > 0 Then
            If bNotNum = False And iCtr = 3 Then
                sLin = sLin & sTmp & vbCr
            End If
        End If
        sEzLand_ChkBigFons = sLin

    End Function

    Private Sub sEzLand_DrawSite(ByVal sS1 As String)
        Dim sCurParcel As String
        Dim sParcel, sPoint As String
        Dim sN, sE As String
        Dim sCoords As String
        Dim fN, fE As Double
        Dim fNT, fET As Double
        Dim poPt1(2), poPt2(2) As Double
        Dim dTextSize As Double
        Dim sString As String
        Dim bString As Boolean
        Dim iComma As Integer
        Dim iAscVal As Integer
        Dim oText As Autodesk.AutoCAD.Interop.Common.AcadText
        Dim bNewLine As Boolean
        Dim iLen As Integer
        Dim poLast(2) As Double
        Dim poCt(2) As Double
        Dim iPtNum As Integer
        Dim poFirst(2) As Double
        Dim iL As Integer

        Dim oUserI2 As Object
        Dim iScale As Integer
        ' USERI2 picks the scale: 1 gives 100, 2 gives 1000 and 3 gives 1. Any other value, such
        ' as the default 0, gives 100 as 1 does.
        oUserI2 = Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("useri2")
        If oUserI2 = 1 Then
            iScale = 100
        ElseIf oUserI2 = 2 Then
            iScale = 1000
        ElseIf oUserI2 = 3 Then
            iScale = 1
        Else
            iScale = 100
        End If

        ' The text height also sets the spacing of 1.5 heights between the three labels of a
        ' point.
        dTextSize = Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("textsize")
        iLen = Len(sS1)
        bString = False
        iComma = 0
        sString = ""
        bNewLine = True
        sCurParcel = ""
        fN = 0
        fE = 0
        iPtNum = 0
        sN = ""
        sE = ""
        sParcel = ""
        sPoint = ""
        For iL = 1 To iLen
            If Asc(Mid$(sS1, iL, 1)) = 13 Then
                bString = True
            End If
            iAscVal = Asc(Mid$(sS1, iL, 1))
            Select Case iAscVal
                Case 44
                    iComma = iComma + 1
                    Select Case iComma
                        Case 1
                            sParcel = sString
                            If sCurParcel = "" Then
                                sCurParcel = sString
                            End If
                        Case 2
                            sPoint = sString
                        Case 3
                            ' The third field is used as X and the fourth, read at CR, as Y, both
                            ' multiplied by iScale.
                            fN = Val(sString) * iScale
                            sN = sString
                            fNT = fNT + fN
                    End Select
                    sString = ""
                Case 13
                    ' The CR ends the fourth field and the record, and the comma counter restarts
                    ' for the next record; LF is ignored.
                    fE = Val(sString) * iScale
                    sE = sString
                    fET = fET + fE
                    bString = True
                    sString = ""
                    iComma = 0
                Case 10
                Case Else
                    sString = sString & Mid$(sS1, iL, 1)
            End Select

            ' sParcel, sPoint, sN and sE are never cleared, so after the first record this fires
            ' at each CR.
            If bString = True And Len(sParcel) > 0 And Len(sPoint) > 0 And Len(sN) > 0 And Len(sE) > 0 Then
                If sCurParcel <> sParcel Then
                    ' fNT and fET already include the new parcel's first point, so that point is
                    ' subtracted before the previous parcel is averaged. With scale 1, points
                    ' (0,0), (10,0) and (10,10) followed by a new parcel at (50,50) give (70-50)/3
                    ' and (60-50)/3, which puts the label at (6.67,3.33). iPtNum is at least 1
                    ' here, because the first record sets sCurParcel to its own parcel and so
                    ' never enters this branch.
                    poCt(0) = (fNT - fN) / iPtNum
                    poCt(1) = (fET - fE) / iPtNum
                    oText = Thisdrawing.ModelSpace.AddText(sCurParcel, poCt, dTextSize)
                    fNT = fN
                    fET = fE
                    ' Passes the previous parcel's last and first points, closing its outline.
                    EzDrawObj.gEz_NewLine(poLast, poFirst, 0, "", "")
                    bNewLine = True
                    sCurParcel = sParcel
                    iPtNum = 0
                End If
                iPtNum = iPtNum + 1
                poPt1(0) = fN
                poPt1(1) = fE
                poPt1(2) = 0
                ' The labels go at the point: the parcel name, then the point name 1.5 heights
                ' lower, then the coordinates as typed (before scaling) another 1.5 heights lower.
                oText = Thisdrawing.ModelSpace.AddText(sParcel, poPt1, dTextSize)
                poPt1(1) = poPt1(1) - dTextSize * 1.5
                oText = Thisdrawing.ModelSpace.AddText(sPoint, poPt1, dTextSize)
                sCoords = "(" & sN & "," & sE & ")"
                poPt1(1) = poPt1(1) - dTextSize * 1.5
                oText = Thisdrawing.ModelSpace.AddText(sCoords, poPt1, dTextSize)
                bString = False
                If bNewLine = True Then
                    ' The first point of a parcel is kept in poFirst for the closing line.
                    poLast(0) = fN
                    poLast(1) = fE
                    poLast(2) = 0
                    poFirst(0) = fN
                    poFirst(1) = fE
                    poFirst(2) = 0

                    poCt(0) = fN
                    poCt(1) = fE
                    poCt(2) = 0
                    bNewLine = False
                Else
                    poPt2(0) = fN
                    poPt2(1) = fE
                    poPt2(2) = 0
                    EzDrawObj.gEz_NewLine(poLast, poPt2, 0, "", "")
                    poLast(0) = fN
                    poLast(1) = fE
                    poLast(2) = 0
                    poCt(0) = (poCt(0) + fN) / 2
                    poCt(1) = (poCt(1) + fE) / 2
                End If

            End If

        Next

        ' With no complete record the four fields stay empty, so nothing is drawn.
        If Len(sParcel) > 0 And Len(sPoint) > 0 And Len(sN) > 0 And Len(sE) > 0 Then
            ' Each record ends in CR, and its point was drawn in the loop, which then cleared
            ' bString. The last point is drawn here only if that did not happen.
            If bString = True Then
                poPt1(0) = fN
                poPt1(1) = fE
                poPt1(2) = 0
                oText = Thisdrawing.ModelSpace.AddText(sParcel, poPt1, dTextSize)
                oText.Update()
                poPt1(1) = poPt1(1) - dTextSize * 1.5
                oText = Thisdrawing.ModelSpace.AddText(sPoint, poPt1, dTextSize)
                oText.Update()
                sCoords = "(" & sN & "," & sE & ")"
                poPt1(1) = poPt1(1) - dTextSize * 1.5
                oText = Thisdrawing.ModelSpace.AddText(sCoords, poPt1, dTextSize)
                oText.Update()
                bString = False
                poPt2(0) = fN
                poPt2(1) = fE
                poPt2(2) = 0
                EzDrawObj.gEz_NewLine(poLast, poPt2, 0, "", "")
            End If
            ' The loop closes a parcel only when the next parcel begins, so the final parcel's
            ' closing segment and its average-point label are drawn here.
            EzDrawObj.gEz_NewLine(poLast, poFirst, 0, "", "")
            poCt(0) = fNT / iPtNum
            poCt(1) = fET / iPtNum
            oText = Thisdrawing.ModelSpace.AddText(sCurParcel, poCt, dTextSize)
        End If

    End Sub


End Module
