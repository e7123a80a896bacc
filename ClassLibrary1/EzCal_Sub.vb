' Runs a dialog-driven calculator inside AutoCAD. EzCal_Main shows the EzCal form in a loop and
' uses the action code left in iEzCal_RtNum to pick a step: read numbers from selected text and
' dimensions, build a rectangle, triangle or trapezoid area expression from picked dimensions,
' write lines back into the last selection, or place a new text. Data passes through module-level
' strings, and sSLast keeps the latest selection set, named "ss1", so an update rewrites the
' entities that were picked. EzCal_StrVal filters text down to arithmetic characters and passes it
' to EzCal_StrToVal, which runs four syntax checks, replaces each innermost parenthesized group
' with a numbered slot in dEzCal_Tmp_Value, and evaluates the flat remainder with EzCal_cal1.
' ThisDrawing is set at the start of EzCal_Main, and every selection and formatting routine here
' needs it.
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices


Module EzCal_Sub

    '==========================================================================
    '==========================================================================
    Public iEzCal_RtNum As Integer
    ''' <summary>
    ''' Expression text. EzCal_UpDateText writes its lines back one per entity, and EzCal_WriteText
    ''' places it as new text. In EzCal_Main it is only tested for empty, to decide whether an area
    ''' expression needs a leading "+".
    ''' </summary>
    Public sEzCal_TextCont As String
    ''' <summary>
    ''' Result text. EzCal_WriteText appends it after "=" when it is not empty.
    ''' </summary>
    Public sEzCal_CalText As String
    ''' <summary>
    ''' Output of the selection actions. EzCal_SelText rebuilds it from the picked entities, and
    ''' EzCal_Main stores area expressions here. It is cleared each time EzCal_Main starts.
    ''' </summary>
    Public sEzCal_SelectTextCont As String
    ''' <summary>
    ''' Selection set named "ss1" from the most recent pick, including the last pick of an area
    ''' routine. EzCal_UpDateText writes into its entities.
    ''' </summary>
    Private sSLast As AcadSelectionSet
    ''' <summary>
    ''' Holds the value of each parenthesized group evaluated by EzCal_StrToVal, indexed by the
    ''' number that follows "V" in the rewritten expression. Numbering starts at 1, so at most 100
    ''' groups fit in one expression.
    ''' </summary>
    Private dEzCal_Tmp_Value(100) As Double
    '選項對談窗================================================================
    Public bEzCal_PreWithAdd As Boolean
    Public bEzCal_FoLWithEqu As Boolean
    ''' <summary>
    ''' When set, EzCal_SelText ends each appended term with CR LF. This gives EzCal_UpDateText one
    ''' line per term to match against the selection.
    ''' </summary>
    Public bEzCal_FoLWithLF As Boolean
    Public bEzCal_AddM2 As Boolean
    '==========================================================================
    Public bEzCal_AddP As Boolean
    ''' <summary>
    ''' When set, EzCal_SelText keeps only the numeric part after the last "=" of each text.
    ''' </summary>
    Public bEzCal_GetRight As Boolean
    ''' <summary>
    ''' When set, EzCal_SelText keeps only the part before the first "=". It runs after the GetRight
    ''' step, so with both flags set the GetRight result is kept whole.
    ''' </summary>
    Public bEzCal_GetLeft As Boolean
    ''' <summary>
    ''' When set, EzCal_SelText strips every character except digits, "+", "-" and ".". This also
    ''' removes "*", "/" and parentheses.
    ''' </summary>
    Public bEzCal_CalNumOnly As Boolean
    ''' <summary>
    ''' Set to True by EzCal_Main whenever an area pick (actions 4 to 6) starts.
    ''' </summary>
    Public bEzCal_ReCal As Boolean
    'EzCalMain==================================================================
    Public Sub EzCal_Main()
        ' Attaches to the AutoCAD instance that runs this plug-in.
        AcadApp = Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication
        ' ThisDrawing is module-wide state used by every selection, update and formatting routine
        ' below, so it must be assigned before the dialog loop starts.
        ThisDrawing = AcadApp.ActiveDocument

        ' Clearing both strings means an earlier run's selection does not show up in the first
        ' dialog.
        sEzCal_SelectTextCont = ""
        sEzCal_TextCont = ""
        Dim Flag1 As Boolean = True
        sSLast = Nothing

        ' Loops until the dialog is cancelled or action 2 writes the text. Every other action
        ' returns to a fresh dialog, so the user can keep building the expression.
        Do While Flag1
            iEzCal_RtNum = 0
            ' A new form is created for each pass and disposed after its action has run, before
            ' the next pass creates another.
            With New EzCal
                Select Case .ShowDialog()
                    Case Windows.Forms.DialogResult.Cancel
                        Flag1 = False
                    Case Else
                        Select Case iEzCal_RtNum
                            Case 1 '選取顯示
                                ' A fresh pick replaces the previous selection set.
                                sSLast = Nothing
                                EzCal_SelText()
                            Case 2 '寫入文字
                                sSLast = Nothing
                                EzCal_WriteText()
                                Flag1 = False
                            ' The update is the only action that keeps sSLast, because it rewrites
                            ' the entities of the last pick.
                            Case 3 '顯示更新
                                EzCal_UpDateText()
                            Case 4 '尺寸線選擇
                                sSLast = Nothing
                                bEzCal_ReCal = True
                                Dim s3 As String
                                s3 = EzCal_SelRegDim()
                                ' An empty result means one of the picks found no usable entity,
                                ' so the selection text is left unchanged.
                                If s3 = "" Then Exit Select
                                ' When an expression already exists, the area term gets a leading
                                ' "+" so it reads as a further addend. For example, "3*4" becomes
                                ' "+3*4".
                                If sEzCal_TextCont = "" Then
                                    sEzCal_SelectTextCont = s3
                                Else
                                    sEzCal_SelectTextCont = "+" & s3
                                End If
                            ' Triangle area, base times height over 2, handled the same way as
                            ' action 4.
                            Case 5 '尺寸線選擇
                                sSLast = Nothing
                                bEzCal_ReCal = True
                                Dim s3 As String
                                s3 = EzCal_SelTriangleDim()
                                If s3 = "" Then Exit Select
                                If sEzCal_TextCont = "" Then
                                    sEzCal_SelectTextCont = s3
                                Else
                                    sEzCal_SelectTextCont = "+" & s3
                                End If

                            ' Trapezoid area, the two bases added, times height, over 2, handled
                            ' the same way as action 4.
                            Case 6 '尺寸線選擇
                                sSLast = Nothing
                                bEzCal_ReCal = True
                                Dim s3 As String
                                s3 = EzCal_SelTshapeDim()
                                If s3 = "" Then Exit Select
                                If sEzCal_TextCont = "" Then
                                    sEzCal_SelectTextCont = s3
                                Else
                                    sEzCal_SelectTextCont = "+" & s3
                                End If
                        End Select
                End Select
                .Dispose()
            End With
        Loop
        ThisDrawing = Nothing
    End Sub
    '數值計算===================================================================
    Public Function EzCal_StrToVal(ByVal S1 As String) As Double
        ' Evaluates an arithmetic string and returns its value, or the failure value when a check
        ' rejects it or evaluation raises an error. For example, "2x(3+4)" becomes "2*(3+4)" and
        ' passes all four checks. The group "3+4" is stored as 7 in slot 1, the text becomes
        ' "2*V1", and EzCal_cal1 returns 14.
        Dim Str1 As String = ""
        Dim Flag1 As Boolean
        Dim RtValue As Double
        Dim I As Integer
        Dim Len1 As Integer
        Dim MsgStr As String
        ' Errors raised here or inside EzCal_cal1 jump to CalError. This includes indexing past
        ' the 100 slots or the 1000 operands.
        On Error GoTo CalError

        Len1 = Len(S1)
        ' Lets "x" or "X" be typed as the multiplication sign.
        For I = 1 To Len1
            If Mid(S1, I, 1) = "x" Or Mid(S1, I, 1) = "X" Then
                Str1 = Str1 & "*"
            Else
                Str1 = Str1 & Mid(S1, I, 1)
            End If
        Next
        S1 = Str1

        Str1 = "Error"
        ' Each check returns True when it finds a fault, and a later check runs only if all
        ' earlier ones passed. EzCal_Chk1 rejects the empty string, so the later checks, which
        ' read the first and last characters, always get at least one character.
        Flag1 = EzCal_Chk1(S1)
        MsgStr = ""
        If Flag1 Then MsgStr = "1"
        If Not Flag1 Then
            Flag1 = EzCal_Chk2(S1)
            If Flag1 Then MsgStr = MsgStr + "2"
        End If
        If Not Flag1 Then
            Flag1 = EzCal_Chk3(S1)
            If Flag1 Then MsgStr = MsgStr + "3"
        End If
        If Not Flag1 Then
            Flag1 = EzCal_Chk4(S1)
            If Flag1 Then MsgStr = MsgStr + "4"
        End If
        If Not Flag1 Then
            '判斷是否要先計算小括號內容
            Dim FlagZ As Boolean = False
            Len1 = Len(S1)
            For I = 1 To Len1
                If Mid(S1, I, 1) = "(" Then FlagZ = True
            Next
            Dim TmpV As Integer = 0
            ' Each pass replaces one innermost group. zP1 ends on the last "(" before the first
            ' ")", so the text between them holds no parentheses. For example, "(1+(2*3))" first
            ' turns "2*3" into V1, giving "(1+V1)". Then "1+V1" becomes V2 with value 7, leaving
            ' "V2".
            Do While FlagZ
                Len1 = Len(S1)
                Dim zP1 As Integer = 0
                Dim zP2 As Integer = 0
                Dim Str3 As String = ""
                For I = 1 To Len1
                    If Mid(S1, I, 1) = "(" Then zP1 = I
                    If Mid(S1, I, 1) = ")" Then
                        zP2 = I
                        I = Len1
                    End If
                Next
                Str3 = Mid(S1, zP1 + 1, zP2 - zP1 - 1)
                ' Slot numbers start again at 1 in every call, so values from an earlier call are
                ' overwritten, not reused.
                TmpV = TmpV + 1
                dEzCal_Tmp_Value(TmpV) = EzCal_cal1(Str3)
                Str1 = Str(dEzCal_Tmp_Value(TmpV))
                ' The group, with its parentheses, is replaced by "V" and the slot number, which
                ' EzCal_cal1 reads as an operand.
                S1 = Mid(S1, 1, zP1 - 1) + "V" + CStr(TmpV) + Mid(S1, zP2 + 1, Len1 - zP2)
                Len1 = Len(S1)
                FlagZ = False
                For I = 1 To Len1
                    If Mid(S1, I, 1) = "(" Then FlagZ = True
                Next
            Loop
            ' The flat remainder is evaluated, and its string result is turned back into a number.
            RtValue = Val(EzCal_cal1(S1))
        Else
            ' Failure value. EzCal_StrVal compares against this exact literal to report ERROR, so
            ' it and CalError below must change together.
            RtValue = -987654321.123457#
        End If
        EzCal_StrToVal = RtValue
        Exit Function
CalError:
        ' A calculation that fails, such as a division by zero, gives the failure value too.
        EzCal_StrToVal = -987654321.123457#
    End Function
    '監測1======================================================================
    Private Function EzCal_Chk1(ByVal S1 As String) As Boolean
        ' Returns True, meaning rejected, when the text is blank or breaks any of the character
        ' rules below.
        Dim Flag1 As Boolean
        Dim Len1 As Integer
        Flag1 = False
        S1 = Trim(S1)
        ' Blank or all-space input is rejected outright.
        If S1 = "" Then
            Flag1 = True
            S1 = "***************"
        End If
        Len1 = Len(S1)
        Dim I As Integer
        Dim CharV As String
        ' Only digits, the four operators, "." and parentheses are allowed. Spaces and letters
        ' fail.
        For I = 1 To Len1
            CharV = Mid(S1, I, 1)
            Select Case CharV
                Case "0"
                Case "1"
                Case "2"
                Case "3"
                Case "4"
                Case "5"
                Case "6"
                Case "7"
                Case "8"
                Case "9"
                Case "+"
                Case "-"
                Case "*"
                Case "/"
                Case "."
                Case "("
                Case ")"
                Case Else
                    Flag1 = True
            End Select
        Next
        ' FlagC counts a run of operator or "." characters, and a second one in a row fails. So
        ' "3*-2", "1+.5" and "1..2" are all rejected.
        Dim FlagC As Integer = 0
        For I = 1 To Len1
            CharV = Mid(S1, I, 1)
            Select Case CharV
                Case ".", "+", "-", "*", "/"
                    If FlagC = 1 Then Flag1 = True
                    FlagC = FlagC + 1
                Case Else
                    FlagC = 0
            End Select
        Next
        ' An expression may not start with "*", "/" or ")".
        CharV = Mid(S1, 1, 1)
        Select Case CharV
            Case "*", "/", ")"
                Flag1 = True
        End Select
        FlagC = 0
        Dim Flag2 As Boolean
        Dim J As Integer
        ' For each ".", the rest of its number up to the next operator or parenthesis must hold no
        ' other ".", so "1.2.3" fails. Setting I = J makes the outer scan go on after that
        ' delimiter.
        For I = 1 To Len1
            If Mid(S1, I, 1) = "." AndAlso I < Len1 Then
                Flag2 = False
                For J = I + 1 To Len1
                    CharV = Mid(S1, J, 1)
                    Select Case CharV
                        Case "+", "-", "*", "/", ")", "("
                            I = J
                            J = Len1
                        Case Else
                            If CharV = "." Then Flag2 = True
                    End Select
                Next
                If Flag2 Then Flag1 = True
            End If
        Next
        EzCal_Chk1 = Flag1
    End Function
    '監測2======================================================================
    Private Function EzCal_Chk2(ByVal S1 As String) As Boolean
        ' Rejects text that starts with ")", "*" or "/", or that ends with "(", "*" or "/".
        Dim Flag1 As Boolean
        Flag1 = False
        '開頭
        Dim CharV As String
        CharV = Mid(S1, 1, 1)
        Select Case CharV
            Case ")", "*", "/"
                Flag1 = True
        End Select
        '結尾
        Dim lens1 As Integer
        lens1 = Len(S1)
        CharV = Mid(S1, lens1, 1)
        Select Case CharV
            Case "(", "*", "/"
                Flag1 = True

        End Select

        EzCal_Chk2 = Flag1
    End Function
    '監測3======================================================================
    Private Function EzCal_Chk3(ByVal S1 As String) As Boolean
        ' Rejects unbalanced parentheses. zP counts open groups. A ")" that would take it to -1
        ' fails at once, and any group still open at the end fails. For example, ")(" fails at its
        ' first character, and "((1)" ends with zP = 1.
        Dim Flag1 As Boolean = False
        Dim zP As Integer = 0
        Dim Len1 As Integer
        Len1 = Len(S1)
        Dim I As Integer
        For I = 1 To Len1
            If Mid(S1, I, 1) = "(" Then zP = zP + 1
            If Mid(S1, I, 1) = ")" Then
                zP = zP - 1
                If zP = -1 Then
                    Flag1 = True
                    I = Len1
                End If
            End If
        Next
        If zP <> 0 Then Flag1 = True
        EzCal_Chk3 = Flag1
    End Function
    '監測4======================================================================
    Private Function EzCal_Chk4(ByVal S1 As String) As Boolean
        ' Rejects badly placed parentheses by looking at the characters on each side. It fails on
        ' a digit before "(" as in "2(3)", on "*", "/" or ")" after "(", on an operator before
        ' ")", and on a digit after ")". CharV1 starts as "+", so a leading "(" never has a digit
        ' before it. The last character is compared with a space, which matches none of the tests.
        Dim Flag1 As Boolean = False
        Dim Len1 As Integer
        Len1 = Len(S1)
        Dim CharV1 As String = "+"
        Dim CharV2, CharV3 As String
        Dim I As Integer
        For I = 1 To Len1
            CharV2 = Mid(S1, I, 1)
            If I = Len1 Then
                CharV3 = " "
            Else
                CharV3 = Mid(S1, I + 1, 1)
            End If
            Select Case CharV2
                Case "("
                    '前2
                    If Asc(CharV1) > 47 And Asc(CharV1) < 58 Then Flag1 = True
                    '後2
                    If CharV3 = "*" Or CharV3 = "/" Or CharV3 = ")" Then Flag1 = True
                Case ")"
                    '前2
                    If CharV1 = "+" Or CharV1 = "-" Or CharV1 = "*" Or CharV1 = "/" Then Flag1 = True
                    If Asc(CharV3) > 47 And Asc(CharV3) < 58 Then Flag1 = True
            End Select
            CharV1 = CharV2
        Next
        EzCal_Chk4 = Flag1
    End Function
    'EzCal_Cal==================================================================
    Private Function EzCal_cal1(ByVal S1 As String) As String
        ' Evaluates a parenthesis-free expression of numbers and "V" slot references, doing "*"
        ' and "/" before "+" and "-", and returns the value as a string. Operator i belongs to
        ' operand i, so operators and operands must alternate. Up to 1000 of each fit in the
        ' lists.
        Dim I As Integer
        Dim Len1 As Integer
        Dim RtValue As Double
        Dim ValList(1000) As Double
        Dim TextList(1000) As String
        Dim TextStr As String
        Dim OPList(1000) As String
        Dim CharV As String
        RtValue = 0
        Len1 = Len(S1)
        If Len1 > 0 Then
            ' An expression that starts with an operand gets a "+" so that OPList and TextList
            ' line up index by index. For example, "2*3" becomes "+2*3", with OPList "+", "*" and
            ' operands 2 and 3.
            CharV = Mid(S1, 1, 1)
            Select Case CharV
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", ".", "V"
                    S1 = "+" & S1
            End Select
            Len1 = Len(S1)
            Dim TextListI As Integer = 0
            Dim OPListI As Integer = 0
            TextStr = ""
            For I = 1 To Len1
                CharV = Mid(S1, I, 1)
                '判斷運算符號
                Select Case CharV
                    Case "+", "-", "*", "/"
                        OPListI = OPListI + 1
                        OPList(OPListI) = CharV
                        '將數字寫入TextList()()
                        If TextStr <> "" Then
                            TextListI = TextListI + 1
                            TextList(TextListI) = TextStr
                            TextStr = ""
                        End If
                        Continue For
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", ".", "V"
                        TextStr = TextStr & CharV
                End Select
            Next
            '最後一次數字寫入TextListI
            If TextStr <> "" Then
                TextListI = TextListI + 1
                TextList(TextListI) = TextStr
            End If

            ' A single operand only takes the sign of its operator.
            If TextListI = 1 Then
                If Mid(TextList(1), 1, 1) = "V" Then
                    ' The text after "V" is the slot index written by EzCal_StrToVal, and a "-" in
                    ' front negates it, e.g. "-V1".
                    RtValue = CDec(dEzCal_Tmp_Value(Val(Mid(TextList(1), 2, Len(TextList(1)) - 1))))
                    If OPList(1) = "-" Then RtValue = -RtValue
                Else
                    Select Case OPList(1)
                        Case "+"
                            RtValue = CDec(Val(TextList(1)))
                        Case "-"
                            RtValue = CDec(Val(TextList(1))) * -1
                    End Select
                End If
            Else

                ' Operands are first turned into numbers, with "V" tokens looked up in the slot
                ' table.
                For I = 1 To TextListI
                    If Mid(TextList(I), 1, 1) = "V" Then
                        ValList(I) = dEzCal_Tmp_Value(Val(Mid(TextList(I), 2, Len(TextList(I)) - 1)))
                    Else
                        ValList(I) = Val(TextList(I))
                    End If
                Next
                ' One left-to-right pass folds each "*" or "/" into its right operand. The result
                ' replaces the right operand and takes the left operand's operator, and the left
                ' operand becomes "+0". For example, "10-6/2" with OPList "+", "-", "/" and values
                ' 10, 6, 2 becomes "+", "+", "-" with 10, 0, 3, which sums to 7. A chain like
                ' "2*3*4" carries 6 into the last step and gives 24.
                For I = 1 To TextListI
                    Dim OPV As String = OPList(I)
                    Select Case OPV
                        Case "*"
                            ValList(I) = CDec(ValList(I - 1)) * CDec(ValList(I))
                            OPList(I) = OPList(I - 1)
                            ValList(I - 1) = 0
                            OPList(I - 1) = "+"
                        Case "/"
                            ' Arithmetic runs in Decimal, and a zero divisor raises
                            ' DivideByZeroException, which EzCal_StrToVal turns into its failure
                            ' value.
                            ValList(I) = CDec(ValList(I - 1)) / CDec(ValList(I))
                            OPList(I) = OPList(I - 1)
                            ValList(I - 1) = 0
                            OPList(I - 1) = "+"


                    End Select
                Next
                ' The remaining terms are added or subtracted by their own signs.
                For I = 1 To TextListI
                    Select Case OPList(I)
                        Case "+"
                            RtValue = RtValue + CDec(ValList(I))
                        Case "-"
                            RtValue = RtValue - CDec(ValList(I))
                    End Select

                Next
            End If
        End If
        EzCal_cal1 = CStr(RtValue)
    End Function
    '=========================================================================================================
    Private Function EzCal_SelTshapeDim() As String
        ' Builds a trapezoid area expression (a+b)*h/2 from three on-screen picks: first base,
        ' second base, then height. It returns "" when any pick yields no dimension or text. Each
        ' pick's values form a "+" chain, and a chain of more than one term gets its own
        ' parentheses. For example, first base 3, second base 1 and 2, and height 4 give
        ' "(3+(1+2))*4/2". Under On Error Resume Next, a failing call is skipped and execution
        ' goes on with the next statement.
        Dim AcadEd As Autodesk.AutoCAD.EditorInput.Editor
        AcadEd = Autodesk.AutoCAD.ApplicationServices. _
            Application.DocumentManager.MdiActiveDocument.Editor
        Dim D_Units As Single
        ' The USERI2 system variable picks the factor applied to dimension values: 1 gives 0.01, 2
        ' gives 0.001, 3 gives 1, and any other value gives 0.01.
        Select Case Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("useri2")
            Case 1
                D_Units = 0.01
            Case 2
                D_Units = 0.001
            Case 3
                D_Units = 1
            Case Else
                D_Units = 0.01
        End Select
        ' Clean up selection entities
        On Error Resume Next
        ' Create a new selection set, cleaning up any
        ' which may currently exist with the same name.
        ' SelectionSets.Add fails for a name already in use, so any earlier "ss1" is deleted first
        ' and the loop stops at the match.
        For I As Integer = 0 To ThisDrawing.SelectionSets.Count - 1
            If ThisDrawing.SelectionSets.Item(I).Name = "ss1" Then
                sSLast = ThisDrawing.SelectionSets.Item(I)
                sSLast.Delete()
                I = ThisDrawing.SelectionSets.Count
            End If
        Next
        ' sSLast keeps this set after the function returns, so it then holds the entities of the
        ' last pick.
        sSLast = ThisDrawing.SelectionSets.Add("ss1")
        sSLast.Clear()
        Dim TotalMeas1, TotalMeas2, TotalMeas3 As String
        Dim editEnt As AcadEntity
        Dim TextStr3 As String = ""
        Dim StrV1 As String = ""
        '===========================================================================================================
        Dim DimPtr1, DimPtr2, DimPtr3, DimPtr4 As Integer
        DimPtr1 = 0
        DimPtr2 = 0
        DimPtr3 = 0
        AcadEd.WriteMessage(vbLf & "梯形第一底邊尺寸線(可複選)")
        sSLast.SelectOnScreen()
        TotalMeas1 = ""
        TotalMeas2 = ""
        TotalMeas3 = ""
        ' Rotated and aligned dimensions give their override when it is numeric and nonzero,
        ' otherwise their measurement. The value is scaled by D_Units and printed to iGDimDec
        ' places, so a measurement of 3000 with USERI2 = 1 becomes 30. Text and MText give Val of
        ' their string without scaling. Other entity types are skipped.
        For Each editEnt In sSLast
            If editEnt.ObjectName = "AcDbRotatedDimension" Or editEnt.ObjectName = "AcDbAlignedDimension" Then
                DimPtr3 = DimPtr3 + 1
                If editEnt.TextOverride <> "" And Val(editEnt.TextOverride) <> 0 Then
                    TotalMeas1 = ThisDrawing.Utility.RealToString(Val(editEnt.TextOverride) * D_Units, AcUnits.acDecimal, iGDimDec)
                Else
                    TotalMeas1 = ThisDrawing.Utility.RealToString(editEnt.Measurement * D_Units, AcUnits.acDecimal, iGDimDec)
                End If
                If DimPtr3 = 1 Then
                    TotalMeas2 = TotalMeas1
                Else
                    TotalMeas2 = TotalMeas2 & "+" & TotalMeas1
                End If
            End If
            If editEnt.ObjectName = "AcDbText" Or editEnt.ObjectName = "AcDbMText" Then
                DimPtr3 = DimPtr3 + 1
                Dim s1 As Double
                s1 = Val(editEnt.TextString)
                TotalMeas1 = s1.ToString
                If DimPtr3 = 1 Then
                    TotalMeas2 = TotalMeas1
                Else
                    TotalMeas2 = TotalMeas2 & "+" & TotalMeas1
                End If
            End If
        Next
        ' Each later pick runs only if the one before found at least one usable entity. DimPtr1,
        ' DimPtr2 and DimPtr4 keep each pick's count, which decides whether that chain needs
        ' parentheses.
        If DimPtr3 > 0 Then
            DimPtr1 = DimPtr3
            ' Clearing the set before the next SelectOnScreen keeps the previous pick's entities
            ' out of the next loop.
            sSLast.Clear()
            AcadEd.WriteMessage(vbLf & "梯形第二底邊尺寸線(可複選)")
            sSLast.SelectOnScreen()
            DimPtr3 = 0
            For Each editEnt In sSLast
                If editEnt.ObjectName = "AcDbRotatedDimension" Or editEnt.ObjectName = "AcDbAlignedDimension" Then
                    DimPtr3 = DimPtr3 + 1
                    If editEnt.TextOverride <> "" And Val(editEnt.TextOverride) <> 0 Then
                        TotalMeas1 = ThisDrawing.Utility.RealToString(Val(editEnt.TextOverride) * D_Units, AcUnits.acDecimal, iGDimDec)
                    Else
                        TotalMeas1 = ThisDrawing.Utility.RealToString(editEnt.Measurement * D_Units, AcUnits.acDecimal, iGDimDec)
                    End If
                    If DimPtr3 = 1 Then
                        TotalMeas3 = TotalMeas1
                    Else
                        TotalMeas3 = TotalMeas3 & "+" & TotalMeas1
                    End If
                End If
                If editEnt.ObjectName = "AcDbText" Or editEnt.ObjectName = "AcDbMText" Then
                    DimPtr3 = DimPtr3 + 1
                    Dim s1 As Double
                    s1 = Val(editEnt.TextString)
                    TotalMeas1 = s1.ToString
                    If DimPtr3 = 1 Then
                        TotalMeas3 = TotalMeas1
                    Else
                        TotalMeas3 = TotalMeas3 & "+" & TotalMeas1
                    End If
                End If
            Next
            If DimPtr3 > 0 Then
                DimPtr2 = DimPtr3
                sSLast.Clear()
                AcadEd.WriteMessage(vbLf & "梯形高度尺寸線(可複選)")
                sSLast.SelectOnScreen()
                DimPtr3 = 0
                TotalMeas1 = ""
                For Each editEnt In sSLast
                    If editEnt.ObjectName = "AcDbRotatedDimension" Or editEnt.ObjectName = "AcDbAlignedDimension" Then
                        DimPtr3 = DimPtr3 + 1
                        If editEnt.TextOverride <> "" And Val(editEnt.TextOverride) <> 0 Then
                            TotalMeas1 = ThisDrawing.Utility.RealToString(Val(editEnt.TextOverride) * D_Units, AcUnits.acDecimal, iGDimDec)
                        Else
                            TotalMeas1 = ThisDrawing.Utility.RealToString(editEnt.Measurement * D_Units, AcUnits.acDecimal, iGDimDec)
                        End If
                        If DimPtr3 = 1 Then
                            TextStr3 = TotalMeas1
                        Else
                            TextStr3 = TextStr3 & "+" & TotalMeas1
                        End If
                    End If
                    If editEnt.ObjectName = "AcDbText" Or editEnt.ObjectName = "AcDbMText" Then
                        DimPtr3 = DimPtr3 + 1
                        Dim s1 As Double
                        s1 = Val(editEnt.TextString)
                        TotalMeas1 = s1.ToString
                        If DimPtr3 = 1 Then
                            TextStr3 = TotalMeas1
                        Else
                            TextStr3 = TextStr3 & "+" & TotalMeas1
                        End If
                    End If
                Next
                If DimPtr3 > 0 Then
                    DimPtr4 = DimPtr3
                    If TotalMeas2 <> "" And TotalMeas3 <> "" And TextStr3 <> "" Then
                        If DimPtr1 = 1 Then
                            StrV1 = "(" & TotalMeas2
                        Else
                            StrV1 = "((" & TotalMeas2 & ")"
                        End If
                        If DimPtr2 = 1 Then
                            StrV1 = StrV1 & "+" & TotalMeas3 & ")"
                        Else
                            StrV1 = StrV1 & "+(" & TotalMeas3 & "))"
                        End If
                        If DimPtr4 = 1 Then
                            StrV1 = StrV1 & "*" & TextStr3 & "/2"
                        Else
                            StrV1 = StrV1 & "*(" & TextStr3 & ")/2"
                        End If
                    Else
                        StrV1 = ""
                    End If
                End If
            End If
        End If
        Return StrV1
    End Function
    '=========================================================================================================
    Private Function EzCal_SelTriangleDim() As String
        ' Builds a triangle area expression b*h/2 from two picks, base then height, using the same
        ' entity rules and parenthesis rule as EzCal_SelTshapeDim. For example, bases 4 and 6 with
        ' height 3 give "(4+6)*3/2". An empty pick returns "".
        Dim AcadEd As Autodesk.AutoCAD.EditorInput.Editor
        AcadEd = Autodesk.AutoCAD.ApplicationServices. _
            Application.DocumentManager.MdiActiveDocument.Editor
        Dim D_Units As Single
        Select Case Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("useri2")
            Case 1
                D_Units = 0.01
            Case 2
                D_Units = 0.001
            Case 3
                D_Units = 1
            Case Else
                D_Units = 0.01
        End Select
        ' Clean up selection entities
        On Error Resume Next
        ' Create a new selection set, cleaning up any
        ' which may currently exist with the same name.
        For I As Integer = 0 To ThisDrawing.SelectionSets.Count - 1
            If ThisDrawing.SelectionSets.Item(I).Name = "ss1" Then
                sSLast = ThisDrawing.SelectionSets.Item(I)
                sSLast.Delete()
                I = ThisDrawing.SelectionSets.Count
            End If
        Next
        sSLast = ThisDrawing.SelectionSets.Add("ss1")
        sSLast.Clear()
        Dim TotalMeas1, TotalMeas2 As String
        Dim editEnt As AcadEntity
        Dim TextStr2 As String = ""
        Dim StrV1 As String = ""
        Dim DimPtr1, DimPtr2, DimPtr3 As Integer
        DimPtr1 = 0
        DimPtr2 = 0
        DimPtr3 = 0
        AcadEd.WriteMessage(vbLf & "三角形底邊尺寸線(可複選)")
        sSLast.SelectOnScreen()
        TotalMeas1 = ""
        TotalMeas2 = ""
        For Each editEnt In sSLast
            If editEnt.ObjectName = "AcDbRotatedDimension" Or editEnt.ObjectName = "AcDbAlignedDimension" Then
                DimPtr3 = DimPtr3 + 1
                If editEnt.TextOverride <> "" And Val(editEnt.TextOverride) <> 0 Then
                    TotalMeas1 = ThisDrawing.Utility.RealToString(Val(editEnt.TextOverride) * D_Units, AcUnits.acDecimal, iGDimDec)
                Else
                    TotalMeas1 = ThisDrawing.Utility.RealToString(editEnt.Measurement * D_Units, AcUnits.acDecimal, iGDimDec)
                End If
                If DimPtr3 = 1 Then
                    TotalMeas2 = TotalMeas1
                Else
                    TotalMeas2 = TotalMeas2 & "+" & TotalMeas1
                End If
            End If
            If editEnt.ObjectName = "AcDbText" Or editEnt.ObjectName = "AcDbMText" Then
                DimPtr3 = DimPtr3 + 1
                Dim s1 As Double
                s1 = Val(editEnt.TextString)
                TotalMeas1 = s1.ToString
                If DimPtr3 = 1 Then
                    TotalMeas2 = TotalMeas1
                Else
                    TotalMeas2 = TotalMeas2 & "+" & TotalMeas1
                End If
            End If
        Next
        ' The height pick only runs after the base pick found at least one usable entity.
        If DimPtr3 > 0 Then
            DimPtr1 = DimPtr3
            sSLast.Clear()
            AcadEd.WriteMessage(vbLf & "三角形高度尺寸線(可複選)")
            sSLast.SelectOnScreen()
            DimPtr3 = 0
            For Each editEnt In sSLast
                If editEnt.ObjectName = "AcDbRotatedDimension" Or editEnt.ObjectName = "AcDbAlignedDimension" Then
                    DimPtr3 = DimPtr3 + 1
                    If editEnt.TextOverride <> "" And Val(editEnt.TextOverride) <> 0 Then
                        TotalMeas1 = ThisDrawing.Utility.RealToString(Val(editEnt.TextOverride) * D_Units, AcUnits.acDecimal, iGDimDec)
                    Else
                        TotalMeas1 = ThisDrawing.Utility.RealToString(editEnt.Measurement * D_Units, AcUnits.acDecimal, iGDimDec)
                    End If
                    If DimPtr3 = 1 Then
                        TextStr2 = TotalMeas1
                    Else
                        TextStr2 = TextStr2 & "+" & TotalMeas1
                    End If
                End If
                If editEnt.ObjectName = "AcDbText" Or editEnt.ObjectName = "AcDbMText" Then
                    DimPtr3 = DimPtr3 + 1
                    Dim s1 As Double
                    s1 = Val(editEnt.TextString)
                    TotalMeas1 = s1.ToString
                    If DimPtr3 = 1 Then
                        TextStr2 = TotalMeas1
                    Else
                        TextStr2 = TextStr2 & "+" & TotalMeas1
                    End If
                End If
            Next
            If DimPtr3 > 0 Then
                DimPtr2 = DimPtr3
                If TotalMeas2 <> "" And TextStr2 <> "" Then
                    If DimPtr1 = 1 Then
                        StrV1 = TotalMeas2
                    Else
                        StrV1 = "(" & TotalMeas2 & ")"
                    End If
                    ' A multi-term height gets parentheses so the whole sum is multiplied before
                    ' the division by 2.
                    If DimPtr2 = 1 Then
                        StrV1 = StrV1 & "*" & TextStr2 & "/2"
                    Else
                        StrV1 = StrV1 & "*(" & TextStr2 & ")/2"
                    End If
                Else
                    StrV1 = ""
                End If
            End If
        End If
        Return StrV1
    End Function
    'EzCal_SelRegDim============================================================
    Private Function EzCal_SelRegDim() As String
        ' Builds a rectangle area expression base*height from two picks, with no division by 2.
        ' For example, bases 2 and 3 with height 5 give "(2+3)*5". Otherwise it follows
        ' EzCal_SelTriangleDim step for step.
        Dim AcadEd As Autodesk.AutoCAD.EditorInput.Editor
        AcadEd = Autodesk.AutoCAD.ApplicationServices. _
            Application.DocumentManager.MdiActiveDocument.Editor
        Dim D_Units As Single
        Select Case Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("useri2")
            Case 1
                D_Units = 0.01
            Case 2
                D_Units = 0.001
            Case 3
                D_Units = 1
            Case Else
                D_Units = 0.01
        End Select
        ' Clean up selection entities
        On Error Resume Next
        ' Create a new selection set, cleaning up any
        ' which may currently exist with the same name.
        For I As Integer = 0 To ThisDrawing.SelectionSets.Count - 1
            If ThisDrawing.SelectionSets.Item(I).Name = "ss1" Then
                sSLast = ThisDrawing.SelectionSets.Item(I)
                sSLast.Delete()
                I = ThisDrawing.SelectionSets.Count
            End If
        Next
        sSLast = ThisDrawing.SelectionSets.Add("ss1")
        sSLast.Clear()
        Dim TotalMeas1, TotalMeas2 As String
        Dim editEnt As AcadEntity
        Dim TextStr2 As String = ""
        Dim StrV1 As String = ""
        Dim DimPtr1, DimPtr2, DimPtr3 As Integer
        DimPtr1 = 0
        DimPtr2 = 0
        DimPtr3 = 0
        AcadEd.WriteMessage(vbLf & "矩形底邊尺寸線(可複選)")
        sSLast.SelectOnScreen()
        TotalMeas1 = ""
        TotalMeas2 = ""
        For Each editEnt In sSLast
            If editEnt.ObjectName = "AcDbRotatedDimension" Or editEnt.ObjectName = "AcDbAlignedDimension" Then
                DimPtr3 = DimPtr3 + 1
                If editEnt.TextOverride <> "" And Val(editEnt.TextOverride) <> 0 Then
                    TotalMeas1 = ThisDrawing.Utility.RealToString(Val(editEnt.TextOverride) * D_Units, AcUnits.acDecimal, iGDimDec)
                Else
                    TotalMeas1 = ThisDrawing.Utility.RealToString(editEnt.Measurement * D_Units, AcUnits.acDecimal, iGDimDec)
                End If
                If DimPtr3 = 1 Then
                    TotalMeas2 = TotalMeas1
                Else
                    TotalMeas2 = TotalMeas2 & "+" & TotalMeas1
                End If
            End If
            If editEnt.ObjectName = "AcDbText" Or editEnt.ObjectName = "AcDbMText" Then
                DimPtr3 = DimPtr3 + 1
                Dim s1 As Double
                s1 = Val(editEnt.textstring)
                TotalMeas1 = s1.ToString
                If DimPtr3 = 1 Then
                    TotalMeas2 = TotalMeas1
                Else
                    TotalMeas2 = TotalMeas2 & "+" & TotalMeas1
                End If
            End If
        Next
        ' The height pick only follows a base pick that found at least one usable entity.
        If DimPtr3 > 0 Then
            DimPtr1 = DimPtr3
            sSLast.Clear()
            AcadEd.WriteMessage(vbLf & "矩形高度尺寸線(可複選) ")
            sSLast.SelectOnScreen()
            DimPtr3 = 0
            For Each editEnt In sSLast
                If editEnt.ObjectName = "AcDbRotatedDimension" Or editEnt.ObjectName = "AcDbAlignedDimension" Then
                    DimPtr3 = DimPtr3 + 1
                    If editEnt.TextOverride <> "" And Val(editEnt.TextOverride) <> 0 Then
                        TotalMeas1 = ThisDrawing.Utility.RealToString(Val(editEnt.TextOverride) * D_Units, AcUnits.acDecimal, iGDimDec)
                    Else
                        TotalMeas1 = ThisDrawing.Utility.RealToString(editEnt.Measurement * D_Units, AcUnits.acDecimal, iGDimDec)
                    End If
                    If DimPtr3 = 1 Then
                        TextStr2 = TotalMeas1
                    Else
                        TextStr2 = TextStr2 & "+" & TotalMeas1
                    End If
                End If
                If editEnt.ObjectName = "AcDbText" Or editEnt.ObjectName = "AcDbMText" Then
                    DimPtr3 = DimPtr3 + 1
                    Dim s1 As Double
                    s1 = Val(editEnt.textstring)
                    TotalMeas1 = s1.ToString
                    If DimPtr3 = 1 Then
                        TextStr2 = TotalMeas1
                    Else
                        TextStr2 = TextStr2 & "+" & TotalMeas1
                    End If
                End If
            Next
            If DimPtr3 > 0 Then
                DimPtr2 = DimPtr3
                If TotalMeas2 <> "" And TextStr2 <> "" Then
                    If DimPtr1 = 1 Then
                        StrV1 = TotalMeas2
                    Else
                        StrV1 = "(" & TotalMeas2 & ")"
                    End If
                    If DimPtr2 = 1 Then
                        StrV1 = StrV1 & "*" & TextStr2
                    Else
                        StrV1 = StrV1 & "*(" & TextStr2 & ")"
                    End If
                Else
                    StrV1 = ""
                End If
            End If
        End If
        Return StrV1
    End Function
    'EzCal_UpDateText===========================================================
    Private Sub EzCal_UpDateText()
        ' Writes the lines of sEzCal_TextCont back into the entities of sSLast by position: the
        ' n-th entity receives the n-th line. Lines end at CR, and LF characters are dropped. For
        ' example, with "+3" CR LF "+5" and two picked texts, the first becomes "+3" and the
        ' second "+5".
        Dim editEnt As AcadEntity
        Dim I As Integer
        ' Runs only after a selection has set sSLast and when there is text to write.
        If Not TypeName(sSLast) = "Nothing" And sEzCal_TextCont <> "" Then
            Dim TextP As Integer = 0
            For Each editEnt In sSLast
                ' TextP counts every entity in the set, whatever its type.
                TextP = TextP + 1
                Dim Str1 As String = ""
                Dim EntP As Integer = 0
                Dim Flag1 As Boolean = False
                ' Scans up to the TextP-th CR. Str1 then holds that line, and it is reset at each
                ' earlier CR.
                For I = 1 To Len(sEzCal_TextCont)
                    If Mid(sEzCal_TextCont, I, 1) = vbCr Then
                        EntP = EntP + 1
                        If EntP = TextP Then
                            I = Len(sEzCal_TextCont)
                            Flag1 = True
                        Else
                            Str1 = ""
                        End If
                    Else
                        If Mid(sEzCal_TextCont, I, 1) <> vbLf Then
                            Str1 = Str1 & Mid(sEzCal_TextCont, I, 1)
                        End If
                    End If
                Next
                ' The last line may have no closing CR. It still counts as a line when it is not
                ' empty.
                If Not Flag1 And Str1 <> "" Then
                    EntP = EntP + 1
                    If TextP = EntP Then Flag1 = True
                End If
                ' An empty line leaves its entity unchanged.
                If Flag1 And Str1 <> "" Then
                    ' Text and MText get the new string. A dimension gets it as its override,
                    ' because its measurement is read-only.
                    If editEnt.ObjectName = "AcDbText" Or editEnt.ObjectName = "AcDbMText" Then
                        editEnt.TextString = Str1
                    Else
                        editEnt.TextOverride = Str1
                    End If
                End If
            Next
        End If
    End Sub
    'EzCal_WriteText============================================================
    Private Sub EzCal_WriteText()
        ' Asks for an insertion point and, if one is picked, passes the expression to the drawing,
        ' with "=" and the result appended when a result exists.
        Dim Flag1 As Boolean
        Dim I As Integer
        Dim Len1 As Integer
        Dim Point2(2) As Double
        Flag1 = False
        ' On Error Resume Next makes a cancelled or failed pick fall through to the type test
        ' below instead of raising.
        On Error Resume Next
        Dim Point1 = ThisDrawing.Utility.GetPoint(, "\n字串位置 ??")
        ' Only a picked point comes back as a Double array. Otherwise Flag1 stays False and
        ' nothing is written.
        If TypeName(Point1) = "Double()" Then
            Flag1 = True
            Point2 = Point1
        Else
            Flag1 = False
        End If
        If Flag1 Then
            Dim TextV1 As String
            Dim TextV2 As String = ""
            ' For example, "3*4" with result "12" gives "3*4=12".
            If sEzCal_CalText <> "" Then
                TextV1 = sEzCal_TextCont & "=" & sEzCal_CalText
            Else
                TextV1 = sEzCal_TextCont
            End If

            Len1 = Len(TextV1)
            For I = 1 To Len1
                Select Case Asc(Mid(TextV1, I, 1))
                    Case Asc(vbCr)
                        If TextV2 <> "" Then
                            If Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("tilemode") = 0 And _
                                Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("cvport") = 1 Then
                            End If
                            TextV2 = ""
                        End If
                    Case Asc(vbLf), Asc(" ")
                    Case Else
                        TextV2 = TextV2 & Mid(TextV1, I, 1)
                End Select
            Next
            If TextV2 <> "" Then
                If Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("tilemode") = 0 And _
                    Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("cvport") = 1 Then
                End If
                TextV2 = ""
            End If

            ' LASTPOINT and USERS5 carry the point and the text. Both are set before the
            ' (ezcal_dllnewtext) expression is sent, so they already hold these values when it
            ' reaches the command line.
            ThisDrawing.SetVariable("lastpoint", Point2)
            ThisDrawing.SetVariable("users5", TextV1)
            ThisDrawing.SendCommand("(ezcal_dllnewtext) ")
        End If
        Exit Sub
    End Sub
    'EzCal_SelText==============================================================
    Private Sub EzCal_SelText()
        ' Reads values from a new on-screen pick into sEzCal_SelectTextCont. Each Text, MText or
        ' rotated dimension gives one term, shaped by the GetRight, GetLeft, CalNumOnly and
        ' PreWithAdd options in that order. Terms are appended in set order. Unlike the area
        ' routines, dimension values here are not scaled by USERI2.
        Dim editEnt As AcadEntity
        Dim I As Integer
        Dim entP As Integer
        Dim tmpStr, tmpStr2 As String
        ' Any earlier "ss1" is deleted before Add. This routine has no error handler, so Add must
        ' not meet an existing name.
        For I = 0 To ThisDrawing.SelectionSets.Count - 1
            If ThisDrawing.SelectionSets.Item(I).Name = "ss1" Then
                sSLast = ThisDrawing.SelectionSets.Item(I)
                sSLast.Delete()
                I = ThisDrawing.SelectionSets.Count
            End If
        Next

        sSLast = ThisDrawing.SelectionSets.Add("ss1")

        sSLast.Clear()
        sSLast.SelectOnScreen()
        ' The pick replaces any earlier selection text instead of adding to it.
        sEzCal_SelectTextCont = ""
        For Each editEnt In sSLast
            If editEnt.ObjectName = "AcDbText" Or editEnt.ObjectName = "AcDbMText" Or editEnt.ObjectName = "AcDbRotatedDimension" Then
                If editEnt.ObjectName = "AcDbText" Or editEnt.ObjectName = "AcDbMText" Then
                    tmpStr = editEnt.TextString
                Else
                    ' A dimension override is reformatted to iGDimDec places, while a plain
                    ' measurement is converted to text as it is.
                    If editEnt.TextOverride <> "" Then
                        tmpStr = ThisDrawing.Utility.RealToString(Val(editEnt.TextOverride), AcUnits.acDecimal, iGDimDec)
                    Else
                        tmpStr = editEnt.Measurement
                    End If
                End If
                ' Keeps the text after the last "=", then only digits, "+", "-" and ".", stopping
                ' at the first "%". For example, "L=12.5m" gives "12.5". A result that Val reads
                ' as 0, including an empty one, becomes "0".
                If bEzCal_GetRight Then
                    tmpStr2 = tmpStr
                    tmpStr = ""
                    entP = Len(tmpStr2)
                    ' Walking back from the end, reaching "=" sets entP to 1, so the decrement
                    ' ends the loop. With no "=" the whole text is kept.
                    Do Until entP < 1
                        If Mid(tmpStr2, entP, 1) <> "=" Then
                            tmpStr = Mid(tmpStr2, entP, 1) & tmpStr
                        Else
                            entP = 1
                        End If
                        entP = entP - 1
                    Loop
                    tmpStr2 = tmpStr
                    tmpStr = ""
                    For entP = 1 To Len(tmpStr2)
                        Select Case Asc(Mid(tmpStr2, entP, 1))
                            Case Asc("%")
                                entP = Len(tmpStr2)
                            Case Asc("+")
                                tmpStr = tmpStr & Mid(tmpStr2, entP, 1)
                            Case Asc("-")
                                tmpStr = tmpStr & Mid(tmpStr2, entP, 1)
                            Case Asc(".")
                                tmpStr = tmpStr & Mid(tmpStr2, entP, 1)
                            Case Else
                                If Asc(Mid(tmpStr2, entP, 1)) > 47 And Asc(Mid(tmpStr2, entP, 1)) < 58 Then
                                    tmpStr = tmpStr & Mid(tmpStr2, entP, 1)
                                End If
                        End Select
                    Next
                    If Val(tmpStr) = 0 Then tmpStr = "0"
                End If

                ' Keeps everything before the first "=". If GetRight already ran, no "=" is left
                ' and the text stays whole.
                If bEzCal_GetLeft Then
                    tmpStr2 = tmpStr
                    tmpStr = ""
                    For entP = 1 To Len(tmpStr2)
                        If Mid(tmpStr2, entP, 1) <> "=" Then
                            tmpStr = tmpStr & Mid(tmpStr2, entP, 1)
                        Else
                            entP = Len(tmpStr2)
                        End If
                    Next
                End If

                If bEzCal_CalNumOnly Then

                    tmpStr2 = tmpStr
                    tmpStr = ""
                    For I = 1 To Len(tmpStr2)
                        entP = Asc(Mid(tmpStr2, I, 1))
                        If entP > 47 And entP < 58 Then
                            tmpStr = tmpStr & Mid(tmpStr2, I, 1)
                        Else
                            If entP = 43 Then tmpStr = tmpStr & Mid(tmpStr2, I, 1)
                            If entP = 45 Then tmpStr = tmpStr & Mid(tmpStr2, I, 1)
                            If entP = 46 Then tmpStr = tmpStr & Mid(tmpStr2, I, 1)
                        End If

                    Next
                End If

                ' Gives every term a leading sign so that terms can be concatenated. A lone sign
                ' is dropped, a term starting with "*" or "/" is dropped, an empty term stays
                ' empty, and an unsigned term gets "+", e.g. "5" becomes "+5".
                If bEzCal_PreWithAdd Then
                    Select Case Mid(tmpStr, 1, 1)
                        Case "-"
                            If Len(tmpStr) = 1 Then
                                tmpStr = ""
                            Else
                                tmpStr = "-" & Mid(tmpStr, 2, Len(tmpStr) - 1)
                            End If
                        Case "+"
                            If Len(tmpStr) = 1 Then tmpStr = ""
                        Case "*"
                            tmpStr = ""
                        Case "/"
                            tmpStr = ""
                        Case ""
                        Case Else
                            tmpStr = "+" & tmpStr
                    End Select
                End If

                ' An empty term, such as a lone sign removed above, adds nothing, not even a line
                ' break.
                entP = Len(tmpStr)
                If entP > 0 Then
                    sEzCal_SelectTextCont = sEzCal_SelectTextCont & tmpStr
                    If bEzCal_FoLWithLF Then
                        ' For example, texts "3" and "-2" with PreWithAdd and FoLWithLF give "+3"
                        ' CR LF "-2" CR LF.
                        sEzCal_SelectTextCont = sEzCal_SelectTextCont & vbCrLf
                    End If
                End If

            End If
        Next
    End Sub
    'EzCal_StrVal===============================================================
    Public Function EzCal_StrVal(ByVal S1 As String) As String
        ' Turns an expression typed over several lines into its formatted value. Line breaks are
        ' removed, only arithmetic characters are kept, EzCal_StrToVal evaluates the rest, and the
        ' failure value becomes "ERROR". For example, "+3" CR LF "+5" CR LF becomes "+3+5" and
        ' gives 8.
        Dim Value As Double
        Dim I As Integer
        Dim L1 As Integer
        Dim str1 As String
        str1 = ""
        L1 = Len(S1)
        For I = 1 To L1
            ' At each CR or LF, the text gathered so far is trimmed at both ends, which drops
            ' spaces next to line breaks.
            If Asc(Mid(S1, I, 1)) = 13 Or Asc(Mid(S1, I, 1)) = 10 Then
                str1 = Trim(str1)
            Else
                str1 = str1 & Mid(S1, I, 1)
            End If
        Next
        S1 = str1
        str1 = ""
        Dim asctmp As Integer
        For I = 1 To Len(S1)
            asctmp = Asc(Mid(S1, I, 1))
            ' Codes 40 to 57, without 44, keep "(", ")", "*", "+", "-", ".", "/" and the digits,
            ' and 120 and 88 keep "x" and "X". Everything else, such as "=", spaces and unit
            ' letters, is dropped, so "A = 3 x 4 m" becomes "3x4" and evaluates to 12.
            If asctmp > 39 And asctmp < 58 Then
                If Not asctmp = 44 Then
                    str1 = str1 & Mid(S1, I, 1)
                End If
            Else
                If asctmp = 120 Then str1 = str1 & Mid(S1, I, 1)
                If asctmp = 88 Then str1 = str1 & Mid(S1, I, 1)
            End If
        Next
        Value = EzCal_StrToVal(str1)
        If Value = -987654321.123457# Then
            EzCal_StrVal = "ERROR"
            Exit Function
        End If
        ' The value is printed in decimal units to iGSumDec places.
        EzCal_StrVal = ThisDrawing.Utility.RealToString(Value, AcUnits.acDecimal, iGSumDec)
    End Function
End Module
