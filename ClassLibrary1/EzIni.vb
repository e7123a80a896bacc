''' <summary>
''' Reads plug-in settings from the first ez.ini found on AutoCAD's support search path and stores
''' them in fields of other modules. EzIni_Start splits the semicolon-separated SupportPath into
''' folders and hands each one, in order, to EzIni_Start_FindIniFile until one of them holds the
''' file. That function splits each line into a key and a value and passes them to
''' EzIni_Start_FindIniFile_ChkVal, which sets the matching field. The private flag bNetwork carries
''' state from one line to the next, so the order of keys in the file matters.
''' </summary>
Module EzIni

    ''' <summary>
    ''' Set by the network key and read by the networkpath and localpath keys. EzIni_Start never
    ''' resets it, so it starts False and keeps its value across calls.
    ''' </summary>
    Private bNetwork As Boolean

    Public Sub EzIni_Start()
        Dim bFound As Boolean
        Dim sPaths As String
        Dim iL, iLen As Integer
        Dim oPref As Autodesk.AutoCAD.Interop.AcadPreferences = Autodesk.AutoCAD.ApplicationServices.Application.Preferences

        ' Folders are tried from left to right, and the first one that contains ez.ini wins.
        sPaths = oPref.Files.SupportPath
        iLen = Len(sPaths)
        bFound = False
        Dim sPath As String = ""
        ' Cleared first so that it stays empty when no file is found or when no path key in the
        ' file applies.
        Module1.sEzApr = ""
        For iL = 1 To iLen
            If bFound = False Then
                If Mid(sPaths, iL, 1) = ";" Then
                    If sPath <> "" Then
                        bFound = EzIni_Start_FindIniFile(sPath)
                        If bFound = True Then
                            ' Moving the counter to its end makes Next step past iLen, so no
                            ' further folders are searched.
                            iL = iLen
                        End If
                    End If
                    ' The segment is cleared at every separator, so the empty segment from ";;" is
                    ' skipped by the check above.
                    sPath = ""
                Else
                    sPath = sPath & Mid(sPaths, iL, 1)
                End If
            End If
        Next
        ' The last folder has no trailing semicolon, so it is tried here. For "A;B", A is tried in
        ' the loop and B here.
        If Not (sPath = "") And Not bFound Then
            bFound = EzIni_Start_FindIniFile(sPath)
        End If

    End Sub

    ''' <summary>
    ''' Returns True whenever the file exists in sPath, even if reading it gave Nothing. The caller
    ''' therefore stops at the first folder that holds ez.ini, whether or not anything was parsed.
    ''' </summary>
    Private Function EzIni_Start_FindIniFile(ByVal sPath As String) As Boolean
        Dim bEqual As Boolean
        Dim iL, iLen, iC As Integer
        Dim sLines() As String
        Dim sLine, sKey, sVal As String

        Dim sFile As String = sPath & "\ez.ini"
        If EzFileDir.bgEzFile_FileExist(sFile) Then
            Dim oRead As Object = EzFileDir.bgEzFile_ReadFile(sFile)
            If TypeName(oRead) = "Nothing" Then
            Else
                sLines = oRead
                For iL = 0 To sLines.Length - 1
                    sLine = Trim(sLines(iL))
                    ' Lines are trimmed first, so blank lines and lines whose first non-space
                    ' character is # are skipped as comments.
                    If Len(sLine) = 0 Or Mid(sLine, 1, 1) = "#" Then
                        Continue For
                    End If
                    iLen = Len(sLine)
                    sKey = ""
                    sVal = ""
                    bEqual = False
                    ' Characters before the first = form the key and those after it form the
                    ' value. Every = is dropped, so "a=b=c" gives key a and value bc, and a line
                    ' without = becomes a key with an empty value. Spaces next to = stay in place,
                    ' so "network = 1" gives the key "network " and matches no case.
                    For iC = 1 To iLen
                        If Mid(sLine, iC, 1) = "=" Then
                            bEqual = True
                        ElseIf bEqual Then
                            sVal = sVal & Mid(sLine, iC, 1)
                        Else
                            sKey = sKey & Mid(sLine, iC, 1)
                        End If
                    Next
                    ' Each line is applied as soon as it is read, so a repeated key ends up with
                    ' the value from its last line.
                    EzIni_Start_FindIniFile_ChkVal(sKey, sVal)
                Next
            End If
            EzIni_Start_FindIniFile = True
        Else
            EzIni_Start_FindIniFile = False
        End If

    End Function

    Private Sub EzIni_Start_FindIniFile_ChkVal(ByVal S1 As String, ByVal S2 As String)
        ' Keys are compared in lower case and values are used as written; a key that matches no
        ' case is ignored.
        Select Case LCase(S1)
            Case "network"
                ' Val reads only a leading number, so any non-numeric value counts as 0 and turns
                ' network mode off.
                If Val(S2) = 0 Then
                    bNetwork = False
                Else
                    bNetwork = True
                End If
            Case "networkpath"
                ' Applies only if a network line with a non-zero value came earlier in the file;
                ' localpath works the other way round.
                If bNetwork Then
                    Module1.sEzApr = S2
                    EzAuth.sgEzCadAuth_AppPath = S2
                End If
            Case "localpath"
                If Not bNetwork Then
                    Module1.sEzApr = S2
                    EzAuth.sgEzCadAuth_AppPath = S2
                End If
                Module1.sEzAprU = S2
            Case "userlibpath"
                EzUserLib_Sub.sgEzUserLibPath = S2
            Case "userlibtotcatnum"
                ' The count is clamped to 0..igEzUserLibMaxCatNum. CInt rounds fractions, so 7.6
                ' gives 8, and a negative or non-numeric value gives 0.
                If Val(S2) > 0 Then
                    If Val(S2) > EzUserLib_Sub.igEzUserLibMaxCatNum Then
                        EzUserLib_Sub.igEzUserLibTotCatNum = EzUserLib_Sub.igEzUserLibMaxCatNum
                    Else
                        EzUserLib_Sub.igEzUserLibTotCatNum = CInt(Val(S2))
                    End If
                Else
                    EzUserLib_Sub.igEzUserLibTotCatNum = 0
                End If
            Case "ezdatabase_path"
                Module1.sgEzDataBasePath = S2
            Case "ezuserlib_layctr"
                ' Only a value of exactly 1 turns the option on; 2 or "yes" leaves it off.
                If Val(S2) = 1 Then
                    EzUserLib_Sub.bgEzUserLibInsLayCtr = True
                Else
                    EzUserLib_Sub.bgEzUserLibInsLayCtr = False
                End If
            Case "ezuserlib_laymod"
                If Val(S2) = 1 Then
                    EzUserLib_Sub.bgEzUserLibInsLayMod = True
                Else
                    EzUserLib_Sub.bgEzUserLibInsLayMod = False
                End If
            Case "ezuserlib_inssca"
                EzUserLib_Sub.igEzUserLibInsSca = CInt(Val(S2))
            Case "ezuserlib_01lay"
                ' Keys ezuserlib_01lay to ezuserlib_40lay set the default layers at indexes 1 to
                ' 40. The number must have two digits, so ezuserlib_1lay is ignored.
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(1) = S2
            Case "ezuserlib_02lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(2) = S2
            Case "ezuserlib_03lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(3) = S2
            Case "ezuserlib_04lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(4) = S2
            Case "ezuserlib_05lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(5) = S2
            Case "ezuserlib_06lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(6) = S2
            Case "ezuserlib_07lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(7) = S2
            Case "ezuserlib_08lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(8) = S2
            Case "ezuserlib_09lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(9) = S2
            Case "ezuserlib_10lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(10) = S2
            Case "ezuserlib_11lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(11) = S2
            Case "ezuserlib_12lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(12) = S2
            Case "ezuserlib_13lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(13) = S2
            Case "ezuserlib_14lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(14) = S2
            Case "ezuserlib_15lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(15) = S2
            Case "ezuserlib_16lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(16) = S2
            Case "ezuserlib_17lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(17) = S2
            Case "ezuserlib_18lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(18) = S2
            Case "ezuserlib_19lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(19) = S2
            Case "ezuserlib_20lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(20) = S2
            Case "ezuserlib_21lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(21) = S2
            Case "ezuserlib_22lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(22) = S2
            Case "ezuserlib_23lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(23) = S2
            Case "ezuserlib_24lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(24) = S2
            Case "ezuserlib_25lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(25) = S2
            Case "ezuserlib_26lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(26) = S2
            Case "ezuserlib_27lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(27) = S2
            Case "ezuserlib_28lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(28) = S2
            Case "ezuserlib_29lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(29) = S2
            Case "ezuserlib_30lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(30) = S2
            Case "ezuserlib_31lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(31) = S2
            Case "ezuserlib_32lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(32) = S2
            Case "ezuserlib_33lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(33) = S2
            Case "ezuserlib_34lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(34) = S2
            Case "ezuserlib_35lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(35) = S2
            Case "ezuserlib_36lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(36) = S2
            Case "ezuserlib_37lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(37) = S2
            Case "ezuserlib_38lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(38) = S2
            Case "ezuserlib_39lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(39) = S2
            Case "ezuserlib_40lay"
                EzUserLib_Sub.sgEzUserLibInsLayer_Default(40) = S2
        End Select

    End Sub

End Module
