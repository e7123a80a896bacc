''' <summary>
''' The calculator dialog. It shows the expression with the terms just picked and its result, and
''' each action button tells EzCal_Main what to do next through iEzCal_RtNum.
''' </summary>
Public Class EzCal

    Private Sub EzCal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBox1.Checked = bEzCal_GetRight
        CheckBox2.Checked = bEzCal_GetLeft
        CheckBox3.Checked = bEzCal_CalNumOnly
        CheckBox4.Checked = bEzCal_PreWithAdd
        CheckBox5.Checked = bEzCal_FoLWithLF
        ' The picked terms follow the expression once and are then spent.
        TextBox1.Text = sEzCal_TextCont & sEzCal_SelectTextCont
        sEzCal_SelectTextCont = ""
        If bEzCal_ReCal Then
            sEzCal_CalText = EzCal_StrVal(TextBox1.Text)
            bEzCal_ReCal = False
        End If
        TextBox2.Text = sEzCal_CalText
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sEzCal_CalText = EzCal_StrVal(TextBox1.Text)
        TextBox2.Text = sEzCal_CalText
    End Sub

    ''' <summary>
    ''' Keeps the expression, its result and the options in the module, and closes with OK so that
    ''' EzCal_Main runs action iRtNum.
    ''' </summary>
    Private Sub EzCal_Return(ByVal iRtNum As Integer)
        sEzCal_TextCont = TextBox1.Text
        sEzCal_CalText = EzCal_StrVal(TextBox1.Text)
        bEzCal_GetRight = CheckBox1.Checked
        bEzCal_GetLeft = CheckBox2.Checked
        bEzCal_CalNumOnly = CheckBox3.Checked
        bEzCal_PreWithAdd = CheckBox4.Checked
        bEzCal_FoLWithLF = CheckBox5.Checked
        iEzCal_RtNum = iRtNum
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        EzCal_Return(1)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        EzCal_Return(2)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        EzCal_Return(3)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        EzCal_Return(4)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        EzCal_Return(5)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        EzCal_Return(6)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
