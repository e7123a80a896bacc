Imports AcadApplication = Autodesk.AutoCAD.ApplicationServices.Application

Public Class EzPstairTests
    Public Sub New()
        LoadWithIni()
        OpenDrawing()
        ' Not kept in USERS5 by every writer: a new session starts with the plain, non-SFT set.
        iEzPstair_3P = 0
        bEzPstair_IsSFT = False
    End Sub

    <Fact>
    Public Sub UsersFiveOpensItsTypeAndOkWritesTheEditedValuesBack()
        AcadApplication.SetSystemVariable("USERS5", " 300, 250, 60, 60, 30, 5, 5, 8, 10, 9, 8, 2, 0,1,0,0")
        RunCommand("EZPSTAIR", "",
            Dialog(Of EzPstair2)(
            Sub(f)
                Assert.Equal("300", f.TextBox1.Text)
                Assert.Equal("9", f.TextBox10.Text)
                Assert.True(f.CheckBox1.Checked)
                f.TextBox2.Text = "260"
                f.Button1.PerformClick()
            End Sub))
        Assert.Equal(" 300, 260, 60, 60, 30, 5, 5, 8, 10, 9, 8, 2, 0,1,0,0", AcadApplication.GetSystemVariable("USERS5"))
    End Sub
End Class
