Imports Autodesk.AutoCAD.Interop.Common
Imports AcadApplication = Autodesk.AutoCAD.ApplicationServices.Application

''' <summary>Pasted "parcel point x y" lines become labelled, closed parcels.</summary>
Public Class EzLandCoordtransTests
    <Fact>
    Public Sub TwoParcelsGetLabelsClosedBoundariesAndNamesScaledByUserI2()
        LoadWithIni()
        OpenDrawing()
        AcadApplication.SetSystemVariable("USERI2", 1)
        RunCommand("EZLANDCOORDTRANS", "",
            Dialog(Of EzLandCoordtrans)(
            Sub(f)
                ' Each line holds parcel, point, x and y. The 12 9 line has the non-numeric x 3A
                ' and is dropped, so it adds no vertex and no label 9.
                f.TextBox1.Text = String.Join(vbCrLf, "11 1 0 0", "11 2 10 0", "11 3 10 10", "12 1 20 20", "12 2 30 20", "12 9 3A 40", "12 3 20 30")
                f.Button1.PerformClick()
            End Sub),
            Dialog(Of EzLandCoordtrans)(Sub(f) f.Close()))

        Dim lines = Entities().OfType(Of AcadLine)().Select(Function(l) String.Join(" ", l.StartPoint.Take(2).Concat(l.EndPoint.Take(2)))).ToList()
        ' With USERI2 at 1 each coordinate is multiplied by 100, so (10,0) lands at 1000,0, and
        ' each parcel is closed by an edge back to its first point.
        Assert.Equal({"0 0 1000 0", "1000 0 1000 1000", "1000 1000 0 0", "2000 2000 3000 2000", "3000 2000 2000 3000", "2000 3000 2000 2000"}, lines)
        Dim texts = Entities().OfType(Of AcadText)().ToList()
        ' Labels are found by their text and reported as x,y rounded to one decimal.
        Dim TextAt = Function(s As String) texts.Where(Function(t) t.TextString = s).Select(Function(t) Math.Round(t.InsertionPoint(0), 1) & "," & Math.Round(t.InsertionPoint(1), 1)).ToList()
        ' With TEXTSIZE 2.5 the point number and coordinates stand 3.75 and 7.5 below.
        Assert.Contains("1000,0", TextAt("11"))
        Assert.Contains("1000,-3.8", TextAt("2"))
        ' The coordinate label shows the typed values, not the scaled ones.
        Assert.Equal({"1000,-7.5"}, TextAt("(10,0)"))
        ' The parcel number is also placed at the mean of the vertices: (0+1000+1000)/3 = 666.7
        ' and (0+0+1000)/3 = 333.3.
        Assert.Contains("666.7,333.3", TextAt("11"))
        Assert.Contains("2333.3,2333.3", TextAt("12"))
        Assert.Empty(TextAt("9"))

        ' A new drawing's USERI2 of 0 scales as 1 does.
        OpenDrawing()
        RunCommand("EZLANDCOORDTRANS", "",
            Dialog(Of EzLandCoordtrans)(
            Sub(f)
                f.TextBox1.Text = String.Join(vbCrLf, "11 1 0 0", "11 2 10 0", "11 3 10 10")
                f.Button1.PerformClick()
            End Sub),
            Dialog(Of EzLandCoordtrans)(Sub(f) f.Close()))
        Assert.Equal(1000, Entities().OfType(Of AcadLine)().First().EndPoint(0))
    End Sub
End Class
