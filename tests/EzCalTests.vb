Imports Autodesk.AutoCAD.Interop.Common
Imports AcadApplication = Autodesk.AutoCAD.ApplicationServices.Application

''' <summary>The calculator, and the expression rules it rests on.</summary>
Public Class EzCalTests
    ''' <summary>
    ''' The eight entities are picked by number in this order, pick n being entity n-1: text
    ''' L=12.5%m, dimensions measuring 2500 and 1000, texts H12=7 and W 3.5m, a line, then
    ''' dimensions measuring 30 and 40 whose override texts are 12 and L=12.
    ''' </summary>
    Public Sub New()
        LoadWithIni()
        OpenDrawing("TEXT 0 256 ByLayer 0 0 0 2.5 L=12.5%m",
                    "DIMROTATED 0 256 ByLayer 0 0 0 2500 0 0 0 -5 0 0 ",
                    "DIMROTATED 0 256 ByLayer 0 0 0 0 1000 0 -5 0 0 1.5707963267948966 ",
                    "TEXT 0 256 ByLayer 0 20 0 2.5 H12=7",
                    "TEXT 0 256 ByLayer 0 40 0 2.5 W 3.5m",
                    "LINE 0 256 ByLayer 0 0 0 1 1 0",
                    "DIMROTATED 0 256 ByLayer 0 0 0 30 0 0 0 -5 0 0 12",
                    "DIMROTATED 0 256 ByLayer 0 0 0 40 0 0 0 -5 0 0 L=12")
    End Sub

    ''' <summary>
    ''' The five check boxes are set in the order of the parameters: right of the equals sign, left
    ''' of it, numbers only, add, and line feed.
    ''' </summary>
    Private Shared Sub SetOptions(ByVal f As EzCal, ByVal bRight As Boolean, ByVal bLeft As Boolean, ByVal bNumOnly As Boolean, ByVal bAdd As Boolean, ByVal bLf As Boolean)
        f.CheckBox1.Checked = bRight
        f.CheckBox2.Checked = bLeft
        f.CheckBox3.Checked = bNumOnly
        f.CheckBox4.Checked = bAdd
        f.CheckBox5.Checked = bLf
    End Sub

    <Fact>
    Public Sub TypedExpressionIsCalculated()
        RunCommand("EZCAL", "",
            Dialog(Of EzCal)(
            Sub(f)
                f.TextBox1.Text = "2+3*4"
                f.Button1.PerformClick()
                ' Button1 calculates and shows two decimals, and multiplication binds before
                ' addition, so 2+3*4 gives 14.00.
                Assert.Equal("14.00", f.TextBox2.Text)
                f.TextBox1.Text = "1.2.3+4"
                f.Button1.PerformClick()
                ' A second decimal point gives ERROR rather than a number, and so does division by
                ' zero.
                Assert.Equal("ERROR", f.TextBox2.Text)
                f.TextBox1.Text = "1/0"
                f.Button1.PerformClick()
                Assert.Equal("ERROR", f.TextBox2.Text)
                f.Button8.PerformClick()
            End Sub))
    End Sub

    <Fact>
    Public Sub PickedTextsAndDimensionsJoinTheExpressionAsTheOptionsShapeThem()
        RunCommand("EZCAL", "1 2 6 8" & vbLf & "4 5" & vbLf,
            Dialog(Of EzCal)(
            Sub(f)
                f.TextBox1.Text = "1"
                SetOptions(f, True, False, False, True, True)
                ' With Right, Add and line feed on, Button2 keeps the typed 1 and appends each
                ' picked value as a +term ending in CRLF, so L=12.5%m contributes 12.5 and the
                ' first dimension contributes 2500.
                f.Button2.PerformClick()
            End Sub),
            Dialog(Of EzCal)(
            Sub(f)
                Assert.Equal("1+12.5" & vbCrLf & "+2500" & vbCrLf & "+0" & vbCrLf, f.TextBox1.Text)
                f.TextBox1.Text = ""
                SetOptions(f, False, True, True, False, True)
                ' Left of the equals sign with numbers only turns H12=7 into 12, and W 3.5m, which
                ' has no equals sign, into 3.5; with Add off no plus sign is written.
                f.Button2.PerformClick()
            End Sub),
            Dialog(Of EzCal)(
            Sub(f)
                Assert.Equal("12" & vbCrLf & "3.5" & vbCrLf, f.TextBox1.Text)
                f.Button8.PerformClick()
            End Sub))
    End Sub

    <Fact>
    Public Sub ShapesAppendTheirAreaTermsFromDimensionsScaledByUserI2()
        RunCommand("EZCAL", "2" & vbLf & "3" & vbLf & "2" & vbLf & "3" & vbLf & "2 3" & vbLf & "2" & vbLf & "3" & vbLf,
            Dialog(Of EzCal)(
            Sub(f)
                f.TextBox1.Text = ""
                ' Button5 writes the product of two picked dimensions; before USERI2 is set, 2500
                ' and 1000 enter as 25.0 and 10.0, which gives 250.00.
                f.Button5.PerformClick()
            End Sub),
            Dialog(Of EzCal)(
            Sub(f)
                Assert.Equal("25.0*10.0", f.TextBox1.Text)
                Assert.Equal("250.00", f.TextBox2.Text)
                AcadApplication.SetSystemVariable("USERI2", 3)
                ' With USERI2 at 3 the dimensions enter unscaled, and Button6 appends half their
                ' product: 250 + 2500*1000/2 = 1250250.
                f.Button6.PerformClick()
            End Sub),
            Dialog(Of EzCal)(
            Sub(f)
                Assert.Equal("25.0*10.0+2500.0*1000.0/2", f.TextBox1.Text)
                Assert.Equal("1250250.00", f.TextBox2.Text)
                ' Button7 reads its first pick as two dimensions and the next two picks as one
                ' each, and appends ((2500+1000)+2500)*1000/2.
                f.Button7.PerformClick()
            End Sub),
            Dialog(Of EzCal)(
            Sub(f)
                Assert.EndsWith("/2+((2500.0+1000.0)+2500.0)*1000.0/2", f.TextBox1.Text)
                f.Button8.PerformClick()
            End Sub))
    End Sub

    <Fact>
    Public Sub WriteSendsExpressionAndResultAtThePickedPoint()
        Dim sOut = RunCommand("EZCAL", "5,6" & vbLf,
            Dialog(Of EzCal)(
            Sub(f)
                f.TextBox1.Text = "2+3"
                ' Button3 asks for a point, here 5,6. It passes expression=result through USERS5
                ' and the point through LASTPOINT, then sends the ezcal_dllnewtext Lisp call.
                f.Button3.PerformClick()
            End Sub))
        Assert.Equal("2+3=5.00", AcadApplication.GetSystemVariable("USERS5"))
        Assert.Equal({5.0, 6.0, 0.0}, AcadApplication.GetSystemVariable("LASTPOINT"))
        Assert.Contains("(ezcal_dllnewtext)", sOut)
    End Sub

    <Fact>
    Public Sub UpdateWritesEachLineIntoThePickedObjectInTurn()
        RunCommand("EZCAL", "1 2 7" & vbLf,
            Dialog(Of EzCal)(Sub(f) f.Button2.PerformClick()),
            Dialog(Of EzCal)(
            Sub(f)
                f.TextBox1.Text = "7" & vbCrLf & "900" & vbCrLf & "8"
                ' Button4 writes line n of the text into the n-th picked object: a text takes it
                ' as its string and a dimension as its override.
                f.Button4.PerformClick()
            End Sub),
            Dialog(Of EzCal)(Sub(f) f.Button8.PerformClick()))
        Assert.Equal("7", Entities()(0).TextString)
        Assert.Equal("900", Entities()(1).TextOverride)
        Assert.Equal("8", Entities()(6).TextOverride)
    End Sub

    <Theory>
    <InlineData("2+3*4-6/2", 11)>
    <InlineData("2*(3+(4-1))", 12)>
    <InlineData("3x4", 12)>
    <InlineData("-5", -5)>
    <InlineData("-(2+3)", -5)>
    <InlineData(".5+1", 1.5)>
    Public Sub PrecedenceParenthesesAndXForTimes(ByVal sExpression As String, ByVal dExpected As Double)
        ' The precision of 9 compares to nine decimals. Here x counts as times, a leading minus
        ' negates a number or a parenthesis, and a number may start with its decimal point.
        Assert.Equal(dExpected, EzCal_StrToVal(sExpression), 9)
    End Sub

    <Theory>
    <InlineData("")>
    <InlineData("1+a")>
    <InlineData("3*-2")>
    <InlineData("1.2.3")>
    <InlineData("4*")>
    <InlineData("(1+2")>
    <InlineData("1+2)")>
    <InlineData("()")>
    <InlineData("2(3)")>
    Public Sub RejectedExpressionsGiveTheFailureValue(ByVal sExpression As String)
        ' Every rejected input returns this one value instead of throwing: empty text, letters, a
        ' minus after an operator, a trailing operator, unbalanced or empty parentheses, and a
        ' number written right before a parenthesis.
        Assert.Equal(-987654321.123457, EzCal_StrToVal(sExpression))
    End Sub
End Class
