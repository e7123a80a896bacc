''' <summary>
''' Dialog that copies TextBox1's text into sEzLand_TextCont and closes with OK when Button1 is
''' clicked.
''' </summary>
Public Class EzLandCoordtrans

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sEzLand_TextCont = TextBox1.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
End Class
