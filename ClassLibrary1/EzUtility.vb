' Helpers over the active drawing: case-insensitive checks for whether a layer or linetype name
' exists, a color number check, planar and 3D point distances, a point or corner prompt, and a
' list of layer names. The COM-based checks and the prompt go through the shared Thisdrawing
' document from Module1, so it must be set before they are called. vgEz_LayerIsExist and
' vgEz_GetLayerNames instead read the active document's layer table inside a transaction.
' Distances below dgEz_Zero come back as exactly 0.
Imports System.Math
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Interop.Common


Module EzUtility
#Region "选择"
    'DG选择图层是否存在
    Public Function bgEz_LayerExist(ByVal La As String) As Boolean
        Dim lay As Object
        bgEz_LayerExist = False
        ' Names are compared upper-cased, so "Walls" matches "WALLS"; the loop stops at the first
        ' match and the result stays False when none matches.
        For Each lay In Thisdrawing.Layers
            If UCase(lay.Name) = UCase(La) Then
                bgEz_LayerExist = True
                Exit For
            End If
        Next
        lay = Nothing
    End Function
    ' DG选择颜色号
    Public Function bgEz_ColorExist(ByVal iCol As Integer) As Boolean
        ' Accepts 1 through 256 only; 0 and 257 both return False.
        If iCol > 0 And iCol < 257 Then
            bgEz_ColorExist = True
        Else
            bgEz_ColorExist = False
        End If
    End Function
    ' DG两点平面长度
    Public Function dgEz_2PDis(ByVal Ps As Object, ByVal Pe As Object) As Double
        Dim A1, B1, A2 As Double
        A1 = Ps(0) - Pe(0)
        B1 = Ps(1) - Pe(1)
        ' A2 is never assigned here, so it stays 0 and only indices 0 and 1 count: (0,0) to (3,4)
        ' gives Sqrt(Sqrt(25)^2 + 0) = 5.
        dgEz_2PDis = Math.Sqrt(Math.Sqrt(A1 ^ 2 + B1 ^ 2) ^ 2 + A2 ^ 2)
        If dgEz_2PDis < dgEz_Zero Then dgEz_2PDis = 0
    End Function
    ' 三维长度
    Public Function dgEz_2PDis_3D(ByVal Ps As Object, ByVal Pe As Object) As Double
        Dim A1, B1, A2 As Double
        A1 = Ps(0) - Pe(0)
        B1 = Ps(1) - Pe(1)
        A2 = Ps(2) - Pe(2)
        ' Same nesting with the Z difference added: (0,0,0) to (3,4,12) gives Sqrt(5^2 + 144) =
        ' 13.
        dgEz_2PDis_3D = Math.Sqrt(Math.Sqrt(A1 ^ 2 + B1 ^ 2) ^ 2 + A2 ^ 2)
        If dgEz_2PDis_3D < dgEz_Zero Then dgEz_2PDis_3D = 0
    End Function
    Public Function bgEz_LineTypeExist(ByVal LT As String) As Boolean
        Dim lay As Object
        bgEz_LineTypeExist = False
        ' Same case-insensitive, stop-at-first-match scan as the layer check, over the Linetypes
        ' collection.
        For Each lay In Thisdrawing.Linetypes
            If UCase(lay.Name) = UCase(LT) Then
                bgEz_LineTypeExist = True
                Exit For
            End If
        Next
        lay = Nothing
    End Function

    ' 点选择含物件捕捉开启设置
    Public Function vgEz_GetPoint(ByVal bKList As Boolean, _
                                    ByVal sKList As String, _
                                    ByVal sPromp As String, _
                                    ByVal bByCorner As Boolean, _
                                    ByVal Pt As Object, _
                                    ByVal bObjSnapNon As Boolean)

        Dim sKin As String
        Dim iOsm As Integer
        Dim sGetPt As Object
        Dim Pw As Object
        iOsm = 0
        ' Object snaps are turned off only while prompting; the previous osmode is saved first so
        ' it can be put back after the prompt.
        If bObjSnapNon Then
            iOsm = CType(Application.GetSystemVariable("osmode"), Integer)
            Application.SetSystemVariable("osmode", 0)
        End If

        ' Initialize keywords
        If bKList Then
            ' The keyword list only affects the prompt that follows.
            Thisdrawing.Utility.InitializeUserInput(128, sKList)
        End If

        'Get a point
        Err.Clear()
        ' A Double() base point is taken as WCS and translated to UCS for the prompt's base point.
        ' Any other value prompts with no base point.
        If TypeName(Pt) = "Double()" Then
            If bByCorner Then
                Pw = Thisdrawing.Utility.TranslateCoordinates(Pt, AcCoordinateSystem.acWorld, AcCoordinateSystem.acUCS, False)
                ' From here on, errors are trapped instead of thrown. A cancelled or keyword
                ' prompt leaves its code in Err, and the osmode restore at the end still runs.
                On Error Resume Next
                sGetPt = Thisdrawing.Utility.GetCorner(Pw, sPromp)
            Else
                Pw = Thisdrawing.Utility.TranslateCoordinates(Pt, AcCoordinateSystem.acWorld, AcCoordinateSystem.acUCS, False)
                On Error Resume Next
                sGetPt = Thisdrawing.Utility.GetPoint(Pw, sPromp)
            End If
        Else
            On Error Resume Next
            sGetPt = Thisdrawing.Utility.GetPoint(, sPromp)
        End If
        If Err.Number = 0 Then
            vgEz_GetPoint = sGetPt
        Else
            ' On failure the typed text is read. With the first checked error code, the result is
            ' that keyword, or "ENTER" if nothing was typed; with the second it is "ESC". Any
            ' other code returns sGetPt as it stands.
            sKin = ""
            sKin = Thisdrawing.Utility.GetInput
            vgEz_GetPoint = sGetPt
            If Err.Number = -2145320928 Then
                If sKin = "" Then
                    vgEz_GetPoint = "ENTER"
                Else
                    vgEz_GetPoint = sKin
                End If
            End If
            If Err.Number = -2147352567 Then
                vgEz_GetPoint = "ESC"
            End If
            Err.Clear()
        End If

        If bObjSnapNon Then
            Application.SetSystemVariable("osmode", iOsm)
        End If

    End Function


    Public Function vgEz_LayerIsExist(ByVal sLayName As String) As Boolean
        Dim cadDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = cadDoc.Database
        Dim blay As Boolean = False
        Using tran As Transaction = db.TransactionManager.StartTransaction
            Dim lt As LayerTable = DirectCast( _
                tran.GetObject(db.LayerTableId, _
                               OpenMode.ForRead), LayerTable)

            ' Every record is visited with no early exit; the name comparison ignores case.
            For Each ltId As ObjectId In lt
                Dim ltr As LayerTableRecord = DirectCast( _
                    tran.GetObject(ltId, OpenMode.ForRead), LayerTableRecord)
                If UCase(sLayName) = UCase(ltr.Name) Then
                    blay = True
                End If
            Next
            tran.Dispose()

        End Using
        Return blay
    End Function

    ' 获得图层名字：0原样，1大写，2小写；1排序，2倒序排列
    Public Function vgEz_GetLayerNames(ByVal iCaseSta As Integer, ByVal iSortSta As Integer) As List(Of String)
        Dim ListStrReturn As New List(Of String)
        Dim cadDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = cadDoc.Database
        Using tran As Transaction = db.TransactionManager.StartTransaction
            Dim lt As LayerTable = DirectCast( _
                tran.GetObject(db.LayerTableId, _
                               OpenMode.ForRead), LayerTable)
            For Each ltId As ObjectId In lt
                Dim ltr As LayerTableRecord = DirectCast( _
                    tran.GetObject(ltId, OpenMode.ForRead), LayerTableRecord)
                ' 1 upper-cases and 2 lower-cases each name; 0 and any other value keep it
                ' unchanged.
                Select Case iCaseSta
                    Case 0
                        ListStrReturn.Add(ltr.Name)
                    Case 1
                        ListStrReturn.Add(UCase(ltr.Name))
                    Case 2
                        ListStrReturn.Add(LCase(ltr.Name))
                    Case Else
                        ListStrReturn.Add(ltr.Name)
                End Select
            Next
            tran.Dispose()
        End Using

        ' 1 sorts ascending. 2 only reverses the layer table's order and does not sort, so 0, B, A
        ' comes back as A, B, 0.
        If iSortSta = 1 Then ListStrReturn.Sort()
        If iSortSta = 2 Then ListStrReturn.Reverse()

        Return ListStrReturn
    End Function



#End Region


End Module
