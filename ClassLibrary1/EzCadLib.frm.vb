' Shows one page of up to fifty .wmf previews from a user library in a grid of picture boxes, and
' arranges the form around a variable number of category buttons. DispImage turns the current
' category number held in EzUserLib_Sub into a folder and file prefix. DispImage_LoadPicture adds
' the page offset and the slot number to that prefix to reach one file per box, loads the file
' when the existence check passes, and sets the box background color in either case. ClearImage
' empties the boxes so that a later DispImage shows only the current category and page.
' Layout_main reads the total category count and calls one of four layout routines, each of which
' shows or hides Button11 to Button40 in whole rows of ten, moves the five picture rows and the
' bottom row of controls down by the height of the shown button rows, and sets the form height to
' match.
Partial Public Class EzUserLib
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one slot, iSeq from 1 to 50, of the current page, using the folder and file prefix
    ''' sS1$ built by DispImage. Slot n always maps to PictureBoxn in both branches. An iSeq outside
    ''' 1 to 50 matches no Case in either branch, so no box is changed.
    ''' </summary>
    Private Sub DispImage_LoadPicture(ByVal iSeq As Integer, ByVal sS1$)
        '2018-2-2

        Dim sS2$
        ' The file number counts across pages. Because & binds more loosely than * and +, (page -
        ' 1) * 50 + iSeq is summed first and then appended as digits. With page 2 and slot 7 that
        ' is 1 * 50 + 7 = 57, so a prefix ending in ezu03- becomes ezu03-57.wmf. Page 1 covers
        ' numbers 1 to 50 and page 3 covers 101 to 150, with no zero padding. The full name then
        ' goes through EzUtl_ChkFileBackSlash before the existence check.
        sS2$ = EzUtl_ChkFileBackSlash(sS1$ & (EzUserLib_Sub.igEzUserLibCurPage - 1) * 50 + iSeq & ".wmf")

        ' Only a True result from bgEzFile_FileExist leads to a file read. Any other result goes
        ' to the Else branch, which touches nothing but the color.
        If EzFileDir.bgEzFile_FileExist(sS2$) = True Then
            ' Every case does the same two steps for its own box. Image.FromFile reads the file
            ' into a new Image that the box takes, and BackColor is set to LPictureColor, which
            ' shows behind any part of the box the picture does not cover. A file that exists but
            ' cannot be read as an image makes FromFile throw. Nothing in this method catches
            ' that, so the exception reaches DispImage and the later slots of that call are not
            ' loaded.
            Select Case iSeq
                Case 1
                    PictureBox1.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox1.BackColor = LPictureColor
                Case 2
                    PictureBox2.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox2.BackColor = LPictureColor
                Case 3
                    PictureBox3.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox3.BackColor = LPictureColor
                Case 4
                    PictureBox4.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox4.BackColor = LPictureColor
                Case 5
                    PictureBox5.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox5.BackColor = LPictureColor
                Case 6
                    PictureBox6.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox6.BackColor = LPictureColor

                Case 7
                    PictureBox7.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox7.BackColor = LPictureColor
                Case 8
                    PictureBox8.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox8.BackColor = LPictureColor
                Case 9
                    PictureBox9.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox9.BackColor = LPictureColor
                Case 10
                    PictureBox10.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox10.BackColor = LPictureColor

                Case 11
                    PictureBox11.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox11.BackColor = LPictureColor
                Case 12
                    PictureBox12.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox12.BackColor = LPictureColor
                Case 13
                    PictureBox13.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox13.BackColor = LPictureColor
                Case 14
                    PictureBox14.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox14.BackColor = LPictureColor
                Case 15
                    PictureBox15.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox15.BackColor = LPictureColor

                Case 16
                    PictureBox16.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox16.BackColor = LPictureColor
                Case 17
                    PictureBox17.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox17.BackColor = LPictureColor
                Case 18
                    PictureBox18.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox18.BackColor = LPictureColor
                Case 19
                    PictureBox19.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox19.BackColor = LPictureColor
                Case 20
                    PictureBox20.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox20.BackColor = LPictureColor

                Case 21
                    PictureBox21.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox21.BackColor = LPictureColor
                Case 22
                    PictureBox22.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox22.BackColor = LPictureColor
                Case 23
                    PictureBox23.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox23.BackColor = LPictureColor
                Case 24
                    PictureBox24.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox24.BackColor = LPictureColor
                Case 25
                    PictureBox25.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox25.BackColor = LPictureColor

                Case 26
                    PictureBox26.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox26.BackColor = LPictureColor
                Case 27
                    PictureBox27.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox27.BackColor = LPictureColor
                Case 28
                    PictureBox28.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox28.BackColor = LPictureColor
                Case 29
                    PictureBox29.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox29.BackColor = LPictureColor
                Case 30
                    PictureBox30.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox30.BackColor = LPictureColor

                Case 31
                    PictureBox31.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox31.BackColor = LPictureColor
                Case 32
                    PictureBox32.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox32.BackColor = LPictureColor
                Case 33
                    PictureBox33.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox33.BackColor = LPictureColor
                Case 34
                    PictureBox34.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox34.BackColor = LPictureColor
                Case 35
                    PictureBox35.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox35.BackColor = LPictureColor

                Case 36
                    PictureBox36.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox36.BackColor = LPictureColor
                Case 37
                    PictureBox37.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox37.BackColor = LPictureColor
                Case 38
                    PictureBox38.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox38.BackColor = LPictureColor
                Case 39
                    PictureBox39.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox39.BackColor = LPictureColor
                Case 40
                    PictureBox40.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox40.BackColor = LPictureColor

                Case 41
                    PictureBox41.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox41.BackColor = LPictureColor
                Case 42
                    PictureBox42.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox42.BackColor = LPictureColor
                Case 43
                    PictureBox43.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox43.BackColor = LPictureColor
                Case 44
                    PictureBox44.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox44.BackColor = LPictureColor
                Case 45
                    PictureBox45.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox45.BackColor = LPictureColor

                Case 46
                    PictureBox46.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox46.BackColor = LPictureColor
                Case 47
                    PictureBox47.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox47.BackColor = LPictureColor
                Case 48
                    PictureBox48.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox48.BackColor = LPictureColor
                Case 49
                    PictureBox49.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox49.BackColor = LPictureColor
                Case 50
                    PictureBox50.Image = System.Drawing.Image.FromFile(sS2$) '显示分类图片
                    PictureBox50.BackColor = LPictureColor

            End Select
        Else
            ' With no file, only the matching box's background is set, so empty slots keep the
            ' same color as filled ones.
            Select Case iSeq
                Case 1
                    PictureBox1.BackColor = LPictureColor
                Case 2
                    PictureBox2.BackColor = LPictureColor
                Case 3
                    PictureBox3.BackColor = LPictureColor
                Case 4
                    PictureBox4.BackColor = LPictureColor
                Case 5
                    PictureBox5.BackColor = LPictureColor
                Case 6
                    PictureBox6.BackColor = LPictureColor
                Case 7
                    PictureBox7.BackColor = LPictureColor
                Case 8
                    PictureBox8.BackColor = LPictureColor
                Case 9
                    PictureBox9.BackColor = LPictureColor
                Case 10
                    PictureBox10.BackColor = LPictureColor
                Case 11
                    PictureBox11.BackColor = LPictureColor
                Case 12
                    PictureBox12.BackColor = LPictureColor
                Case 13
                    PictureBox13.BackColor = LPictureColor
                Case 14
                    PictureBox14.BackColor = LPictureColor
                Case 15
                    PictureBox15.BackColor = LPictureColor
                Case 16
                    PictureBox16.BackColor = LPictureColor
                Case 17
                    PictureBox17.BackColor = LPictureColor
                Case 18
                    PictureBox18.BackColor = LPictureColor
                Case 19
                    PictureBox19.BackColor = LPictureColor
                Case 20
                    PictureBox20.BackColor = LPictureColor

                Case 21
                    PictureBox21.BackColor = LPictureColor
                Case 22
                    PictureBox22.BackColor = LPictureColor
                Case 23
                    PictureBox23.BackColor = LPictureColor
                Case 24
                    PictureBox24.BackColor = LPictureColor
                Case 25
                    PictureBox25.BackColor = LPictureColor
                Case 26
                    PictureBox26.BackColor = LPictureColor
                Case 27
                    PictureBox27.BackColor = LPictureColor
                Case 28
                    PictureBox28.BackColor = LPictureColor
                Case 29
                    PictureBox29.BackColor = LPictureColor
                Case 30
                    PictureBox30.BackColor = LPictureColor

                Case 31
                    PictureBox31.BackColor = LPictureColor
                Case 32
                    PictureBox32.BackColor = LPictureColor
                Case 33
                    PictureBox33.BackColor = LPictureColor
                Case 34
                    PictureBox34.BackColor = LPictureColor
                Case 35
                    PictureBox35.BackColor = LPictureColor
                Case 36
                    PictureBox36.BackColor = LPictureColor
                Case 37
                    PictureBox37.BackColor = LPictureColor
                Case 38
                    PictureBox38.BackColor = LPictureColor
                Case 39
                    PictureBox39.BackColor = LPictureColor
                Case 40
                    PictureBox40.BackColor = LPictureColor

                Case 41
                    PictureBox41.BackColor = LPictureColor
                Case 42
                    PictureBox42.BackColor = LPictureColor
                Case 43
                    PictureBox43.BackColor = LPictureColor
                Case 44
                    PictureBox44.BackColor = LPictureColor
                Case 45
                    PictureBox45.BackColor = LPictureColor
                Case 46
                    PictureBox46.BackColor = LPictureColor
                Case 47
                    PictureBox47.BackColor = LPictureColor
                Case 48
                    PictureBox48.BackColor = LPictureColor
                Case 49
                    PictureBox49.BackColor = LPictureColor
                Case 50
                    PictureBox50.BackColor = LPictureColor

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Refreshes all fifty slots for the current category and page. The prefix depends only on the
    ''' category, so it is built once and passed to every slot. The page offset is applied per slot
    ''' inside DispImage_LoadPicture.
    ''' </summary>
    Private Sub DispImage()
        '2018-2-2

        Dim sS1$

        If EzUserLib_Sub.igEzUserLibCurCatNum < 10 Then
            sS1$ = EzUserLib_Sub.sgEzUserLibPath & "\usrlib0" & EzUserLib_Sub.igEzUserLibCurCatNum & "\ezu0" & EzUserLib_Sub.igEzUserLibCurCatNum & "-"
        Else
            sS1$ = EzUserLib_Sub.sgEzUserLibPath & "\usrlib" & EzUserLib_Sub.igEzUserLibCurCatNum & "\ezu" & EzUserLib_Sub.igEzUserLibCurCatNum & "-"
        End If

        ' Slots are loaded in order from 1 to 50. In every layout, boxes 1 to 5 take the five
        ' picture rows from top to bottom, then 6 to 10 do the same, and so on up to 46 to 50. On
        ' page 1, file 7 therefore lands in the second row together with boxes 2, 12, 17 and so on
        ' up to 47.
        Call DispImage_LoadPicture(1, sS1$)
        Call DispImage_LoadPicture(2, sS1$)
        Call DispImage_LoadPicture(3, sS1$)
        Call DispImage_LoadPicture(4, sS1$)
        Call DispImage_LoadPicture(5, sS1$)
        Call DispImage_LoadPicture(6, sS1$)
        Call DispImage_LoadPicture(7, sS1$)
        Call DispImage_LoadPicture(8, sS1$)
        Call DispImage_LoadPicture(9, sS1$)
        Call DispImage_LoadPicture(10, sS1$)
        Call DispImage_LoadPicture(11, sS1$)
        Call DispImage_LoadPicture(12, sS1$)
        Call DispImage_LoadPicture(13, sS1$)
        Call DispImage_LoadPicture(14, sS1$)
        Call DispImage_LoadPicture(15, sS1$)
        Call DispImage_LoadPicture(16, sS1$)
        Call DispImage_LoadPicture(17, sS1$)
        Call DispImage_LoadPicture(18, sS1$)
        Call DispImage_LoadPicture(19, sS1$)
        Call DispImage_LoadPicture(20, sS1$)
        Call DispImage_LoadPicture(21, sS1$)
        Call DispImage_LoadPicture(22, sS1$)
        Call DispImage_LoadPicture(23, sS1$)
        Call DispImage_LoadPicture(24, sS1$)
        Call DispImage_LoadPicture(25, sS1$)
        Call DispImage_LoadPicture(26, sS1$)
        Call DispImage_LoadPicture(27, sS1$)
        Call DispImage_LoadPicture(28, sS1$)
        Call DispImage_LoadPicture(29, sS1$)
        Call DispImage_LoadPicture(30, sS1$)
        Call DispImage_LoadPicture(31, sS1$)
        Call DispImage_LoadPicture(32, sS1$)
        Call DispImage_LoadPicture(33, sS1$)
        Call DispImage_LoadPicture(34, sS1$)
        Call DispImage_LoadPicture(35, sS1$)
        Call DispImage_LoadPicture(36, sS1$)
        Call DispImage_LoadPicture(37, sS1$)
        Call DispImage_LoadPicture(38, sS1$)
        Call DispImage_LoadPicture(39, sS1$)
        Call DispImage_LoadPicture(40, sS1$)
        Call DispImage_LoadPicture(41, sS1$)
        Call DispImage_LoadPicture(42, sS1$)
        Call DispImage_LoadPicture(43, sS1$)
        Call DispImage_LoadPicture(44, sS1$)
        Call DispImage_LoadPicture(45, sS1$)
        Call DispImage_LoadPicture(46, sS1$)
        Call DispImage_LoadPicture(47, sS1$)
        Call DispImage_LoadPicture(48, sS1$)
        Call DispImage_LoadPicture(49, sS1$)
        Call DispImage_LoadPicture(50, sS1$)

    End Sub

    ''' <summary>
    ''' Disposes and drops the picture of all fifty boxes, which closes their files, and leaves
    ''' their background color unchanged. It has to run before DispImage on a page or category
    ''' change, because DispImage_LoadPicture keeps a box's old picture when that box's file is
    ''' missing.
    ''' </summary>
    Private Sub ClearImage()
        '2018-2-2

        For Each oCtl As Control In Me.Controls
            ' The type test comes before the cast, so buttons, text boxes and other controls are
            ' skipped. The Nothing test keeps Dispose from being called on an empty box.
            ' Me.Controls lists only controls placed directly on the form, so boxes inside another
            ' container are not reached by this loop.
            If TypeOf oCtl Is PictureBox AndAlso CType(oCtl, PictureBox).Image IsNot Nothing Then
                ' Dispose releases the image data but leaves the Image property pointing at the
                ' released object. That is why the fifty named boxes are set to Nothing
                ' afterwards.
                CType(oCtl, PictureBox).Image.Dispose()
            End If
        Next
        ' Dropping the reference after Dispose stops the box from painting an image that has
        ' already been released, which raises an error on the next repaint. These assignments
        ' reach PictureBox1 to PictureBox50 by name, whatever container they sit in.
        PictureBox1.Image = Nothing
        PictureBox2.Image = Nothing
        PictureBox3.Image = Nothing
        PictureBox4.Image = Nothing
        PictureBox5.Image = Nothing
        PictureBox6.Image = Nothing
        PictureBox7.Image = Nothing
        PictureBox8.Image = Nothing
        PictureBox9.Image = Nothing
        PictureBox10.Image = Nothing

        PictureBox11.Image = Nothing
        PictureBox12.Image = Nothing
        PictureBox13.Image = Nothing
        PictureBox14.Image = Nothing
        PictureBox15.Image = Nothing
        PictureBox16.Image = Nothing
        PictureBox17.Image = Nothing
        PictureBox18.Image = Nothing
        PictureBox19.Image = Nothing
        PictureBox20.Image = Nothing

        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing
        PictureBox25.Image = Nothing
        PictureBox26.Image = Nothing
        PictureBox27.Image = Nothing
        PictureBox28.Image = Nothing
        PictureBox29.Image = Nothing
        PictureBox30.Image = Nothing

        PictureBox31.Image = Nothing
        PictureBox32.Image = Nothing
        PictureBox33.Image = Nothing
        PictureBox34.Image = Nothing
        PictureBox35.Image = Nothing
        PictureBox36.Image = Nothing
        PictureBox37.Image = Nothing
        PictureBox38.Image = Nothing
        PictureBox39.Image = Nothing
        PictureBox40.Image = Nothing

        PictureBox41.Image = Nothing
        PictureBox42.Image = Nothing
        PictureBox43.Image = Nothing
        PictureBox44.Image = Nothing
        PictureBox45.Image = Nothing
        PictureBox46.Image = Nothing
        PictureBox47.Image = Nothing
        PictureBox48.Image = Nothing
        PictureBox49.Image = Nothing
        PictureBox50.Image = Nothing

    End Sub

    ''' <summary>
    ''' Picks the layout by the category count from ez.ini: up to 10 categories take one row of
    ''' buttons, up to 20 two, up to 30 three, and more four.
    ''' </summary>
    Private Sub Layout_main()
        ' Cases are tested in order, so each range covers only the part above the previous bound.
        ' A count of 15 goes to Layout_20 and 25 goes to Layout_30. A count of zero or below falls
        ' into the first case.
        Select Case igEzUserLibTotCatNum
            Case Is <= 10
                Layout_10()
            Case Is <= 20
                Layout_20()
            Case Is <= 30
                Layout_30()
            ' Counts above 40 still get Layout_40, which shows Button11 to Button40 and nothing
            ' beyond them.
            Case Else
                Layout_40()
        End Select
    End Sub

    ''' <summary>
    ''' Layout for one button row: hides Button11 to Button40 and moves the grid up to the first-row
    ''' position. No layout routine touches Button1 to Button10. Every layout routine writes the
    ''' visibility of all thirty buttons from 11 to 40, and the Top of all fifty picture boxes and
    ''' every bottom control. Switching from any layout to any other therefore leaves no setting
    ''' behind from the earlier one.
    ''' </summary>
    Private Sub Layout_10()
        '2018-1-25

        Button11.Visible = False
        Button12.Visible = False
        Button13.Visible = False
        Button14.Visible = False
        Button15.Visible = False
        Button16.Visible = False
        Button17.Visible = False
        Button18.Visible = False
        Button19.Visible = False
        Button20.Visible = False

        Button21.Visible = False
        Button22.Visible = False
        Button23.Visible = False
        Button24.Visible = False
        Button25.Visible = False
        Button26.Visible = False
        Button27.Visible = False
        Button28.Visible = False
        Button29.Visible = False
        Button30.Visible = False

        Button31.Visible = False
        Button32.Visible = False
        Button33.Visible = False
        Button34.Visible = False
        Button35.Visible = False
        Button36.Visible = False
        Button37.Visible = False
        Button38.Visible = False
        Button39.Visible = False
        Button40.Visible = False

        ' The first picture row comes from a field, but the four rows below it are fixed literals
        ' 72 pixels apart: 110, 182, 254 and 326. Changing iImage_Top_1Row does not move them, so
        ' keeping even spacing means changing those literals as well.
        PictureBox1.Top = iImage_Top_1Row
        PictureBox6.Top = iImage_Top_1Row
        PictureBox11.Top = iImage_Top_1Row
        PictureBox16.Top = iImage_Top_1Row
        PictureBox21.Top = iImage_Top_1Row
        PictureBox26.Top = iImage_Top_1Row
        PictureBox31.Top = iImage_Top_1Row
        PictureBox36.Top = iImage_Top_1Row
        PictureBox41.Top = iImage_Top_1Row
        PictureBox46.Top = iImage_Top_1Row

        ' Each of the four blocks below sets one picture row, made of every fifth box starting
        ' from 2, 3, 4 and 5 in turn.
        PictureBox2.Top = 110
        PictureBox7.Top = 110
        PictureBox12.Top = 110
        PictureBox17.Top = 110
        PictureBox22.Top = 110
        PictureBox27.Top = 110
        PictureBox32.Top = 110
        PictureBox37.Top = 110
        PictureBox42.Top = 110
        PictureBox47.Top = 110

        PictureBox3.Top = 182
        PictureBox8.Top = 182
        PictureBox13.Top = 182
        PictureBox18.Top = 182
        PictureBox23.Top = 182
        PictureBox28.Top = 182
        PictureBox33.Top = 182
        PictureBox38.Top = 182
        PictureBox43.Top = 182
        PictureBox48.Top = 182

        PictureBox4.Top = 254
        PictureBox9.Top = 254
        PictureBox14.Top = 254
        PictureBox19.Top = 254
        PictureBox24.Top = 254
        PictureBox29.Top = 254
        PictureBox34.Top = 254
        PictureBox39.Top = 254
        PictureBox44.Top = 254
        PictureBox49.Top = 254

        PictureBox5.Top = 326
        PictureBox10.Top = 326
        PictureBox15.Top = 326
        PictureBox20.Top = 326
        PictureBox25.Top = 326
        PictureBox30.Top = 326
        PictureBox35.Top = 326
        PictureBox40.Top = 326
        PictureBox45.Top = 326
        PictureBox50.Top = 326

        ' The bottom controls sit one more 72-pixel step below the fifth picture row, at 326 + 72
        ' = 398. They share one Top so they line up as a single row.
        Button41.Top = 398
        Button42.Top = 398
        Button43.Top = 398
        Button44.Top = 398
        Button45.Top = 398
        Button46.Top = 398
        Button47.Top = 398
        TextBox1.Top = 398
        TextBox2.Top = 398

        ' Label1 sits 6 pixels lower than the controls beside it, 404 against 398. Every layout
        ' keeps this same 6-pixel offset.
        Label1.Top = 404
        ComboBox1.Top = 398

        ' The height comes from a per-layout field and is not computed from the Top values above.
        ' Moving the bottom row here therefore needs the matching height field changed too.
        Me.Height = iEzUserLibHeigh_1

    End Sub

    ''' <summary>
    ''' Layout for two button rows. It shows Button11 to Button20 and hides 21 to 40. Every picture
    ''' row and the bottom controls move down 32 pixels from Layout_10: the second picture row goes
    ''' from 110 to 142, and the bottom row from 398 to 430.
    ''' </summary>
    Private Sub Layout_20()
        '2018-1-25

        Button11.Visible = True
        Button12.Visible = True
        Button13.Visible = True
        Button14.Visible = True
        Button15.Visible = True
        Button16.Visible = True
        Button17.Visible = True
        Button18.Visible = True
        Button19.Visible = True
        Button20.Visible = True

        ' The third and fourth button rows are hidden explicitly, so switching here from Layout_30
        ' or Layout_40 does not leave them showing.
        Button21.Visible = False
        Button22.Visible = False
        Button23.Visible = False
        Button24.Visible = False
        Button25.Visible = False
        Button26.Visible = False
        Button27.Visible = False
        Button28.Visible = False
        Button29.Visible = False
        Button30.Visible = False

        Button31.Visible = False
        Button32.Visible = False
        Button33.Visible = False
        Button34.Visible = False
        Button35.Visible = False
        Button36.Visible = False
        Button37.Visible = False
        Button38.Visible = False
        Button39.Visible = False
        Button40.Visible = False

        ' The first row uses iImage_Top_2Row, while the rows below are literals. A change to that
        ' field must be matched by 142, 214, 286, 358 and 430.
        PictureBox1.Top = iImage_Top_2Row
        PictureBox6.Top = iImage_Top_2Row
        PictureBox11.Top = iImage_Top_2Row
        PictureBox16.Top = iImage_Top_2Row
        PictureBox21.Top = iImage_Top_2Row
        PictureBox26.Top = iImage_Top_2Row
        PictureBox31.Top = iImage_Top_2Row
        PictureBox36.Top = iImage_Top_2Row
        PictureBox41.Top = iImage_Top_2Row
        PictureBox46.Top = iImage_Top_2Row

        ' The 72-pixel spacing is kept: 142, 214, 286 and 358 for the pictures, then 430 for the
        ' bottom controls.
        PictureBox2.Top = 142
        PictureBox7.Top = 142
        PictureBox12.Top = 142
        PictureBox17.Top = 142
        PictureBox22.Top = 142
        PictureBox27.Top = 142
        PictureBox32.Top = 142
        PictureBox37.Top = 142
        PictureBox42.Top = 142
        PictureBox47.Top = 142

        PictureBox3.Top = 214
        PictureBox8.Top = 214
        PictureBox13.Top = 214
        PictureBox18.Top = 214
        PictureBox23.Top = 214
        PictureBox28.Top = 214
        PictureBox33.Top = 214
        PictureBox38.Top = 214
        PictureBox43.Top = 214
        PictureBox48.Top = 214

        PictureBox4.Top = 286
        PictureBox9.Top = 286
        PictureBox14.Top = 286
        PictureBox19.Top = 286
        PictureBox24.Top = 286
        PictureBox29.Top = 286
        PictureBox34.Top = 286
        PictureBox39.Top = 286
        PictureBox44.Top = 286
        PictureBox49.Top = 286

        PictureBox5.Top = 358
        PictureBox10.Top = 358
        PictureBox15.Top = 358
        PictureBox20.Top = 358
        PictureBox25.Top = 358
        PictureBox30.Top = 358
        PictureBox35.Top = 358
        PictureBox40.Top = 358
        PictureBox45.Top = 358
        PictureBox50.Top = 358


        ' The bottom controls sit at 358 + 72 = 430.
        Button41.Top = 430
        Button42.Top = 430
        Button43.Top = 430
        Button44.Top = 430
        Button45.Top = 430
        Button46.Top = 430
        Button47.Top = 430
        TextBox1.Top = 430
        TextBox2.Top = 430

        ' Label1 again sits 6 pixels below its row, at 436.
        Label1.Top = 436
        ComboBox1.Top = 430

        ' The two-row height field has to cover a bottom row that now starts at 430.
        Me.Height = iEzUserLibHeigh_2

    End Sub

    ''' <summary>
    ''' Layout for three button rows. It shows Button11 to Button30 and hides 31 to 40. Everything
    ''' moves another 32 pixels down: the second picture row goes from 142 to 174, and the bottom
    ''' row from 430 to 462.
    ''' </summary>
    Private Sub Layout_30()
        '2018-1-25

        Button11.Visible = True
        Button12.Visible = True
        Button13.Visible = True
        Button14.Visible = True
        Button15.Visible = True
        Button16.Visible = True
        Button17.Visible = True
        Button18.Visible = True
        Button19.Visible = True
        Button20.Visible = True

        Button21.Visible = True
        Button22.Visible = True
        Button23.Visible = True
        Button24.Visible = True
        Button25.Visible = True
        Button26.Visible = True
        Button27.Visible = True
        Button28.Visible = True
        Button29.Visible = True
        Button30.Visible = True

        ' Only the fourth button row is hidden here, so leaving Layout_40 for this layout takes
        ' those ten buttons away.
        Button31.Visible = False
        Button32.Visible = False
        Button33.Visible = False
        Button34.Visible = False
        Button35.Visible = False
        Button36.Visible = False
        Button37.Visible = False
        Button38.Visible = False
        Button39.Visible = False
        Button40.Visible = False

        ' The first row uses iImage_Top_3Row, and the literal rows below follow it at 72-pixel
        ' steps starting from 174.
        PictureBox1.Top = iImage_Top_3Row
        PictureBox6.Top = iImage_Top_3Row
        PictureBox11.Top = iImage_Top_3Row
        PictureBox16.Top = iImage_Top_3Row
        PictureBox21.Top = iImage_Top_3Row
        PictureBox26.Top = iImage_Top_3Row
        PictureBox31.Top = iImage_Top_3Row
        PictureBox36.Top = iImage_Top_3Row
        PictureBox41.Top = iImage_Top_3Row
        PictureBox46.Top = iImage_Top_3Row

        ' The rows are 174, 246, 318 and 390, which puts the bottom controls at 390 + 72 = 462.
        PictureBox2.Top = 174
        PictureBox7.Top = 174
        PictureBox12.Top = 174
        PictureBox17.Top = 174
        PictureBox22.Top = 174
        PictureBox27.Top = 174
        PictureBox32.Top = 174
        PictureBox37.Top = 174
        PictureBox42.Top = 174
        PictureBox47.Top = 174

        PictureBox3.Top = 246
        PictureBox8.Top = 246
        PictureBox13.Top = 246
        PictureBox18.Top = 246
        PictureBox23.Top = 246
        PictureBox28.Top = 246
        PictureBox33.Top = 246
        PictureBox38.Top = 246
        PictureBox43.Top = 246
        PictureBox48.Top = 246

        PictureBox4.Top = 318
        PictureBox9.Top = 318
        PictureBox14.Top = 318
        PictureBox19.Top = 318
        PictureBox24.Top = 318
        PictureBox29.Top = 318
        PictureBox34.Top = 318
        PictureBox39.Top = 318
        PictureBox44.Top = 318
        PictureBox49.Top = 318

        PictureBox5.Top = 390
        PictureBox10.Top = 390
        PictureBox15.Top = 390
        PictureBox20.Top = 390
        PictureBox25.Top = 390
        PictureBox30.Top = 390
        PictureBox35.Top = 390
        PictureBox40.Top = 390
        PictureBox45.Top = 390
        PictureBox50.Top = 390

        ' The bottom row, with Label1 at 468, keeps the same 6-pixel label offset.
        Button41.Top = 462
        Button42.Top = 462
        Button43.Top = 462
        Button44.Top = 462
        Button45.Top = 462
        Button46.Top = 462
        Button47.Top = 462
        TextBox1.Top = 462
        TextBox2.Top = 462

        Label1.Top = 468
        ComboBox1.Top = 462

        ' The three-row height field has to cover a bottom row starting at 462.
        Me.Height = iEzUserLibHeigh_3

    End Sub

    ''' <summary>
    ''' Layout for four button rows: shows every one of Button11 to Button40. The step from
    ''' Layout_30 is 33 pixels here, not 32. The second picture row goes from 174 to 207 and the
    ''' bottom row from 462 to 495, while the 72-pixel spacing between picture rows stays the same.
    ''' </summary>
    Private Sub Layout_40()
        '2018-1-25

        Button11.Visible = True
        Button12.Visible = True
        Button13.Visible = True
        Button14.Visible = True
        Button15.Visible = True
        Button16.Visible = True
        Button17.Visible = True
        Button18.Visible = True
        Button19.Visible = True
        Button20.Visible = True

        Button21.Visible = True
        Button22.Visible = True
        Button23.Visible = True
        Button24.Visible = True
        Button25.Visible = True
        Button26.Visible = True
        Button27.Visible = True
        Button28.Visible = True
        Button29.Visible = True
        Button30.Visible = True

        Button31.Visible = True
        Button32.Visible = True
        Button33.Visible = True
        Button34.Visible = True
        Button35.Visible = True
        Button36.Visible = True
        Button37.Visible = True
        Button38.Visible = True
        Button39.Visible = True
        Button40.Visible = True

        ' The first row uses iImage_Top_4Row. The literal rows 207, 279, 351 and 423 below do not
        ' follow changes to that field on their own.
        PictureBox1.Top = iImage_Top_4Row
        PictureBox6.Top = iImage_Top_4Row
        PictureBox11.Top = iImage_Top_4Row
        PictureBox16.Top = iImage_Top_4Row
        PictureBox21.Top = iImage_Top_4Row
        PictureBox26.Top = iImage_Top_4Row
        PictureBox31.Top = iImage_Top_4Row
        PictureBox36.Top = iImage_Top_4Row
        PictureBox41.Top = iImage_Top_4Row
        PictureBox46.Top = iImage_Top_4Row

        ' The second to fifth picture rows sit at 207, 279, 351 and 423, each 72 pixels below the
        ' one above.
        PictureBox2.Top = 207
        PictureBox7.Top = 207
        PictureBox12.Top = 207
        PictureBox17.Top = 207
        PictureBox22.Top = 207
        PictureBox27.Top = 207
        PictureBox32.Top = 207
        PictureBox37.Top = 207
        PictureBox42.Top = 207
        PictureBox47.Top = 207

        PictureBox3.Top = 279
        PictureBox8.Top = 279
        PictureBox13.Top = 279
        PictureBox18.Top = 279
        PictureBox23.Top = 279
        PictureBox28.Top = 279
        PictureBox33.Top = 279
        PictureBox38.Top = 279
        PictureBox43.Top = 279
        PictureBox48.Top = 279

        PictureBox4.Top = 351
        PictureBox9.Top = 351
        PictureBox14.Top = 351
        PictureBox19.Top = 351
        PictureBox24.Top = 351
        PictureBox29.Top = 351
        PictureBox34.Top = 351
        PictureBox39.Top = 351
        PictureBox44.Top = 351
        PictureBox49.Top = 351

        PictureBox5.Top = 423
        PictureBox10.Top = 423
        PictureBox15.Top = 423
        PictureBox20.Top = 423
        PictureBox25.Top = 423
        PictureBox30.Top = 423
        PictureBox35.Top = 423
        PictureBox40.Top = 423
        PictureBox45.Top = 423
        PictureBox50.Top = 423

        ' The bottom controls sit at 423 + 72 = 495, and Label1 at 501.
        Button41.Top = 495
        Button42.Top = 495
        Button43.Top = 495
        Button44.Top = 495
        Button45.Top = 495
        Button46.Top = 495
        Button47.Top = 495
        TextBox1.Top = 495
        TextBox2.Top = 495

        Label1.Top = 501
        ComboBox1.Top = 495

        ' The four-row height field has to cover a bottom row starting at 495, the lowest of the
        ' four layouts.
        Me.Height = iEzUserLibHeigh_4

    End Sub


End Class
