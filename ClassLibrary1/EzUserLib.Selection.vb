' Drives the selection side of the user-library form: forty category buttons, fifty picture boxes
' per page, the insertion-layer combo box and the title bar. All of it works from shared state:
' the current category number, the current page, and the previous and current picture indexes. The
' load handler fills the category captions, colours, images, layer list, layer and scale in a
' fixed order. SwitchCat resets the page and the picture selection when the category changes.
' Image_ClickChange keeps exactly one picture box dark by clearing the previously dark one before
' darkening the new one, and then rewrites the title.
Imports System.Drawing

Partial Public Class EzUserLib
    Inherits System.Windows.Forms.Form

    '**********************************************************

    '**********************************************************

    Private Sub EzUserLib_WriteButtonCatName()
        ' Copies category names 1 through 40 onto Button1 to Button40 in matching order, so button
        ' N always shows name N; index 0 is never read here, and the name source must already be
        ' filled, which is why the load handler calls EzUserLib_ReadCatName first.
        Button1.Text = sgEzUserLibCatName(1)
        Button2.Text = sgEzUserLibCatName(2)
        Button3.Text = sgEzUserLibCatName(3)
        Button4.Text = sgEzUserLibCatName(4)
        Button5.Text = sgEzUserLibCatName(5)
        Button6.Text = sgEzUserLibCatName(6)
        Button7.Text = sgEzUserLibCatName(7)
        Button8.Text = sgEzUserLibCatName(8)
        Button9.Text = sgEzUserLibCatName(9)
        Button10.Text = sgEzUserLibCatName(10)

        Button11.Text = sgEzUserLibCatName(11)
        Button12.Text = sgEzUserLibCatName(12)
        Button13.Text = sgEzUserLibCatName(13)
        Button14.Text = sgEzUserLibCatName(14)
        Button15.Text = sgEzUserLibCatName(15)
        Button16.Text = sgEzUserLibCatName(16)
        Button17.Text = sgEzUserLibCatName(17)
        Button18.Text = sgEzUserLibCatName(18)
        Button19.Text = sgEzUserLibCatName(19)
        Button20.Text = sgEzUserLibCatName(20)

        Button21.Text = sgEzUserLibCatName(21)
        Button22.Text = sgEzUserLibCatName(22)
        Button23.Text = sgEzUserLibCatName(23)
        Button24.Text = sgEzUserLibCatName(24)
        Button25.Text = sgEzUserLibCatName(25)
        Button26.Text = sgEzUserLibCatName(26)
        Button27.Text = sgEzUserLibCatName(27)
        Button28.Text = sgEzUserLibCatName(28)
        Button29.Text = sgEzUserLibCatName(29)
        Button30.Text = sgEzUserLibCatName(30)

        Button31.Text = sgEzUserLibCatName(31)
        Button32.Text = sgEzUserLibCatName(32)
        Button33.Text = sgEzUserLibCatName(33)
        Button34.Text = sgEzUserLibCatName(34)
        Button35.Text = sgEzUserLibCatName(35)
        Button36.Text = sgEzUserLibCatName(36)
        Button37.Text = sgEzUserLibCatName(37)
        Button38.Text = sgEzUserLibCatName(38)
        Button39.Text = sgEzUserLibCatName(39)
        Button40.Text = sgEzUserLibCatName(40)
    End Sub

    '**********************************************************

    Private Sub DispSelection()
        ' Refreshes the selection display without reloading images or changing the page. It
        ' re-applies the picture highlight, the category button colours and the category text,
        ' rebuilds the layer list before choosing the insertion layer, and shows the insertion
        ' scale.
        Image_ClickChange()
        DispButtonColor()
        LayerComboSetting()
        InsLayerSetting()
        TextBox2.Text = igEzUserLibInsSca
    End Sub

    ''' <summary>
    ''' Runs after the current category number has changed. It recolours the buttons and the
    ''' category text, reloads the images from page 1, and moves the selection to the first picture
    ''' of that page.
    ''' </summary>
    Private Sub SwitchCat()
        Call DispButtonColor()
        ' The old images are cleared before DispImage loads the new category's page 1.
        Call ClearImage()
        igEzUserLibCurPage = 1
        Call DispImage()
        ' The selection always restarts on picture 1, so the title shows Block 1 for the new
        ' category: (1 - 1) * 50 + 1.
        igEzUserLibImage_Click_Now = 1
        ' Setting Pre to 0 guarantees Pre differs from Now, so Image_ClickChange always darkens
        ' PictureBox1 even if picture 1 was already the selection. Because 0 matches no case, no
        ' box is reset to the normal colour.
        igEzUserLibImage_Click_Pre = 0
        Call Image_ClickChange()
        ' The insertion layer is chosen again because the per-category default layer may differ.
        ' The combo list is not rebuilt here; it keeps the entries it was last filled with.
        Call InsLayerSetting()
    End Sub

    ''' <summary>
    ''' The order matters here. Category names are read before they are written to the buttons.
    ''' Images are cleared and then loaded before the highlight is applied. The layer list is filled
    ''' before the insertion layer is picked.
    ''' </summary>
    Private Sub EzUserLib_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Layout_main()
        ClearImage()
        EzUserLib_ReadCatName()
        EzUserLib_WriteButtonCatName()
        DispButtonColor()
        DispImage()
        ' Uses whatever Pre and Now values are set when the form loads; it only repaints if they
        ' differ, but the title is written either way.
        Image_ClickChange()
        LayerComboSetting()
        InsLayerSetting()
        ' This shows the insertion scale. DispSelection assigns the same value without ToString
        ' and relies on implicit conversion.
        TextBox2.Text = igEzUserLibInsSca.ToString
    End Sub

    '**********************************************************

    Private Sub InsLayerSetting()
        ' Picks the layer that new blocks will be inserted on, shows it in ComboBox1, and sets
        ' whether the user may change it.
        Dim sTmpLayer As String

        ' The active layer of the current drawing is the fallback. It stays in use when the
        ' per-category default is turned off or names a layer the drawing lacks.
        sgEzUserLibInsLayer = ThisDrawing.ActiveLayer.Name

        If bgEzUserLibInsLayCtr = True Then
            ' The default layer for the current category is trimmed before the existence check.
            ' For example, " Walls " is looked up as "Walls".
            sTmpLayer = Trim(sgEzUserLibInsLayer_Default(igEzUserLibCurCatNum))

            ' Only a layer that exists replaces the active layer, so a stale or blank default name
            ' falls back silently instead of being used.
            If vgEz_LayerIsExist(sTmpLayer) Then
                sgEzUserLibInsLayer = sTmpLayer
            End If
        End If

        ' Setting Text directly shows the chosen layer even when that name is not among the
        ' combo's items.
        ComboBox1.Text = sgEzUserLibInsLayer

        ' The flag only controls whether the box can be edited. The value shown was already
        ' decided above, whatever the flag is.
        If bgEzUserLibInsLayMod = True Then
            ComboBox1.Enabled = True
        Else
            ComboBox1.Enabled = False
        End If
    End Sub

    '**********************************************************

    Private Sub LayerComboSetting()
        ' Empties ComboBox1 and refills it, in order, with the names returned by
        ' vgEz_GetLayerNames(0, 1).
        Dim I As Integer
        Dim sLayerName As List(Of String) = New List(Of String)()

        ' Clearing first prevents duplicate entries when this runs again, for example from
        ' DispSelection.
        ComboBox1.Items.Clear()

        ' The empty list created in the declaration is replaced here by the returned list.
        sLayerName = vgEz_GetLayerNames(0, 1)

        ' When the returned list is empty, the loop runs zero times (0 To -1) and the combo box is
        ' left with no items.
        For I = 0 To sLayerName.Count - 1
            ComboBox1.Items.Add(sLayerName.Item(I))
        Next I

        sLayerName = Nothing
    End Sub

    '****************************************************

    Private Sub DispButtonColor()

        ' Every button is reset to the normal colour before one is highlighted, so the button for
        ' a previous category never stays active.
        Button1.BackColor = LButtonColor_Normal
        Button2.BackColor = LButtonColor_Normal
        Button3.BackColor = LButtonColor_Normal
        Button4.BackColor = LButtonColor_Normal
        Button5.BackColor = LButtonColor_Normal
        Button6.BackColor = LButtonColor_Normal
        Button7.BackColor = LButtonColor_Normal
        Button8.BackColor = LButtonColor_Normal
        Button9.BackColor = LButtonColor_Normal
        Button10.BackColor = LButtonColor_Normal

        Button11.BackColor = LButtonColor_Normal
        Button12.BackColor = LButtonColor_Normal
        Button13.BackColor = LButtonColor_Normal
        Button14.BackColor = LButtonColor_Normal
        Button15.BackColor = LButtonColor_Normal
        Button16.BackColor = LButtonColor_Normal
        Button17.BackColor = LButtonColor_Normal
        Button18.BackColor = LButtonColor_Normal
        Button19.BackColor = LButtonColor_Normal
        Button20.BackColor = LButtonColor_Normal

        Button21.BackColor = LButtonColor_Normal
        Button22.BackColor = LButtonColor_Normal
        Button23.BackColor = LButtonColor_Normal
        Button24.BackColor = LButtonColor_Normal
        Button25.BackColor = LButtonColor_Normal
        Button26.BackColor = LButtonColor_Normal
        Button27.BackColor = LButtonColor_Normal
        Button28.BackColor = LButtonColor_Normal
        Button29.BackColor = LButtonColor_Normal
        Button30.BackColor = LButtonColor_Normal

        Button31.BackColor = LButtonColor_Normal
        Button32.BackColor = LButtonColor_Normal
        Button33.BackColor = LButtonColor_Normal
        Button34.BackColor = LButtonColor_Normal
        Button35.BackColor = LButtonColor_Normal
        Button36.BackColor = LButtonColor_Normal
        Button37.BackColor = LButtonColor_Normal
        Button38.BackColor = LButtonColor_Normal
        Button39.BackColor = LButtonColor_Normal
        Button40.BackColor = LButtonColor_Normal

        ' Category N lights ButtonN. A category number outside 1 to 40 matches no case, and then
        ' every button stays normal.
        Select Case igEzUserLibCurCatNum
            Case 1
                Button1.BackColor = LButtonColor_Active
            Case 2
                Button2.BackColor = LButtonColor_Active
            Case 3
                Button3.BackColor = LButtonColor_Active
            Case 4
                Button4.BackColor = LButtonColor_Active
            Case 5
                Button5.BackColor = LButtonColor_Active
            Case 6
                Button6.BackColor = LButtonColor_Active
            Case 7
                Button7.BackColor = LButtonColor_Active
            Case 8
                Button8.BackColor = LButtonColor_Active
            Case 9
                Button9.BackColor = LButtonColor_Active
            Case 10
                Button10.BackColor = LButtonColor_Active
            Case 11
                Button11.BackColor = LButtonColor_Active
            Case 12
                Button12.BackColor = LButtonColor_Active
            Case 13
                Button13.BackColor = LButtonColor_Active
            Case 14
                Button14.BackColor = LButtonColor_Active
            Case 15
                Button15.BackColor = LButtonColor_Active
            Case 16
                Button16.BackColor = LButtonColor_Active
            Case 17
                Button17.BackColor = LButtonColor_Active
            Case 18
                Button18.BackColor = LButtonColor_Active
            Case 19
                Button19.BackColor = LButtonColor_Active
            Case 20
                Button20.BackColor = LButtonColor_Active
            Case 21
                Button21.BackColor = LButtonColor_Active
            Case 22
                Button22.BackColor = LButtonColor_Active
            Case 23
                Button23.BackColor = LButtonColor_Active
            Case 24
                Button24.BackColor = LButtonColor_Active
            Case 25
                Button25.BackColor = LButtonColor_Active
            Case 26
                Button26.BackColor = LButtonColor_Active
            Case 27
                Button27.BackColor = LButtonColor_Active
            Case 28
                Button28.BackColor = LButtonColor_Active
            Case 29
                Button29.BackColor = LButtonColor_Active
            Case 30
                Button30.BackColor = LButtonColor_Active
            Case 31
                Button31.BackColor = LButtonColor_Active
            Case 32
                Button32.BackColor = LButtonColor_Active
            Case 33
                Button33.BackColor = LButtonColor_Active
            Case 34
                Button34.BackColor = LButtonColor_Active
            Case 35
                Button35.BackColor = LButtonColor_Active
            Case 36
                Button36.BackColor = LButtonColor_Active
            Case 37
                Button37.BackColor = LButtonColor_Active
            Case 38
                Button38.BackColor = LButtonColor_Active
            Case 39
                Button39.BackColor = LButtonColor_Active
            Case 40
                Button40.BackColor = LButtonColor_Active
        End Select

        ' The category text box reads the same name source as the button captions, indexed by the
        ' current category number.
        TextBox1.Text = sgEzUserLibCatName(igEzUserLibCurCatNum)
    End Sub

    '**********************************************************

    Private Sub Write_Title()
        ' VB evaluates the arithmetic before the & joins, so the block value is a number. Each
        ' page holds 50 pictures, so page 3 with picture 7 selected shows Page : 3 and Block : (3
        ' - 1) * 50 + 7 = 107.
        Me.Text = "Ez 使用者資料庫 : " & sgEzUserLibCatName(igEzUserLibCurCatNum) _
                  & "        Page : " & igEzUserLibCurPage _
                  & "        Block : " & (igEzUserLibCurPage - 1) * 50 + igEzUserLibImage_Click_Now
    End Sub

    '**********************************************************

    Private Sub Image_ClickChange()
        ' Skipping the repaint when Pre equals Now avoids resetting and then darkening the same
        ' box. Callers that need a forced repaint set Pre to 0 first, as SwitchCat does.
        If igEzUserLibImage_Click_Pre <> igEzUserLibImage_Click_Now Then
            ' Restores the previously selected box to the normal picture colour. A Pre of 0 or any
            ' value above 50 matches no case, and then nothing is restored.
            Select Case igEzUserLibImage_Click_Pre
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

            ' Darkens the newly selected box. A Now value outside 1 to 50 leaves every box
            ' unhighlighted, but Pre still takes that value below.
            Select Case igEzUserLibImage_Click_Now
                Case 1
                    PictureBox1.BackColor = LPictureColor_Black
                Case 2
                    PictureBox2.BackColor = LPictureColor_Black
                Case 3
                    PictureBox3.BackColor = LPictureColor_Black
                Case 4
                    PictureBox4.BackColor = LPictureColor_Black
                Case 5
                    PictureBox5.BackColor = LPictureColor_Black
                Case 6
                    PictureBox6.BackColor = LPictureColor_Black
                Case 7
                    PictureBox7.BackColor = LPictureColor_Black
                Case 8
                    PictureBox8.BackColor = LPictureColor_Black
                Case 9
                    PictureBox9.BackColor = LPictureColor_Black
                Case 10
                    PictureBox10.BackColor = LPictureColor_Black
                Case 11
                    PictureBox11.BackColor = LPictureColor_Black
                Case 12
                    PictureBox12.BackColor = LPictureColor_Black
                Case 13
                    PictureBox13.BackColor = LPictureColor_Black
                Case 14
                    PictureBox14.BackColor = LPictureColor_Black
                Case 15
                    PictureBox15.BackColor = LPictureColor_Black
                Case 16
                    PictureBox16.BackColor = LPictureColor_Black
                Case 17
                    PictureBox17.BackColor = LPictureColor_Black
                Case 18
                    PictureBox18.BackColor = LPictureColor_Black
                Case 19
                    PictureBox19.BackColor = LPictureColor_Black
                Case 20
                    PictureBox20.BackColor = LPictureColor_Black
                Case 21
                    PictureBox21.BackColor = LPictureColor_Black
                Case 22
                    PictureBox22.BackColor = LPictureColor_Black
                Case 23
                    PictureBox23.BackColor = LPictureColor_Black
                Case 24
                    PictureBox24.BackColor = LPictureColor_Black
                Case 25
                    PictureBox25.BackColor = LPictureColor_Black
                Case 26
                    PictureBox26.BackColor = LPictureColor_Black
                Case 27
                    PictureBox27.BackColor = LPictureColor_Black
                Case 28
                    PictureBox28.BackColor = LPictureColor_Black
                Case 29
                    PictureBox29.BackColor = LPictureColor_Black
                Case 30
                    PictureBox30.BackColor = LPictureColor_Black
                Case 31
                    PictureBox31.BackColor = LPictureColor_Black
                Case 32
                    PictureBox32.BackColor = LPictureColor_Black
                Case 33
                    PictureBox33.BackColor = LPictureColor_Black
                Case 34
                    PictureBox34.BackColor = LPictureColor_Black
                Case 35
                    PictureBox35.BackColor = LPictureColor_Black
                Case 36
                    PictureBox36.BackColor = LPictureColor_Black
                Case 37
                    PictureBox37.BackColor = LPictureColor_Black
                Case 38
                    PictureBox38.BackColor = LPictureColor_Black
                Case 39
                    PictureBox39.BackColor = LPictureColor_Black
                Case 40
                    PictureBox40.BackColor = LPictureColor_Black
                Case 41
                    PictureBox41.BackColor = LPictureColor_Black
                Case 42
                    PictureBox42.BackColor = LPictureColor_Black
                Case 43
                    PictureBox43.BackColor = LPictureColor_Black
                Case 44
                    PictureBox44.BackColor = LPictureColor_Black
                Case 45
                    PictureBox45.BackColor = LPictureColor_Black
                Case 46
                    PictureBox46.BackColor = LPictureColor_Black
                Case 47
                    PictureBox47.BackColor = LPictureColor_Black
                Case 48
                    PictureBox48.BackColor = LPictureColor_Black
                Case 49
                    PictureBox49.BackColor = LPictureColor_Black
                Case 50
                    PictureBox50.BackColor = LPictureColor_Black
            End Select
            ' Recording Now as Pre means the next call knows which box to restore. This is how the
            ' code keeps the rule that at most one box is dark.
            igEzUserLibImage_Click_Pre = igEzUserLibImage_Click_Now
        End If
        ' The title is rewritten on every call, even when the selection did not change, so a page
        ' change alone still updates the Page and Block values.
        Write_Title()
    End Sub

    '**********************************************************

End Class
