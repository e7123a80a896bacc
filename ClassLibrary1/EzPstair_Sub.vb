' Keeps a set of numeric parameters and on/off flags between runs by storing them as
' comma-separated text in the AutoCAD system variable USERS5. On each call the values are reset to
' defaults, then overwritten from USERS5, and placed in public module fields that the dialog forms
' share. One modal dialog is then opened, chosen by the type, 3P and SFT fields, and the loop
' reopens a dialog for as long as one sets the switch flag. Afterwards every field is written back
' to USERS5. The type is kept only if bEzPstair_OK was set; otherwise it is stored as 0.
Imports Autodesk.AutoCAD.ApplicationServices.Application

Module EzPstair_Sub
    ''' <summary>
    ''' Fields 1 to 9 of USERS5, in the order parsed below; gEzPstair_StepDep2 is never read from or
    ''' written to USERS5 and is recomputed before each dialog.
    ''' </summary>
    Public gEzPstair_Strwid, gEzPstair_Strwid2, gEzPstair_StrDep, gEzPstair_StrDep2, gEzPstair_StepDep, gEzPstair_StepDep2, gEzPstair_HrShift, gEzPstair_HrTh, gEzPstair_HrOver, gEzPstair_HrHole As Single
    ''' <summary>
    ''' Fields 10 to 12; iEzPstair_Ptype picks one of five dialog pairs, numbered 1 to 5.
    ''' </summary>
    Public iEzPstair_StepNo, iEzPstair_StepNo2, iEzPstair_Ptype As Integer
    ''' <summary>
    ''' Fields 14 to 16, stored as the bare text 1 or 0; bEzPstair_IsSFT picks the _SFT form of each
    ''' dialog pair.
    ''' </summary>
    Public bEzPstair_HrOnOff, bEzPstair_SlideOnOff, bEzPstair_IsSFT As Boolean
    ''' <summary>
    ''' Field 13; the value 1 selects the _3P forms, and any other value selects the plain ones.
    ''' </summary>
    Public iEzPstair_3P As Integer
    ''' <summary>
    ''' Read after the dialog loop to decide whether field 12 keeps the chosen type or is saved as
    ''' 0.
    ''' </summary>
    Public bEzPstair_OK As Boolean
    ''' <summary>
    ''' Checked after each dialog closes; True makes the loop open a dialog again with the current
    ''' field values.
    ''' </summary>
    Public bEzPstair_SwitchMode As Boolean
    ''' <summary>
    ''' Because the fields are module-level, a field missing from USERS5 keeps its default here.
    ''' iEzPstair_3P and the three flags get no default, so they keep whatever they held from an
    ''' earlier call.
    ''' </summary>
    Public Sub EzPstair_Main()
        ' Attaches to the AutoCAD instance that runs this plug-in.
        AcadApp = Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication
        Thisdrawing = AcadApp.ActiveDocument

        ' Defaults for fields 1 to 12, used when USERS5 is empty or has fewer fields.
        gEzPstair_Strwid = 210
        gEzPstair_StrDep = 210
        gEzPstair_Strwid2 = 60
        gEzPstair_StrDep2 = 60
        gEzPstair_StepDep = 30
        gEzPstair_HrShift = 5
        gEzPstair_HrTh = 5
        gEzPstair_HrOver = 8
        gEzPstair_HrHole = 10
        iEzPstair_StepNo = 8
        iEzPstair_StepNo2 = 8
        iEzPstair_Ptype = 1

        Dim sPars As String
        Dim i, j, l As Integer
        Dim sTmp As String
        sPars = GetSystemVariable("users5")
        l = Len(sPars)
        j = 0
        sTmp = ""

        ' Characters collect in sTmp until a comma, which closes field number j. An empty field
        ' between two commas still advances j and assigns Val(""), which is 0, and fields after
        ' the sixteenth are ignored.
        For i = 1 To l
            If Mid(sPars, i, 1) = "," Then
                j += 1
                Select Case j
                    ' Val skips the leading space that Str puts before non-negative numbers when
                    ' saving, so " 210" reads back as 210.
                    Case 1 : gEzPstair_Strwid = Val(sTmp)
                    Case 2 : gEzPstair_StrDep = Val(sTmp)
                    Case 3 : gEzPstair_Strwid2 = Val(sTmp)
                    Case 4 : gEzPstair_StrDep2 = Val(sTmp)
                    Case 5 : gEzPstair_StepDep = Val(sTmp)
                    Case 6 : gEzPstair_HrShift = Val(sTmp)
                    Case 7 : gEzPstair_HrTh = Val(sTmp)
                    Case 8 : gEzPstair_HrOver = Val(sTmp)
                    Case 9 : gEzPstair_HrHole = Val(sTmp)
                    Case 10 : iEzPstair_StepNo = Val(sTmp)
                    Case 11 : iEzPstair_StepNo2 = Val(sTmp)
                    ' A type of 0, which a cancelled dialog writes, keeps the default type 1.
                    Case 12 : If Val(sTmp) <> 0 Then iEzPstair_Ptype = Val(sTmp)
                    Case 13 : iEzPstair_3P = Val(sTmp)
                    Case 14
                        ' Flags compare exact text, so only "1" gives True; " 1" or "true" gives
                        ' False.
                        If sTmp = "1" Then
                            bEzPstair_HrOnOff = True
                        Else
                            bEzPstair_HrOnOff = False
                        End If
                    Case 15
                        If sTmp = "1" Then
                            bEzPstair_SlideOnOff = True
                        Else
                            bEzPstair_SlideOnOff = False
                        End If
                    Case 16
                        If sTmp = "1" Then
                            bEzPstair_IsSFT = True
                        Else
                            bEzPstair_IsSFT = False
                        End If
                End Select
                sTmp = ""
            Else
                sTmp = sTmp & Mid(sPars, i, 1)
            End If
        Next i
        ' The last field has no trailing comma, so it is applied here with the same mapping. For
        ' example, "200,180" sets field 1 to 200 inside the loop and field 2 to 180 here, and
        ' later fields keep their defaults.
        If sTmp <> "" Then
            j += 1
            Select Case j
                Case 1 : gEzPstair_Strwid = Val(sTmp)
                Case 2 : gEzPstair_StrDep = Val(sTmp)
                Case 3 : gEzPstair_Strwid2 = Val(sTmp)
                Case 4 : gEzPstair_StrDep2 = Val(sTmp)
                Case 5 : gEzPstair_StepDep = Val(sTmp)
                Case 6 : gEzPstair_HrShift = Val(sTmp)
                Case 7 : gEzPstair_HrTh = Val(sTmp)
                Case 8 : gEzPstair_HrOver = Val(sTmp)
                Case 9 : gEzPstair_HrHole = Val(sTmp)
                Case 10 : iEzPstair_StepNo = Val(sTmp)
                Case 11 : iEzPstair_StepNo2 = Val(sTmp)
                Case 12 : If Val(sTmp) <> 0 Then iEzPstair_Ptype = Val(sTmp)
                Case 13 : iEzPstair_3P = Val(sTmp)
                Case 14
                    If sTmp = "1" Then
                        bEzPstair_HrOnOff = True
                    Else
                        bEzPstair_HrOnOff = False
                    End If
                Case 15
                    If sTmp = "1" Then
                        bEzPstair_SlideOnOff = True
                    Else
                        bEzPstair_SlideOnOff = False
                    End If
                Case 16
                    If sTmp = "1" Then
                        bEzPstair_IsSFT = True
                    Else
                        bEzPstair_IsSFT = False
                    End If
            End Select
        End If

        Dim Flg As Boolean
        Dim Resp As System.Windows.Forms.DialogResult
        Flg = True
        ' Each pass opens one modal dialog and repeats only if bEzPstair_SwitchMode was set while
        ' it was open. A dialog can therefore change the type, 3P or SFT fields and have the
        ' matching form opened next.
        Do While Flg
            ' Cleared first so both flags reflect only the dialog about to be shown, not an
            ' earlier pass.
            bEzPstair_SwitchMode = False
            bEzPstair_OK = False
            ' Divides gEzPstair_Strwid2 by iEzPstair_StepNo2 - 1; with the defaults, 60 / (8 - 1)
            ' is about 8.571. It is recomputed on every pass because a dialog may change either
            ' input.
            gEzPstair_StepDep2 = gEzPstair_Strwid2 / (1 * (iEzPstair_StepNo2 - 1))
            If iEzPstair_3P = 1 Then
                ' A type outside 1 to 5 opens no dialog, so both flags stay False, the loop ends,
                ' and type 0 is saved.
                Select Case iEzPstair_Ptype
                    Case 1
                        If bEzPstair_IsSFT Then
                            Dim fEzPstair_3P_SFT As New EzPstair_3P_SFT
                            Resp = fEzPstair_3P_SFT.ShowDialog
                            fEzPstair_3P_SFT = Nothing
                        Else
                            Dim fEzPstair_3P As New EzPstair_3P
                            Resp = fEzPstair_3P.ShowDialog
                            fEzPstair_3P = Nothing
                        End If

                    Case 2
                        If bEzPstair_IsSFT Then
                            Dim fEzPstair2_3P_SFT As New EzPstair2_3P_SFT
                            Resp = fEzPstair2_3P_SFT.ShowDialog
                            fEzPstair2_3P_SFT = Nothing
                        Else
                            Dim fEzPstair2_3P As New EzPstair2_3P
                            Resp = fEzPstair2_3P.ShowDialog
                            fEzPstair2_3P = Nothing
                        End If

                    Case 3
                        If bEzPstair_IsSFT Then
                            Dim fEzPstairT_3P_SFT As New EzPstairT_3P_SFT
                            Resp = fEzPstairT_3P_SFT.ShowDialog
                            fEzPstairT_3P_SFT = Nothing
                        Else
                            Dim fEzPstairT_3P As New EzPstairT_3P
                            Resp = fEzPstairT_3P.ShowDialog
                            fEzPstairT_3P = Nothing
                        End If
                    Case 4
                        If bEzPstair_IsSFT Then
                            Dim fEzPstairS_3P_SFT As New EzPstairS_3P_SFT
                            Resp = fEzPstairS_3P_SFT.ShowDialog
                            fEzPstairS_3P_SFT = Nothing
                        Else
                            Dim fEzPstairS_3P As New EzPstairS_3P
                            Resp = fEzPstairS_3P.ShowDialog
                            fEzPstairS_3P = Nothing
                        End If
                    Case 5
                        If bEzPstair_IsSFT Then
                            Dim fEzPstairL_3P_SFT As New EzPstairL_3P_SFT
                            Resp = fEzPstairL_3P_SFT.ShowDialog
                            fEzPstairL_3P_SFT = Nothing
                        Else
                            Dim fEzPstairL_3P As New EzPstairL_3P
                            Resp = fEzPstairL_3P.ShowDialog
                            fEzPstairL_3P = Nothing
                        End If

                End Select
            Else
                ' The same five types as above, using the forms without the _3P suffix.
                Select Case iEzPstair_Ptype
                    Case 1
                        If bEzPstair_IsSFT Then
                            Dim fEzPstair_SFT As New EzPstair_SFT
                            Resp = fEzPstair_SFT.ShowDialog
                            fEzPstair_SFT = Nothing
                        Else
                            Dim fEzPstair As New EzPstair
                            Resp = fEzPstair.ShowDialog
                            fEzPstair = Nothing

                        End If
                    Case 2
                        If bEzPstair_IsSFT Then
                            Dim fEzPstair2_SFT As New EzPstair2_SFT
                            Resp = fEzPstair2_SFT.ShowDialog
                            fEzPstair2_SFT = Nothing
                        Else
                            Dim fEzPstair2 As New EzPstair2
                            Resp = fEzPstair2.ShowDialog
                            fEzPstair2 = Nothing

                        End If
                    Case 3
                        If bEzPstair_IsSFT Then
                            Dim fEzPstairT_SFT As New EzPstairT_SFT
                            Resp = fEzPstairT_SFT.ShowDialog
                            fEzPstairT_SFT = Nothing
                        Else
                            Dim fEzPstairT As New EzPstairT
                            Resp = fEzPstairT.ShowDialog
                            fEzPstairT = Nothing
                        End If
                    Case 4
                        If bEzPstair_IsSFT Then
                            Dim fEzPstairS_SFT As New EzPstairS_SFT
                            Resp = fEzPstairS_SFT.ShowDialog
                            fEzPstairS_SFT = Nothing
                        Else
                            Dim fEzPstairS As New EzPstairS
                            Resp = fEzPstairS.ShowDialog
                            fEzPstairS = Nothing
                        End If
                    Case 5
                        If bEzPstair_IsSFT Then
                            Dim fEzPstairL_SFT As New EzPstairL_SFT
                            Resp = fEzPstairL_SFT.ShowDialog
                            fEzPstairL_SFT = Nothing
                        Else
                            Dim fEzPstairL As New EzPstairL
                            Resp = fEzPstairL.ShowDialog
                            fEzPstairL = Nothing
                        End If

                End Select

            End If

            ' Flg follows bEzPstair_SwitchMode as it stands when the dialog closes.
            If bEzPstair_SwitchMode = True Then
                Flg = True
            Else
                Flg = False
            End If
        Loop

        ' Both branches write all sixteen fields in the order the parser reads them and differ
        ' only in field 12.
        If bEzPstair_OK Then
            sPars = ""
            ' Str gives non-negative numbers a leading space, which Val ignores when the string is
            ' read back.
            sPars = sPars & Str(gEzPstair_Strwid) & "," & Str(gEzPstair_StrDep) & "," & Str(gEzPstair_Strwid2) & _
                "," & Str(gEzPstair_StrDep2) & "," & Str(gEzPstair_StepDep) & "," & Str(gEzPstair_HrShift) & _
                "," & Str(gEzPstair_HrTh) & "," & Str(gEzPstair_HrOver) & "," & Str(gEzPstair_HrHole) & _
                "," & Str(iEzPstair_StepNo) & _
                "," & Str(iEzPstair_StepNo2) & _
                 "," & Str(iEzPstair_Ptype) & "," & Str(iEzPstair_3P) & ","
            ' Flags are appended as bare "1" or "0" because the parser compares them as exact
            ' text. The last field gets no comma, and the parser's tail step picks it up.
            If bEzPstair_HrOnOff = True Then
                sPars = sPars + "1,"
            Else
                sPars = sPars + "0,"
            End If
            If bEzPstair_SlideOnOff = True Then
                sPars = sPars + "1,"
            Else
                sPars = sPars + "0,"
            End If
            If bEzPstair_IsSFT = True Then
                sPars = sPars + "1"
            Else
                sPars = sPars + "0"
            End If

            SetSystemVariable("users5", sPars)
        Else
            sPars = ""
            ' Field 12 is written as 0 so the next run falls back to type 1. Every other value is
            ' still saved, including any the dialog left changed in the fields.
            sPars = sPars & Str(gEzPstair_Strwid) & "," & Str(gEzPstair_StrDep) & "," & Str(gEzPstair_Strwid2) & _
                "," & Str(gEzPstair_StrDep2) & "," & Str(gEzPstair_StepDep) & "," & Str(gEzPstair_HrShift) & _
                "," & Str(gEzPstair_HrTh) & "," & Str(gEzPstair_HrOver) & "," & Str(gEzPstair_HrHole) & _
                "," & Str(iEzPstair_StepNo) & _
                "," & Str(iEzPstair_StepNo2) & _
                 ",0," & Str(iEzPstair_3P) & ","
            If bEzPstair_HrOnOff = True Then
                sPars = sPars + "1,"
            Else
                sPars = sPars + "0,"
            End If
            If bEzPstair_SlideOnOff = True Then
                sPars = sPars + "1,"
            Else
                sPars = sPars + "0,"
            End If
            If bEzPstair_IsSFT = True Then
                sPars = sPars + "1"
            Else
                sPars = sPars + "0"
            End If

            SetSystemVariable("users5", sPars)
        End If

        ' Clears the document reference taken at the start of the call.
        Thisdrawing = Nothing
    End Sub
End Module
