Partial Class EzUserLib
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each preview sets its own cell number, 1 to 50 on the current page. The file number adds
    ''' (page - 1) * 50 to it.
    ''' </summary>
    Private Sub PictureBox32_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox32.DoubleClick
        igEzUserLibImage_Click_Now = 32
        Call InsBlcok()
    End Sub
    Private Sub PictureBox33_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox33.DoubleClick
        igEzUserLibImage_Click_Now = 33
        Call InsBlcok()
    End Sub
    Private Sub PictureBox34_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox34.DoubleClick
        igEzUserLibImage_Click_Now = 34
        Call InsBlcok()
    End Sub
    Private Sub PictureBox35_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox35.DoubleClick
        igEzUserLibImage_Click_Now = 35
        Call InsBlcok()
    End Sub
    Private Sub PictureBox36_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox36.DoubleClick
        igEzUserLibImage_Click_Now = 36
        Call InsBlcok()
    End Sub
    Private Sub PictureBox37_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox37.DoubleClick
        igEzUserLibImage_Click_Now = 37
        Call InsBlcok()
    End Sub
    Private Sub PictureBox38_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox38.DoubleClick
        igEzUserLibImage_Click_Now = iImage_Top_1Row
        Call InsBlcok()
    End Sub
    Private Sub PictureBox39_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox39.DoubleClick
        igEzUserLibImage_Click_Now = 39
        Call InsBlcok()
    End Sub
    Private Sub PictureBox40_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox40.DoubleClick
        igEzUserLibImage_Click_Now = 40
        Call InsBlcok()
    End Sub
    Private Sub PictureBox41_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox41.DoubleClick
        igEzUserLibImage_Click_Now = 41
        Call InsBlcok()
    End Sub
    Private Sub PictureBox42_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox42.DoubleClick
        igEzUserLibImage_Click_Now = 42
        Call InsBlcok()
    End Sub
    Private Sub PictureBox43_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox43.DoubleClick
        igEzUserLibImage_Click_Now = 43
        Call InsBlcok()
    End Sub
    Private Sub PictureBox44_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox44.DoubleClick
        igEzUserLibImage_Click_Now = 44
        Call InsBlcok()
    End Sub
    Private Sub PictureBox45_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox45.DoubleClick
        igEzUserLibImage_Click_Now = 45
        Call InsBlcok()
    End Sub
    Private Sub PictureBox46_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox46.DoubleClick
        igEzUserLibImage_Click_Now = 46
        Call InsBlcok()
    End Sub
    Private Sub PictureBox47_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox47.DoubleClick
        igEzUserLibImage_Click_Now = 47
        Call InsBlcok()
    End Sub
    Private Sub PictureBox48_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox48.DoubleClick
        igEzUserLibImage_Click_Now = 48
        Call InsBlcok()
    End Sub
    Private Sub PictureBox49_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox49.DoubleClick
        igEzUserLibImage_Click_Now = 49
        Call InsBlcok()
    End Sub
    Private Sub PictureBox50_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox50.DoubleClick
        igEzUserLibImage_Click_Now = 50
        Call InsBlcok()
    End Sub

    ''' <summary>
    ''' Each action button only records its choice in igFormSelNum and closes with OK.
    ''' EzUserLib_Main runs the action after the dialog is gone.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        igFormSelNum = 2
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Blank text keeps the current name. The name list is still written once the dialog closes.
    ''' </summary>
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        igFormSelNum = 3
        If TextBox1.Text <> "" Then
            sgEzUserLibCatName(igEzUserLibCurCatNum) = TextBox1.Text
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        Return
    End Sub

    Private Sub Button45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button45.Click
        sgEzUserLibInsLayer = ComboBox1.Text
        ' Val returns 0 for text that is not a number, and a negative value keeps the previous
        ' scale. The Double is rounded into an Integer, so 2.5 becomes 2 and 1.6 becomes 2.
        If Val(TextBox2.Text) >= 0 Then igEzUserLibInsSca = Val(TextBox2.Text)
        igFormSelNum = 4
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Does the same as Button45. The preview double-clicks use it to insert with the layer and
    ''' scale currently shown on the form.
    ''' </summary>
    Private Sub InsBlcok()
        sgEzUserLibInsLayer = ComboBox1.Text
        If Val(TextBox2.Text) >= 0 Then igEzUserLibInsSca = Val(TextBox2.Text)
        igFormSelNum = 4
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
