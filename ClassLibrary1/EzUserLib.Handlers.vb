Partial Class EzUserLib
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each category button makes its own category current and shows it from its first page.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The number set here is also the index Button44 uses into sgEzUserLibCatName, so category
        ' buttons 1 to 40 map one to one onto entries 1 to 40 of that array, and a rename always
        ' goes to the category chosen last.
        igEzUserLibCurCatNum = 1
        ' SwitchCat takes no argument, so every category handler assigns igEzUserLibCurCatNum
        ' before the call.
        Call SwitchCat()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Pressing the button of the category already shown still runs SwitchCat again.
        igEzUserLibCurCatNum = 2
        Call SwitchCat()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        igEzUserLibCurCatNum = 3
        Call SwitchCat()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        igEzUserLibCurCatNum = 4
        Call SwitchCat()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        igEzUserLibCurCatNum = 5
        Call SwitchCat()
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        igEzUserLibCurCatNum = 6
        Call SwitchCat()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        igEzUserLibCurCatNum = 7
        Call SwitchCat()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        igEzUserLibCurCatNum = 8
        Call SwitchCat()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        igEzUserLibCurCatNum = 9
        Call SwitchCat()
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        igEzUserLibCurCatNum = 10
        Call SwitchCat()
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        igEzUserLibCurCatNum = 11
        Call SwitchCat()
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        igEzUserLibCurCatNum = 12
        Call SwitchCat()
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        igEzUserLibCurCatNum = 13
        Call SwitchCat()
    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        igEzUserLibCurCatNum = 14
        Call SwitchCat()
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        igEzUserLibCurCatNum = 15
        Call SwitchCat()
    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        igEzUserLibCurCatNum = 16
        Call SwitchCat()
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        igEzUserLibCurCatNum = 17
        Call SwitchCat()
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        igEzUserLibCurCatNum = 18
        Call SwitchCat()
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        igEzUserLibCurCatNum = 19
        Call SwitchCat()
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        igEzUserLibCurCatNum = 20
        Call SwitchCat()
    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        igEzUserLibCurCatNum = 21
        Call SwitchCat()
    End Sub
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        igEzUserLibCurCatNum = 22
        Call SwitchCat()
    End Sub
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        igEzUserLibCurCatNum = 23
        Call SwitchCat()
    End Sub
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        igEzUserLibCurCatNum = 24
        Call SwitchCat()
    End Sub
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        igEzUserLibCurCatNum = 25
        Call SwitchCat()
    End Sub
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        igEzUserLibCurCatNum = 26
        Call SwitchCat()
    End Sub
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        igEzUserLibCurCatNum = 27
        Call SwitchCat()
    End Sub
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        igEzUserLibCurCatNum = 28
        Call SwitchCat()
    End Sub
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        igEzUserLibCurCatNum = 29
        Call SwitchCat()
    End Sub
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        igEzUserLibCurCatNum = 30
        Call SwitchCat()
    End Sub
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        igEzUserLibCurCatNum = 31
        Call SwitchCat()
    End Sub
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        igEzUserLibCurCatNum = 32
        Call SwitchCat()
    End Sub
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        igEzUserLibCurCatNum = 33
        Call SwitchCat()
    End Sub
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        igEzUserLibCurCatNum = 34
        Call SwitchCat()
    End Sub
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        igEzUserLibCurCatNum = 35
        Call SwitchCat()
    End Sub
    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        igEzUserLibCurCatNum = 36
        Call SwitchCat()
    End Sub
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        igEzUserLibCurCatNum = 37
        Call SwitchCat()
    End Sub
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        igEzUserLibCurCatNum = 38
        Call SwitchCat()
    End Sub
    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        igEzUserLibCurCatNum = 39
        Call SwitchCat()
    End Sub
    ''' <summary>
    ''' Button40 sets the highest category number in this form, so sgEzUserLibCatName has to accept
    ''' index 40 for a rename of this category to be stored.
    ''' </summary>
    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        igEzUserLibCurCatNum = 40
        Call SwitchCat()
    End Sub

    ''' <summary>
    ''' The next and previous pages show 50 previews each; the page never goes below 1.
    ''' </summary>
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        ' The page is raised before the display calls so that DispImage works from the new page;
        ' with 50 cells a page, page 3 starts at file (3 - 1) * 50 + 1 = 101.
        igEzUserLibCurPage = igEzUserLibCurPage + 1
        ' Both page buttons run ClearImage, DispImage and Image_ClickChange in this order once the
        ' page number has changed; neither handler itself resets igEzUserLibImage_Click_Now.
        Call ClearImage()
        Call DispImage()
        Call Image_ClickChange()
    End Sub
    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        ' On page 1 the page stays at 1, but the previews are still cleared and drawn again, so
        ' the previous-page button on the first page only repaints it.
        If igEzUserLibCurPage > 1 Then igEzUserLibCurPage = igEzUserLibCurPage - 1
        Call ClearImage()
        Call DispImage()
        Call Image_ClickChange()
    End Sub

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        ' The picture dialog is shown modally and its result is not read; igFormSelNum is not set
        ' and this form stays open afterwards.
        Dim myform As New EzUserLibIncPic
        myform.ShowDialog()
    End Sub

    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        ' The choices reported through igFormSelNum are 1 here, 2 from Button46, 3 from the rename
        ' in Button44, and 4 from Button45 or a preview double-click through InsBlock.
        igFormSelNum = 1
        ' DialogResult is set before Close so that the caller sees OK; closing the window any
        ' other way, such as its close box, gives Cancel instead.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' A click on a preview selects its slot; DispSelection repaints the highlight and the title.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' A single click never closes the form; only a double-click or one of the action buttons
        ' does.
        igEzUserLibImage_Click_Now = 1
        ' DispSelection takes no argument, so the cell number has to be stored first, as in every
        ' preview handler.
        Call DispSelection()
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Each handler sets a fixed cell and ignores sender, so the number in the handler's name
        ' and the value it assigns must agree, or a click on one preview would select another.
        igEzUserLibImage_Click_Now = 2
        Call DispSelection()
    End Sub
    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        igEzUserLibImage_Click_Now = 3
        Call DispSelection()
    End Sub
    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        igEzUserLibImage_Click_Now = 4
        Call DispSelection()
    End Sub
    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        igEzUserLibImage_Click_Now = 5
        Call DispSelection()
    End Sub
    Private Sub PictureBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        igEzUserLibImage_Click_Now = 6
        Call DispSelection()
    End Sub
    Private Sub PictureBox7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        igEzUserLibImage_Click_Now = 7
        Call DispSelection()
    End Sub
    Private Sub PictureBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        igEzUserLibImage_Click_Now = 8
        Call DispSelection()
    End Sub
    Private Sub PictureBox9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        igEzUserLibImage_Click_Now = 9
        Call DispSelection()
    End Sub
    Private Sub PictureBox10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        igEzUserLibImage_Click_Now = 10
        Call DispSelection()
    End Sub
    Private Sub PictureBox11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        igEzUserLibImage_Click_Now = 11
        Call DispSelection()
    End Sub
    Private Sub PictureBox12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        igEzUserLibImage_Click_Now = 12
        Call DispSelection()
    End Sub
    Private Sub PictureBox13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        igEzUserLibImage_Click_Now = 13
        Call DispSelection()
    End Sub
    Private Sub PictureBox14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        igEzUserLibImage_Click_Now = 14
        Call DispSelection()
    End Sub
    Private Sub PictureBox15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        igEzUserLibImage_Click_Now = 15
        Call DispSelection()
    End Sub
    ''' <summary>
    ''' On page 2 this cell stands for file (2 - 1) * 50 + 16 = 66.
    ''' </summary>
    Private Sub PictureBox16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox16.Click
        igEzUserLibImage_Click_Now = 16
        Call DispSelection()
    End Sub
    Private Sub PictureBox17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox17.Click
        igEzUserLibImage_Click_Now = 17
        Call DispSelection()
    End Sub
    Private Sub PictureBox18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox18.Click
        igEzUserLibImage_Click_Now = 18
        Call DispSelection()
    End Sub
    Private Sub PictureBox19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox19.Click
        igEzUserLibImage_Click_Now = 19
        Call DispSelection()
    End Sub
    Private Sub PictureBox20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox20.Click
        igEzUserLibImage_Click_Now = 20
        Call DispSelection()
    End Sub
    Private Sub PictureBox21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox21.Click
        igEzUserLibImage_Click_Now = 21
        Call DispSelection()
    End Sub
    Private Sub PictureBox22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox22.Click
        igEzUserLibImage_Click_Now = 22
        Call DispSelection()
    End Sub
    Private Sub PictureBox23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox23.Click
        igEzUserLibImage_Click_Now = 23
        Call DispSelection()
    End Sub
    Private Sub PictureBox24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox24.Click
        igEzUserLibImage_Click_Now = 24
        Call DispSelection()
    End Sub
    Private Sub PictureBox25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox25.Click
        igEzUserLibImage_Click_Now = 25
        Call DispSelection()
    End Sub
    Private Sub PictureBox26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox26.Click
        igEzUserLibImage_Click_Now = 26
        Call DispSelection()
    End Sub
    Private Sub PictureBox27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox27.Click
        igEzUserLibImage_Click_Now = 27
        Call DispSelection()
    End Sub
    Private Sub PictureBox28_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox28.Click
        igEzUserLibImage_Click_Now = 28
        Call DispSelection()
    End Sub
    Private Sub PictureBox29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox29.Click
        igEzUserLibImage_Click_Now = 29
        Call DispSelection()
    End Sub
    Private Sub PictureBox30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox30.Click
        igEzUserLibImage_Click_Now = 30
        Call DispSelection()
    End Sub
    Private Sub PictureBox31_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox31.Click
        igEzUserLibImage_Click_Now = 31
        Call DispSelection()
    End Sub
    Private Sub PictureBox32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox32.Click
        igEzUserLibImage_Click_Now = 32
        Call DispSelection()
    End Sub
    Private Sub PictureBox33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox33.Click
        igEzUserLibImage_Click_Now = 33
        Call DispSelection()
    End Sub
    Private Sub PictureBox34_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox34.Click
        igEzUserLibImage_Click_Now = 34
        Call DispSelection()
    End Sub
    Private Sub PictureBox35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox35.Click
        igEzUserLibImage_Click_Now = 35
        Call DispSelection()
    End Sub
    Private Sub PictureBox36_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox36.Click
        igEzUserLibImage_Click_Now = 36
        Call DispSelection()
    End Sub
    Private Sub PictureBox37_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox37.Click
        igEzUserLibImage_Click_Now = 37
        Call DispSelection()
    End Sub
    Private Sub PictureBox38_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox38.Click
        igEzUserLibImage_Click_Now = 38
        Call DispSelection()
    End Sub
    Private Sub PictureBox39_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox39.Click
        igEzUserLibImage_Click_Now = 39
        Call DispSelection()
    End Sub
    Private Sub PictureBox40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox40.Click
        igEzUserLibImage_Click_Now = 40
        Call DispSelection()
    End Sub
    Private Sub PictureBox41_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox41.Click
        igEzUserLibImage_Click_Now = 41
        Call DispSelection()
    End Sub
    Private Sub PictureBox42_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox42.Click
        igEzUserLibImage_Click_Now = 42
        Call DispSelection()
    End Sub
    Private Sub PictureBox43_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox43.Click
        igEzUserLibImage_Click_Now = 43
        Call DispSelection()
    End Sub
    Private Sub PictureBox44_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox44.Click
        igEzUserLibImage_Click_Now = 44
        Call DispSelection()
    End Sub
    Private Sub PictureBox45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox45.Click
        igEzUserLibImage_Click_Now = 45
        Call DispSelection()
    End Sub
    Private Sub PictureBox46_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox46.Click
        igEzUserLibImage_Click_Now = 46
        Call DispSelection()
    End Sub
    Private Sub PictureBox47_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox47.Click
        igEzUserLibImage_Click_Now = 47
        Call DispSelection()
    End Sub
    Private Sub PictureBox48_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox48.Click
        igEzUserLibImage_Click_Now = 48
        Call DispSelection()
    End Sub
    Private Sub PictureBox49_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox49.Click
        igEzUserLibImage_Click_Now = 49
        Call DispSelection()
    End Sub
    ''' <summary>
    ''' Cell 50 is the last on a page: page 2, cell 50 is file 100, and the next file, 101, is cell
    ''' 1 of page 3.
    ''' </summary>
    Private Sub PictureBox50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox50.Click
        igEzUserLibImage_Click_Now = 50
        Call DispSelection()
    End Sub

    ''' <summary>
    ''' Windows Forms raises Click before DoubleClick, so PictureBox1_Click has already set cell 1
    ''' and called DispSelection; this handler sets the cell again and goes straight on to InsBlock.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        igEzUserLibImage_Click_Now = 1
        ' InsBlock takes no argument and does not read the cell itself, so the cell number stays
        ' in igEzUserLibImage_Click_Now for whatever acts on choice 4 once the dialog has closed.
        Call InsBlock()
    End Sub
    Private Sub PictureBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.DoubleClick
        igEzUserLibImage_Click_Now = 2
        Call InsBlock()
    End Sub
    Private Sub PictureBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.DoubleClick
        igEzUserLibImage_Click_Now = 3
        Call InsBlock()
    End Sub
    Private Sub PictureBox4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.DoubleClick
        igEzUserLibImage_Click_Now = 4
        Call InsBlock()
    End Sub
    Private Sub PictureBox5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.DoubleClick
        igEzUserLibImage_Click_Now = 5
        Call InsBlock()
    End Sub
    Private Sub PictureBox6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.DoubleClick
        igEzUserLibImage_Click_Now = 6
        Call InsBlock()
    End Sub
    Private Sub PictureBox7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.DoubleClick
        igEzUserLibImage_Click_Now = 7
        Call InsBlock()
    End Sub
    Private Sub PictureBox8_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.DoubleClick
        igEzUserLibImage_Click_Now = 8
        Call InsBlock()
    End Sub
    Private Sub PictureBox9_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.DoubleClick
        igEzUserLibImage_Click_Now = 9
        Call InsBlock()
    End Sub
    ''' <summary>
    ''' On page 3, cell 10 gives (3 - 1) * 50 + 10 = 110.
    ''' </summary>
    Private Sub PictureBox10_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.DoubleClick
        igEzUserLibImage_Click_Now = 10
        Call InsBlock()
    End Sub
    Private Sub PictureBox11_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.DoubleClick
        igEzUserLibImage_Click_Now = 11
        Call InsBlock()
    End Sub
    Private Sub PictureBox12_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.DoubleClick
        igEzUserLibImage_Click_Now = 12
        Call InsBlock()
    End Sub
    Private Sub PictureBox13_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.DoubleClick
        igEzUserLibImage_Click_Now = 13
        Call InsBlock()
    End Sub
    Private Sub PictureBox14_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox14.DoubleClick
        igEzUserLibImage_Click_Now = 14
        Call InsBlock()
    End Sub
    Private Sub PictureBox15_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox15.DoubleClick
        igEzUserLibImage_Click_Now = 15
        Call InsBlock()
    End Sub
    Private Sub PictureBox16_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox16.DoubleClick
        igEzUserLibImage_Click_Now = 16
        Call InsBlock()
    End Sub
    Private Sub PictureBox17_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox17.DoubleClick
        igEzUserLibImage_Click_Now = 17
        Call InsBlock()
    End Sub
    Private Sub PictureBox18_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox18.DoubleClick
        igEzUserLibImage_Click_Now = 18
        Call InsBlock()
    End Sub
    Private Sub PictureBox19_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox19.DoubleClick
        igEzUserLibImage_Click_Now = 19
        Call InsBlock()
    End Sub
    Private Sub PictureBox20_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox20.DoubleClick
        igEzUserLibImage_Click_Now = 20
        Call InsBlock()
    End Sub
    Private Sub PictureBox21_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox21.DoubleClick
        igEzUserLibImage_Click_Now = 21
        Call InsBlock()
    End Sub
    Private Sub PictureBox22_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox22.DoubleClick
        igEzUserLibImage_Click_Now = 22
        Call InsBlock()
    End Sub
    Private Sub PictureBox23_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox23.DoubleClick
        igEzUserLibImage_Click_Now = 23
        Call InsBlock()
    End Sub
    Private Sub PictureBox24_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox24.DoubleClick
        igEzUserLibImage_Click_Now = 24
        Call InsBlock()
    End Sub
    Private Sub PictureBox25_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox25.DoubleClick
        igEzUserLibImage_Click_Now = 25
        Call InsBlock()
    End Sub
    Private Sub PictureBox26_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox26.DoubleClick
        igEzUserLibImage_Click_Now = 26
        Call InsBlock()
    End Sub
    Private Sub PictureBox27_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox27.DoubleClick
        igEzUserLibImage_Click_Now = 27
        Call InsBlock()
    End Sub
    Private Sub PictureBox28_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox28.DoubleClick
        igEzUserLibImage_Click_Now = 28
        Call InsBlock()
    End Sub
    Private Sub PictureBox29_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox29.DoubleClick
        igEzUserLibImage_Click_Now = 29
        Call InsBlock()
    End Sub
    Private Sub PictureBox30_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox30.DoubleClick
        igEzUserLibImage_Click_Now = 30
        Call InsBlock()
    End Sub
    Private Sub PictureBox31_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox31.DoubleClick
        igEzUserLibImage_Click_Now = 31
        Call InsBlock()
    End Sub

    ''' <summary>
    ''' Each preview sets its own cell number, 1 to 50 on the current page. The file number adds
    ''' (page - 1) * 50 to it.
    ''' </summary>
    Private Sub PictureBox32_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox32.DoubleClick
        ' On page 4, cell 32 gives (4 - 1) * 50 + 32 = 182.
        igEzUserLibImage_Click_Now = 32
        Call InsBlock()
    End Sub
    Private Sub PictureBox33_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox33.DoubleClick
        igEzUserLibImage_Click_Now = 33
        Call InsBlock()
    End Sub
    Private Sub PictureBox34_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox34.DoubleClick
        igEzUserLibImage_Click_Now = 34
        Call InsBlock()
    End Sub
    Private Sub PictureBox35_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox35.DoubleClick
        igEzUserLibImage_Click_Now = 35
        Call InsBlock()
    End Sub
    Private Sub PictureBox36_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox36.DoubleClick
        igEzUserLibImage_Click_Now = 36
        Call InsBlock()
    End Sub
    Private Sub PictureBox37_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox37.DoubleClick
        igEzUserLibImage_Click_Now = 37
        Call InsBlock()
    End Sub
    Private Sub PictureBox38_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox38.DoubleClick
        igEzUserLibImage_Click_Now = 38
        Call InsBlock()
    End Sub
    Private Sub PictureBox39_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox39.DoubleClick
        igEzUserLibImage_Click_Now = 39
        Call InsBlock()
    End Sub
    Private Sub PictureBox40_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox40.DoubleClick
        igEzUserLibImage_Click_Now = 40
        Call InsBlock()
    End Sub
    Private Sub PictureBox41_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox41.DoubleClick
        igEzUserLibImage_Click_Now = 41
        Call InsBlock()
    End Sub
    Private Sub PictureBox42_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox42.DoubleClick
        igEzUserLibImage_Click_Now = 42
        Call InsBlock()
    End Sub
    Private Sub PictureBox43_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox43.DoubleClick
        igEzUserLibImage_Click_Now = 43
        Call InsBlock()
    End Sub
    Private Sub PictureBox44_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox44.DoubleClick
        igEzUserLibImage_Click_Now = 44
        Call InsBlock()
    End Sub
    Private Sub PictureBox45_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox45.DoubleClick
        igEzUserLibImage_Click_Now = 45
        Call InsBlock()
    End Sub
    Private Sub PictureBox46_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox46.DoubleClick
        igEzUserLibImage_Click_Now = 46
        Call InsBlock()
    End Sub
    Private Sub PictureBox47_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox47.DoubleClick
        igEzUserLibImage_Click_Now = 47
        Call InsBlock()
    End Sub
    Private Sub PictureBox48_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox48.DoubleClick
        igEzUserLibImage_Click_Now = 48
        Call InsBlock()
    End Sub
    Private Sub PictureBox49_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox49.DoubleClick
        igEzUserLibImage_Click_Now = 49
        Call InsBlock()
    End Sub
    ''' <summary>
    ''' On page 1 the cell and the file number are the same, so cell 50 is file 50.
    ''' </summary>
    Private Sub PictureBox50_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox50.DoubleClick
        igEzUserLibImage_Click_Now = 50
        Call InsBlock()
    End Sub

    ''' <summary>
    ''' Each action button only records its choice in igFormSelNum and closes with OK.
    ''' EzUserLib_Main runs the action after the dialog is gone.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        ' Choice 2 does not read the layer and scale fields, unlike choice 4, so edits in
        ' ComboBox1 or TextBox2 are not kept when this button closes the form.
        igFormSelNum = 2
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Blank text keeps the current name. The name list is still written once the dialog closes.
    ''' </summary>
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        ' igFormSelNum is set before the text check, so choice 3 is reported even when the text is
        ' blank and no name changes.
        igFormSelNum = 3
        If TextBox1.Text <> "" Then
            ' The name is stored as typed, with no trimming; text of only spaces is not blank here
            ' and replaces the name.
            sgEzUserLibCatName(igEzUserLibCurCatNum) = TextBox1.Text
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        Return
    End Sub

    ''' <summary>
    ''' Button45 and InsBlock store the same two fields and report the same choice, so a change to
    ''' one has to be made in the other as well.
    ''' </summary>
    Private Sub Button45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button45.Click
        ' The layer name is taken as typed, even when empty; no check against the drawing's layers
        ' is made here.
        sgEzUserLibInsLayer = ComboBox1.Text
        ' Val returns 0 for text that is not a number, and zero or a negative value keeps the
        ' previous scale. The Double is rounded into an Integer, so 2.5 becomes 2 and 1.6 becomes 2.
        If Val(TextBox2.Text) > 0 Then igEzUserLibInsSca = Val(TextBox2.Text)
        ' Choice 4 is reached both here and from every preview double-click, so whatever acts on
        ' it gets the stored layer and scale the same way from either path.
        igFormSelNum = 4
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Does the same as Button45. The preview double-clicks use it to insert with the layer and
    ''' scale currently shown on the form.
    ''' </summary>
    Private Sub InsBlock()
        ' A double-click reads ComboBox1 and TextBox2 again, so an edit of the layer or scale made
        ' before it applies to this insert and stays in sgEzUserLibInsLayer and igEzUserLibInsSca
        ' afterwards.
        sgEzUserLibInsLayer = ComboBox1.Text
        ' Val reads the leading number and stops at the first character it can't use, so "3 cm"
        ' gives 3, while "x3" gives 0 and keeps the previous scale.
        If Val(TextBox2.Text) > 0 Then igEzUserLibInsSca = Val(TextBox2.Text)
        ' Setting choice 4 after the two fields means both are already stored when the form
        ' closes.
        igFormSelNum = 4
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
