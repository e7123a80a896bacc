''' <summary>
''' Adds geometry to the active AutoCAD drawing in two ways. The line routines use the COM interop
''' objects reached through ThisDrawing and pick model or paper space from the tilemode system
''' variable. The block routine uses the managed database API inside one transaction. Both line
''' routines draw nothing when the points are closer than dgEz_Zero or are not Double arrays. The
''' block routine imports a whole drawing file as a block definition named after the file and places
''' one scaled, rotated reference in model space.
''' </summary>
Module EzDrawObj
    '==========================================================================
    '=============     Ez_NewLine 新增線段
    '輸入參數：   (1) 點一座標       array Double()
    '             (2) 點二座標       array Double()
    '             (3) 顏色           Integer
    '             (4) 線型           String
    '             (5) 圖層           String
    '回傳     ：  無
    Sub gEz_NewLine(ByVal P1 As Object, ByVal P2 As Object, ByVal iColor As Integer, ByVal sLt As String, ByVal sLa As String)
        Dim aLine As Autodesk.AutoCAD.Interop.Common.AcadLine
        ' Point pairs whose dgEz_2PDis is under dgEz_Zero produce no line, so zero-length segments
        ' never reach AddLine.
        If dgEz_2PDis(P1, P2) < dgEz_Zero Then Exit Sub
        If TypeName(P1) = "Double()" And TypeName(P2) = "Double()" Then
            ' A tilemode of 1 means model space is current; any other value sends the line to
            ' paper space.
            If (Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("tilemode") = 1) Then
                aLine = ThisDrawing.ModelSpace.AddLine(P1, P2)
            Else
                aLine = ThisDrawing.PaperSpace.AddLine(P1, P2)
            End If
            ' A colour rejected by bgEz_ColorExist becomes 256, AutoCAD's ByLayer, so the line
            ' takes its layer's colour.
            If bgEz_ColorExist(iColor) = True Then
                aLine.color = iColor
            Else
                aLine.color = 256
            End If
            ' A layer or linetype rejected by its check leaves the new line's default value in
            ' place.
            If bgEz_LayerExist(sLa) = True Then aLine.Layer = sLa
            If bgEz_LineTypeExist(sLt) = True Then aLine.Linetype = sLt
            aLine.Update()
            aLine = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Works like gEz_NewLine except for colour, layer and linetype. Colour 0 or below becomes
    ''' ByLayer (256), and a positive colour rejected by bgEz_ColorExist keeps the line's default.
    ''' An empty layer or linetype name skips the check entirely.
    ''' </summary>
    Sub gEz_NewLine_old(ByVal P1 As Object, ByVal P2 As Object, ByVal iColor As Integer, ByVal sLt As String, ByVal sLa As String)
        Dim aLine As Autodesk.AutoCAD.Interop.Common.AcadLine
        If dgEz_2PDis(P1, P2) < dgEz_Zero Then Exit Sub
        If TypeName(P1) = "Double()" And TypeName(P2) = "Double()" Then
            If (Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("tilemode") = 1) Then
                aLine = ThisDrawing.ModelSpace.AddLine(P1, P2)
            Else
                aLine = ThisDrawing.PaperSpace.AddLine(P1, P2)
            End If

            If iColor > 0 Then
                If bgEz_ColorExist(iColor) = True Then
                    aLine.color = iColor
                End If
            Else
                aLine.color = 256
            End If

            If sLa <> "" Then
                If bgEz_LayerExist(sLa) = True Then
                    aLine.Layer = sLa
                End If
            End If

            If sLt <> "" Then
                If bgEz_LineTypeExist(sLt) = True Then
                    aLine.Linetype = sLt
                End If
            End If
            aLine.Update()
            aLine = Nothing
        End If
    End Sub

    '==============  新建圖塊(Block) 2014.02.27
    Sub gEz_NewBlockFromFile(ByVal sFname As String, ByVal insertPt As Autodesk.AutoCAD.Geometry.Point3d, ByVal dSca As Double, ByVal dRot As Double, ByVal sLay As String)
        Dim doc As Autodesk.AutoCAD.ApplicationServices.Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim db As Autodesk.AutoCAD.DatabaseServices.Database = doc.Database
        Dim blkId As Autodesk.AutoCAD.DatabaseServices.ObjectId
        Using Transaction As Autodesk.AutoCAD.DatabaseServices.Transaction = db.TransactionManager.StartTransaction

            'Open the Block table for read
            Dim blkTbl As Autodesk.AutoCAD.DatabaseServices.BlockTable
            blkTbl = db.BlockTableId.GetObject(Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)

            'Open the Block table record Model space for write
            Dim modelSpace As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord
            ' Model space is opened for write because the reference is appended there, whatever
            ' tilemode says.
            modelSpace = blkTbl(Autodesk.AutoCAD.DatabaseServices.BlockTableRecord.ModelSpace).GetObject(Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite)
            ' The scratch database has no default contents and no document. Insert copies the
            ' file's entities into the current drawing as a block definition named after the file
            ' without its folder or extension, so C:\lib\door.dwg gives the block door.
            Using extDb As New Autodesk.AutoCAD.DatabaseServices.Database(False, True)
                'load the Database that contains the block definition 
                extDb.ReadDwgFile(sFname, IO.FileShare.Read, True, "")
                'import library drawing as block definition
                blkId = db.Insert(System.IO.Path.GetFileNameWithoutExtension(sFname), extDb, True)
            End Using
            'insert block reference
            Dim blkRef As New Autodesk.AutoCAD.DatabaseServices.BlockReference(insertPt, blkId)
            ' X and Y take dSca while Z stays 1.0, so a scale of 2 gives factors (2, 2, 1).
            Dim sc As New Autodesk.AutoCAD.Geometry.Scale3d(dSca, dSca, 1.0)
            blkRef.ScaleFactors = sc
            ' Rotation is in radians. sLay is assigned with no existence check, unlike in the line
            ' routines.
            blkRef.Rotation = dRot
            blkRef.Layer = sLay
            modelSpace.AppendEntity(blkRef)
            ' The reference is appended and then registered with the transaction. If Commit is
            ' never reached, disposing the transaction rolls back everything, including the
            ' imported definition.
            Transaction.AddNewlyCreatedDBObject(blkRef, True)
            Transaction.Commit()
            Transaction.Dispose()
        End Using
    End Sub

End Module
