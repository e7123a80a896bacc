Imports AcadApplication = Autodesk.AutoCAD.ApplicationServices.Application

Public Class EzPstairTests
    Public Sub New()
        LoadWithIni()
        OpenDrawing()
        ' These have no default in EzPstair_Main and keep an earlier run's values; a session starts
        ' with them cleared.
        iEzPstair_3P = 0
        bEzPstair_HrOnOff = False
        bEzPstair_SlideOnOff = False
        bEzPstair_IsSFT = False
    End Sub

    <Fact>
    Public Sub UsersFiveOpensItsTypeAndOkWritesTheEditedValuesBack()
        ' USERS5 holds sixteen comma-separated values. The first fills TextBox1, the tenth fills
        ' TextBox10, and the twelfth, 2, opens the EzPstair2 dialog.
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
        ' OK writes every field back in the same layout, and only the second field changes, to
        ' 260.
        Assert.Equal(" 300, 260, 60, 60, 30, 5, 5, 8, 10, 9, 8, 2, 0,1,0,0", AcadApplication.GetSystemVariable("USERS5"))
    End Sub

    <Fact>
    Public Sub ChangingTypeAndThreePointOpensTheirDialogAndCancelWritesTypeZero()
        AcadApplication.SetSystemVariable("USERS5", " 300, 250, 60, 60, 30, 5, 5, 8, 10, 9, 8, 2, 0,1,0,0")
        ' Choosing index 4 of the type list moves to the EzPstairL dialog, and its CheckBox3 moves
        ' on to the three-point form, which still shows the first value 300.
        RunCommand("EZPSTAIR", "",
            Dialog(Of EzPstair2)(Sub(f) f.ComboBox1.SelectedIndex = 4),
            Dialog(Of EzPstairL)(Sub(f) f.CheckBox3.Checked = True),
            Dialog(Of EzPstairL_3P)(
            Sub(f)
                Assert.Equal("300", f.TextBox1.Text)
                f.Button2.PerformClick()
            End Sub))
        ' Cancel writes the twelfth field as 0 and the thirteenth as 1, and the other values stay
        ' as they were read.
        Assert.Equal(" 300, 250, 60, 60, 30, 5, 5, 8, 10, 9, 8,0, 1,1,0,0", AcadApplication.GetSystemVariable("USERS5"))
        ' The next run after a cancel opens the default type 1.
        RunCommand("EZPSTAIR", "", Dialog(Of EzPstair_3P)(Sub(f) f.Button2.PerformClick()))
    End Sub

    <Fact>
    Public Sub EmptyUsersFiveOpensTypeOneWithTheDefaults()
        ' With USERS5 empty, the type 1 dialog opens with 210 and the first list entry selected,
        ' and OK writes the full default string.
        RunCommand("EZPSTAIR", "",
            Dialog(Of EzPstair)(
            Sub(f)
                Assert.Equal("210", f.TextBox1.Text)
                Assert.Equal(0, f.ComboBox1.SelectedIndex)
                f.Button1.PerformClick()
            End Sub))
        Assert.Equal(" 210, 210, 60, 60, 30, 5, 5, 8, 10, 8, 8, 1, 0,0,0,0", AcadApplication.GetSystemVariable("USERS5"))
    End Sub
End Class
