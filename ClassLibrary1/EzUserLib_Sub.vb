' Holds the shared state for a user block library and runs its menu loop. EzUserLib_Main shows the
' EzUserLib dialog over and over. The dialog leaves its choice in igFormSelNum, and its current
' category, page and clicked item in the globals below. Main then runs batch import, make item,
' save category names, or repeated insertion. Each item is a .dwg plus a .wmf preview with the
' same base name "ezuNN-K" in folder "usrlibNN", where K = (page-1)*50 + item. Category names are
' read from and written to ezuserlibcat.txt under sgEzDataBasePath.
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices

Imports System
Imports System.Windows.Forms

Module EzUserLib_Sub
    Public sgEzUserLibPath As String
    Public igEzUserLibTotCatNum As Integer
    Public igEzUserLibCurCatNum As Integer      '大目錄
    Public igEzUserLibCurCatSubNum As Integer
    ''' <summary>
    ''' Slots 1 to igEzUserLibMaxCatNum are used; index 0 is left unused by the read and write
    ''' routines.
    ''' </summary>
    Public sgEzUserLibCatName(40) As String
    Public Const igEzUserLibMaxCatNum As Integer = 40

    Public bgEzUserLibInsLayCtr As Boolean      '允許設定插入圖層
    Public bgEzUserLibInsLayMod As Boolean      '模擬或實際的寫入圖層
    Public sgEzUserLibInsLayer As String        '預設實際載入的圖層
    Public sgEzUserLibInsLayer_Default(40) As String    '各大目錄預設圖層名稱
    Public igEzUserLibImage_Click_Pre As Integer
    Public igEzUserLibImage_Click_Now As Integer '當前所按的單元
    Public igEzUserLibCurPage As Integer        '目前所在的頁數
    Public bgEzUserLibInsLayForce As Boolean    '強制插入圖層
    Public igEzUserLibInsSca As Integer         '插入之比例
    Public igFormSelNum As Integer

    ''' <summary>
    ''' Resets the selection to category 1, page 1, item 1 before the first dialog. A scale of zero
    ''' or less becomes 1, and any positive scale carries over from an earlier run.
    ''' </summary>
    Public Sub EzUserLib_Main()
        Dim myform As EzUserLib
        Dim myresult As DialogResult
        Dim bSignal As Boolean = True
        AcadApp = Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication
        ' 創建當前激活的AUTOCAD文檔接口的實例
        Thisdrawing = AcadApp.ActiveDocument

        If igEzUserLibInsSca <= 0 Then igEzUserLibInsSca = 1
        igEzUserLibImage_Click_Pre = 0
        igEzUserLibImage_Click_Now = 1
        bgEzUserLibInsLayForce = False
        igEzUserLibCurPage = 1
        igEzUserLibCurCatNum = 1
        igFormSelNum = 0

        ' A new dialog is created on each pass, so only the module globals carry the user's
        ' choices from one pass to the next. The loop ends only when the dialog returns Cancel.
        Do While bSignal = True
            myform = New EzUserLib()
            myresult = myform.ShowDialog()
            If myresult = DialogResult.Cancel Then
                bSignal = False
            Else
                ' Any other value of igFormSelNum runs nothing, and the dialog simply opens again.
                Select Case igFormSelNum
                    Case 1              '批次輸入
                        Call EzUserLib_Batch()
                    Case 2              '建立新圖元
                        Call EzUserLib_MkImage()
                    Case 3              '寫入目錄名稱
                        Call EzUserLib_WriteCatName()
                    Case 4              '插入樣式
                        Call EzUserLib_InsBlock()
                End Select
            End If
            myform.Dispose()
            myform = Nothing
        Loop
        Thisdrawing = Nothing
    End Sub

    ''' <summary>
    ''' Inserts the current item's .dwg at each point the user picks, at scale igEzUserLibInsSca,
    ''' rotation 0, on layer sgEzUserLibInsLayer. This repeats until GetPoint throws, for example
    ''' when the prompt is cancelled, which ends the loop.
    ''' </summary>
    Private Sub EzUserLib_InsBlock()
        Dim bSignal As Boolean
        Dim tmppt As New Point3d()
        Dim Tmpx(2) As Double
        Dim tmpstr As String

        If igEzUserLibCurCatNum < 10 Then
            tmpstr = sgEzUserLibPath & "\usrlib0" & igEzUserLibCurCatNum & "\ezu0" & igEzUserLibCurCatNum & "-" & (igEzUserLibCurPage - 1) * 50 + igEzUserLibImage_Click_Now
        Else
            tmpstr = sgEzUserLibPath & "\usrlib" & igEzUserLibCurCatNum & "\ezu" & igEzUserLibCurCatNum & "-" & (igEzUserLibCurPage - 1) * 50 + igEzUserLibImage_Click_Now
        End If
        tmpstr = tmpstr & ".dwg"
        bSignal = True
        Do While bSignal = True
            Try
                Tmpx = Thisdrawing.Utility.GetPoint(, "\n插入點 ?? ")
            Catch ex As System.Exception
                bSignal = False
            End Try
            If bSignal = True Then
                tmppt = New Point3d(Tmpx(0), Tmpx(1), Tmpx(2))
                Call EzDrawObj.gEz_NewBlockFromFile(tmpstr, tmppt, igEzUserLibInsSca, 0, sgEzUserLibInsLayer)
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Imports every file named 1.dwg to 1000.dwg in the current category folder. Each one is
    ''' inserted at the origin, zoomed to extents, and exported as a .wmf preview under its library
    ''' name. The inserted reference is then deleted, and the source is copied to the matching
    ''' ezuNN-K.dwg.
    ''' </summary>
    Private Sub EzUserLib_Batch()
        Dim newBlkRef As Autodesk.AutoCAD.Interop.Common.AcadBlockReference
        Dim ii, idx As Integer
        Dim Tmpx(2) As Double
        Dim vProp As Object
        Dim sfile1, sfile2, sfile3, sPrefix As String
        Dim sspath As String
        Dim tmpss As AcadSelectionSet

        idx = igEzUserLibCurCatNum

        ' Adding a selection set whose name already exists raises an error, so any old "ssuserlib"
        ' set is deleted first. Setting ii to Count ends the search.
        For ii = 0 To Thisdrawing.SelectionSets.Count - 1
            If Thisdrawing.SelectionSets.Item(ii).Name = "ssuserlib" Then
                tmpss = Thisdrawing.SelectionSets.Item(ii)
                tmpss.Delete()
                ii = Thisdrawing.SelectionSets.Count
            End If
        Next
        tmpss = Thisdrawing.SelectionSets.Add("ssuserlib")
        tmpss.Clear()

        Tmpx(0) = 0
        Tmpx(1) = 0
        Tmpx(2) = 0
        vProp = Tmpx
        If idx < 10 Then
            sspath = sgEzUserLibPath & "\usrlib0" & idx
            sPrefix = "\ezu0" & idx & "-"
        Else
            sspath = sgEzUserLibPath & "\usrlib" & idx
            sPrefix = "\ezu" & idx & "-"
        End If
        For ii = 1 To 1000
            sfile1 = sspath & "\" & ii & ".dwg"

            sfile3 = sspath & sPrefix & ii
            sfile2 = sspath & sPrefix & ii & ".dwg"
            If EzFileDir.bgEzFile_FileExist(sfile1) = True Then
                newBlkRef = Thisdrawing.ModelSpace.InsertBlock(vProp, sfile1, 1, 1, 1, 0)
                Thisdrawing.Application.ZoomExtents()
                Thisdrawing.Regen(Autodesk.AutoCAD.Interop.Common.AcRegenType.acActiveViewport)

                tmpss.Clear()
                ' The selection takes every object in the drawing, so anything already in the
                ' drawing also appears in the preview.
                tmpss.Select(Autodesk.AutoCAD.Interop.Common.AcSelect.acSelectionSetAll)

                If tmpss.Count > 0 Then
                    Thisdrawing.Export(sfile3, "wmf", tmpss)
                End If
                newBlkRef.Delete()
                EzFileDir.bgEzFile_CopyFile(sfile1, sfile2, True)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Makes the current item from objects the user selects. It exports them as the .wmf preview,
    ''' then writes them to the .dwg with the picked point as the block's base. The objects are left
    ''' where they were.
    ''' </summary>
    Private Sub EzUserLib_MkImage()
        Dim Tmpx(2) As Double
        Dim Tmpx1(2) As Double
        Dim oInsertionPoint As Object
        Dim tmpss As AcadSelectionSet
        Dim oEntity As Autodesk.AutoCAD.Interop.Common.AcadEntity
        Dim ii As Integer
        Dim tmpstr As String

        Tmpx1(0) = 0
        Tmpx1(1) = 0
        Tmpx1(2) = 0

        For ii = 0 To Thisdrawing.SelectionSets.Count - 1
            If Thisdrawing.SelectionSets.Item(ii).Name = "ssuserlib" Then
                tmpss = Thisdrawing.SelectionSets.Item(ii)
                tmpss.Delete()
                ii = Thisdrawing.SelectionSets.Count
            End If
        Next
        tmpss = Thisdrawing.SelectionSets.Add("ssuserlib")
        tmpss.Clear()

        ' A cancelled selection raises no error here; it leaves Count at 0, which ends the
        ' routine.
        On Error Resume Next
        tmpss.SelectOnScreen()
        If tmpss.Count = 0 Then Return

        On Error Resume Next
        oInsertionPoint = Thisdrawing.Utility.GetPoint(, "\n插入基準點 : ??")
        ' If the point prompt fails, oInsertionPoint stays Nothing. The Z value is then forced to
        ' 0 below.
        If TypeName(oInsertionPoint) = "Nothing" Then Return
        ' Get the position as a Double array
        If TypeName(oInsertionPoint) = "Double()" Then
            Tmpx(0) = oInsertionPoint(0)
            Tmpx(1) = oInsertionPoint(1)
            Tmpx(2) = 0
        Else
            Return
        End If

        If igEzUserLibCurCatNum < 10 Then
            tmpstr = sgEzUserLibPath & "\usrlib0" & igEzUserLibCurCatNum & "\ezu0" & igEzUserLibCurCatNum & "-" & (igEzUserLibCurPage - 1) * 50 + igEzUserLibImage_Click_Now
        Else
            tmpstr = sgEzUserLibPath & "\usrlib" & igEzUserLibCurCatNum & "\ezu" & igEzUserLibCurCatNum & "-" & (igEzUserLibCurPage - 1) * 50 + igEzUserLibImage_Click_Now
        End If

        Thisdrawing.Export(tmpstr, "wmf", tmpss)

        ' Moving the objects from the picked point to the origin makes that point the insertion
        ' base of the written block. The second loop moves them back by the same vector.
        For Each oEntity In tmpss
            oEntity.Move(Tmpx, Tmpx1)
        Next
        Thisdrawing.Wblock(tmpstr & ".dwg", tmpss)
        For Each oEntity In tmpss
            oEntity.Move(Tmpx1, Tmpx)
        Next
        ' The errors passed over above include a failed export or write, which the user is told.
        If Err.Number <> 0 Then MsgBox(tmpstr & " 路徑無法製作檔案 !!")

        tmpss = Nothing
    End Sub

    Public Sub EzUserLib_ReadCatName()
        Dim Datas As New List(Of String)
        Dim Data As String
        Dim ii As Integer

        Datas = EzFileDir.bgEzFile_ReadTxtFile(sgEzDataBasePath & "\ezuserlibcat.txt")

        ' All 40 names are cleared first, so categories beyond the end of the file read as empty.
        For ii = 1 To igEzUserLibMaxCatNum
            sgEzUserLibCatName(ii) = ""
        Next
        ii = 0
        For Each Data In Datas
            If Mid(Data, 1, 1) = "#" Then
                '不寫入
            Else
                ii = ii + 1
                ' Only the first 40 name lines are kept. Lines starting with # are skipped and do
                ' not use a slot; a blank line is an empty name, as EzUserLib_WriteCatName writes it.
                If ii <= igEzUserLibMaxCatNum Then
                    sgEzUserLibCatName(ii) = Data
                End If
            End If
        Next
        Datas = Nothing
    End Sub

    ''' <summary>
    ''' Writes exactly 40 lines, one for each slot from 1 to 40, in order. EzUserLib_ReadCatName
    ''' reads them back into the same slots, as long as no name begins with "#".
    ''' </summary>
    Public Sub EzUserLib_WriteCatName()
        Dim Datas As New List(Of String)
        Dim ii As Integer

        For ii = 1 To igEzUserLibMaxCatNum
            Datas.Add(sgEzUserLibCatName(ii))
        Next

        EzFileDir.bgEzFile_WriteTxtFile(sgEzDataBasePath & "\ezuserlibcat.txt", Datas)
        Datas = Nothing
    End Sub

End Module
