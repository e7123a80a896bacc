Imports System.Drawing
Imports Autodesk.AutoCAD.Interop.Common
Imports AcadApplication = Autodesk.AutoCAD.ApplicationServices.Application

''' <summary>The block library dialog and its actions, on a library of 12 categories.</summary>
Public Class EzUserLibTests
    ''' <summary>
    ''' Each instance gets its own library folder under the temp path, with category 1 in the
    ''' usrlib01 subfolder.
    ''' </summary>
    Private ReadOnly sLib As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly sCat As String = Path.Combine(sLib, "usrlib01")

    Public Sub New()
        Directory.CreateDirectory(sCat)
        ' The category file is read as Big5 and the line starting with # is skipped, so the next
        ' name becomes category 2 and twelve names remain.
        File.WriteAllLines(Path.Combine(sLib, "ezuserlibcat.txt"), {"門窗", "# 註解", "衛浴", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"}, Big5())
        ' Slots 1 and 3 of category 1 hold drawings and slot 2 stays empty; the browse, insert and
        ' make-block cases depend on this.
        File.WriteAllLines(Path.Combine(sCat, "ezu01-1.dwg"), {"LINE 0 256 ByLayer 0 0 0 5 0 0"})
        File.WriteAllLines(Path.Combine(sCat, "ezu01-3.dwg"), {"LINE 0 256 ByLayer 0 0 0 0 5 0"})
        ' Both the library path and the database path point at the temp folder, and category 1
        ' gets DOOR as its default insert layer, with layer control on and a scale of 1.
        LoadWithIni("userlibpath=" & sLib, "ezdatabase_path=" & sLib, "userlibtotcatnum=12", "ezuserlib_layctr=1",
                    "ezuserlib_laymod=1", "ezuserlib_inssca=1", "ezuserlib_01lay=DOOR")
        OpenDrawing("LAYER DOOR", "LINE 0 256 ByLayer 10 10 0 20 10 0", "TEXT 0 256 ByLayer 10 5 0 2.5 D1")
        ' Previews are exported as WMF from the whole drawing for slot 1 and for slot 51, the
        ' first slot of page 2.
        For Each sName In {"ezu01-1", "ezu01-51"}
            Dim oDoc = AcadApplication.AcadApplication.ActiveDocument
            Dim oSet = oDoc.SelectionSets.Add("preview")
            oSet.Select(AcSelect.acSelectionSetAll)
            oDoc.Export(Path.Combine(sCat, sName), "wmf", oSet)
            oSet.Delete()
        Next
    End Sub

    <Fact>
    Public Sub BrowsingShowsCategoriesRowsPagesAndTheSelection()
        RunCommand("EZUSERLIB", "",
            Dialog(Of EzUserLib)(
            Sub(f)
                Assert.Equal("門窗", f.Button1.Text)
                Assert.Equal("衛浴", f.Button2.Text)
                Assert.True(f.Button20.Visible)
                Assert.False(f.Button21.Visible)
                Assert.NotNull(f.PictureBox1.Image)
                ' A preview appears only where a WMF exists: slot 1 has one and slot 2 does not.
                Assert.Null(f.PictureBox2.Image)
                UserClick(f.PictureBox5)
                ' Clicking a preview turns it Gray and leaves the others LightGray, and the title
                ' shows the page and the block number.
                Assert.Equal(Color.Gray, f.PictureBox5.BackColor)
                Assert.Equal(Color.LightGray, f.PictureBox1.BackColor)
                Assert.EndsWith("Page : 1        Block : 5", f.Text)
                f.Button41.PerformClick()
                ' A page holds 50 slots, so Next from slot 5 on page 1 gives block 55 on page 2.
                Assert.EndsWith("Page : 2        Block : 55", f.Text)
                Assert.NotNull(f.PictureBox1.Image)
                f.Button42.PerformClick()
                ' Pressing Previous twice from page 2 stops at page 1.
                f.Button42.PerformClick()
                Assert.EndsWith("Page : 1        Block : 5", f.Text)
                f.Button2.PerformClick()
                Assert.Equal(Color.Yellow, f.Button2.BackColor)
                Assert.Equal("衛浴", f.TextBox1.Text)
                Assert.Null(f.PictureBox1.Image)
                ' Choosing another category turns its button yellow, copies its name into TextBox1
                ' and resets to page 1, block 1; category 2 has no previews.
                Assert.Equal("Ez 使用者資料庫 : 衛浴        Page : 1        Block : 1", f.Text)
                f.Close()
            End Sub))
    End Sub

    <Fact>
    Public Sub InsertPlacesTheBlockAtEachPickedPointWithTheScaleAndCategoryLayer()
        RunCommand("EZUSERLIB", "10,20" & vbLf & "30,40" & vbLf & vbLf,
            Dialog(Of EzUserLib)(
            Sub(f)
                Assert.Equal("DOOR", f.ComboBox1.Text)
                f.TextBox2.Text = "2"
                ' Button45 inserts the selected slot at each picked point until an empty Enter.
                ' The scale applies to both X and Y, and the layer comes from the category
                ' default.
                f.Button45.PerformClick()
            End Sub),
            Dialog(Of EzUserLib)(Sub(f) f.Close()))
        Dim inserts = Entities().OfType(Of AcadBlockReference)().ToList()
        Assert.Equal({"10,20", "30,40"}, inserts.Select(Function(b) b.InsertionPoint(0) & "," & b.InsertionPoint(1)))
        Assert.All(inserts, Sub(b) Assert.Equal({"2", "2", "DOOR"}, {b.XScaleFactor.ToString(), b.YScaleFactor.ToString(), b.Layer}))
        Assert.All(inserts, Sub(b) Assert.EndsWith("ezu01-1", b.Name))
    End Sub

    <Fact>
    Public Sub WithoutTheCategoryLayerTheActiveLayerAndTheLastGoodScaleAreUsed()
        OpenDrawing()
        RunCommand("EZUSERLIB", "1,2" & vbLf & vbLf,
            Dialog(Of EzUserLib)(
            Sub(f)
                Assert.Equal("0", f.ComboBox1.Text)
                f.TextBox2.Text = "abc"
                ' With no DOOR layer in the drawing, the active layer 0 is offered. The unreadable
                ' scale abc falls back to 1, and double-clicking slot 3 inserts it directly.
                UserClick(f.PictureBox3, "OnDoubleClick")
            End Sub),
            Dialog(Of EzUserLib)(Sub(f) f.Close()))
        Dim insert = Entities().OfType(Of AcadBlockReference)().Single()
        Assert.EndsWith("ezu01-3", insert.Name)
        Assert.Equal(1, insert.XScaleFactor)
        Assert.Equal("0", insert.Layer)
    End Sub

    <Fact>
    Public Sub MakeBlockWritesPreviewAndDrawingOfThePickedObjectsInTheSelectedSlot()
        RunCommand("EZUSERLIB", "1 2" & vbLf & "10,10" & vbLf,
            Dialog(Of EzUserLib)(
            Sub(f)
                UserClick(f.PictureBox2)
                ' Button46 saves the two picked objects into the selected slot 2, using base point
                ' 10,10.
                f.Button46.PerformClick()
            End Sub),
            Dialog(Of EzUserLib)(
            Sub(f)
                Assert.NotNull(f.PictureBox2.Image)
                f.Close()
            End Sub))
        Dim sBlock = File.ReadAllLines(Path.Combine(sCat, "ezu01-2.dwg"))
        Assert.Contains("LINE 0 256 ByLayer 0 0 0 10 0 0", sBlock)
        ' The saved geometry is shifted by minus the base point, so the line from 10,10 to 20,10
        ' becomes 0,0 to 10,0 and the text at 10,5 moves to 0,-5, while the drawing keeps the
        ' originals.
        Assert.Contains("TEXT 0 256 ByLayer 0 -5 0 2.5 D1", sBlock)
        Assert.Equal({10.0, 10.0, 0.0}, DirectCast(Entities()(0), AcadLine).StartPoint)
    End Sub

    <Fact>
    Public Sub BatchGivesEachNumberedDrawingItsLibraryNameAndPreview()
        File.WriteAllLines(Path.Combine(sCat, "1.dwg"), {"LINE 0 256 ByLayer 0 0 0 1 1 0"})
        File.WriteAllLines(Path.Combine(sCat, "2.dwg"), {"LINE 0 256 ByLayer 0 0 0 2 0 0"})
        OpenDrawing()
        ' Button47 copies each numbered drawing n.dwg to ezu01-n.dwg, replacing the drawing in
        ' slot 1, writes a WMF beside each one, and leaves the drawing empty.
        RunCommand("EZUSERLIB", "",
            Dialog(Of EzUserLib)(Sub(f) f.Button47.PerformClick()),
            Dialog(Of EzUserLib)(Sub(f) f.Close()))
        For Each k In {1, 2}
            Assert.Equal(File.ReadAllLines(Path.Combine(sCat, k & ".dwg")), File.ReadAllLines(Path.Combine(sCat, "ezu01-" & k & ".dwg")))
            Assert.IsType(Of Imaging.Metafile)(Image.FromFile(Path.Combine(sCat, "ezu01-" & k & ".wmf")))
        Next
        Assert.Empty(Entities())
    End Sub

    <Fact>
    Public Sub RenameWritesTheCategoryNameAndBlankTextKeepsIt()
        RunCommand("EZUSERLIB", "",
            Dialog(Of EzUserLib)(
            Sub(f)
                f.TextBox1.Text = "門窗五金"
                ' Button44 saves TextBox1 as the name of the selected category; blank text leaves
                ' the name unchanged.
                f.Button44.PerformClick()
            End Sub),
            Dialog(Of EzUserLib)(
            Sub(f)
                Assert.Equal("門窗五金", f.Button1.Text)
                f.TextBox1.Text = ""
                f.Button44.PerformClick()
            End Sub),
            Dialog(Of EzUserLib)(
            Sub(f)
                ' Button14 selects category 14, which is past the twelve names in the file.
                f.Button14.PerformClick()
                f.TextBox1.Text = "廚具"
                f.Button44.PerformClick()
            End Sub),
            Dialog(Of EzUserLib)(
            Sub(f)
                ' Category 13 has no name, and 14 keeps its own.
                Assert.Equal({"", "廚具"}, {f.Button13.Text, f.Button14.Text})
                f.Close()
            End Sub))
        Dim sNames = File.ReadAllLines(Path.Combine(sLib, "ezuserlibcat.txt"), Big5())
        Assert.Equal({"門窗五金", "衛浴"}, sNames.Take(2))
    End Sub

    <Fact>
    Public Sub EnlargeShowsTheSelectedPreview()
        RunCommand("EZUSERLIB", "",
            Dialog(Of EzUserLib)(
            Sub(f)
                ' Button43 opens the enlarged preview of the selected slot, which is slot 1 when
                ' nothing has been clicked.
                f.Button43.PerformClick()
                f.Close()
            End Sub),
            Dialog(Of EzUserLibIncPic)(
            Sub(f)
                Assert.NotNull(f.PictureBox1.Image)
                f.Close()
            End Sub))
    End Sub
End Class
