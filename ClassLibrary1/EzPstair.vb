''' <summary>
''' The stair parameters dialog. It edits the settings of EzPstair_Sub; a change of type, 3P or SFT
''' closes it with bEzPstair_SwitchMode set, so that EzPstair_Main opens the matching dialog.
''' </summary>
Public Class EzPstair

    ''' <summary>
    ''' Set once the dialog shows the settings, so that showing them is not taken for a switch.
    ''' </summary>
    Private bShown As Boolean

    Public Sub New()
        Me.New(My.Resources.ez_pstair1, "樓梯參數 - 型式 1")
    End Sub

    Protected Sub New(ByVal oPicture As System.Drawing.Bitmap, ByVal sTitle As String)
        InitializeComponent()
        PictureBox1.Image = oPicture
        Me.Text = sTitle
    End Sub

    Private Sub EzPstair_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = gEzPstair_Strwid
        TextBox2.Text = gEzPstair_StrDep
        TextBox3.Text = gEzPstair_Strwid2
        TextBox4.Text = gEzPstair_StrDep2
        TextBox5.Text = gEzPstair_StepDep
        TextBox6.Text = gEzPstair_HrShift
        TextBox7.Text = gEzPstair_HrTh
        TextBox8.Text = gEzPstair_HrOver
        TextBox9.Text = gEzPstair_HrHole
        TextBox10.Text = iEzPstair_StepNo
        TextBox11.Text = iEzPstair_StepNo2
        CheckBox1.Checked = bEzPstair_HrOnOff
        CheckBox2.Checked = bEzPstair_SlideOnOff
        ComboBox1.SelectedIndex = iEzPstair_Ptype - 1
        CheckBox3.Checked = (iEzPstair_3P = 1)
        CheckBox4.Checked = bEzPstair_IsSFT
        bShown = True
    End Sub

    ''' <summary>
    ''' The fields go back into the module's settings.
    ''' </summary>
    Private Sub EzPstair_Store()
        gEzPstair_Strwid = Val(TextBox1.Text)
        gEzPstair_StrDep = Val(TextBox2.Text)
        gEzPstair_Strwid2 = Val(TextBox3.Text)
        gEzPstair_StrDep2 = Val(TextBox4.Text)
        gEzPstair_StepDep = Val(TextBox5.Text)
        gEzPstair_HrShift = Val(TextBox6.Text)
        gEzPstair_HrTh = Val(TextBox7.Text)
        gEzPstair_HrOver = Val(TextBox8.Text)
        gEzPstair_HrHole = Val(TextBox9.Text)
        iEzPstair_StepNo = Val(TextBox10.Text)
        iEzPstair_StepNo2 = Val(TextBox11.Text)
        bEzPstair_HrOnOff = CheckBox1.Checked
        bEzPstair_SlideOnOff = CheckBox2.Checked
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        EzPstair_Store()
        bEzPstair_OK = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub EzPstair_Switch(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged
        If Not bShown Then Exit Sub
        EzPstair_Store()
        iEzPstair_Ptype = ComboBox1.SelectedIndex + 1
        iEzPstair_3P = If(CheckBox3.Checked, 1, 0)
        bEzPstair_IsSFT = CheckBox4.Checked
        bEzPstair_SwitchMode = True
        Me.Close()
    End Sub
End Class
